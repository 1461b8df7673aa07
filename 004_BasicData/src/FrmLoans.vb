' Maintains employee loans: a header row in the Loans table and a monthly installment schedule in
' LoansDetails, shown in DataGridView2, while DataGridView1 lists every loan of the employee
' picked in the combos. The form switches between a browse mode (BTNENABLEDTRUE) and an edit mode
' (BtnEnableFalse), and the field X, set by BTNADDRECORD or BTNUPDATERECORD, decides whether a
' save inserts or updates. Saving runs Validations, then SAVERECORD or UPDATERECORD, which call
' SAVERECORDLoan to rewrite the schedule and then return the form to browse mode with the list and
' schedule reloaded. In edit mode any change of amount, installment count or start month
' regenerates the schedule in memory through FillGridInsta(0), while FillGridInsta(1) reloads the
' saved rows with paid amounts taken from PayRoll. Option Compare Text makes every string
' comparison in the class case-insensitive, including the language checks and the loan number
' matching.
Option Compare Text
Imports Classes
Imports System.Data.SqlClient
Public Class FrmLoans
    '=============================================================================
    Private X As Boolean = True
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Backs DataGridView1, the list of loans for the selected employee; LoadLeave clears and
    ''' refills it after each employee change, save and delete.
    ''' </summary>
    Dim Tb As New DataTable
    ''' <summary>
    ''' Rebuilt by LoadLeave on every call, with the current employee code bound as its parameter.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    '=============================================================================
    Dim TbL As New DataSet
    ''' <summary>
    ''' Loan order number to open when the form loads; the caller sets it before showing the form,
    ''' and it is reset to empty after use so it applies to one load only.
    ''' </summary>
    Public LoFormID As String = ""

    '=============================================================================
    '=============================================================================
    'Form Load
    Private Sub FrmLoans_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The employee combos must have their items before the selection handler below reads
        ' CmbEmpNo.
        FillComboBoxes()
        ' Called directly because no selection event has fired yet; it loads the account list, the
        ' employee name, the loan list and the current loan for the employee the combo starts on.
        CmbEmpNo_SelectedIndexChanged(sender, e)
        ' The permission string is read before BTNENABLEDTRUE because SetThisFormPermissions,
        ' called inside it, turns off the buttons the user has no right to.
        PermissionString = Clsmain.GetEnter6("UserDataPermissionHR", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        CalnderID = Clsmain.GetEnter2("SettingSystemHR", "TypeCalendarNo")
        ' CalnderID is also passed to GetAnyDays throughout the form; here "0" gives a year-first
        ' month picker and any other value a month-first one.
        If CalnderID = "0" Then
            DTADDMonth.CustomFormat = "yyyy/MM"
        Else
            DTADDMonth.CustomFormat = "MM/yyyy"
        End If

        ' When a loan number was passed in, that loan is loaded and its row selected in
        ' DataGridView1, overriding the loan shown by the selection handler above.
        If LoFormID <> "" Then
            ShowConData(LoFormID)
            MoveRecord(LoFormID)
            LoFormID = ""
        End If
        'Here is a sub archive
        ArchiveFiles()
        'Here is a sub to show posted Gaid for this BillID
        PostGaid()
    End Sub
    '============================================================================
    Private Sub SetThisFormPermissions()
        'A add data
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 232) '232
        'U Edit data
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 234) '234
        'D Delete data
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 233) '233
        'P Print data
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 235) '235
    End Sub

    '=============================================================================
    'Here is a sub to clear all data
    Private Sub CLEARDATA()
        ' The loop variable X shadows the form's mode field X, so clearing does not change
        ' insert/update mode. Only text boxes and combo boxes placed directly on the form or one
        ' container level down are blanked; deeper controls, check boxes and date pickers keep
        ' their values.
        For Each X As Object In Controls
            If TypeOf (X) Is TextBox Or TypeOf (X) Is ComboBox Then
                X.Text = ""
            End If

            ' For a control that holds no children this inner loop simply does nothing.
            For Each X2 As Control In X.Controls
                If TypeOf (X2) Is TextBox Or TypeOf (X2) Is ComboBox Then
                    With X2
                        .Text = ""
                    End With
                End If
            Next
        Next
    End Sub
    '============================================================================
    'Here is sub to Enable and Disable TextBoxs
    Public Sub EnableFalseTextBox(ByVal root As Control)
        ' Recursing into each child first means inputs nested at any depth inside panels or group
        ' boxes are disabled; buttons and grids are left as they are.
        For Each frm As Control In root.Controls
            EnableFalseTextBox(frm)
            If TypeOf (frm) Is TextBox Then
                DirectCast(frm, TextBox).Enabled = False
            End If
            If TypeOf (frm) Is ComboBox Then
                DirectCast(frm, ComboBox).Enabled = False
            End If
            If TypeOf (frm) Is DateTimePicker Then
                DirectCast(frm, DateTimePicker).Enabled = False
            End If
        Next
    End Sub

    '============================================================================
    'Here is sub to Enable and Disable TextBoxs
    Public Sub EnableTrueTextBox(ByVal root As Control)
        ' Mirror of EnableFalseTextBox: every text box, combo box and date picker at any nesting
        ' depth is enabled.
        For Each frm As Control In root.Controls
            EnableTrueTextBox(frm)
            If TypeOf (frm) Is TextBox Then
                DirectCast(frm, TextBox).Enabled = True
            End If
            If TypeOf (frm) Is ComboBox Then
                DirectCast(frm, ComboBox).Enabled = True
            End If
            If TypeOf (frm) Is DateTimePicker Then
                DirectCast(frm, DateTimePicker).Enabled = True
            End If
        Next
    End Sub
    '============================================================================
    'Here is sub to Enable and Disable Buttens
    Private Sub BTNENABLEDTRUE()
        ' Browse mode: new, edit, delete, print and exit are offered, while save and undo stay off
        ' until an add or edit begins.
        BtnNew.Enabled = True
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        ' This also disables the employee combos, which is why they are switched back on
        ' afterwards so the user can still pick another employee.
        EnableFalseTextBox(Me)
        CmbEmpNo.Enabled = True
        CmbEmpName.Enabled = True
        ' Permissions come after the blanket enable above, so a missing right turns a button back
        ' off; reversing the order would re-enable forbidden buttons.
        SetThisFormPermissions()
        CmbEmpNo.Enabled = True
        CmbEmpName.Enabled = True
        BtnBrowse.Enabled = True
        DataGridView2.ReadOnly = True
        ' The done check box can only change in edit mode, and only when BtnEnableFalse finds the
        ' required permission.
        ChDoneLoan.Enabled = False
    End Sub
    '=============================================================================
    'BtnenbleFalse
    Private Sub BtnEnableFalse()
        ' Edit mode: the other actions and exit stay off until the record is saved or undone.
        BtnNew.Enabled = False
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        ' Every input is enabled first; the lines below then lock the employee combos and the
        ' browse button, so the employee of the loan cannot change while it is being edited.
        EnableTrueTextBox(Me)
        CmbEmpNo.Enabled = True
        CmbEmpName.Enabled = True

        CmbEmpNo.Enabled = False
        CmbEmpName.Enabled = False
        BtnBrowse.Enabled = False
        ChDoneLoan.Enabled = False
        ' The done check box is offered only when the permission string grants right 251.
        If ClsPer.HasPermission(PermissionString, 251) = True Then
            ChDoneLoan.Enabled = True
        End If
    End Sub
    '=============================================================================
    'Here is sub to UPDATE and SAVE RECORD
    Private Sub BTNSAVEANDUPDATERECORD()
        ' Nothing is written unless every check in Validations passes; X then picks an insert for
        ' a new loan or an update for the loan on screen.
        If Validations() = True Then
            If X = False Then
                SAVERECORD()
            ElseIf X = True Then
                UPDATERECORD()
            End If
        End If
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    '=============================================================================
    'Here is a validation when save data
    '=============================================================================
    Function Validations() As Boolean
        ' Checks run in a fixed order and stop at the first failure, which shows a message and,
        ' for most checks, moves focus to the field at fault; passing them all leaves the result
        ' True.
        Validations = True
        'This code here is a validation to check if you Do not add Emp No
        If CmbEmpNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("EmpNo"), Clsmain.GetMsg("HeaderRepN"))
            CmbEmpNo.Focus()
            Return False
        Else
            'This code here is a validation to check if you Do not add Employee Name
            If CmbEmpName.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("EmpNa"), Clsmain.GetMsg("HeaderRepN"))
                CmbEmpName.Focus()
                Return False
            Else
                'This code here is a validation to check if you Do not add CashFund
                If CmbAccountName.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("CashFundN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbAccountName.Focus()
                    Return False
                Else
                    'This code here is a validation to check if you Do not add BillID
                    If TxtOrderNo.Text = "" Then
                        MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
                        TxtOrderNo.Focus()
                        Return False
                    Else
                        'This code here is a validation to check if you Do not add Amount
                        If Val(TxtAmount.Text) = 0 Then
                            MessageBox.Show(Clsmain.GetMsg("Amount"), Clsmain.GetMsg("HeaderRepN"))
                            TxtAmount.Focus()
                            Return False
                        Else
                            If Val(TxtInsNo.Text) = 0 Then
                                MessageBox.Show(Clsmain.GetMsg("InstaAmount"), Clsmain.GetMsg("HeaderRepN"))
                                TxtInsNo.Focus()
                                Return False
                            Else
                                ' The schedule total is rounded to a whole number by SUMTotal
                                ' before comparing. For example, an amount of 1000 over 3
                                ' installments gives 333.33 per row, 999.99 in total, which rounds
                                ' to 1000 and passes.
                                If Not Val(SUMTotal()) = Val(TxtAmount.Text) Then
                                    MessageBox.Show(Clsmain.GetMsg("NoeEqelLoans"), Clsmain.GetMsg("HeaderRepN"))
                                    Return False
                                Else
                                    ' Rejects a count larger than the amount, for example 50
                                    ' installments for an amount of 20.
                                    If Val(TxtInsNo.Text) > Val(TxtAmount.Text) Then
                                        MessageBox.Show(Clsmain.GetMsg("InstallAmount"), Clsmain.GetMsg("HeaderRepN"))
                                        TxtAmount.Focus()
                                        Return False
                                    Else
                                        ' Only for a new loan with this box ticked: if a PayRoll
                                        ' row already exists for this employee on the start
                                        ' month's end date (month text, a slash, then the day from
                                        ' GetAnyDays), the loan cannot start in that month.
                                        If ChkLeave.Checked = True Then
                                            If X = False Then
                                                Dim LastDayOfMonth As String = Clsmain.GetAnyDays(CDate(DTADDMonth.Text), CalnderID)
                                                If (QueryScalar("Select count(*) from PayRoll where EmployeeCode=@p0 and PayRollDate=@p1", CmbEmpNo.Text, DTADDMonth.Text & "/" & LastDayOfMonth) > 0) Then
                                                    MessageBox.Show(Clsmain.GetMsg("DonePay"), Clsmain.GetMsg("HeaderRepN"))
                                                    DTADDMonth.Focus()
                                                    Return False
                                                End If
                                            End If
                                        End If
                                        ' Another loan of the same employee that already holds an
                                        ' installment in one of the schedule's months blocks the
                                        ' save, and the message shows the clashing month;
                                        ' CheckLoansMonthly runs its queries a second time to
                                        ' build that message.
                                        If CheckLoansMonthly() <> "0" Then
                                            MessageBox.Show(Clsmain.GetMsg("NoeSaveLoans") & vbNewLine & CheckLoansMonthly(), Clsmain.GetMsg("HeaderRepN"))
                                            Return False
                                        Else

                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Function
    '=============================================================================
    Public Function CheckLoansMonthly() As String
        ' Returns "0" when no schedule month clashes, otherwise the first 7 characters of the
        ' FromMonth found, and stops at the first clash.
        CheckLoansMonthly = ""
        For Each row As DataGridViewRow In DataGridView2.Rows
            ' Each schedule month is matched against detail rows of the same employee that carry a
            ' different loan number, so the loan being edited never clashes with itself.
            CheckLoansMonthly = QueryScalar("Select FromMonth from  LoansDetails where FromMonth=@p0 and EmployeeCode=@p1 and LoanOrderNo<>@p2", "" & row.Cells("MonthDate").Value, CmbEmpNo.Text, TxtOrderNo.Text)
            If Not (CheckLoansMonthly = "0") Then
                CheckLoansMonthly = CheckLoansMonthly.Substring(0, 7)
                Exit For
            End If
        Next
    End Function

    '=============================================================================
    Private Function QueryScalar(ByVal sql As String, ByVal ParamArray values() As Object) As String
        ' Runs a parameterised scalar query; the values bind by position to @p0, @p1 and so on,
        ' with Nothing sent as DBNull. No row, a null result or any exception, including a failed
        ' connection, all yield "0", so callers cannot tell "nothing found" from an error.
        Try
            Using con As New SqlConnection(SqlConstring)
                Using com As New SqlCommand(sql, con)
                    For i As Integer = 0 To values.Length - 1
                        com.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
                    Next
                    con.Open()
                    Dim result As Object = com.ExecuteScalar()
                    If result Is Nothing OrElse IsDBNull(result) Then Return "0"
                    Return result.ToString()
                End Using
            End Using
        Catch ex As Exception
            Return "0"
        End Try
    End Function

    '=============================================================================
    Function SUMTotal()
        ' Adds the InstallAmount cells of every schedule row, with blank cells counting as 0
        ' through Val, then rounds with Math.Round's default round-half-to-even, so a total of
        ' 1000.5 becomes 1000.
        SUMTotal = 0
        For Each row As DataGridViewRow In DataGridView2.Rows
            SUMTotal = Val(row.Cells("InstallAmount").Value) + Val(SUMTotal)
        Next
        SUMTotal = Math.Round(SUMTotal)
    End Function

    '=============================================================================
    'Here is sub to add value to database 
    Public Sub SAVERECORD()
        ' The header is written on its own connection without a transaction; SAVERECORDLoan then
        ' writes the installments in a separate transaction, so the two writes are not committed
        ' together.
        Dim SqlconSav As New SqlConnection
        SqlconSav.ConnectionString = SqlConstring
        SqlconSav.Open()
        Dim SqlcomSave As New SqlCommand
        SqlcomSave.Connection = SqlconSav
        SqlcomSave.CommandType = CommandType.Text
        Try
            SqlcomSave.CommandText = "Insert into Loans (LoanOrderNo,EmployeeCode,LoanOrderDate,FromMonth,InstallmentAmount,Note,InstallmentIn,ChPaymentSalar,AccFundID,LoansDone) Values (@LoanOrderNo,@EmployeeCode,@LoanOrderDate,@FromMonth,@InstallmentAmount,@Note,@InstallmentIn,@ChPaymentSalar,@AccFundID,@LoansDone)"
            ' Values are assigned below by position, so the order of these Add calls must match
            ' the index assignments.
            SqlcomSave.Parameters.Add("@LoanOrderNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlcomSave.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlcomSave.Parameters.Add("@LoanOrderDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlcomSave.Parameters.Add("@FromMonth", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlcomSave.Parameters.Add("@InstallmentAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlcomSave.Parameters.Add("@Note", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SqlcomSave.Parameters.Add("@InstallmentIn", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlcomSave.Parameters.Add("@ChPaymentSalar", SqlDbType.Bit).Direction = ParameterDirection.Input
            SqlcomSave.Parameters.Add("@AccFundID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlcomSave.Parameters.Add("@LoansDone", SqlDbType.Bit).Direction = ParameterDirection.Input


            ' FromMonth is stored as the picker's month text, a slash and the day string from
            ' GetAnyDays, so the stored value carries a day while the grid shows only the year and
            ' month.
            Dim LastDayOfMonth As String = Clsmain.GetAnyDays(CDate(DTADDMonth.Text), CalnderID)
            SqlcomSave.Parameters(0).Value = TxtOrderNo.Text
            SqlcomSave.Parameters(1).Value = CmbEmpNo.Text
            SqlcomSave.Parameters(2).Value = DtOrder.Text
            SqlcomSave.Parameters(3).Value = DTADDMonth.Text & "/" & LastDayOfMonth
            SqlcomSave.Parameters(4).Value = Val(TxtAmount.Text)
            SqlcomSave.Parameters(5).Value = TxtNote.Text
            SqlcomSave.Parameters(6).Value = Val(TxtInsNo.Text)
            SqlcomSave.Parameters(7).Value = ChkLeave.Checked
            ' The account is stored from the combo's SelectedValue, not its displayed text.
            SqlcomSave.Parameters(8).Value = CmbAccountName.SelectedValue
            SqlcomSave.Parameters(9).Value = ChDoneLoan.Checked
            Dim SavRowAffect As Integer = SqlcomSave.ExecuteNonQuery()
            ' Installments are written and browse mode restored only once the header row exists;
            ' on any exception the empty catch reports nothing and the form stays in edit mode.
            If SavRowAffect > 0 Then
                SAVERECORDLoan()
                TxtOrderNo.ReadOnly = True
                BTNENABLEDTRUE()
                LoadLeave()
                ' Reloading from the database replaces the in-memory schedule with saved rows
                ' whose paid and remaining amounts come from PayRoll.
                FillGridInsta(1)
                'This is sub check if it posted in documents tables
                PostGaid()
                'Make Sound when save data into database
                Beep()
                DataGridView2.ReadOnly = True
            End If
        Catch ex As Exception

        End Try
        SqlcomSave.Dispose()
        SqlconSav.Close()
    End Sub

    '=============================================================================
    'Here is sub to add value to database 
    Public Sub SAVERECORDLoan()
        ' Writes the installment schedule in one transaction: either every detail row is stored
        ' or, on any failure, all of them are rolled back together with the delete of the old
        ' rows.
        Dim SqlconSav As New SqlConnection
        SqlconSav.ConnectionString = SqlConstring
        SqlconSav.Open()
        Dim SqlcomSave As New SqlCommand
        SqlcomSave.Connection = SqlconSav
        Dim SQLtrans As SqlTransaction
        SQLtrans = SqlconSav.BeginTransaction
        SqlcomSave.Transaction = SQLtrans
        SqlcomSave.CommandType = CommandType.Text
        Try
            Dim SavRowAffect2 As Integer
            ' On update the loan's existing detail rows are deleted first and the whole grid is
            ' inserted again, so rows changed or removed in the grid are replaced rather than
            ' merged.
            If X = True Then
                SqlcomSave.Parameters.Clear()
                SqlcomSave.CommandText = "Delete from LoansDetails where EmployeeCode=@EmployeeCode and IDLoan=@IDLoan"
                SqlcomSave.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
                SqlcomSave.Parameters.AddWithValue("@IDLoan", TxtOrderNo.Text)
                SavRowAffect2 = SqlcomSave.ExecuteNonQuery()
                SqlcomSave.Parameters.Clear()
            ElseIf X = False Then
            End If

            SqlcomSave.CommandText = "Insert into LoansDetails (EmployeeCode,FromMonth,InstallmentAmount,PaymentAm,RemainAm,IDLoan) Values (@EmployeeCode,@FromMonth,@InstallmentAmount,@PaymentAm,@RemainAm,@IDLoan)"
            SqlcomSave.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlcomSave.Parameters.Add("@FromMonth", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlcomSave.Parameters.Add("@InstallmentAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlcomSave.Parameters.Add("@PaymentAm", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlcomSave.Parameters.Add("@RemainAm", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlcomSave.Parameters.Add("@IDLoan", SqlDbType.Int).Direction = ParameterDirection.Input

            ' Each grid row becomes one LoansDetails row holding the month text plus a slash and
            ' the GetAnyDays day, the installment, payment and remainder as shown in the grid, and
            ' the loan number in IDLoan.
            For mpjk = 0 To DataGridView2.Rows.Count - 1
                Dim LastDayOfMonth As String = Clsmain.GetAnyDays(CDate(DataGridView2.Rows(mpjk).Cells("MonthDate").Value), CalnderID)
                SqlcomSave.Parameters(0).Value = CmbEmpNo.Text
                SqlcomSave.Parameters(1).Value = DataGridView2.Rows(mpjk).Cells("MonthDate").Value & "/" & LastDayOfMonth
                SqlcomSave.Parameters(2).Value = Val(DataGridView2.Rows(mpjk).Cells("InstallAmount").Value)
                SqlcomSave.Parameters(3).Value = Val(DataGridView2.Rows(mpjk).Cells("PaymentAmount").Value)
                SqlcomSave.Parameters(4).Value = Val(DataGridView2.Rows(mpjk).Cells("RemainPa").Value)
                SqlcomSave.Parameters(5).Value = TxtOrderNo.Text
                SavRowAffect2 = SqlcomSave.ExecuteNonQuery()
            Next
            ' Commit is reached only after every row was inserted; an exception in any row skips
            ' it and goes to the rollback.
            SQLtrans.Commit()
            If SavRowAffect2 > 0 Then
            End If
        Catch ex As Exception
            SQLtrans.Rollback()
        End Try
        SqlcomSave.Dispose()
        SqlconSav.Close()
    End Sub
    '=============================================================================
    'Here is sub to add Edit RECORD in database
    Public Sub UPDATERECORD()
        ' Same steps as SAVERECORD, but the header selected by LoanOrderNo is updated, and
        ' SAVERECORDLoan then deletes the old installments before reinserting them because X is
        ' True.
        Dim SqlconSav As New SqlConnection
        SqlconSav.ConnectionString = SqlConstring
        SqlconSav.Open()
        Dim SqlcomSave As New SqlCommand
        SqlcomSave.Connection = SqlconSav
        SqlcomSave.CommandType = CommandType.Text
        Try
            ' The row is found by LoanOrderNo alone, so an update cannot change the loan number
            ' itself.
            SqlcomSave.CommandText = "UPDATE dbo.Loans SET    EmployeeCode=@EmployeeCode, LoanOrderDate=@LoanOrderDate,FromMonth=@FromMonth,Note=@Note,InstallmentAmount=@InstallmentAmount,InstallmentIn=@InstallmentIn,ChPaymentSalar=@ChPaymentSalar,AccFundID=@AccFundID,LoansDone=@LoansDone where  LoanOrderNo=@LoanOrderNo"
            SqlcomSave.Parameters.Add("@LoanOrderNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlcomSave.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlcomSave.Parameters.Add("@LoanOrderDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlcomSave.Parameters.Add("@FromMonth", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlcomSave.Parameters.Add("@InstallmentAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlcomSave.Parameters.Add("@Note", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SqlcomSave.Parameters.Add("@InstallmentIn", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlcomSave.Parameters.Add("@ChPaymentSalar", SqlDbType.Bit).Direction = ParameterDirection.Input
            SqlcomSave.Parameters.Add("@AccFundID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlcomSave.Parameters.Add("@LoansDone", SqlDbType.Bit).Direction = ParameterDirection.Input

            Dim LastDayOfMonth As String = Clsmain.GetAnyDays(CDate(DTADDMonth.Text), CalnderID)
            SqlcomSave.Parameters(0).Value = TxtOrderNo.Text
            SqlcomSave.Parameters(1).Value = CmbEmpNo.Text
            SqlcomSave.Parameters(2).Value = DtOrder.Text
            SqlcomSave.Parameters(3).Value = DTADDMonth.Text & "/" & LastDayOfMonth
            SqlcomSave.Parameters(4).Value = Val(TxtAmount.Text)
            SqlcomSave.Parameters(5).Value = TxtNote.Text
            SqlcomSave.Parameters(6).Value = Val(TxtInsNo.Text)
            SqlcomSave.Parameters(7).Value = ChkLeave.Checked
            SqlcomSave.Parameters(8).Value = CmbAccountName.SelectedValue
            SqlcomSave.Parameters(9).Value = ChDoneLoan.Checked
            Dim SavRowAffect As Integer = SqlcomSave.ExecuteNonQuery()
            ' If no header matched, nothing else happens and the form stays in edit mode.
            If SavRowAffect > 0 Then
                SAVERECORDLoan()
                LoadLeave()
                FillGridInsta(1)
                'This is sub check if it posted in documents tables
                PostGaid()
                TxtOrderNo.ReadOnly = True
                BTNENABLEDTRUE()
                Beep()
            End If
        Catch ex As Exception

        End Try
        SqlcomSave.Dispose()
        SqlconSav.Close()
    End Sub

    '=============================================================================
    'This is sub when you update
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    '=============================================================================
    'This is sub update record
    Public Sub BTNUPDATERECORD()
        ' Editing needs a loaded loan number; without one a message is shown and the mode is
        ' unchanged.
        If (TxtOrderNo.Text = "") Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Return
        End If
        X = True
        ' The grid opens for editing but its computed columns and the row number stay read-only,
        ' so only months and installment amounts can be typed.
        DataGridView2.ReadOnly = False
        DataGridView2.Columns("RemainPa").ReadOnly = True
        DataGridView2.Columns("PaymentAmount").ReadOnly = True
        DataGridView2.Columns("S").ReadOnly = True
        ' Order matters: BtnEnableFalse enables all inputs, then ReasOnlyDataGrid locks rows that
        ' already have payments and PostGaid locks fields of a posted loan or of one whose start
        ' month is already in payroll.
        BtnEnableFalse()
        ReasOnlyDataGrid()
        PostGaid()
    End Sub
    '=============================================================================
    'Here is if you undo record
    '=============================================================================
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    Public Sub BTNUNDORECORD()
        Try
            ' Restores browse mode and reloads the loan selected in DataGridView1 from the
            ' database, discarding unsaved changes; with no selected row the exception is
            ' swallowed after browse mode is already restored.
            BTNENABLEDTRUE()
            TxtOrderNo.ReadOnly = True
            ShowConData(DataGridView1.CurrentRow.Cells("LoanOrderNo").Value)
            FillGridInsta(1)
            'This is sub check if it posted in documents tables
            PostGaid()
        Catch ex As Exception

        End Try

    End Sub

    '=============================================================================
    'Here is BtnExit
    '=============================================================================
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    '=============================================================================
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Shortcuts mirror the buttons and respect their Enabled state: Enter moves focus as Tab does,
    ''' F2 new, F3 edit, F4 print, F5 save, F6 undo, F8 delete, Escape close; F10 always opens the
    ''' employee search and F12 only while CmbEmpNo is enabled. No branch returns True, so the
    ''' function always returns False.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If (keyData = Keys.Return) Then
            SendKeys.Send("{TAB}")
        End If
        If (keyData = Keys.F8) Then
            If (BtnDelete.Enabled = True) Then
                DELETEDRECORD()
            Else
                Return False
            End If
        End If
        If (keyData = Keys.F2) Then
            If (BtnNew.Enabled = True) Then
                BTNADDRECORD()
            Else
                Return False
            End If
        End If
        If (keyData = Keys.F4) Then
            If (BtnPrint.Enabled = True) Then
                BTNPRINTED()
            Else
                Return False
            End If
        End If
        If (keyData = Keys.F6) Then
            If (BtnUndo.Enabled = True) Then
                BTNUNDORECORD()
            Else
                Return False
            End If
        End If
        If (keyData = Keys.F3) Then
            If (BtnEdit.Enabled = True) Then
                BTNUPDATERECORD()
            Else
                Return False
            End If
        End If
        If (keyData = Keys.F10) Then
            BTNBROWSEEMPLOYEE()
        End If
        If (keyData = Keys.F5) Then
            If (BtnSave.Enabled = True) Then
                BTNSAVEANDUPDATERECORD()
            Else
                Return False
            End If
        End If

        If (keyData = Keys.Escape) Then
            If (BtnExit.Enabled = True) Then
                Me.Close()
            Else
                Return False
            End If
        End If
        If (keyData = Keys.F12) Then
            If (CmbEmpNo.Enabled = True) Then
                BTNBROWSEEMPLOYEE()
            End If
        End If
    End Function

    '=============================================================================
    Public Sub DELETEDRECORD()
        ' PostGaid runs first so the title and locked fields show the loan's posting state before
        ' the confirmation.
        PostGaid()
        If (TxtOrderNo.Text = "") Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Return
        End If
        Dim RET As String
        ' Only a Yes answer deletes; any other answer leaves the loan untouched.
        RET = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If RET = vbYes Then
            'Create object from sqlconnection class to Open connection
            Dim SqlconDel As New SqlConnection
            SqlconDel.ConnectionString = SqlConstring
            SqlconDel.Open()
            'Create object from sqlcommand class to execute SqlQuery 
            Dim SqlcomDel As New SqlCommand
            SqlcomDel.Connection = SqlconDel
            SqlcomDel.CommandType = CommandType.Text
            Try
                'Here is a sql statement to delete data
                SqlcomDel.CommandText = "Delete from dbo.Loans   where  LoanOrderNo =@LoanOrderNo and EmployeeCode=@EmployeeCode"
                SqlcomDel.Parameters.AddWithValue("@LoanOrderNo", TxtOrderNo.Text)
                SqlcomDel.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
                Dim DelRowAffect As Integer = SqlcomDel.ExecuteNonQuery()
                ' Inputs are cleared and the loan list and schedule reloaded only when a row was
                ' actually deleted; a database error shows the "not deleted" message instead.
                If DelRowAffect > 0 Then
                    'This Is sub clear Data
                    CLEARDATA()
                    LoadLeave()
                    FillGridInsta(1)
                    'This is sub check if it posted in documents tables
                    PostGaid()
                End If
            Catch ex As Exception
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            End Try
            SqlcomDel.Dispose()
            SqlconDel.Close()
        End If
    End Sub

    '=============================================================================
    'Here is sub to show data
    Function ShowConData(ByVal ConNo As String)

        Try
            ' The form is put into browse mode before loading, so opening a loan also ends any
            ' unfinished add or edit without saving it.
            BTNENABLEDTRUE()

            'Sql connection
            Dim SqlconStafsho As New SqlConnection
            SqlconStafsho.ConnectionString = SqlConstring
            'Sql command to write sql stat.
            Dim SqlcomStafsho As New SqlCommand
            SqlcomStafsho.Connection = SqlconStafsho
            'Open data base
            SqlconStafsho.Open()
            SqlcomStafsho.CommandText = "Select * from dbo.Loans where LoanOrderNo =@LoanOrderNo"
            ' A Nothing loan number is sent as an empty string.
            SqlcomStafsho.Parameters.AddWithValue("@LoanOrderNo", If(ConNo, ""))
            Dim Rss As SqlDataReader
            Rss = SqlcomStafsho.ExecuteReader
            ' Only the first matching row is used; when none matches, the controls keep their
            ' previous values, yet permissions, archive and posting state are still reapplied
            ' below.
            If Rss.Read Then
                CmbEmpNo.Text = Rss("EmployeeCode").ToString
                TxtOrderNo.Text = Rss("LoanOrderNo").ToString
                DtOrder.Text = Rss("LoanOrderDate").ToString
                ' Numeric columns pass through Val and are rounded to 2 decimals for display.
                TxtInsNo.Text = Math.Round(Val(Rss("InstallmentIn").ToString), 2)
                TxtAmount.Text = Math.Round(Val(Rss("InstallmentAmount").ToString), 2)
                TxtNote.Text = Rss("Note").ToString
                DTADDMonth.Text = Rss("FromMonth").ToString
                ' The bit columns come back as "True" or "False" text, which VB converts to
                ' Boolean on assignment.
                ChkLeave.Checked = Rss("ChPaymentSalar").ToString
                CmbAccountName.SelectedValue = Rss("AccFundID").ToString
                ChDoneLoan.Checked = Rss("LoansDone").ToString
                ' The saved schedule is loaded only for a loan with a nonzero installment count.
                If Not (Val(TxtInsNo.Text) = 0) Then
                    FillGridInsta(1)
                End If

            End If

            ' Applied after the data so permissions, archive locks and posting locks override the
            ' defaults set by BTNENABLEDTRUE.
            SetThisFormPermissions()
            'Here is a sub archive
            ArchiveFiles()
            'Here is a sub to show posted Gaid for this BillID
            PostGaid()
            Rss.Close()
            SqlconStafsho.Close()
        Catch ex As Exception

        End Try

    End Function
    '=============================================================================
    '                      Print RECORD in database
    '=============================================================================
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    Public Function BTNPRINTED()
        Try
            'Here to show option Print
            Dim FrmOptions As New FrmOptionsPrintSearch
            FrmOptions.EmpID = CmbEmpNo.Text
            FrmOptions.TypeFrm = "FrmLoan"
            FrmOptions.ShowDialog()
            Dim StrReportView As String = ""
            Dim Dataset_Report As New Reports.DSReport
            ' Single quotes are doubled because the employee code is placed inside a quoted SQL
            ' literal.
            Dim EmpCodeSql As String = CmbEmpNo.Text.Replace("'", "''")
            If FrmOptions.PrintOpID = "" Then
                Exit Function
            ElseIf FrmOptions.PrintOpID = "1" Then
                ' For each installment month, RemainAm is the installment minus payroll loan
                ' deductions from FromMonth through that month, and PaymentAm is that month's
                ' payroll deduction plus matching vouchers. CLng throws on an empty or non-numeric
                ' loan number, which ends the method in its empty catch.
                StrReportView = "Select LoanOrderNo,EmployeeCode,LoanOrderDate,InstallmentAmount,InstallmentAmountD,EmployeeNameA,EmployeeNameE,FromMonthD,InstallmentAmount-(select isnull(SUM(Loan),0)  from PayRoll where PayRoll.EmployeeCode=ViewLoanDetials.EmployeeCode and PayRoll.PayRollDate>=ViewLoanDetials.FromMonth and PayRoll.PayRollDate<=ViewLoanDetials.FromMonthD) as RemainAm,(select isnull(SUM(Loan),0)  from PayRoll where PayRoll.EmployeeCode=ViewLoanDetials.EmployeeCode and PayRoll.PayRollDate=ViewLoanDetials.FromMonthD)+(select isnull(SUM(VoucherTotal),0) As D from ViewAllVouchers_VouchersDetails where RefDocNo=ViewLoanDetials.EmployeeCode and RefDocDate=ViewLoanDetials.FromMonthD and FrmValueVoucher=1 and InvoiceNo=ViewLoanDetials.LoanOrderNo) as PaymentAm  from ViewLoanDetials where EmployeeCode='" & EmpCodeSql & "' and LoanOrderNo=" & CLng(TxtOrderNo.Text) & FrmOptions.SqlTypefrm & " order by FromMonthD"
            ElseIf FrmOptions.PrintOpID = "2" Then
                StrReportView = "Select LoanOrderNo,EmployeeCode,LoanOrderDate,InstallmentAmount,InstallmentAmountD,EmployeeNameA,EmployeeNameE,FromMonthD,InstallmentAmount-(select isnull(SUM(Loan),0)  from PayRoll where PayRoll.EmployeeCode=ViewLoanDetials.EmployeeCode and PayRoll.PayRollDate>=ViewLoanDetials.FromMonth and PayRoll.PayRollDate<=ViewLoanDetials.FromMonthD) as RemainAm,(select isnull(SUM(Loan),0)  from PayRoll where PayRoll.EmployeeCode=ViewLoanDetials.EmployeeCode and PayRoll.PayRollDate=ViewLoanDetials.FromMonthD)+(select isnull(SUM(VoucherTotal),0) As D from ViewAllVouchers_VouchersDetails where RefDocNo=ViewLoanDetials.EmployeeCode and RefDocDate=ViewLoanDetials.FromMonthD and FrmValueVoucher=1 and InvoiceNo=ViewLoanDetials.LoanOrderNo) as PaymentAm  from ViewLoanDetials where LoanOrderNo<>0 " & FrmOptions.SqlTypefrm & " order by FromMonthD"
            ElseIf FrmOptions.PrintOpID = "3" Then
                StrReportView = "Select LoanOrderNo,EmployeeCode,LoanOrderDate,InstallmentAmount,InstallmentAmountD,EmployeeNameA,EmployeeNameE,FromMonthD,InstallmentAmount-(select isnull(SUM(Loan),0)  from PayRoll where PayRoll.EmployeeCode=ViewLoanDetials.EmployeeCode and PayRoll.PayRollDate>=ViewLoanDetials.FromMonth and PayRoll.PayRollDate<=ViewLoanDetials.FromMonthD) as RemainAm,(select isnull(SUM(Loan),0)  from PayRoll where PayRoll.EmployeeCode=ViewLoanDetials.EmployeeCode and PayRoll.PayRollDate=ViewLoanDetials.FromMonthD)+(select isnull(SUM(VoucherTotal),0) As D from ViewAllVouchers_VouchersDetails where RefDocNo=ViewLoanDetials.EmployeeCode and RefDocDate=ViewLoanDetials.FromMonthD and FrmValueVoucher=1 and InvoiceNo=ViewLoanDetials.LoanOrderNo) as PaymentAm  from ViewLoanDetials where EmployeeCode='" & EmpCodeSql & "' " & FrmOptions.SqlTypefrm & " order by FromMonthD"
            End If
            Dim ReportName As String = ""
            ' The report file follows the language; any other language leaves ReportName empty.
            If (currentLanguage = "ar-Sa") Then
                ReportName = Application.StartupPath & "\RbtLoansOrder.rpt"
            ElseIf (currentLanguage = "en-Us") Then
                ReportName = Application.StartupPath & "\RbtLoansOrderEng.rpt"
            End If
            Dim ClsReports As New Reports.ClsReport
            ClsReports.SetvaluesForReport(StrReportView, Dataset_Report, ReportName, "ViewLoanDetials")
            Dim frmRpt As New Reports.FrmMainReport
            frmRpt.Show()
        Catch ex As Exception
        End Try
    End Function
    '=============================================================================
    Private Sub TxtBranchPhone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtOrderNo.KeyPress, TxtInsNo.KeyPress, TxtAmount.KeyPress
        ' Accepts Enter, the null character, Backspace and characters IsNumeric accepts; every
        ' other key is marked handled and dropped.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not (IsNumeric(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub


    Private Sub LoadLeave()
        ' The Payment and Remain columns are constant zeros here; real per-installment figures
        ' come from FillGridInsta(1).
        Ad = New SqlDataAdapter("Select LoanOrderNo,LoanOrderDate,InstallmentIn,InstallmentAmount,0 as Payment,0 as Remain from Loans where EmployeeCode =@EmployeeCode", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
        cmd = New SqlCommandBuilder(Ad)
        ' Tb is cleared before filling so the previous employee's rows do not accumulate; TbL is
        ' cleared too, which empties the schedule grid until a loan is shown again.
        Tb.Clear()
        TbL.Clear()
        Ad.Fill(Tb)
        DataGridView1.DataSource = Tb
    End Sub

    '=============================================================================
    Public Sub FillComboBoxes()
        Dim DsCombo As New DataSet
        ' The second column passed is EmployeeCode for both combos; only the first differs, the
        ' code for CmbEmpNo and the Arabic or English name, by language, for CmbEmpName.
        Clsmain.FILLCOMBOBOX6("ViewEmployessStatus", "EmployeeCode", "EmployeeCode", "Active", 0, CmbEmpNo)
        If (currentLanguage = "ar-Sa") Then
            Clsmain.FILLCOMBOBOX6("ViewEmployessStatus", "EmployeeNameA", "EmployeeCode", "Active", 0, CmbEmpName)
        Else
            Clsmain.FILLCOMBOBOX6("ViewEmployessStatus", "EmployeeNameE", "EmployeeCode", "Active", 0, CmbEmpName)
        End If
    End Sub

    ''' <summary>
    ''' Returns the index of the DataGridView1 row whose LoanOrderNo equals It, compared as text
    ''' without case, and makes that row current; when nothing matches, the empty result makes CInt
    ''' throw and the selection stays as it was.
    ''' </summary>
    Function MoveRecord(ByVal It As String) As String
        Try
            MoveRecord = ""
            For Each Row As DataGridViewRow In DataGridView1.Rows
                If Row.Cells("LoanOrderNo").Value = It Then
                    MoveRecord = Row.Cells("LoanOrderNo").RowIndex.ToString
                    Exit For
                End If
            Next
            DataGridView1.CurrentCell = DataGridView1(1, CInt(MoveRecord))
        Catch ex As Exception

        End Try

    End Function
    '=============================================================================
    'This is sub check if it posted in documents tables
    Sub PostGaid()
        Try
            ' Nothing is checked or locked while no loan number is loaded.
            If (TxtOrderNo.Text <> "") Then
                Dim PostStr As String = ""
                ' A nonzero result from DocmentPost is shown in the title and locks the amount,
                ' the account and delete, overriding buttons enabled earlier.
                PostStr = Clsmain.DocmentPost(BranchID, FinancialID, TxtOrderNo.Text, 101)
                If (PostStr <> 0) Then
                    Me.Text = Clsmain.GetMsg("Loans") & " | " & Clsmain.GetMsg("PostInvoice") & " : " & PostStr
                    TxtAmount.Enabled = False
                    CmbAccountName.Enabled = False
                    BtnDelete.Enabled = False
                Else
                    Me.Text = Clsmain.GetMsg("Loans") & " | " & Clsmain.GetMsg("NotPostInvoice")
                End If

                ' Second check: if payroll already exists for this employee on the start month's
                ' end date, the start month, amount and installment count are locked as well.
                Dim LastDayOfMonth As String = Clsmain.GetAnyDays(CDate(DTADDMonth.Text), CalnderID)
                PostStr = QueryScalar("Select count(*) from PayRoll where EmployeeCode=@p0 and PayRollDate=@p1", CmbEmpNo.Text, DTADDMonth.Text & "/" & LastDayOfMonth)
                If (PostStr <> 0) Then
                    DTADDMonth.Enabled = False
                    TxtAmount.Enabled = False
                    TxtInsNo.Enabled = False
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub
    '=============================================================================
    'Here is a sub archive
    Sub ArchiveFiles()
        ' When FYear is set, every button that changes data is disabled whatever the permissions;
        ' it runs after SetThisFormPermissions in the load and in ShowConData, so it has the last
        ' word.
        If FYear Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    '========================================================================
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    Public Sub BTNADDRECORD()
        ' X False routes the next save to SAVERECORD, which inserts.
        X = False
        CLEARDATA()
        'This is sub check if it posted in documents tables
        PostGaid()
        ' Edit mode is set before the dates are filled; setting DTADDMonth raises its ValueChanged
        ' handler, which rebuilds the schedule only while BtnSave is enabled.
        BtnEnableFalse()
        ' The next loan number comes from Clsmain.MaxRecordC2 over Loans.LoanOrderNo.
        TxtOrderNo.Text = Clsmain.MaxRecordC2("Loans", "LoanOrderNo")
        TxtOrderNo.Focus()
        DtOrder.Text = Format(Now, "yyyy/MM/dd")
        DTADDMonth.Text = Format(Now, "yyyy/MM")
        ChkLeave.Checked = False
        ' The done flag starts checked only for users whose permission enabled the box in
        ' BtnEnableFalse.
        If ChDoneLoan.Enabled = True Then
            ChDoneLoan.Checked = True
        End If
        ' Empties the schedule grid so the new loan has no rows until an amount and count are
        ' entered.
        TbL.Clear()
    End Sub
    '=============================================================================
    Private Sub CmbEmpNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbEmpNo.SelectedIndexChanged
        Try
            ' The account combo is refilled from MainData using the BranchID read for this
            ' employee from EmployeesDetails, so the accounts offered depend on the employee.
            Clsmain.FILLCOMBOBOX8("MainData", "MName", "MAccID", "MFrmValue", "0", "MBranchID", Clsmain.GetEnter4("EmployeesDetails", "BranchID", "EmployeeCode", CmbEmpNo.Text), CmbAccountName)
            If (currentLanguage = "ar-Sa") Then
                CmbEmpName.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeNameA", "EmployeeCode", CmbEmpNo.Text)
            Else
                CmbEmpName.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeNameE", "EmployeeCode", CmbEmpNo.Text)
            End If
            ' Reloads the loan list, then shows the loan that is current in DataGridView1; any
            ' failure clears the inputs.
            LoadLeave()
            If (Not DataGridView1 Is Nothing) AndAlso (Not DataGridView1.CurrentRow Is Nothing) Then
                ShowConData(DataGridView1.CurrentRow.Cells("LoanOrderNo").Value)
            End If
        Catch ex As Exception
            CLEARDATA()
        End Try

    End Sub

    Private Sub CmbEmpName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbEmpName.SelectionChangeCommitted
        Try
            If (currentLanguage = "ar-Sa") Then
                ' The code is looked up from the displayed name in the current language; setting
                ' CmbEmpNo.Text can also raise CmbEmpNo_SelectedIndexChanged, which repeats the
                ' loading below.
                CmbEmpNo.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeCode", "EmployeeNameA", CmbEmpName.Text)
            Else
                CmbEmpNo.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeCode", "EmployeeNameE", CmbEmpName.Text)
            End If
            LoadLeave()
            ShowConData(DataGridView1.CurrentRow.Cells("LoanOrderNo").Value)
        Catch ex As Exception
            CLEARDATA()
        End Try
    End Sub

    ''' <summary>
    ''' Attached to the same three text boxes as TxtBranchPhone_KeyPress; both handlers run for each
    ''' key and neither resets e.Handled, so a character is kept only if both allow it. This one
    ''' allows digits, the period and Backspace.
    ''' </summary>
    Private Sub TxtContNo_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtOrderNo.KeyPress, TxtInsNo.KeyPress, TxtAmount.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub DataGridView1_CellBorderStyleChanged(sender As Object, e As EventArgs) Handles DataGridView1.CellBorderStyleChanged

    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            ' ShowConData already reloads the schedule when the installment count is nonzero; the
            ' extra call also reloads it when the count is zero.
            ShowConData(DataGridView1.CurrentRow.Cells("LoanOrderNo").Value)
            FillGridInsta(1)
        Catch ex As Exception

        End Try
    End Sub
    '=========================================================================================================
    Private Sub FillGridInsta(ByVal T As Short)
        Try
            Dim da As SqlDataAdapter
            ' T is a Short compared with "0", which VB converts for the comparison: 0 generates a
            ' new schedule, any other value loads the saved one.
            If T = "0" Then
                ' Supplies the table's MonthDate, InstallAmount, PaymentAmount and RemainPa
                ' columns; the loop below adds the generated rows.
                da = New SqlDataAdapter("select  SUBSTRING(FromMonth,0,8) as MonthDate ,InstallmentAmount as InstallAmount, PaymentAm  as  PaymentAmount,RemainAm as RemainPa  from LoansDetails where IDLoan=0", SqlConstring)
            Else
                ' SQL Server's SUBSTRING(FromMonth,0,8) returns the first 7 characters, turning a
                ' stored yyyy/MM/dd value into yyyy/MM. PaymentAmount is the employee's PayRoll
                ' loan deduction on exactly the installment's stored date, and RemainPa is the
                ' installment minus it.
                da = New SqlDataAdapter("select  SUBSTRING(FromMonth,0,8) as MonthDate ,InstallmentAmount as InstallAmount,(select isnull(SUM(Loan),0) As D from PayRoll where EmployeeCode=@EmployeeCode and PayRollDate=LoansDetails.FromMonth) as PaymentAmount,InstallmentAmount-(select isnull(SUM(Loan),0) As D from PayRoll where EmployeeCode=@EmployeeCode and  PayRollDate=LoansDetails.FromMonth) as RemainPa  from LoansDetails where EmployeeCode=@EmployeeCode and IDLoan=@IDLoan ", SqlConstring)
                da.SelectCommand.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
                da.SelectCommand.Parameters.AddWithValue("@IDLoan", TxtOrderNo.Text)
            End If
            Dim cmdbu As SqlCommandBuilder = New SqlCommandBuilder(da)
            ' Clearing first means each call replaces the table's rows rather than appending to
            ' them.
            TbL.Clear()
            da.Fill(TbL, "Loans")
            Dim index As Integer = 0
            Dim FristMonth As String = ""
            Dim Amount As Double = 0
            Dim DateMonth As String = ""
            Dim Remains As Double = 0
            Dim Payments As Double = 0
            If T = "0" Then
                index = 1
                ' Each installment is the amount divided by the count, rounded to 2 decimals; 1000
                ' over 6 gives 166.67, so six rows total 1000.02, which Validations accepts
                ' because SUMTotal rounds it to 1000.
                Amount = Math.Round(Val(TxtAmount.Text) / Val(TxtInsNo.Text), 2)
                Dim LastDayOfMonth As String = Clsmain.GetAnyDays(CDate(DTADDMonth.Text), CalnderID)
                DateMonth = DTADDMonth.Text & "/" & LastDayOfMonth
                ' One row per installment, index 1 up to the count; the first row uses the
                ' picker's month and each later row the next month.
                While Val(TxtInsNo.Text) >= (index)
                    ' Payroll deductions already recorded on that date show as paid, and the
                    ' remainder is the installment minus them.
                    Payments = CDbl(QueryScalar("select isnull(SUM(Loan),0) As D from PayRoll where EmployeeCode= @p0 and PayRollDate=@p1", CmbEmpNo.Text, DateMonth))
                    Remains = Val(Amount) - Val(Payments)
                    Dim fg As DataRow = TbL.Tables("Loans").NewRow
                    fg("MonthDate") = Format(DateAdd("M", 0, DateMonth), "yyyy/MM")
                    fg("InstallAmount") = Math.Round(Val(Amount), 2)
                    fg("PaymentAmount") = Math.Round(Val(Payments), 2)
                    fg("RemainPa") = Math.Round(Val(Remains), 2)
                    TbL.Tables("Loans").Rows.Add(fg)
                    index = index + 1
                    ' DateAdd moves one calendar month; a day that does not exist in the next
                    ' month is cut to that month's last day, and the shorter day then carries into
                    ' the later months.
                    DateMonth = Format(DateAdd("M", 1, DateMonth), "yyyy/MM/dd")
                End While
            Else
            End If
            DataGridView2.DataSource = TbL.Tables("Loans")
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Acts only in add or edit mode, while BtnSave is enabled. A change of count, amount or start
    ''' month regenerates the whole schedule, discarding manual edits made in the grid.
    ''' </summary>
    Private Sub TxtInsNo_TextChanged(sender As Object, e As EventArgs) Handles TxtInsNo.TextChanged, TxtAmount.TextChanged
        If BtnSave.Enabled = True Then
            ' The count is capped at 100; assigning the text raises this handler again, which
            ' rebuilds the schedule for 100 installments before the outer call does the same.
            If Val(TxtInsNo.Text) > 100 Then
                TxtInsNo.Text = 100
            End If
            ' With a zero count there is nothing to divide by, so the grid is left as it is.
            If Not Val(TxtInsNo.Text) = 0 Then
                FillGridInsta(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Re-spreads the loan after row RD was edited: rows up to RD keep their amounts and are
    ''' summed, and every later row gets an equal share of the rest. With an amount of 1200 in four
    ''' rows and row 0 changed to 600, rows 1 to 3 each get (1200-600)/(4-0-1) = 200. Remainders are
    ''' recomputed on every row.
    ''' </summary>
    Function Loansddd(ByVal RD As Short)
        Try
            Dim SumPrice As Double, Amount As Double
            SumPrice = 0
            Amount = 0
            For Each row As DataGridViewRow In DataGridView2.Rows
                If row.Index > RD Then
                    If (Val(Amount) = 0) Then
                        ' The share is computed once, at the first row after RD, and reused for
                        ' the remaining rows.
                        Amount = Math.Round(((Val(TxtAmount.Text) - Val(SumPrice)) / ((DataGridView2.Rows.Count - RD) - 1)), 2)
                    End If
                    row.Cells("InstallAmount").Value = Val(Amount)
                    row.Cells("RemainPa").Value = (Val(row.Cells("InstallAmount").Value) - Val(row.Cells("PaymentAmount").Value))
                Else
                    SumPrice = Val(row.Cells("InstallAmount").Value) + Val(SumPrice)
                    row.Cells("RemainPa").Value = (Val(row.Cells("InstallAmount").Value) - Val(row.Cells("PaymentAmount").Value))
                End If
            Next
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Handling DataError keeps the grid from showing its default error dialog, so bad cell input
    ''' is silently ignored.
    ''' </summary>
    Private Sub DataGridView2_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DataGridView2.DataError
        Try
        Catch EX As Exception
            EX.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' Renumbers the S column 1, 2, 3 over all real rows on every addition, skipping the
    ''' placeholder new row, so the numbers stay in sequence after sorting or regeneration.
    ''' </summary>
    Private Sub DataGridView2_RowsAdded(ByVal sender As Object, ByVal e As DataGridViewRowsAddedEventArgs) Handles DataGridView2.RowsAdded
        Dim index As Integer
        Try
            index = 1
            For Each row As DataGridViewRow In DataGridView2.Rows
                'This section clarification by setting row header Auto ,  So now I can sort the rows and it reindex in ascending order
                If Not row.IsNewRow Then
                    row.Cells("S").Value = index
                    index = index + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' A new start month follows the same path as a new count or amount, so in edit mode the
    ''' schedule is rebuilt from that month.
    ''' </summary>
    Private Sub DTADDMonth_ValueChanged(sender As Object, e As EventArgs) Handles DTADDMonth.ValueChanged
        Try
            TxtInsNo_TextChanged(sender, e)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Opens the search dialog with Frm "9"; any result other than "0" goes into CmbEmpNo.Text,
    ''' which can then raise the employee selection handler and reload the loan list.
    ''' </summary>
    Public Sub BTNBROWSEEMPLOYEE()
        Dim FrmSearchD As New FrmSearchData
        FrmSearchD.Frm = "9"
        FrmSearchD.ShowDialog()
        If FrmSearchD.NOR <> "0" Then
            CmbEmpNo.Text = FrmSearchD.NOR
        End If
    End Sub
    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click
        BTNBROWSEEMPLOYEE()
    End Sub
    ''' <summary>
    ''' Rows that already carry a payment get their month and installment locked, so an edit can
    ''' change only unpaid installments.
    ''' </summary>
    Public Sub ReasOnlyDataGrid()
        For Each row As DataGridViewRow In DataGridView2.Rows
            If Not (Val(row.Cells("PaymentAmount").Value) = 0) Then
                row.Cells("MonthDate").ReadOnly = True
                row.Cells("InstallAmount").ReadOnly = True
            End If
        Next
    End Sub
    '=========================================================================================================
    Private Sub DataGridView2_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellValidated
        ' Reacts only in edit mode, after a schedule cell's edit is committed.
        Dim datecell As String
        Dim datecellindex As Integer
        Try
            ' The month is read from the current row, which is the cell just validated.
            datecell = DataGridView2.CurrentRow.Cells("MonthDate").Value.ToString()
            datecellindex = e.RowIndex
            If BtnSave.Enabled = True Then
                ' Column indexes are compared with their text form, which VB converts back to
                ' numbers. A changed installment amount re-spreads the rest of the loan through
                ' Loansddd.
                If (e.ColumnIndex = DataGridView2.Columns("InstallAmount").Index.ToString()) Then
                    Loansddd(CShort(datecellindex))
                Else
                    If (e.ColumnIndex = DataGridView2.Columns("PaymentAmount").Index.ToString()) Then
                        ' A payment larger than its installment is cut down to the installment; in
                        ' that branch RemainPa is not recomputed.
                        If (Val(DataGridView2.CurrentRow.Cells("InstallAmount").Value.ToString()) < Val(DataGridView2.CurrentRow.Cells("PaymentAmount").Value.ToString)) Then
                            DataGridView2.CurrentRow.Cells("PaymentAmount").Value = DataGridView2.CurrentRow.Cells("InstallAmount").Value.ToString()
                        Else
                            DataGridView2.CurrentRow.Cells("RemainPa").Value = Val(DataGridView2.CurrentRow.Cells("InstallAmount").Value.ToString()) - Val(DataGridView2.CurrentRow.Cells("PaymentAmount").Value.ToString)
                        End If
                    End If
                End If
                ' A changed month renumbers every following row as consecutive months: if row 2 is
                ' set to month M, rows 3, 4 and on become M+1, M+2 and so on, each shown as
                ' yyyy/MM.
                If (e.ColumnIndex = DataGridView2.Columns("MonthDate").Index.ToString()) Then
                    For Each row As DataGridViewRow In DataGridView2.Rows
                        If row.Index > datecellindex Then
                            datecell = DateAdd("M", 1, datecell)
                            row.Cells("MonthDate").Value = Format(DateAdd("M", 0, datecell), "yyyy/MM")
                        End If
                    Next
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellClick
    End Sub

End Class
