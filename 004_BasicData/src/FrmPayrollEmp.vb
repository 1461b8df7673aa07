' A Windows Forms screen that loads, computes, saves, deletes and prints one employee's payroll
' row for a chosen month. Choosing an employee or a month runs ShowData. ShowData first looks for
' a saved PayRoll row keyed by employee code and a date built from the month picker text plus
' TxtDay. Only when no row exists does it call ShowPayAll, which computes figures from the
' dbo.PayrollDes database function, paid leave in LeaveOrder and hire-date proration. The amount
' boxes feed TxtNet through one shared TextChanged handler, and TxtNet feeds the amount label.
' Option Compare Text makes every string =, < and > in this file a case-insensitive text
' comparison.
Option Compare Text
Imports System.Data.SqlClient
Imports Reports

Public Class FrmPayrollEmp
    Dim X As Boolean = True
    Dim Clsmain As New Classes.ClsClasses
    Dim PermData As New Classes.ClsPermissions
    Dim CLsYear As New Classes.ClsFinancialYear
    ''' <summary>
    ''' Work table reused by GetDataLeave; it is cleared before each fill, so rows from an earlier
    ''' employee or month never add into a later total.
    ''' </summary>
    Dim Tb As New DataTable
    ''' <summary>
    ''' Set by a caller before the form loads to open a given employee and month. Its default is
    ''' "0", not empty, so the Load branch that applies it runs on every load.
    ''' </summary>
    Public EmplNo As String = "0"
    Public EmplDateSal As String = ""
    ''' <summary>
    ''' Load order matters: lookups and the picker format come first, then currency names (needed
    ''' before TxtNet changes), then browse-mode buttons, then permissions, then the employee lists,
    ''' and only then the preset employee.
    ''' </summary>
    Private Sub FrmPayrollEmp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Stores the user's HR permission text for this branch in the shared PermissionString,
        ' which SetThisFormPermissions reads each time it runs.
        PermissionString = Clsmain.GetEnter6("UserDataPermissionHR", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX8("MainData", "MName", "MAccID", "MFrmValue", "0", "MBranchID", BranchID, "Order by MAccID", CmbFund)
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDName", "MDDValueNo", "MDDFrmValue", "1", CmbType)
            Clsmain.FILLCOMBOBOX4("BankData", "BankName", "BankID", CmbBank)
        Else
            Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MAccID", "MFrmValue", "0", "MBranchID", BranchID, "Order by MAccID", CmbFund)
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDNameEng", "MDDValueNo", "MDDFrmValue", "1", CmbType)
            Clsmain.FILLCOMBOBOX4("BankData", "BankNameEng", "BankID", CmbBank)
        End If
        ' A setting of "0" gives the year-first picker format and any other value gives
        ' month-first. GetData depends on this when it splits the text to find the month.
        CalnderID = Clsmain.GetEnter2("SettingSystem", "TypeCalendarNo")
        If CalnderID = "0" Then
            DTPPay.CustomFormat = "yyyy/MM"
        Else
            DTPPay.CustomFormat = "MM/yyyy"
        End If
        GetCyrrency()
        BTNENABLEDTRUE()
        ' Runs after BTNENABLEDTRUE because that method enables Edit, Delete and Print
        ' unconditionally; these permission checks then narrow them.
        SetThisFormPermissions()
        FillComboBoxes()
        ' Pushes the caller's employee and month into the controls. Setting DTPPay.Text can raise
        ' the picker's change events, which reload the data. GetData then refreshes the month name
        ' and day value.
        If EmplNo <> "" Then
            CmbEmpNo.Text = EmplNo
            If currentLanguage = "ar-Sa" Then
                CmbEmpName.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeNameA", "EmployeeCode", CmbEmpNo.Text)
            Else
                CmbEmpName.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeNameE", "EmployeeCode", CmbEmpNo.Text)
            End If
            DTPPay.Text = EmplDateSal
            GetData()
        End If
    End Sub
    ''' <summary>
    ''' Each button is enabled only when ClsPermissions.HasPermission finds its numeric code in
    ''' PermissionString. ShowSavePay calls this again after every load, so the posting and archive
    ''' checks that follow it can disable buttons again.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim Util As New Classes.ClsPermissions
        BtnEdit.Enabled = Util.HasPermission(PermissionString, 260)
        BtnDelete.Enabled = Util.HasPermission(PermissionString, 259)
        BtnPrint.Enabled = Util.HasPermission(PermissionString, 261)
    End Sub
    ''' <summary>
    ''' Counts the paid-leave days that fall inside the selected pay month for one employee.
    ''' LeaveOrder rows marked paid whose span overlaps the month, from its first day to the day
    ''' value, are read into Tb. Each row is then classed by whether its start and end months equal
    ''' the picker's month. The result is returned as an untyped value that ShowPayAll passes
    ''' through Val. If an exception occurs, the value built so far is returned, starting from "0".
    ''' </summary>
    Public Function GetDataLeave(ByVal EmpID As String)
        Try
            GetDataLeave = "0"
            ' This day value closes the month range in the query and the partial-leave counts. The
            ' other methods use it the same way.
            Dim DAYMONTH As String = Clsmain.GetAnyDays(DTPPay.Text, CalnderID)
            Dim dtStart As DateTime = Nothing
            Dim dtEnd As DateTime = Nothing
            Dim Sqlcon1 As New SqlConnection
            Dim SqlDt1 As SqlDataAdapter
            Dim Sqlcom1 As New SqlCommand
            Sqlcon1.ConnectionString = SqlConstring
            If Sqlcon1.State = ConnectionState.Closed Then
                Sqlcon1.Open()
            End If
            Sqlcom1 = Sqlcon1.CreateCommand
            Sqlcom1.CommandType = CommandType.Text
            ' The overlap test keeps a leave when it starts on or before the month's last day and
            ' returns on or after its first day. For example, a leave from before the month that
            ' ends inside it still counts.
            Sqlcom1.CommandText = "Select * from LeaveOrder where EmployeeCode =@EmployeeCode and ChPayment='True' and LeaveStart <=@DateEnd and ReDate>=@DateStart"
            Sqlcom1.Parameters.AddWithValue("@EmployeeCode", EmpID)
            Sqlcom1.Parameters.AddWithValue("@DateEnd", DTPPay.Text & "/" & DAYMONTH)
            Sqlcom1.Parameters.AddWithValue("@DateStart", DTPPay.Text & "/01")
            ' The adapter's select command is replaced with the parameterised command; without
            ' this the two date parameters and the employee parameter would not reach the query.
            SqlDt1 = New SqlDataAdapter(Sqlcom1.CommandText, Sqlcon1)
            SqlDt1.SelectCommand = Sqlcom1
            Tb.Clear()
            SqlDt1.Fill(Tb)
            For i = 0 To Tb.Rows.Count - 1
                dtStart = Tb.Rows(i)("LeaveStart")
                dtEnd = Tb.Rows(i)("ReDate")
                ' Only month numbers are compared here, taken from DTPPay.Value and from each
                ' row's LeaveStart and ReDate.
                If DTPPay.Value.Month = dtStart.Month And DTPPay.Value.Month = dtEnd.Month Then
                    GetDataLeave = Val(Tb.Rows(i)("CountDayLeave").ToString) + Val(GetDataLeave)
                ElseIf DTPPay.Value.Month = dtStart.Month And DTPPay.Value.Month <> dtEnd.Month Then
                    ' The leave starts this month and ends later, so the days from LeaveStart
                    ' through the month's last day are counted inclusively. A start on day 25 of a
                    ' 30-day month gives DateDiff 5, plus 1, which is 6 days.
                    GetDataLeave = Val(DateDiff("D", Tb.Rows(i)("LeaveStart").ToString, DTPPay.Text & "/" & DAYMONTH) + 1) + Val(GetDataLeave)
                ElseIf DTPPay.Value.Month <> dtStart.Month And DTPPay.Value.Month = dtEnd.Month Then
                    ' The leave started in an earlier month and ends this month, so the days are
                    ' counted from the 1st to ReDate. A return on day 4 gives DateDiff 3.
                    GetDataLeave = Val(DateDiff("D", DTPPay.Text & "/01", Tb.Rows(i)("ReDate").ToString)) + Val(GetDataLeave)
                Else
                    ' Both ends fall in other months, so the leave covers the whole pay month and
                    ' the result becomes the month's day count.
                    GetDataLeave = DAYMONTH
                End If
            Next
            Sqlcon1.Close()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Blanks every TextBox and ComboBox directly on the form and one container level below.
    ''' Controls nested deeper are left as they are.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctrl In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
            For Each Ctl As Control In ctrl.Controls
                If TypeOf Ctl Is TextBox Or TypeOf Ctl Is ComboBox Then
                    Ctl.Text = ""
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Browse mode: record buttons and the employee pickers are usable, and Save, Undo and every
    ''' payment-detail input are locked. Permission, archive and posting checks can disable buttons
    ''' again afterwards.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        CmbEmpNo.Enabled = True
        CmbEmpName.Enabled = True
        CmbTypePay.Enabled = False
        CmbType.Enabled = False
        CmbBank.Enabled = False
        CmbFund.Enabled = False
        TxtCheckNo.Enabled = False
        DtCheck.Enabled = False
    End Sub
    ''' <summary>
    ''' Edit mode: Save and Undo come on, and Edit, Delete, Print and Exit go off, so the screen
    ''' cannot be closed or the row deleted while changes are pending. The payment inputs are
    ''' unlocked.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        CmbEmpNo.Enabled = True
        CmbEmpName.Enabled = True
        CmbTypePay.Enabled = True
        CmbType.Enabled = True
        CmbBank.Enabled = True
        CmbFund.Enabled = True
        TxtCheckNo.Enabled = True
        DtCheck.Enabled = True
    End Sub
    ''' <summary>
    ''' Saving runs only when Validations passes. Both the Save button and F5 come through here.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            SAVERECORD()
        End If
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' The cash-fund check applies only when CmbTypePay is on its second entry. The pay month's
    ''' first day, text built from the picker plus "/01", must then lie inside the bounds that
    ''' GetFinancialYear loads for FinancialID. The first failing check focuses its control and
    ''' returns False.
    ''' </summary>
    Public Function Validations() As Boolean
        Dim Ret As Boolean
        Ret = True
        If CmbTypePay.SelectedIndex = 1 Then
            If CmbFund.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("CashFundN"), Clsmain.GetMsg("HeaderRepN"))
                CmbFund.Focus()
                Ret = False
                Return Ret
            End If
        End If
        CLsYear.GetFinancialYear(FinancialID)
        If DTPPay.Text & "/01" > CLsYear.DateEndYear Or DTPPay.Text & "/01" < CLsYear.DateStartYear Then
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
            DTPPay.Focus()
            Ret = False
        Else
        End If
        Return Ret
    End Function
    ''' <summary>
    ''' Writes the on-screen payroll as the single row for this employee and date. A delete followed
    ''' by an insert inside one transaction means re-saving replaces the row rather than adding a
    ''' second one.
    ''' </summary>
    Public Sub SAVERECORD()
        Dim SqlConn1 As New SqlConnection
        SqlConn1.ConnectionString = SqlConstring
        SqlConn1.Open()
        Dim SqlCom1 As New SqlCommand
        SqlCom1.Connection = SqlConn1
        ' The delete and the insert share this transaction, so a failing insert rolls back the
        ' delete and the old row survives.
        Dim SqlTran1 As SqlTransaction = SqlConn1.BeginTransaction
        SqlCom1.Transaction = SqlTran1
        SqlCom1.CommandType = CommandType.Text
        Try
            ' The key is the employee code plus the date text built from the picker and TxtDay.
            ' ShowSavePay and the print query look rows up by this same text.
            SqlCom1.CommandText = "Delete from dbo.PayRoll   Where  PayRollDate =@PayRollDate and EmployeeCode=@EmployeeCode"
            SqlCom1.Parameters.AddWithValue("@PayRollDate", DTPPay.Text & "/" & TxtDay.Text)
            SqlCom1.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
            Dim n1 As Integer = SqlCom1.ExecuteNonQuery()
            SqlCom1.Parameters.Clear()
            ' The parameters below are filled by position, so the Add order must match the index
            ' used in each later Value assignment. For example, index 15, BankID, receives
            ' CmbFund's value.
            SqlCom1.CommandText = "Insert into PayRoll (EmployeeCode,PayRollDate,BasicSalary,HousingAllow,TransAllow,BonusAmount,TotalOverTime,TotalDeduction,Loan,TotalPay,TotalOverTimeHours,TotalDeductionDay,PaymentType,CheckNo,CheckDate,BankID,Notes,OtherAllow,HealthInsurance,AbesnAmount,PaySales,OpenBalance,Socialinsurance,AllowanceLeave,AllowanceLeaveNo,WorkDayNo) Values (@EmployeeCode,@PayRollDate,@BasicSalary,@HousingAllow,@TransAllow,@BonusAmount,@TotalOverTime,@TotalDeduction,@Loan,@TotalPay,@TotalOverTimeHours,@TotalDeductionDay,@PaymentType,@CheckNo,@CheckDate,@BankID,@Notes,@OtherAllow,@HealthInsurance,@AbesnAmount,@PaySales,@OpenBalance,@Socialinsurance,@AllowanceLeave,@AllowanceLeaveNo,@WorkDayNo)"
            SqlCom1.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@PayRollDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@BasicSalary", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@HousingAllow", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@TransAllow", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@BonusAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@TotalOverTime", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@TotalDeduction", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@Loan", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@TotalPay", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@TotalOverTimeHours", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@TotalDeductionDay", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@PaymentType", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@BankID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@Notes", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@OtherAllow", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@HealthInsurance", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@AbesnAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@PaySales", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@OpenBalance", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@Socialinsurance", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@AllowanceLeave", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@AllowanceLeaveNo", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCom1.Parameters.Add("@WorkDayNo", SqlDbType.Float).Direction = ParameterDirection.Input

            ' Numeric boxes go through Val, so empty or non-numeric text is stored as 0 rather
            ' than failing the insert.
            SqlCom1.Parameters(0).Value = CmbEmpNo.Text
            SqlCom1.Parameters(1).Value = DTPPay.Text & "/" & TxtDay.Text
            SqlCom1.Parameters(2).Value = Val(TxtBasicSalary.Text)
            SqlCom1.Parameters(3).Value = Val(TxtHousAllow.Text)
            SqlCom1.Parameters(4).Value = Val(TxtTransAllow.Text)
            SqlCom1.Parameters(5).Value = Val(TxtBouns.Text)
            SqlCom1.Parameters(6).Value = Val(TxtOverTime.Text)
            SqlCom1.Parameters(7).Value = Val(TxtDiscount.Text)
            SqlCom1.Parameters(8).Value = Val(TxtLoan.Text)
            SqlCom1.Parameters(9).Value = Val(TxtNet.Text)
            SqlCom1.Parameters(10).Value = Val(TxtOverTimeH.Text)
            SqlCom1.Parameters(11).Value = Val(TxtAbsenDay.Text)
            SqlCom1.Parameters(12).Value = CmbType.SelectedValue
            SqlCom1.Parameters(13).Value = TxtCheckNo.Text
            SqlCom1.Parameters(14).Value = DtCheck.Text
            SqlCom1.Parameters(15).Value = CmbFund.SelectedValue
            SqlCom1.Parameters(16).Value = TxtNotes.Text
            SqlCom1.Parameters(17).Value = Val(TxtOtherAllow.Text)
            SqlCom1.Parameters(18).Value = Val(TxtHostP.Text)
            SqlCom1.Parameters(19).Value = Val(TxtAbsen.Text)
            SqlCom1.Parameters(20).Value = CmbTypePay.SelectedIndex
            SqlCom1.Parameters(21).Value = Val(TxtOpenBalance.Text)
            SqlCom1.Parameters(22).Value = Val(TxtSocialInsurance.Text)
            SqlCom1.Parameters(23).Value = Val(TxtAllowAmount.Text)
            SqlCom1.Parameters(24).Value = Val(TxtAllowNo.Text)
            SqlCom1.Parameters(25).Value = Val(TxtWorkNo.Text)
            n1 = SqlCom1.ExecuteNonQuery()
            ' Commit runs before the row count is checked. When the insert reports a row, the
            ' screen returns to browse mode with a beep.
            SqlTran1.Commit()
            If n1 > 0 Then
                BTNENABLEDTRUE()
                Beep()
            End If
        Catch ex As Exception
            ' Any failure in either statement rolls both back. No message is shown, and the screen
            ' stays in edit mode.
            SqlTran1.Rollback()
        End Try
        SqlCom1.Dispose()
        SqlConn1.Close()
    End Sub
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Edit changes only button and input state. The row is rewritten later by SAVERECORD.
    ''' </summary>
    Public Sub BTNUPDATERECORD()
        X = True
        BtnEnableFalse()
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    Public Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Enter moves focus like Tab. Each function key mirrors a button only while that button is
    ''' enabled, except F10, which always opens the employee search. No value is returned, so the
    ''' function yields False and the key still goes through normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            Else

            End If
        End If
        If keyData = Keys.F10 Then
            BTNBROWSEEMPLOYEE()
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else

            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else

            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            Else

            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else

            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else

            End If
        End If
        If keyData = Keys.F12 Then
            If CmbEmpNo.Enabled = True Then
                BTNBROWSEEMPLOYEE()
            End If
        End If
    End Function

    Public Sub DELETEDRECORD()
        If TxtID.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        Dim A As String
        ' MessageBox.Show returns a DialogResult. It is stored as text, and comparing it with 6
        ' tests for Yes.
        A = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        ' The row is deleted by its PayRollID from TxtID. The screen is cleared only when a row
        ' was actually removed, and a database error shows a message instead.
        If A = 6 Then
            Dim SqlConn1 As New SqlConnection
            SqlConn1.ConnectionString = SqlConstring
            SqlConn1.Open()
            Dim SqlCom1 As New SqlCommand
            SqlCom1.Connection = SqlConn1
            SqlCom1.CommandType = CommandType.Text
            Try
                SqlCom1.CommandText = "Delete from dbo.PayRoll   where  PayRollID =@PayRollID"
                SqlCom1.Parameters.AddWithValue("@PayRollID", TxtID.Text)
                Dim n1 As Integer = SqlCom1.ExecuteNonQuery()
                If n1 > 0 Then
                    CLEARDATA()
                End If
            Catch ex As Exception
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            End Try
            SqlCom1.Dispose()
            SqlConn1.Close()
        Else

        End If
    End Sub
    ''' <summary>
    ''' Shows a saved row when one exists. Otherwise, once an employee is selected, it computes a
    ''' fresh proposal. ShowSavePay leaves TxtID empty when nothing is saved, and that empty TxtID
    ''' is the signal used here.
    ''' </summary>
    Public Sub ShowData()
        BTNENABLEDTRUE()
        ShowSavePay()
        If TxtID.Text = "" Then
            If CmbEmpNo.SelectedValue <> 0 Then
                ShowPayAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the leave-allowance amount and day count from paid leave orders booked to the month's
    ''' first day. With no matching rows SUM returns NULL, whose text is empty, so Val makes both
    ''' boxes 0.
    ''' </summary>
    Public Sub GetLeaveAmount()
        Try
            Dim Sqlcon1 As New SqlConnection
            Sqlcon1.ConnectionString = SqlConstring
            Dim Sqlcom1 As New SqlCommand
            Sqlcom1.Connection = Sqlcon1
            Sqlcon1.Open()
            Sqlcom1.CommandText = "Select sum(Amount) as N,sum(CountDayLeave) As D  from LeaveOrder where EmployeeCode =@EmployeeCode and DateAddPayment=@DateAddPayment and ChPayment='True'"
            Sqlcom1.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
            Sqlcom1.Parameters.AddWithValue("@DateAddPayment", DTPPay.Text & "/01")
            Dim SqlDr_1 As SqlDataReader = Sqlcom1.ExecuteReader
            If SqlDr_1.Read Then
                TxtAllowAmount.Text = Math.Round(Val(SqlDr_1("N").ToString), 2)
                TxtAllowNo.Text = Math.Round(Val(SqlDr_1("D").ToString), 2)
            End If
            SqlDr_1.Close()
            Sqlcon1.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads the saved row into the controls; CmbTypePay's index comes from PaySales, CmbType from
    ''' PaymentType and CmbFund from the BankID column, mirroring what SAVERECORD writes. Then
    ''' permissions, the archived-year lock and the posting lock run in that order. Each later step
    ''' only disables buttons, so running the permission step last would re-enable them.
    ''' </summary>
    Public Function ShowSavePay()
        Try
            Dim SqlConn1 As New SqlConnection
            SqlConn1.ConnectionString = SqlConstring
            Dim SqlCom1 As New SqlCommand
            SqlCom1.Connection = SqlConn1
            SqlConn1.Open()
            SqlCom1.CommandText = "Select * from PayRoll where EmployeeCode =@EmployeeCode and PayRollDate=@PayRollDate"
            SqlCom1.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
            SqlCom1.Parameters.AddWithValue("@PayRollDate", DTPPay.Text & "/" & TxtDay.Text)
            Dim SqlDr_1 As SqlDataReader = SqlCom1.ExecuteReader
            If SqlDr_1.Read Then
                CmbTypePay.SelectedIndex = SqlDr_1("PaySales").ToString
                TxtID.Text = SqlDr_1("PayRollID").ToString
                TxtBasicSalary.Text = Math.Round(Val(SqlDr_1("BasicSalary").ToString), 2)
                TxtHousAllow.Text = Math.Round(Val(SqlDr_1("HousingAllow").ToString), 2)
                TxtTransAllow.Text = Math.Round(Val(SqlDr_1("TransAllow").ToString), 2)
                TxtOtherAllow.Text = Math.Round(Val(SqlDr_1("OtherAllow").ToString), 2)
                TxtBouns.Text = Math.Round(Val(SqlDr_1("BonusAmount").ToString), 2)
                TxtOverTime.Text = Math.Round(Val(SqlDr_1("TotalOverTime").ToString), 2)
                TxtDiscount.Text = Math.Round(Val(SqlDr_1("TotalDeduction").ToString), 2)
                TxtLoan.Text = Math.Round(Val(SqlDr_1("Loan").ToString), 2)
                TxtNet.Text = Math.Round(Val(SqlDr_1("TotalPay").ToString), 2)
                TxtAbsenDay.Text = SqlDr_1("TotalDeductionDay").ToString
                TxtOverTimeH.Text = SqlDr_1("TotalOverTimeHours").ToString
                CmbType.SelectedValue = SqlDr_1("PaymentType").ToString
                TxtCheckNo.Text = SqlDr_1("CheckNo").ToString
                DtCheck.Text = SqlDr_1("CheckDate").ToString
                CmbFund.SelectedValue = SqlDr_1("BankID").ToString
                TxtNotes.Text = SqlDr_1("Notes").ToString
                TxtOtherAllow.Text = Math.Round(Val(SqlDr_1("OtherAllow").ToString), 2)
                TxtHostP.Text = Math.Round(Val(SqlDr_1("HealthInsurance").ToString), 2)
                TxtAbsen.Text = Math.Round(Val(SqlDr_1("AbesnAmount").ToString), 2)
                TxtSocialInsurance.Text = Math.Round(Val(SqlDr_1("Socialinsurance").ToString), 2)
                TxtOpenBalance.Text = Math.Round(Val(SqlDr_1("OpenBalance").ToString), 2)
                TxtAllowAmount.Text = Math.Round(Val(SqlDr_1("AllowanceLeave").ToString), 2)
                TxtAllowNo.Text = SqlDr_1("AllowanceLeaveNo").ToString
                TxtWorkNo.Text = SqlDr_1("WorkDayNo").ToString
            Else
                ' An empty TxtID makes ShowData compute a fresh payroll and makes DELETEDRECORD
                ' refuse to delete.
                TxtID.Text = ""
                CmbTypePay.SelectedIndex = 0
            End If
            SetThisFormPermissions()
            ArchiveFiles()
            PostGaid()
            SqlDr_1.Close()
            SqlConn1.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Only a saved row is checked. CmbTypePay's index chooses which document code is passed to
    ''' DocmentPost. A non-zero result is shown in the title, and Edit and Delete are disabled.
    ''' </summary>
    Sub PostGaid()
        Try
            If TxtID.Text <> "" Then
                Dim N As String = ""
                If CmbTypePay.SelectedIndex = 0 Then
                    N = Clsmain.DocmentPost(BranchID, FinancialID, TxtID.Text, 102)
                Else
                    N = Clsmain.DocmentPost(BranchID, FinancialID, TxtID.Text, 103)
                End If
                If N <> 0 Then
                    Me.Text = Clsmain.GetMsg("Payroall") & " | " & Clsmain.GetMsg("PostInvoice") & " : " & N
                    BtnDelete.Enabled = False
                    BtnEdit.Enabled = False
                Else
                    Me.Text = Clsmain.GetMsg("Payroall") & " | " & Clsmain.GetMsg("NotPostInvoice")
                End If
            Else
                Me.Text = Clsmain.GetMsg("Payroall") & " | " & Clsmain.GetMsg("NotPostInvoice")
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds a proposed payroll for the selected employee and month. Base amounts come from
    ''' dbo.PayrollDes, and hire-date proration and paid leave are applied to the open-balance
    ''' deduction. Because TxtNet is recomputed whenever these boxes change, filling them also
    ''' updates the net.
    ''' </summary>
    Public Function ShowPayAll()
        Try
            Dim DaysC As String = ""
            Dim DayM As String = ""
            If CmbEmpNo.SelectedValue <> 0 Then
                Try
                    DayM = Clsmain.GetAnyDays(DTPPay.Text, CalnderID)
                    TxtDay.Text = DayM
                    ' DaysC counts the days from hire date to month end inclusively. For someone
                    ' hired on day 21 of a 30-day month, DateDiff gives 9, plus 1, so DaysC is 10.
                    DaysC = DateDiff("D", Clsmain.GetEnter4("EmployeesDetails", "HireDate", "EmployeeCode", CmbEmpNo.Text), DTPPay.Text & "/" & DayM) + 1
                Catch ex As Exception
                    ' A hire date that cannot be read stops the calculation here, before any
                    ' connection is opened.
                    MessageBox.Show(Clsmain.GetMsg("ZDateHire"), Clsmain.GetMsg("HeaderRepN"))
                    Exit Function
                End Try
            End If
            Dim SqlConn1 As New SqlConnection
            SqlConn1.ConnectionString = SqlConstring
            Dim SqlCom1 As New SqlCommand
            SqlCom1.Connection = SqlConn1
            SqlConn1.Open()
            ' One row per employee. Each PayrollDes call differs only in its numeric code and in
            ' whether it gets the month's first or last day, and the reader picks values by the
            ' column aliases.
            SqlCom1.CommandText = "Select EmployeeCode,EmployeeNameA,dbo.PayrollDes(EmployeeCode,@DateEnd,'',15) as Socialinsurance,dbo.PayrollDes(EmployeeCode,@DateEnd,'',13) as Net,dbo.PayrollDes(EmployeeCode,@DateEnd,'',1) as BasicSalary,dbo.PayrollDes(EmployeeCode,@DateEnd,'',2) as HousingAllow,dbo.PayrollDes(EmployeeCode,@DateEnd,'',3) as TransAllow,dbo.PayrollDes(EmployeeCode,@DateEnd,'',4) as HealthInsurance,dbo.PayrollDes(EmployeeCode,@DateEnd,'',5) as OtherAllow,dbo.PayrollDes(EmployeeCode,@DateStart,'',6) as BonusAmount,dbo.PayrollDes(EmployeeCode,@DateStart,'',7) as OverTimeAmount,dbo.PayrollDes(EmployeeCode,@DateStart,'',8) as TotalOverHourse,dbo.PayrollDes(EmployeeCode,@DateStart,'',9) as AbsenceAmount,dbo.PayrollDes(EmployeeCode,@DateStart,'',10) as AbsenceOrder,dbo.PayrollDes(EmployeeCode,@DateEnd,'',11) as DeductionAmount,dbo.PayrollDes(EmployeeCode,@DateEnd,'',12) as InstallmentAmount,dbo.PayrollDes(EmployeeCode,@DateStart,'',14) as OpenBalance from EmployeesDetails where EmployeeCode =@EmployeeCode "
            SqlCom1.Parameters.AddWithValue("@DateEnd", DTPPay.Text & "/" & DayM)
            SqlCom1.Parameters.AddWithValue("@DateStart", DTPPay.Text & "/01")
            SqlCom1.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
            Dim SqlDr_1 As SqlDataReader = SqlCom1.ExecuteReader
            If SqlDr_1.Read Then
                ' The paid-leave day count from GetDataLeave; it scales the leave deduction below
                ' and is added into the work-day count.
                Dim WorkDayNo As String = Val(GetDataLeave(CmbEmpNo.Text))
                Dim DateEndText As String = SqlText(DTPPay.Text & "/" & DayM)
                ' Daily rate times leave days. The sum of PayrollDes codes 1 to 5 is divided by
                ' the day value and multiplied by the leave days. For example, 4000 over 30 days
                ' with 5 leave days gives 666.67. The query is built as text, with quotes doubled
                ' by SqlText.
                Dim OpenBalanceAmount As String = Math.Round(Val(Clsmain.MaxAccount("Select dbo.PayrollDes(EmployeeCode,'" & DateEndText & "','',1) + dbo.PayrollDes(EmployeeCode,'" & DateEndText & "','',2) + dbo.PayrollDes(EmployeeCode,'" & DateEndText & "','',3) + dbo.PayrollDes(EmployeeCode,'" & DateEndText & "','',4) + dbo.PayrollDes(EmployeeCode,'" & DateEndText & "','',5) as Net from EmployeesDetails where EmployeeCode ='" & SqlText(CmbEmpNo.Text) & "' ") / DayM) * Val(WorkDayNo), 2)
                ' A fresh proposal always starts with payment type 1 selected. This also fires
                ' CmbType_SelectedIndexChanged.
                CmbType.SelectedValue = 1
                TxtBasicSalary.Text = Math.Round(Val(SqlDr_1("BasicSalary").ToString), 2)
                TxtHousAllow.Text = Math.Round(Val(SqlDr_1("HousingAllow").ToString), 2)
                TxtTransAllow.Text = Math.Round(Val(SqlDr_1("TransAllow").ToString), 2)
                TxtHostP.Text = Math.Round(Val(SqlDr_1("HealthInsurance").ToString), 2)
                TxtOtherAllow.Text = Math.Round(Val(SqlDr_1("OtherAllow").ToString), 2)
                TxtBouns.Text = Math.Round(Val(SqlDr_1("BonusAmount").ToString), 2)
                TxtOverTime.Text = Math.Round(Val(SqlDr_1("OverTimeAmount").ToString), 2)
                TxtOverTimeH.Text = Math.Round(Val(SqlDr_1("TotalOverHourse").ToString), 2)
                ' Proration applies only when the employee worked fewer days than the month has,
                ' meaning hired mid-month.
                If Val(DaysC) < Val(DayM) Then
                    ' The unworked days' share of Net plus social insurance is added to the leave
                    ' deduction. With 3000 over 30 days and DaysC 10, that is 3000/30*20, which is
                    ' 2000. Because TxtNet subtracts TxtOpenBalance, this removes pay for days
                    ' before hiring.
                    TxtOpenBalance.Text = Math.Round(Val((Val(SqlDr_1("Net").ToString) + Val(SqlDr_1("Socialinsurance").ToString)) / DayM * (DayM - DaysC)), 2) + Val(OpenBalanceAmount)
                    ' Work days here are the unworked days plus leave days. In the example that is
                    ' 20 plus any leave days.
                    TxtWorkNo.Text = Val(DayM - DaysC) + Val(WorkDayNo)
                Else
                    ' A full month leaves only the leave deduction in TxtOpenBalance.
                    TxtOpenBalance.Text = Val(OpenBalanceAmount)
                    TxtWorkNo.Text = Val(WorkDayNo)
                End If
                TxtSocialInsurance.Text = Math.Round(Val(SqlDr_1("Socialinsurance").ToString), 2)
                TxtAbsen.Text = Math.Round(Val(SqlDr_1("AbsenceAmount").ToString), 2)
                TxtAbsenDay.Text = Math.Round(Val(SqlDr_1("AbsenceOrder").ToString), 2)
                TxtDiscount.Text = Math.Round(Val(SqlDr_1("DeductionAmount").ToString), 2)
                TxtLoan.Text = Math.Round(Val(SqlDr_1("InstallmentAmount").ToString), 2)
                ' Runs after the other amounts so that the allowance fields, which also feed
                ' TxtNet, are filled last.
                GetLeaveAmount()
                If currentLanguage = "ar-Sa" Then
                    TxtNotes.Text = " راتب شهر " & TxtMonth.Text & " " & DTPPay.Text & CmbEmpName.Text
                Else
                    TxtNotes.Text = " Salary Month " & TxtMonth.Text & " " & DTPPay.Text & CmbEmpName.Text
                End If
            End If
            SqlDr_1.Close()
            SqlConn1.Close()
        Catch ex As Exception
        End Try
    End Function
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Opens the payroll report for the selected month's date text, for one employee or for all
    ''' when the employee selection is "0". The SQL is built as text with quotes doubled by SqlText.
    ''' The report file and title follow the UI language, and errors are swallowed.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim StrSQL As String = ""
            Dim DataReport As New Reports.DSReport
            Dim EmpClose As String = ""
            If CmbEmpNo.SelectedValue = "0" Then
            Else
                EmpClose = "and EmployeeCode ='" & SqlText(CmbEmpNo.Text) & "'"
            End If
            StrSQL = "Select  [EmployeeNameA],[EmployeeNameE],[AbesnAmount],[HealthInsurance],[OtherAllow],[Notes],[CheckDate],[CheckNo],[PaymentType],[TotalDeductionDay],[TotalOverTimeHours],[Loan],[TotalDeduction] " & _
                    ",[TotalPay],[TotalOverTime],[BonusAmount],[TransAllow],[HousingAllow],[BasicSalary],[PayRollDate] " & _
                    ",[EmployeeCode],[BranchID],[DepartmentID],[Status],[CategoryID],[MDDName],[Done],[PayRollID] " & _
                    ",[PaySales],[AccIDO] ,[AccIDE],[AccIDDe] ,[AccID],[BankID] ,[OpenBalance],[DepartmentNameA]" & _
                    ",[DepartmentNameE],[BankAccountNo] ,[BankName],[BankNameEng],[MDDNameEng]" & _
                    ", [JobNameA], [JobNameE],[JobDescription] ,[Socialinsurance],[AllowanceLeave],[AllowanceLeaveNo],[WorkDayNo] from dbo.ViewPayroll where PayRollDate ='" & SqlText(DTPPay.Text & "/" & TxtDay.Text) & "' " & EmpClose & " "
            Dim RptName As String = ""
            Dim RptTitle As String = ""
            If currentLanguage = "ar-Sa" Then
                RptName = Application.StartupPath & "\RbtPayRoll.rpt"
                RptTitle = DTPPay.Text & " مسير راتب شهر " & TxtMonth.Text
            ElseIf currentLanguage = "en-Us" Then
                RptName = Application.StartupPath & "\RbtPayRoll.rpt"
                RptTitle = "Payslip for " & TxtMonth.Text & "  " & DTPPay.Text
            End If
            Dim Rcls As New ClsReport
            ' ClsReport receives the query, the dataset, the report path and the table name
            ' ViewPayroll. FrmMainReport then shows the report with the chosen title.
            Rcls.SetvaluesForReport(StrSQL, DataReport, RptName, "ViewPayroll")
            Dim frm As New FrmMainReport
            frm.GetValue(2, RptTitle, "", "", "")
            frm.Show()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Both employee lists come from active-flag 0 rows of ViewEmployessStatus and are reset to
    ''' value 0. The change handlers treat 0 as "no employee selected".
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim SqlStr As String
        Dim DT As New DataSet
        SqlStr = "SELECT EmployeeCode,EmployeeCode,EmployeeCode FROM ViewEmployessStatus where Active=0"
        Clsmain.filldataset(CmbEmpNo, DT, SqlStr, "4")
        CmbEmpNo.SelectedValue = 0

        SqlStr = "SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM ViewEmployessStatus where Active=0"
        Clsmain.filldataset(CmbEmpName, DT, SqlStr, "4")
        CmbEmpName.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Lets through digits, a decimal point and Backspace in these amount boxes; every other key is
    ''' swallowed.
    ''' </summary>
    Private Sub TxtBasicSalary_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtOtherAllow.KeyPress, TxtTransAllow.KeyPress, TxtHousAllow.KeyPress, TxtBasicSalary.KeyPress, TxtHostP.KeyPress, TxtBouns.KeyPress
        If (Asc(e.KeyChar) >= Asc("0") And Asc(e.KeyChar) <= Asc("9")) Then
        Else
            If Asc(e.KeyChar) = Asc(".") Or Asc(e.KeyChar) = Asc(ChrW(Keys.Back)) Then
                Exit Sub
            End If
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' One handler for every amount that feeds the net, so editing any of them, or filling them in
    ''' code, recomputes TxtNet.
    ''' </summary>
    Private Sub TxtBasicSalary_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtOtherAllow.TextChanged, TxtTransAllow.TextChanged, TxtHousAllow.TextChanged, TxtBasicSalary.TextChanged, TxtHostP.TextChanged, TxtBouns.TextChanged, TxtOverTime.TextChanged, TxtAbsen.TextChanged, TxtLoan.TextChanged, TxtDiscount.TextChanged, TxtOpenBalance.TextChanged, TxtSocialInsurance.TextChanged, TxtAllowAmount.TextChanged
        ' Net is the earnings minus the deductions, rounded to 2 places. Earnings are basic,
        ' health, transport, housing, other, bonus, leave allowance and overtime; deductions are
        ' open balance, loan, absence, discount and social insurance. For example, 3000+750+250
        ' minus a 500 loan and 200 social insurance gives 3300.
        TxtNet.Text = Math.Round(Val(TxtBasicSalary.Text) + Val(TxtHostP.Text) + Val(TxtTransAllow.Text) + Val(TxtHousAllow.Text) + Val(TxtOtherAllow.Text) + Val(TxtBouns.Text) + Val(TxtAllowAmount.Text) + Val(TxtOverTime.Text) - Val(TxtOpenBalance.Text) - Val(TxtLoan.Text) - Val(TxtAbsen.Text) - Val(TxtDiscount.Text) - Val(TxtSocialInsurance.Text), 2)
    End Sub
    ''' <summary>
    ''' Passes the net with the currency names read by GetCyrrency to the language's tafket routine
    ''' and shows the result in lBLlETTER. For any other language the label keeps its old text.
    ''' </summary>
    Private Sub TxtNet_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNet.TextChanged
        If currentLanguage = "ar-Sa" Then
            lBLlETTER.Text = Clsmain.tafketArb(Val(TxtNet.Text), CurrName, PartCurr)
        ElseIf currentLanguage = "en-Us" Then
            lBLlETTER.Text = Clsmain.tafketEng(Val(TxtNet.Text), CurrName, PartCurr)
        End If
    End Sub
    ''' <summary>
    ''' Reads the Currency row flagged LocalOrForiegn=0 into the shared CurrName and PartCurr
    ''' fields. Load calls this before any amount is filled so that the net label has names to use.
    ''' </summary>
    Public Sub GetCyrrency()
        Dim SqlConn1 As New SqlConnection
        SqlConn1.ConnectionString = SqlConstring
        Dim SqlCom1 As New SqlCommand
        SqlCom1.Connection = SqlConn1
        SqlConn1.Open()
        SqlCom1.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        Dim SqlDr_1 As SqlDataReader = SqlCom1.ExecuteReader
        If SqlDr_1.Read Then
            If currentLanguage = "ar-Sa" Then
                CurrName = SqlDr_1("CurrencyName")
                PartCurr = SqlDr_1("CurrencyPart")
            ElseIf currentLanguage = "en-Us" Then
                CurrName = SqlDr_1("CurrencyNameEng")
                PartCurr = SqlDr_1("CurrencyPartEng")
            End If
        End If
        SqlCom1.Dispose()
        SqlDr_1.Close()
        SqlConn1.Close()
    End Sub
    ''' <summary>
    ''' Clears the screen and enters edit mode for a new entry.
    ''' </summary>
    Public Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
    End Sub
    ''' <summary>
    ''' Picking an employee number syncs the name list, reloads the saved or computed payroll, and
    ''' refreshes the month name and day value. Value "0" resets the name list instead of looking
    ''' one up.
    ''' </summary>
    Private Sub CmbEmpNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbEmpNo.SelectedIndexChanged
        Try
            If CmbEmpNo.SelectedValue = "0" Then
                CmbEmpName.SelectedValue = 0
            Else
                If currentLanguage = "ar-Sa" Then
                    CmbEmpName.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeNameA", "EmployeeCode", CmbEmpNo.Text)
                Else
                    CmbEmpName.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeNameE", "EmployeeCode", CmbEmpNo.Text)
                End If
            End If
            ShowData()
            GetData()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs only on user choices in the name list. It finds the matching code by name in the
    ''' current language, or for "0" resets the number list and clears the screen, then reloads the
    ''' payroll.
    ''' </summary>
    Private Sub CmbEmpName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbEmpName.SelectionChangeCommitted
        Try
            If CmbEmpName.SelectedValue = "0" Then
                CmbEmpNo.SelectedValue = 0
                CLEARDATA()
            Else
                If currentLanguage = "ar-Sa" Then
                    CmbEmpNo.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeCode", "EmployeeNameA", CmbEmpName.Text)
                Else
                    CmbEmpNo.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeCode", "EmployeeNameE", CmbEmpName.Text)
                End If
            End If
            ShowData()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Overtime and absence boxes accept digit keys only; every other key, Backspace included, is
    ''' swallowed.
    ''' </summary>
    Private Sub TxtContNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtOverTime.KeyPress, TxtAbsen.KeyPress
        If (Asc(e.KeyChar) >= Asc("0") And Asc(e.KeyChar) <= Asc("9")) Then
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' ArchiveFiles runs again once the form is visible so that the archived-year lock is applied
    ''' after Load has finished enabling buttons.
    ''' </summary>
    Private Sub FrmPayrollEmp_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        CmbEmpNo.Focus()
        ArchiveFiles()
    End Sub
    ''' <summary>
    ''' When the shared FYear flag is set, every button that changes data is disabled, whatever the
    ''' permissions allow.
    ''' </summary>
    Public Sub ArchiveFiles()
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    Private Sub DTPPay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPPay.TextChanged
        Try
            GetData()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Derives the month name and day value from the picker text. Splitting on "/" in yyyy/MM form
    ''' gives a four-character first piece, so the second piece is the month. In MM/yyyy form the
    ''' first piece has two characters and is used.
    ''' </summary>
    Public Sub GetData()
        Dim DD As String = ""
        Dim ststress() As String = DTPPay.Text.Split("/")
        If Len(ststress(0)) = 2 Then
            DD = Val(ststress(0))
        Else
            DD = Val(ststress(1))
        End If
        ' This setting is read from SettingSystemHR, while Load reads the picker format from
        ' SettingSystem. The two settings are independent.
        If Clsmain.GetEnter2("SettingSystemHR", "TypeCalendarNo") = "0" Then
            TxtMonth.Text = Clsmain.GetMonthGogre1(DD)
        Else
            TxtMonth.Text = Clsmain.GetMonthHig1(DD)
        End If
        ' TxtDay holds the month's closing day value, which builds the PayRollDate key used by
        ' save, load and print.
        TxtDay.Text = Clsmain.GetAnyDays(DTPPay.Text, CalnderID)
    End Sub
    ''' <summary>
    ''' Copies the employee's bank and account number from EmployeesDetails. The BankName column is
    ''' read through Val to select the bank list entry.
    ''' </summary>
    Public Function ShowEmpData()
        Try
            Dim SqlConn1 As New SqlConnection
            SqlConn1.ConnectionString = SqlConstring
            Dim SqlCom1 As New SqlCommand
            SqlCom1.Connection = SqlConn1
            SqlConn1.Open()
            SqlCom1.CommandText = "Select * from dbo.EmployeesDetails where EmployeeCode =@EmployeeCode"
            SqlCom1.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
            Dim SqlDr_1 As SqlDataReader = SqlCom1.ExecuteReader
            If SqlDr_1.Read Then
                CmbBank.SelectedValue = Val(SqlDr_1("BankName").ToString)
                TxtAccNo.Text = SqlDr_1("BankAccountNo").ToString
            End If
            SqlDr_1.Close()
            SqlConn1.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Type value 2 unlocks the check number and date. Type value 3 locks the bank fields and fills
    ''' them from the employee record. Any other value leaves the bank fields editable.
    ''' </summary>
    Private Sub CmbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbType.SelectedIndexChanged
        Try
            If CmbType.SelectedValue = 2 Then
                TxtCheckNo.Enabled = True
                DtCheck.Enabled = True
                TxtCheckNo.Focus()
            Else
                TxtCheckNo.Enabled = False
                DtCheck.Enabled = False
            End If
            If CmbType.SelectedValue = 3 Then
                CmbBank.Enabled = False
                TxtAccNo.Enabled = False
                ShowEmpData()
            Else
                CmbBank.Enabled = True
                TxtAccNo.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A month change reloads the payroll only while an employee is selected.
    ''' </summary>
    Private Sub DTPPay_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPPay.ValueChanged
        Try
            If CmbEmpNo.SelectedValue <> "0" Then
                ShowData()
                GetData()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens FrmSearchData modally with Frm set to "9". A result other than "0" is written into the
    ''' employee number box.
    ''' </summary>
    Public Sub BTNBROWSEEMPLOYEE()
        Dim FRMSR As New FrmSearchData
        FRMSR.Frm = "9"
        FRMSR.ShowDialog()
        If FRMSR.NOR <> "0" Then
            CmbEmpNo.Text = FRMSR.NOR
            Exit Sub
        Else
            Exit Sub
        End If
    End Sub
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        BTNBROWSEEMPLOYEE()
    End Sub
    ''' <summary>
    ''' Runs only when the user changes the pay type, so the proposal is recomputed. The
    ''' open-balance deduction becomes editable only for the second type, the same one that requires
    ''' a cash fund in Validations.
    ''' </summary>
    Private Sub CmbTypePay_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTypePay.SelectionChangeCommitted
        ShowPayAll()
        If CmbTypePay.SelectedIndex = 1 Then
            TxtOpenBalance.ReadOnly = False
        Else
            TxtOpenBalance.ReadOnly = True
        End If
    End Sub
    ''' <summary>
    ''' Also runs when code sets the index, for example in ShowSavePay, so the fund list follows the
    ''' loaded pay type.
    ''' </summary>
    Private Sub CmbTypePay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTypePay.SelectedIndexChanged
        If CmbTypePay.SelectedIndex = 0 Then
            CmbFund.Enabled = False
        Else
            CmbFund.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Doubles single quotes so that values can be placed inside quoted SQL text; Nothing becomes
    ''' an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then
            Return ""
        End If
        Return value.Replace("'", "''")
    End Function
End Class
