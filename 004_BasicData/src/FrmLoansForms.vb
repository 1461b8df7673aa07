' Records employee loans: the user picks an employee, unlocks the form by typing that employee's
' password, then enters an amount and an installment count and saves them as a Loans row with one
' LoansDetails row per month. Saving follows a fixed order: FillGridInsta builds the monthly
' schedule in DataGridView2, Validations checks it (including month clashes through
' CheckLoansMonthly), SAVERECORD inserts the header, and SAVERECORDLoan inserts the schedule rows
' under the same order number. LoadLeave keeps DataGridView1 bound to the shared Tb table of
' existing loans. BTNENABLEDTRUE and BtnEnableFalse switch the controls between choosing an
' employee and entering a loan. Option Compare Text makes every = on strings here ignore case, so
' "AR-SA" matches "ar-Sa".
Option Compare Text

#Region " Imports... "

Imports System.Data.SqlClient
Imports System.IO

#End Region

Public Class FrmLoansForms

#Region " Declare class ... "

    Dim Clsmain As New Classes.ClsClasses
    Dim PermData As New Classes.ClsPermissions

    ''' <summary>
    ''' Shared with LoadLeave, which clears and refills this same table so DataGridView1 stays bound
    ''' to one object.
    ''' </summary>
    Dim Tb As New DataTable
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Holds the generated installment schedule. Its "Loans" table is bound to DataGridView2, which
    ''' CheckLoansMonthly and SAVERECORDLoan then read row by row.
    ''' </summary>
    Dim TbL As New DataSet
#End Region

#Region " Proceduer CLEARDATA Clear all Controles ..."
    ''' <summary>
    ''' Clears only the entry boxes. The order number, dates and both grids keep their values, and
    ''' BTNADDRECORD sets the number and dates itself.
    ''' </summary>
    Private Sub CLEARDATA()
        TxtAmount.Text = ""
        TxtAmountRec.Text = ""
        TxtInsNo.Text = ""
        TxtInseMonthly.Text = ""
        TxtNote.Text = ""
    End Sub
#End Region

#Region " we check validations before else any things ..."
    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows a message and focuses the
    ''' offending control. Val turns non-numeric text into 0, so an amount such as "abc" fails the
    ''' amount check.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True
        If CmbEmpNo.SelectedValue = "0" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            CmbEmpNo.Focus()
            Return False
        End If

        If CmbEmpName.SelectedValue = "0" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbEmpName.Focus()
            Return False
        End If

        If Val(TxtAmount.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("Amount"), Clsmain.GetMsg("HeaderRepN"))
            TxtAmount.Focus()
            Return False
        End If

        If Val(TxtInsNo.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("InstaAmount"), Clsmain.GetMsg("HeaderRepN"))
            TxtInsNo.Focus()
            Return False
        End If

        ' Rejects a count larger than the amount. With an amount of 50 and 60 installments, each
        ' installment would be below 1.
        If Val(TxtInsNo.Text) > Val(TxtAmount.Text) Then
            MessageBox.Show(Clsmain.GetMsg("InstallAmount"), Clsmain.GetMsg("HeaderRepN"))
            TxtAmount.Focus()
            Return False
        End If
        ' CheckLoansMonthly is called again to build the message, so its queries run a second time
        ' when a clash is found.
        If CheckLoansMonthly() <> "0" Then
            MessageBox.Show(Clsmain.GetMsg("NoeSaveLoans") + vbCrLf + CheckLoansMonthly(), Clsmain.GetMsg("HeaderRepN"))
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Walks the schedule in DataGridView2, which FillGridInsta must have filled first. It asks
    ''' LoansDetails for the same month and employee under any other order number and stops at the
    ''' first hit. The code treats "0" as no match. With no schedule rows the result stays "", which
    ''' Validations also rejects because it only accepts "0".
    ''' </summary>
    Public Function CheckLoansMonthly() As String

        Dim row As DataGridViewRow
        Dim A As String = ""
        For Each row In DataGridView2.Rows
            A = Clsmain.MaxAccount("Select FromMonth from  LoansDetails where FromMonth='" & row.Cells("MonthDate").Value & "' and EmployeeCode='" & CmbEmpNo.Text.Replace("'", "''") & "' and LoanOrderNo<>" & TxtOrderNo.Text & "")
            If A <> "0" Then
                ' Keeps the year and month of the stored date, for example "2024/03/31" becomes
                ' "2024/03", for the message.
                A = A.Substring(0, 7)
                Exit For
            End If
        Next
        Return A
    End Function
#End Region

#Region " BTNEXIT EXIT FORMS ..."
    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
#End Region

#Region " Proceduer use keys f4 to call procedure print, f2 to call add new record , f5 to call save record, f7 to load loans , esc to close Forms ..."
    ''' <summary>
    ''' Each shortcut acts only while its button is enabled, so the keyboard follows the same mode
    ''' rules as the buttons.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean '
        If keyData = Keys.F4 Then
            If Me.BtnPrint.Enabled = True Then
                BTNPRINTED()
            End If
        End If
        '------------------------------------
        If keyData = Keys.F2 Then
            If Me.BtnNew.Enabled = True Then
                BTNADDRECORD()
            End If
        End If
        '--------------------------------------
        If keyData = Keys.F5 Then
            If Me.BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            End If
        End If
        ''-------------------------------------------------
        If keyData = Keys.F7 Then
            If Me.BtnSearch.Enabled = True Then
                Call LoadLeave("1")
            End If
        End If
        '-----------------------------------
        If keyData = Keys.Escape Then
            If Me.BtnExit.Enabled = True Then
                Me.Close()
            End If
        End If
    End Function
#End Region

#Region " Proceduer BTNSAVEANDUPDATERECORD SAVE AND UPDATE RECORDS ..."
    ''' <summary>
    ''' The schedule is rebuilt before validation so the month-clash check sees the current amount,
    ''' count and start month.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        Call FillGridInsta()
        If Validations() = False Then Exit Sub
        Call SAVERECORD()
    End Sub
#End Region

#Region " SAVE BTNSAVE SAVE RECORDS ..."
    ' declar Cmd and connection
    Sub SAVERECORD()
        ' Opens its own connection per save, and closes it after the Try whether or not the insert
        ' succeeded.
        Dim Cmd As New SqlCommand
        Dim conn As New SqlConnection
        Dim SqlCon As String

        SqlCon = SqlConstring
        conn.ConnectionString = SqlCon
        conn.Open()
        Cmd.Connection = conn
        Cmd.CommandType = CommandType.Text
        Try
            ' key words Into table and values sql Parameter
            Cmd.CommandText = "Insert into Loans (LoanOrderNo,EmployeeCode,LoanOrderDate,FromMonth,InstallmentAmount,Note,InstallmentIn,ChPaymentSalar,AccFundID,LoansDone) Values (@LoanOrderNo,@EmployeeCode,@LoanOrderDate,@FromMonth,@InstallmentAmount,@Note,@InstallmentIn,@ChPaymentSalar,@AccFundID,@LoansDone)"
            '' Paramter For SqlCommand Insert and Update ..."
            Cmd.Parameters.Add("@LoanOrderNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@LoanOrderDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@FromMonth", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@InstallmentAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@Note", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@InstallmentIn", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@ChPaymentSalar", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@AccFundID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@LoansDone", SqlDbType.Bit).Direction = ParameterDirection.Input


            Dim L As Integer
            Dim daysLeave As String = Clsmain.GetAnyDays(DTLeaveStart.Text, CalnderID)
            ' The order number is taken again right before the insert, replacing the preview from
            ' BTNADDRECORD. SAVERECORDLoan then reads this same text as IDLoan, so the header and
            ' detail rows share it.
            TxtOrderNo.Text = Clsmain.MaxRecordC2("Loans", "LoanOrderNo")
            ' Values go in by position, matching the order in which the parameters were added
            ' above.
            Cmd.Parameters(0).Value = TxtOrderNo.Text
            Cmd.Parameters(1).Value = CmbEmpNo.SelectedValue
            Cmd.Parameters(2).Value = DtOrder.Text
            ' The start month is stored as the picker text, a "/" and the day returned by
            ' GetAnyDays for that month and calendar.
            Cmd.Parameters(3).Value = DTLeaveStart.Text + "/" + daysLeave
            Cmd.Parameters(4).Value = Val(TxtAmount.Text)
            Cmd.Parameters(5).Value = TxtNote.Text
            Cmd.Parameters(6).Value = Val(TxtInsNo.Text)
            ' A new loan is stored with both flags off; the Task column of LoadLeave reports
            ' LoansDone.
            Cmd.Parameters(7).Value = "False"
            '___________________________________________________________________________

            Cmd.Parameters(8).Value = Clsmain.GetEnter6("MainData", "MAccID", "MFrmValue", "0", "MBranchID", BranchID)
            Cmd.Parameters(9).Value = "False"

            L = Cmd.ExecuteNonQuery
            ' Detail rows, the grid reload and the return to selection mode happen only when the
            ' header insert affected a row. Any exception is caught and the form stays in entry
            ' mode with no message.
            If L > 0 Then
                Call SAVERECORDLoan()
                Beep()

                Call LoadLeave("1")
                Call BTNENABLEDTRUE()
            End If
        Catch ex As Exception

        End Try
        Cmd.Dispose()
        conn.Close()
    End Sub
#End Region

#Region " Proceduer FillGridInsta ..."
    ''' <summary>
    ''' Builds one row per installment. Each row holds the month, the even share of the amount, what
    ''' payroll has already deducted for that month, and the difference. The query only supplies the
    ''' four column shapes plus any rows with IDLoan 0. TbL.Clear() removes the previous schedule
    ''' first.
    ''' </summary>
    Private Sub FillGridInsta()
        Try
            Dim da As New SqlDataAdapter("select  SUBSTRING(FromMonth,0,8) as MonthDate ,InstallmentAmount as InstallAmount, PaymentAm  as  PaymentAmount,RemainAm as RemainPa  from LoansDetails where IDLoan=0", SqlConstring)
            Dim builder As New SqlCommandBuilder(da)
            TbL.Clear()
            da.Fill(TbL, "Loans")
            Dim nRow As DataRow
            Dim k As Integer = 0
            Dim daysLeave = ""
            Dim InstallAmount As Double = 0
            Dim FromMonth As String = ""
            Dim RemainPa As Double = 0
            Dim PaymentAmount As Double = 0
            ''' inser rows to gridview
            k = 1
            ' For example, 1000 over 3 gives 333.33. A count of 0 gives infinity rather than an
            ' error, the loop adds no rows, and Validations then rejects the count.
            InstallAmount = Math.Round(Val(TxtAmount.Text) / Val(TxtInsNo.Text), 2)
            daysLeave = Clsmain.GetAnyDays(DTLeaveStart.Text, CalnderID)
            FromMonth = DTLeaveStart.Text + "/" + daysLeave

            Do While Val(TxtInsNo.Text) >= k
                ' Sums the Loan column of PayRoll for this employee on this exact date, so the
                ' payment side of a month depends on FromMonth matching PayRollDate.
                PaymentAmount = Clsmain.MaxAccount("select isnull(SUM(Loan),0) As D from PayRoll where EmployeeCode= '" & CmbEmpNo.Text.Replace("'", "''") & "' and PayRollDate='" & FromMonth & "'")
                RemainPa = Val(InstallAmount) - Val(PaymentAmount)
                nRow = TbL.Tables("Loans").NewRow
                nRow("MonthDate") = Format(DateAdd("M", 0, FromMonth), "yyyy/MM")
                nRow("InstallAmount") = Math.Round(Val(InstallAmount), 2)
                nRow("PaymentAmount") = Math.Round(Val(PaymentAmount), 2)
                nRow("RemainPa") = Math.Round(Val(RemainPa), 2)
                TbL.Tables("Loans").Rows.Add(nRow)
                k = k + 1
                ' DateAdd clamps to the end of shorter months: 2024/01/31 plus one month is
                ' 2024/02/29, and the next step gives 2024/03/29. Only the yyyy/MM part reaches
                ' the grid.
                FromMonth = Format(DateAdd("M", 1, FromMonth), "yyyy/MM/dd")
            Loop
            DataGridView2.DataSource = TbL.Tables("Loans")
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region " Proceduer SAVERECORDLoan ..."
    ' declar Cmd and connection
    Sub SAVERECORDLoan()
        ' Reuses one command and its parameter set for every schedule row, changing only the
        ' values before each insert.
        Dim Cmd As New SqlCommand
        Dim conn As New SqlConnection
        Dim SqlCon As String
        SqlCon = SqlConstring
        conn.ConnectionString = SqlCon
        conn.Open()
        Cmd.Connection = conn
        Cmd.CommandType = CommandType.Text
        Try
            ' key words Into table and values sql Parameter
            Cmd.CommandText = "Insert into LoansDetails (EmployeeCode,FromMonth,InstallmentAmount,PaymentAm,RemainAm,IDLoan) Values (@EmployeeCode,@FromMonth,@InstallmentAmount,@PaymentAm,@RemainAm,@IDLoan)"
            '' Paramter For SqlCommand Insert and Update ..."
            Cmd.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@FromMonth", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@InstallmentAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@PaymentAm", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@RemainAm", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@IDLoan", SqlDbType.Int).Direction = ParameterDirection.Input
            Dim L As Integer
            Dim SdateTo As String
            For x As Integer = 0 To DataGridView2.Rows.Count - 1
                ' The grid holds only yyyy/MM, so the day is looked up again per month to rebuild
                ' a full date string like the header's FromMonth.
                SdateTo = Clsmain.GetAnyDays(DataGridView2.Rows(x).Cells("MonthDate").Value, CalnderID)
                Cmd.Parameters(0).Value = CmbEmpNo.Text
                Cmd.Parameters(1).Value = DataGridView2.Rows(x).Cells("MonthDate").Value & "/" & SdateTo
                Cmd.Parameters(2).Value = Val(DataGridView2.Rows(x).Cells("InstallAmount").Value)
                Cmd.Parameters(3).Value = Val(DataGridView2.Rows(x).Cells("PaymentAmount").Value)
                Cmd.Parameters(4).Value = Val(DataGridView2.Rows(x).Cells("RemainPa").Value)
                ' Links each detail row to the header through the order number that SAVERECORD
                ' just wrote into TxtOrderNo.
                Cmd.Parameters(5).Value = TxtOrderNo.Text
                '    '___________________________________________________________________________

                L = Cmd.ExecuteNonQuery
            Next
        Catch ex As Exception

        End Try
        Cmd.Dispose()
        conn.Close()
    End Sub
#End Region

#Region " Proceduer FillComboBoxes Filling ComboBoxes With DataTable..."

    ''' <summary>
    ''' Both lists come from ViewEmployessStatus filtered on Active=0 and share EmployeeCode as
    ''' their first column. Setting SelectedValue to 0 afterwards puts them in the state that
    ''' Validations and the Leave handlers treat as nothing chosen.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim sql As String
        Dim Ds As New DataSet

        ' fill CmbEmpNO
        sql = "SELECT EmployeeCode,EmployeeCode,EmployeeCode FROM ViewEmployessStatus where Active=" & 0 & ""
        Clsmain.filldataset(CmbEmpNo, Ds, sql, "4")
        CmbEmpNo.SelectedValue = 0

        ' fill CmbEmpName
        sql = "SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM ViewEmployessStatus where Active=" & 0 & ""
        Clsmain.filldataset(CmbEmpName, Ds, sql, "4")
        CmbEmpName.SelectedValue = 0


    End Sub
#End Region

#Region " procedure CmbEmpName_KeyUp ..."
    ''' <summary>
    ''' Enter moves on to the password. Ctrl opens FrmSearchData in mode "9", and a returned NOR
    ''' other than "0" is written into the employee-number combo, whose own handler then syncs the
    ''' name.
    ''' </summary>
    Private Sub CmbEmpName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbEmpName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtPasswordNo.Focus()

            Case Keys.ControlKey
                Dim F As New FrmSearchData
                F.Frm = "9"
                F.ShowDialog()
                If F.NOR <> "0" Then
                    CmbEmpNo.Text = F.NOR
                End If

        End Select
    End Sub
#End Region

#Region " procedure CmbEmpNo_KeyUp ..."
    Private Sub CmbEmpNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbEmpNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter
                ' Without a chosen number the user is sent to pick by name instead.
                If CmbEmpNo.SelectedValue = "0" Then
                    CmbEmpName.Focus()
                Else
                    TxtPasswordNo.Focus()
                End If

            Case Keys.ControlKey
                Dim F As New FrmSearchData
                F.Frm = "9"
                F.ShowDialog()
                If F.NOR <> "0" Then
                    CmbEmpNo.Text = F.NOR
                End If

        End Select
    End Sub
#End Region

#Region " procedure CmbEmpNo_SelectedIndexChanged ..."
    ''' <summary>
    ''' Looks up the name column for the current language and shows it in the name combo. It clears
    ''' the password so a new employee must be verified again, and reloads DataGridView1 through
    ''' LoadLeave("0").
    ''' </summary>
    Private Sub CmbEmpNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbEmpNo.SelectedIndexChanged
        Try
            If CmbEmpNo.SelectedValue = "0" Then
                CmbEmpName.SelectedValue = 0
            End If
            If currentLanguage = "ar-Sa" Then
                CmbEmpName.Text = Clsmain.GetEnter4("EmployeesDetails", "EmployeeNameA", "EmployeeCode", CmbEmpNo.Text)
            Else
                CmbEmpName.Text = Clsmain.GetEnter4("EmployeesDetails", "EmployeeNameE", "EmployeeCode", CmbEmpNo.Text)
            End If
            TxtPasswordNo.Text = ""
            Call LoadLeave("0")

        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region " procedure CmbEmpName_SelectionChangeCommitted ..."
    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user choice, so the text set on this combo by the
    ''' number handler does not loop back here. It looks up the code by the name column for the
    ''' current language.
    ''' </summary>
    Private Sub CmbEmpName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbEmpName.SelectionChangeCommitted
        Try
            If CmbEmpName.SelectedValue = "0" Then
                CmbEmpNo.SelectedValue = 0
            End If
            If currentLanguage = "ar-Sa" Then
                CmbEmpNo.Text = Clsmain.GetEnter4("EmployeesDetails", "EmployeeCode", "EmployeeNameA", CmbEmpName.Text)
            Else
                CmbEmpNo.Text = Clsmain.GetEnter4("EmployeesDetails", "EmployeeCode", "EmployeeNameE", CmbEmpName.Text)
            End If
            TxtPasswordNo.Text = ""
            Call LoadLeave("0")
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region " Proceduer DGVINVOICE_CellFormatting ..."
    ' Colour the Task cell green when the loan is done, red otherwise
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        ' Runs for every cell painted, so each row's Task colour is set again on every repaint. A
        ' row index that does not resolve lands in the empty Catch.
        Try
            If (DataGridView1.Rows(e.RowIndex).Cells("Task").Value) = Clsmain.GetMsg("Done") Then
                DataGridView1(DataGridView1.Columns("Task").Index, DataGridView1.Rows(e.RowIndex).Index).Style.BackColor = Color.Green
            Else
                DataGridView1(DataGridView1.Columns("Task").Index, DataGridView1.Rows(e.RowIndex).Index).Style.BackColor = Color.Red
            End If

        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region " procedure FrmLoansForms_Load ..."
    ''' <summary>
    ''' The lists are filled before BTNENABLEDTRUE so the form opens in selection mode with nothing
    ''' chosen.
    ''' </summary>
    Private Sub FrmLoansForms_Load(sender As Object, e As EventArgs) Handles Me.Load

        FillComboBoxes()
        CmbEmpNo.Focus()
        BTNENABLEDTRUE()
    End Sub
#End Region

#Region " Proceduer MoveRow Move to last Rows with effect ..."
    ''' <summary>
    ''' Makes the last row current. With LoadLeave("1") sorting by order number, that is the
    ''' highest-numbered loan, which BTNPRINTED then uses.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DataGridView1.Rows.Count > 0 Then
                DataGridView1.CurrentCell = DataGridView1.Item("LoanOrderNo", DataGridView1.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region " proceduer LoadLeave  ..."
    ''' <summary>
    ''' T "1" lists the chosen employee's loans sorted numerically by casting LoanOrderNo to Int, so
    ''' "10" comes after "9". Any other T runs the LeaveOrderNo query instead. The Task column text
    ''' comes from GetMsg and is written into the SQL.
    ''' </summary>
    Private Sub LoadLeave(T As String)
        If T = "0" Then
            Ad = New SqlDataAdapter("Select LoanOrderNo,LoanOrderDate,FromMonth,InstallmentAmount,InstallmentIn,Case when LoansDone=1 then N'" & Clsmain.GetMsg("Aprove") & "' else N'" & Clsmain.GetMsg("NotAprove") & "' end as Task from Loans where  LeaveOrderNo='0' ", SqlConstring)
        Else
            Ad = New SqlDataAdapter("Select LoanOrderNo,LoanOrderDate,FromMonth,InstallmentAmount,InstallmentIn,Case when LoansDone=1 then N'" & Clsmain.GetMsg("Aprove") & "' else N'" & Clsmain.GetMsg("NotAprove") & "' end as Task from Loans where EmployeeCode =@EmployeeCode Order By Cast(LoanOrderNo as Int)", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
        End If

        ' Ad and the command builder are kept in the class fields, and Tb is cleared rather than
        ' replaced so the grid keeps its binding.
        cmd = New SqlCommandBuilder(Ad)
        Tb.Clear()
        Ad.Fill(Tb)
        DataGridView1.DataSource = Tb
        Call MoveRow()
    End Sub
#End Region

#Region " procedure DTLeaveStart_KeyUp ..."
    Private Sub DTLeaveStart_KeyUp(sender As Object, e As KeyEventArgs) Handles DTLeaveStart.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtAmount.Focus()
        End Select
    End Sub
#End Region

#Region " procedure TxtPasswordNo_KeyUp ..."
    Private Sub TxtPasswordNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtPasswordNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Keeps focus in the box until something is typed.
                If TxtPasswordNo.Text.Trim = "" Then
                    TxtPasswordNo.Focus()
                End If
        End Select
    End Sub
#End Region

#Region " procedure TxtPasswordNo_TextChanged  ..."
    ''' <summary>
    ''' Runs on every keystroke and unlocks the form as soon as the trimmed text equals the stored
    ''' password. Under Option Compare Text that match ignores letter case. Unlocking loads the
    ''' photo and loan list and enables New, Search and Print but not Save.
    ''' </summary>
    Private Sub TxtPasswordNo_TextChanged(sender As Object, e As EventArgs) Handles TxtPasswordNo.TextChanged
        Try
            Dim XPasswords As String
            XPasswords = Clsmain.GetEnter4("EmployeesDetails", "Passwords", "EmployeeCode", CmbEmpNo.Text)
            If XPasswords.Trim = TxtPasswordNo.Text.Trim Then
                SHOWPHOTO()
                Call LoadLeave("1")
                BtnSave.Enabled = False
                BtnNew.Enabled = True
                BtnSearch.Enabled = True
                BtnPrint.Enabled = True
                BtnNew.Focus()
                ' Fills TxtAmountRec from the SponsorAddress column through Val, so text that is
                ' not numeric becomes 0, rounded to 2 places.
                TxtAmountRec.Text = Math.Round(Val(Clsmain.GetEnter4("EmployeesDetails", "SponsorAddress", "EmployeeCode", CmbEmpNo.SelectedValue)), 2)
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region " proceduer SHOWPHOTO showing photo of Employee from data base  ..."
    ''' <summary>
    ''' Reads the image bytes for the employee. When no row matches, ExecuteScalar gives Nothing and
    ''' the picture box keeps its previous image. A database null fails the Byte() conversion and
    ''' lands in the Catch, which clears the picture.
    ''' </summary>
    Private Sub SHOWPHOTO()
        Try
            Dim SqlStr As String
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            SqlStr = "SELECT EmpImage FROM dbo.EmployeesDetails WHERE EmployeeCode = @EmployeeCode"
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            cn.Open()
            Dim cmd As New SqlCommand(SqlStr, cn)
            cmd.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
            Dim ba As Byte() = cmd.ExecuteScalar()
            If Not ba Is Nothing Then
                If ba.Length > 0 Then
                    Dim ms As New MemoryStream(ba, True)
                    ms.Write(ba, 0, ba.Length)
                    PCBLog.Image = New Bitmap(ms)
                    ms.Close()
                    PCBLog.BorderStyle = BorderStyle.FixedSingle
                Else
                    PCBLog.Image = Nothing
                    PCBLog.BorderStyle = BorderStyle.None
                End If
            End If
            cn.Close()
        Catch ex As Exception
            PCBLog.Image = Nothing
            PCBLog.BorderStyle = BorderStyle.None
        End Try
    End Sub
#End Region

#Region " proceduer BTNADDRECORD  ..."
    ''' <summary>
    ''' Switches to entry mode, previews the next order number, sets both dates to today and locks
    ''' the password box. ShowPayAll then refreshes TxtAmountRec for the start month.
    ''' </summary>
    Sub BTNADDRECORD()
        ' To clear all data from form
        Call CLEARDATA()
        Call BtnEnableFalse()
        TxtOrderNo.Text = Clsmain.MaxRecordC2("Loans", "LoanOrderNo")
        DtOrder.Text = Format(Now(), "yyyy/MM/dd")
        DTLeaveStart.Text = Format(Now(), "yyyy/MM/dd")
        DTLeaveStart.Focus()
        TxtPasswordNo.Enabled = False
        ShowPayAll()
    End Sub
#End Region

#Region " procedure BTNENABLEDTRUE  ..."
    ''' <summary>
    ''' Selection mode: every text box, combo and date picker is disabled first, then only the
    ''' employee combos and the password box are reopened.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnNew.Enabled = False
        BtnSearch.Enabled = False
        BtnSave.Enabled = False
        BtnExit.Enabled = True
        BtnPrint.Enabled = False
        Call Me.EnableFalseTextBox(Me)
        CmbEmpNo.Enabled = True
        CmbEmpName.Enabled = True
        TxtPasswordNo.Enabled = True
        DtOrder.Enabled = False

    End Sub
#End Region

#Region " procedure BTNENABLE False  ..."
    ''' <summary>
    ''' Entry mode: all inputs are enabled, then the employee combos are locked so the loan is saved
    ''' for the employee already verified. DtOrder stays disabled because the code sets its value.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnNew.Enabled = False
        BtnSearch.Enabled = False
        BtnSave.Enabled = True
        BtnExit.Enabled = True
        BtnPrint.Enabled = False
        EnableTrueTextBox(Me)
        CmbEmpNo.Enabled = False
        CmbEmpName.Enabled = False
        TxtPasswordNo.Enabled = True
        DtOrder.Enabled = False

    End Sub
#End Region

#Region " procedure EnableFalseTextBox  Disable All TextBoxes ..."
    ''' <summary>
    ''' Recurses into each child before testing its type, so controls inside panels and group boxes
    ''' are reached as well.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        ' root: the current form
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = False
            End If
            If TypeOf ctl Is DateTimePicker Then
                DirectCast(ctl, DateTimePicker).Enabled = False
            End If
        Next
    End Sub
#End Region

#Region " procedure EnableTrueTextBox  Enable All TextBoxes ..."
    ' Enable All TextBox in This Forms
    Sub EnableTrueTextBox(ByVal root As Control)
        ' root: the current form
        For Each ctl As Control In root.Controls
            ' Same depth-first walk as EnableFalseTextBox, setting Enabled to True.
            EnableTrueTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = True
            End If
            If TypeOf ctl Is DateTimePicker Then
                DirectCast(ctl, DateTimePicker).Enabled = True
            End If
        Next
    End Sub
#End Region

#Region " procedure TxtNote_GotFocus  ..."
    Private Sub TxtNote_GotFocus(sender As Object, e As EventArgs) Handles TxtNote.GotFocus
        ' Switches the keyboard layout to Arabic whenever the note box gets focus.
        Clsmain.SetKeyboardLanguage("AR")
    End Sub
#End Region

#Region " procedure TxtNote_KeyUp  ..."
    Private Sub TxtNote_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtNote.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub
#End Region

#Region " Proceduer TxtNote_TextChanged ..."
    Private Sub TxtNote_TextChanged(sender As Object, e As EventArgs) Handles TxtNote.TextChanged
    End Sub
#End Region

#Region " procedure BtnSave_Click  ..."
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Call BTNSAVEANDUPDATERECORD()
    End Sub
#End Region

#Region " procedure BtnSearch_Click  ..."
    Private Sub BtnSearch_Click(sender As Object, e As EventArgs) Handles BtnSearch.Click
        Call LoadLeave("1")
    End Sub
#End Region

#Region " procedure BtnPrint_Click  ..."
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
#End Region

#Region " procedure BTNPRINTED print and review form ..."
    Public Function BTNPRINTED()
        Try
            Dim SqlString As String = ""
            Dim ds1 As New Reports.DSReport
            ' Prints the loan in the current DataGridView1 row. The current name combo text is
            ' used for both the Arabic and English name columns, and the per-installment figure is
            ' computed in SQL as amount over count.
            SqlString = "Select LoanOrderNo,EmployeeCode,LoanOrderDate,InstallmentAmount,InstallmentIn,Round(InstallmentAmount/InstallmentIn,2) as InstallmentAmountD,N'" & CmbEmpName.Text.Replace("'", "''") & "' as EmployeeNameA,N'" & CmbEmpName.Text.Replace("'", "''") & "' as EmployeeNameE,FromMonth as FromMonthD,0 as RemainAm,0 as PaymentAm from Loans where EmployeeCode='" & CmbEmpNo.Text.Replace("'", "''") & "' and LoanOrderNo='" & DataGridView1.CurrentRow.Cells("LoanOrderNo").Value & "'"
            Dim Str As String = ""
            ' Only "ar-Sa" and "en-Us" choose a report file; any other language leaves the path
            ' empty. Without a current row the Catch ends the call before a report window opens.
            If currentLanguage = "ar-Sa" Then
                Str = Application.StartupPath & "\RbtLoansOrder.rpt"
            ElseIf currentLanguage = "en-Us" Then
                Str = Application.StartupPath & "\RbtLoansOrderEng.rpt"
            End If
            Dim Rp As New Reports.ClsReport
            Rp.SetvaluesForReport(SqlString, ds1, Str, "ViewLoanDetials")
            Dim R As New Reports.FrmMainReport
            R.Show()

        Catch ex As Exception

        End Try
    End Function
#End Region

#Region " procedure BtnNew_Click  ..."
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
#End Region

#Region " procedure DataGridView1_CellClick  ..."
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
    End Sub
#End Region

#Region " procedure TxtInsNo_KeyUp  ..."
    Private Sub TxtInsNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtInsNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtNote.Focus()
        End Select
    End Sub
#End Region

#Region " procedure TxtNoMin_TextChanged  ..."
    ''' <summary>
    ''' Caps the installment count at 100, then sets the end date to the start date plus that many
    ''' months. CInt on empty text throws, and the Catch leaves the end date unchanged.
    ''' </summary>
    Private Sub TxtNoMin_TextChanged(sender As Object, e As EventArgs) Handles TxtInsNo.TextChanged
        Try
            If Val(TxtInsNo.Text) > 100 Then
                TxtInsNo.Text = 100
            End If
            DTPLeaveEnd.Text = DateAdd("M", CInt(TxtInsNo.Text), DTLeaveStart.Text)
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region " procedure TxtAmount_KeyUp  ..."
    Private Sub TxtAmount_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtAmount.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtInsNo.Focus()
        End Select
    End Sub
#End Region

#Region " procedure TxtInsNo_TextChanged  ..."
    Private Sub TxtInsNo_TextChanged(sender As Object, e As EventArgs) Handles TxtInsNo.TextChanged, TxtAmount.TextChanged
        Try
            ' TxtInsNo.TextChanged is also handled by TxtNoMin_TextChanged. This handler also runs
            ' for amount changes so the monthly figure follows both boxes.
            DTPLeaveEnd.Text = DateAdd("M", CInt(TxtInsNo.Text), DTLeaveStart.Text)
            If Val(TxtInsNo.Text) <> 0 Then
                ' For example, an amount of 1000 and 3 installments shows 333.33. A count of 0
                ' shows 0 instead of dividing.
                TxtInseMonthly.Text = Math.Round(Val(TxtAmount.Text) / Val(TxtInsNo.Text), 2)
            Else
                TxtInseMonthly.Text = 0
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region " procedure TxtAmountRec_KeyPress  ..."
    ''' <summary>
    ''' Allows typed digits (codes 48 to 57), the decimal point (46) and backspace (8) in the three
    ''' numeric boxes. Every other key is marked handled and dropped.
    ''' </summary>
    Private Sub TxtAmountRec_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtAmountRec.KeyPress, TxtAmount.KeyPress, TxtInsNo.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
            Exit Sub
        Else
            e.Handled = True
        End If
    End Sub
#End Region

#Region " procedure DTLeaveStart_ValueChanged  ..."
    Private Sub DTLeaveStart_ValueChanged(sender As Object, e As EventArgs) Handles DTLeaveStart.ValueChanged
    End Sub
#End Region

#Region " procedure ShowPayAll ..."

    ''' <summary>
    ''' Calls dbo.PayrollDes for the employee and the full start date, built the same way SAVERECORD
    ''' builds it, with "" and 13 as further arguments. It shows the result rounded to 2 places, or
    ''' 0 when no employee row matches.
    ''' </summary>
    Function ShowPayAll()
        Try
            Dim daysLeave As String = Clsmain.GetAnyDays(DTLeaveStart.Text, CalnderID)
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cn.Open()
            cmd.CommandText = "Select dbo.PayrollDes(EmployeeCode,'" & DTLeaveStart.Text & "/" & daysLeave & "','',13) as N from EmployeesDetails where EmployeeCode =@EmployeeCode "
            cmd.Parameters.AddWithValue("@EmployeeCode", CmbEmpNo.Text)
            Dim dr5 As SqlDataReader = cmd.ExecuteReader
            If dr5.Read Then
                TxtAmountRec.Text = Math.Round(Val(dr5("N").ToString), 2)
            Else
                TxtAmountRec.Text = 0
            End If
            dr5.Close()
            cn.Close()
        Catch ex As Exception
        End Try
    End Function
#End Region

#Region " procedure DataGridView1_CellContentClick ..."
    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
    End Sub
#End Region

#Region " proceduer CmbEmpNo_Leave  ..."
    Private Sub CmbEmpNo_Leave(sender As Object, e As EventArgs) Handles CmbEmpNo.Leave
        ' Leaving either combo with nothing chosen keeps New disabled, so a loan cannot be started
        ' without an employee.
        If CmbEmpNo.SelectedValue = 0 Then
            BtnNew.Enabled = False
        End If
    End Sub
#End Region

#Region " proceduer CmbEmpName_Leave  ..."
    Private Sub CmbEmpName_Leave(sender As Object, e As EventArgs) Handles CmbEmpName.Leave
        If CmbEmpName.SelectedValue = 0 Then
            BtnNew.Enabled = False
        End If
    End Sub
#End Region

End Class
