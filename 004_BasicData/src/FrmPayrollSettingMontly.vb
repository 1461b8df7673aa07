' Runs monthly payroll posting for a filtered group of employees and lets the user delete
' unfinished postings for that month. The branch, department, category, nationality and
' cost-center combos are turned into SQL filter fragments; the pay-month picker text, joined with
' DaNo or "/01", gives the period keys. GetAccountEmp shows how many active employees match and
' how many are already posted, and the TextChanged handlers derive the remaining count and enable
' the buttons from it. Posting runs Validations, then ShowDataPayrolls, which loads unposted
' employees into Tb and hands them to SAVERECORD for one transactional insert per employee. Option
' Compare Text makes every string comparison here case-insensitive, including the date-string
' range check in Validations.
Option Compare Text
Imports System.Data.SqlClient
Imports Classes
Public Class FrmPayrollSettingMontly
    ''' <summary>
    ''' Holds the "TapEmp" table that ShowDataPayrolls fills and SAVERECORD reads row by row; it is
    ''' cleared before each fill so earlier runs do not add rows.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim Clsmain As New ClsClasses
    Dim CLsYear As New ClsFinancialYear
    ''' <summary>
    ''' Scratch table reused by every GetDataLeave call; it is cleared before each fill, so it only
    ''' holds the leave rows of the last employee queried.
    ''' </summary>
    Dim Tb1 As New DataTable
    ''' <summary>
    ''' Set by GetAccountEmp from the picker text and CalnderID. It is used as the day part of the
    ''' period-end key (picker text &amp; "/" &amp; DaNo) and as the divisor for daily rates in
    ''' SAVERECORD, so it must be refreshed whenever the month changes.
    ''' </summary>
    Dim DaNo As String = ""
    ''' <summary>
    ''' Errors in loading are swallowed by the empty Catch, so a failed step leaves the rest of the
    ''' form unfilled without any message.
    ''' </summary>
    Private Sub FrmPayrollSettingMontly_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If currentLanguage = "ar-Sa" Then
                Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDName", "MDDValueNo", "MDDFrmValue", "1", CmbType)
                Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", "0", CmbBranchName)
                Clsmain.FILLCOMBOBOX8("MainData", "MName", "MAccID", "MFrmValue", "0", "MBranchID", CmbBranchName.SelectedValue, CmbBanck)
            Else
                Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDNameEng", "MDDValueNo", "MDDFrmValue", "1", CmbType)
                Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", "0", CmbBranchName)
                Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MAccID", "MFrmValue", "0", "MBranchID", CmbBranchName.SelectedValue, CmbBanck)
            End If
            ' Runs the branch handler directly so the cost-center and bank lists follow the first
            ' selected branch; the other combos are not filled yet at this point.
            CmbBranchName_SelectionChangeCommitted(sender, e)
            Dim sql As String = ""
            Dim dt As New DataSet
            sql = "SELECT DepartmentID,DepartmentNameA,DepartmentNameE FROM Departments"
            Clsmain.filldataset(CmbDepartment, dt, sql, "1")
            CmbDepartment.SelectedValue = 0
            sql = "SELECT CategoryID,CategoryNameA,CategoryNameE FROM EmployeeCategory"
            Clsmain.filldataset(CmbEmpCategory, dt, sql, "1")
            CmbEmpCategory.SelectedValue = 0
            sql = "SELECT CountryID,CConNameArb,CConNameEng FROM Country"
            Clsmain.filldataset(CmbNationality, dt, sql, "1")
            CmbNationality.SelectedValue = 0
            ' CalnderID must be read before GetAccountEmp below, because both the picker format
            ' and GetAnyDays depend on it. With "0" the period keys look like yyyy/MM/DD;
            ' otherwise like MM/yyyy/DD.
            CalnderID = Clsmain.GetEnter2("SettingSystem", "TypeCalendarNo")
            If CalnderID = "0" Then
                DTPPay.CustomFormat = "yyyy/MM"
            Else
                DTPPay.CustomFormat = "MM/yyyy"
            End If
            ' Final refresh, now that every filter combo and the calendar format are set.
            GetAccountEmp()


        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the cost-center combo and the bank combo for the current branch. A branch value of 0
    ''' lists every MainData row with MFrmValue 5; otherwise only that branch's rows are listed. The
    ''' bank combo is always refiltered by MBranchID.
    ''' </summary>
    Sub FillCostCenter()
        Dim sql As String = ""
        Dim dt As New DataSet
        If CmbBranchName.SelectedValue <> 0 Then
            sql = "SELECT MDCode,MName,MNameEng FROM MainData where " & _
                  "MFrmValue=5 and MBranchID=" & CmbBranchName.SelectedValue & ""
        Else
            sql = "SELECT MDCode,MName,MNameEng FROM MainData where " & _
                 "MFrmValue=5 "
        End If
        Clsmain.filldataset(CmbCostCenter, dt, sql, "1")
        CmbCostCenter.SelectedValue = 0
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX8("MainData", "MName", "MAccID", "MFrmValue", "0", "MBranchID", CmbBranchName.SelectedValue, CmbBanck)
        Else
            Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MAccID", "MFrmValue", "0", "MBranchID", CmbBranchName.SelectedValue, CmbBanck)
        End If
    End Sub
    ''' <summary>
    ''' Enter is turned into a Tab so the user can move between fields, and Escape closes the form.
    ''' The function returns its default False, so the key is still passed on for normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Pressing the numpad decimal key or Ctrl opens FrmSearchData. A returned NOR other than "0"
    ''' becomes the selection. On Error Resume Next hides a value that the combo cannot select.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Decimal, Keys.ControlKey
                Dim f As New FrmSearchData
                f.Frm = "1"
                f.ShowDialog()
                If f.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = f.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Setting SelectedValue from code does not raise SelectionChangeCommitted, so a branch picked
    ''' here does not refresh the counts or reload the cost centers and banks.
    ''' </summary>
    Private Sub CmbBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Decimal, Keys.ControlKey
                Dim f As New FrmSearchData
                f.Frm = "16"
                f.ShowDialog()
                If f.NOR <> "0" Then
                    CmbBranchName.SelectedValue = f.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same search-dialog pattern as the other KeyUp handlers; the counts are not refreshed for a
    ''' department picked this way.
    ''' </summary>
    Private Sub CmbDepartment_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbDepartment.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Decimal, Keys.ControlKey
                Dim f As New FrmSearchData
                f.Frm = "17"
                f.ShowDialog()
                If f.NOR <> "0" Then
                    CmbDepartment.SelectedValue = f.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Builds the filter from branch, department, nationality and cost center; the category combo
    ''' is not part of it here. A 0 selection means no filter. It then fills TxtCountNo with the
    ''' number of matching active employees (Active=0, BranchID&lt;&gt;0) and TxtPostNo with the
    ''' number of matching ViewPayroll rows for the period-end key.
    ''' </summary>
    Sub GetAccountEmp()
        ' DaNo is recomputed first, because both queries below and any later posting use it.
        DaNo = Clsmain.GetAnyDays(DTPPay.Text, CalnderID)
        Dim sql As String = ""
        If CmbBranchName.SelectedValue = 0 Then
        Else
            sql = sql & " And BranchID  =" & CmbBranchName.SelectedValue & ""
        End If
        If CmbDepartment.SelectedValue = 0 Then
        Else
            sql = sql & " And DepartmentID=" & CmbDepartment.SelectedValue & ""
        End If
        If CmbNationality.SelectedValue <> 0 Then
            sql = sql & " And Nationality =" & CmbNationality.SelectedValue & ""
        End If


        ' A cost center expands, through LoadTreeCostCenter, into a list that is placed inside an
        ' IN clause, so employees under the chosen center's tree are matched.
        If CmbCostCenter.SelectedValue = "0" Then
        Else
            Dim leaderparent As String = CmbCostCenter.SelectedValue
            Dim DBases As String
            Dim Condition As String = ""
            DBases = Clsmain.LoadTreeCostCenter(leaderparent, Condition)
            Dim sqlNew As String = " And CostCenterID  in (" & DBases & ") "
            sql = sql & sqlNew
        End If

        ' Setting these texts fires TxtPostNo_TextChanged, which recomputes the remaining count
        ' and the button states.
        TxtCountNo.Text = Clsmain.MaxAccount("Select Count(*) from ViewEmployessStatus where BranchID<>0 and Active=0 " & sql & "")
        TxtPostNo.Text = Clsmain.MaxAccount("Select Count(*) from ViewPayroll where  PayRollDate='" & DTPPay.Text & "/" & DaNo & "' " & sql & " ")

    End Sub
    ''' <summary>
    ''' One handler for the picker and four filter combos keeps both counts current. Branch changes
    ''' also reach CmbBranchName_SelectionChangeCommitted, so GetAccountEmp runs twice for them.
    ''' </summary>
    Private Sub CmbSearchCmbDepartment_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPPay.ValueChanged, CmbDepartment.SelectionChangeCommitted, CmbCostCenter.SelectionChangeCommitted, CmbBranchName.SelectionChangeCommitted, CmbNationality.SelectionChangeCommitted
        GetAccountEmp()
    End Sub
    ''' <summary>
    ''' Remaining equals matched minus posted; for example 12 matched and 5 posted gives 7. Delete
    ''' is only enabled when something is posted. Writing TxtNotRemain in turn drives
    ''' TxtNotRemain_TextChanged.
    ''' </summary>
    Private Sub TxtPostNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPostNo.TextChanged, TxtCountNo.TextChanged
        TxtNotRemain.Text = Val(TxtCountNo.Text) - Val(TxtPostNo.Text)
        Try
            If Val(TxtPostNo.Text) = 0 Then
                BtnDelete.Enabled = False
            Else
                BtnDelete.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Selects active employees in the filter who have no ViewPayroll row for the period-end key,
    ''' then passes them to SAVERECORD. This filter also applies the employee category. Any error is
    ''' swallowed, so a failed query posts nothing and shows no message.
    ''' </summary>
    Function ShowDataPayrolls()
        Try
            Dim sql As String = ""
            If CmbBranchName.SelectedValue = 0 Then
            Else
                sql = sql & " And BranchID  =" & CmbBranchName.SelectedValue & ""
            End If
            If CmbDepartment.SelectedValue = 0 Then
            Else
                sql = sql & " And DepartmentID=" & CmbDepartment.SelectedValue & ""
            End If

            If CmbEmpCategory.SelectedValue <> 0 Then
                sql = sql & " And CategoryID =" & CmbEmpCategory.SelectedValue & ""
            End If
            If CmbNationality.SelectedValue <> 0 Then
                sql = sql & " And Nationality =" & CmbNationality.SelectedValue & ""
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim leaderparent As String = CmbCostCenter.SelectedValue
                Dim DBases As String
                Dim Condition As String = ""
                DBases = Clsmain.LoadTreeCostCenter(leaderparent, Condition)
                Dim sqlNew As String = " And CostCenterID  in (" & DBases & ") "
                sql = sql & sqlNew
            End If
            Dim Connection As New SqlConnection
            Dim Command As New SqlClient.SqlCommand
            Dim DataReader As SqlClient.SqlDataReader
            Dim DataTable As New DataTable
            Dim adp As SqlClient.SqlDataAdapter
            Dim dr As DataRow
            Connection.ConnectionString = SqlConstring
            Connection.Open()
            Command = Connection.CreateCommand
            Command.CommandType = CommandType.Text
            ' Each column is a dbo.PayrollDes value per employee, selected by the numeric code in
            ' its last argument. Some columns are evaluated at @PayStart (the month's first day)
            ' and the rest at @PayDate (the period end). SAVERECORD reads these columns by their
            ' aliases, so renaming an alias breaks the posting.
            Command.CommandText = "Select EmployeeCode,EmployeeNameA,dbo.PayrollDes(EmployeeCode,@PayDate,'',13) as Net,dbo.PayrollDes(EmployeeCode,@PayDate,'',1) as BasicSalary," & _
            "dbo.PayrollDes(EmployeeCode,@PayDate,'',2) as HousingAllow,dbo.PayrollDes(EmployeeCode,@PayDate,'',3) as TransAllow,dbo.PayrollDes(EmployeeCode,@PayDate,'',4) as HealthInsurance," & _
            "dbo.PayrollDes(EmployeeCode,@PayDate,'',5) as OtherAllow,dbo.PayrollDes(EmployeeCode,@PayStart,'',6) as BonusAmount," & _
            "dbo.PayrollDes(EmployeeCode,@PayStart,'',7) as OverTimeAmount,dbo.PayrollDes(EmployeeCode,@PayStart,'',8) as TotalOverHourse," & _
            "dbo.PayrollDes(EmployeeCode,@PayStart,'',9) as AbsenceAmount,dbo.PayrollDes(EmployeeCode,@PayStart,'',10) as AbsenceOrder," & _
            "dbo.PayrollDes(EmployeeCode,@PayDate,'',11) as DeductionAmount,dbo.PayrollDes(EmployeeCode,@PayDate,'',12) as InstallmentAmount," & _
            "dbo.PayrollDes(EmployeeCode,@PayStart,'',14) as OpenBalance,dbo.PayrollDes(EmployeeCode,@PayDate,'',15) as Socialinsurance from ViewEmployessStatus where Active =0 and EmployeeCode not in (Select EmployeeCode from ViewPayroll where  PayRollDate=@PayDate) " & sql & ""
            ' @PayDate must match the key that SAVERECORD writes into PayRollDate; otherwise the
            ' NOT IN check would let the same employee be posted again.
            Command.Parameters.Add("@PayDate", SqlDbType.NVarChar, 50).Value = DTPPay.Text & "/" & DaNo
            Command.Parameters.Add("@PayStart", SqlDbType.NVarChar, 50).Value = DTPPay.Text & "/01"
            adp = New SqlClient.SqlDataAdapter(Command.CommandText, Connection)
            adp.SelectCommand = Command
            ' Tb is shared at form level, so it is cleared before refilling to avoid posting rows
            ' left over from an earlier run.
            Tb.Clear()
            adp.Fill(Tb, "TapEmp")
            ' SAVERECORD opens its own connection; the connection here is closed only after it
            ' returns.
            If Tb.Tables("TapEmp").Rows.Count > 0 Then
                SAVERECORD()
            End If
            Connection.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns False and focuses the faulty field when no bank or cash account is chosen, or when
    ''' the month's first day falls outside the current financial year.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True
        If CmbBanck.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("CashFundN"), Clsmain.GetMsg("HeaderRepN"))
            CmbBanck.Focus()
            Validations = False
            Exit Function
        Else
            CLsYear.GetFinancialYear(FinancialID)
            ' The range check compares strings, not dates, so it only works when picker text and
            ' the year bounds share one format. Under Option Compare Text, the comparison ignores
            ' letter case.
            If DTPPay.Text & "/01" > CLsYear.DateEndYear Or DTPPay.Text & "/01" < CLsYear.DateStartYear Then
                MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
                DTPPay.Focus()
                Validations = False
                Exit Function
            Else
            End If
        End If

    End Function
    Private Sub BtnPost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPost.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
  
    ''' <summary>
    ''' Inserts one PayRoll row per Tb row inside a single transaction on one connection. Any
    ''' exception rolls back every insert. A missing hire date is handled differently: it commits
    ''' the rows inserted so far, names the employee and stops. N only keeps the row count of the
    ''' last insert.
    ''' </summary>
    Sub SAVERECORD()
        Dim DateHireN As String = ""
        Dim Connection As New SqlConnection
        Connection.ConnectionString = SqlConstring
        Connection.Open()
        Dim Command As New SqlClient.SqlCommand
        Dim DataReader As SqlClient.SqlDataReader
        Dim MyTrans As SqlTransaction
        With Command
            .Connection = Connection
            MyTrans = Connection.BeginTransaction
            .Transaction = MyTrans
            .CommandType = CommandType.Text
        End With
        Dim N As Integer
        Try
            'Save Data
            Command.Parameters.Clear()
            ' The parameters are added once and then filled by position, so the order of the Add
            ' calls below must match the index used for each value in the loop (0 = EmployeeCode …
            ' 25 = WorkDayNo).
            Command.CommandText = "Insert into PayRoll (EmployeeCode,PayRollDate,BasicSalary,HousingAllow,TransAllow,BonusAmount,TotalOverTime,TotalDeduction" & ",Loan,TotalPay" & ",TotalOverTimeHours,TotalDeductionDay,PaymentType,CheckNo,CheckDate" & ",BankID,Notes,OtherAllow,HealthInsurance,AbesnAmount,PaySales,OpenBalance,Socialinsurance,AllowanceLeave,AllowanceLeaveNo,WorkDayNo) Values (@EmployeeCode,@PayRollDate,@BasicSalary,@HousingAllow,@TransAllow,@BonusAmount,@TotalOverTime,@TotalDeduction" & ",@Loan,@TotalPay" & ",@TotalOverTimeHours,@TotalDeductionDay,@PaymentType,@CheckNo,@CheckDate" & ",@BankID,@Notes,@OtherAllow,@HealthInsurance,@AbesnAmount,@PaySales,@OpenBalance,@Socialinsurance,@AllowanceLeave,@AllowanceLeaveNo,@WorkDayNo)"
            Command.Parameters.Add("@EmployeeCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@PayRollDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@BasicSalary", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@HousingAllow", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@TransAllow", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@BonusAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@TotalOverTime", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@TotalDeduction", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@Loan", SqlDbType.Float).Direction = ParameterDirection.Input
           
            Command.Parameters.Add("@TotalPay", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@TotalOverTimeHours", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@TotalDeductionDay", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@PaymentType", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@BankID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@Notes", SqlDbType.NText).Direction = ParameterDirection.Input
            Command.Parameters.Add("@OtherAllow", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@HealthInsurance", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@AbesnAmount", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@PaySales", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@OpenBalance", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@Socialinsurance", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@AllowanceLeave", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@AllowanceLeaveNo", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@WorkDayNo", SqlDbType.Float).Direction = ParameterDirection.Input
          
            ' For each employee, DateHireN counts the days from the hire date to the period end,
            ' both days included. When it is below DaNo, the employee was hired within this month
            ' and the pay is prorated below.
            For I As Integer = 0 To Tb.Tables("TapEmp").Rows.Count - 1
                Try
                    DateHireN = DateDiff("D", Clsmain.GetEnter4("EmployeesDetails", "HireDate", "EmployeeCode", Tb.Tables("TapEmp").Rows(I).Item("EmployeeCode").ToString), DTPPay.Text & "/" & DaNo) + 1
                Catch
                    MessageBox.Show(Clsmain.GetMsg("ZDateHire") & vbCrLf & Tb.Tables("TapEmp").Rows(I).Item("EmployeeNameA").ToString, Clsmain.GetMsg("HeaderRepN"))
                    ' This Commit keeps the employees already inserted in this run, and Exit Sub
                    ' leaves the remaining rows unposted.
                    MyTrans.Commit()
                    Exit Sub
                End Try
                ' WDtR is the day count from GetDataLeave; Val turns its return into a number, and
                ' an empty or failed result becomes 0.
                Dim WDtR As String = Val(GetDataLeave(Tb.Tables("TapEmp").Rows(I).Item("EmployeeCode").ToString))
                ' The Bonus variable is a daily rate times WDtR: the sum from GetMonthSalary
                ' divided by DaNo, times WDtR, rounded to 2 places. Example: 6000 / 30 × 5 = 1000.
                ' It is subtracted from TotalPay and added to OpenBalance.
                Dim Bonus As String = Math.Round(Val((GetMonthSalary(Connection, MyTrans, Tb.Tables("TapEmp").Rows(I).Item("EmployeeCode").ToString)) / DaNo) * Val(WDtR), 2)
                Command.Parameters(0).Value = Tb.Tables("TapEmp").Rows(I).Item("EmployeeCode").ToString
                Command.Parameters(1).Value = DTPPay.Text & "/" & DaNo
                Command.Parameters(2).Value = Val(Tb.Tables("TapEmp").Rows(I).Item("BasicSalary").ToString)
                Command.Parameters(3).Value = Val(Tb.Tables("TapEmp").Rows(I).Item("HousingAllow").ToString)
                Command.Parameters(4).Value = Val(Tb.Tables("TapEmp").Rows(I).Item("TransAllow").ToString)
                Command.Parameters(5).Value = Val(Tb.Tables("TapEmp").Rows(I).Item("BonusAmount").ToString)
                Command.Parameters(6).Value = Val(Tb.Tables("TapEmp").Rows(I).Item("OverTimeAmount").ToString)
                Command.Parameters(7).Value = Val(Tb.Tables("TapEmp").Rows(I).Item("DeductionAmount").ToString)
                Command.Parameters(8).Value = Val(Tb.Tables("TapEmp").Rows(I).Item("InstallmentAmount").ToString)
                ' TotalPay adds basic, health insurance, transport, housing, other allowance,
                ' bonus amount and overtime, plus the leave Amount. It subtracts installment,
                ' absence, deduction, Socialinsurance and Bonus. For a hire within the month it
                ' also subtracts (Net + Socialinsurance) / DaNo × (DaNo − DateHireN). Example: Net
                ' 3000, Socialinsurance 0, DaNo 30, DateHireN 10 gives 3000 / 30 × 20 = 2000 more
                ' deducted.
                If Val(DateHireN) < Val(DaNo) Then
                    Command.Parameters(9).Value = Math.Round(Val(Tb.Tables("TapEmp").Rows(I).Item("BasicSalary").ToString) + Val(Tb.Tables("TapEmp").Rows(I).Item("HealthInsurance").ToString) + Val(Tb.Tables("TapEmp").Rows(I).Item("TransAllow").ToString) + Val(Tb.Tables("TapEmp").Rows(I).Item("HousingAllow").ToString) + Val(Tb.Tables("TapEmp").Rows(I).Item("OtherAllow").ToString) + Val(Tb.Tables("TapEmp").Rows(I).Item("BonusAmount").ToString) + Val(Tb.Tables("TapEmp").Rows(I).Item("OverTimeAmount").ToString) - Val(Tb.Tables("TapEmp").Rows(I).Item("InstallmentAmount").ToString) - (Val(Tb.Tables("TapEmp").Rows(I).Item("AbsenceAmount").ToString) + Math.Round(Val(((Val(Tb.Tables("TapEmp").Rows(I).Item("Net").ToString) + Val(Tb.Tables("TapEmp").Rows(I).Item("Socialinsurance").ToString)) / DaNo) * (DaNo - DateHireN)), 2)) - Val(Tb.Tables("TapEmp").Rows(I).Item("DeductionAmount").ToString) - Val(Tb.Tables("TapEmp").Rows(I).Item("Socialinsurance").ToString) + Val(GetLeaveAmount(Tb.Tables("TapEmp").Rows(I).Item("EmployeeCode").ToString, "0")) - Val(Bonus), 2)

                Else
                    Command.Parameters(9).Value = Math.Round(Val(Tb.Tables("TapEmp").Rows(I).Item("BasicSalary").ToString) + Val(Tb.Tables("TapEmp").Rows(I).Item("HealthInsurance").ToString) + Val(Tb.Tables("TapEmp").Rows(I).Item("TransAllow").ToString) + Val(Tb.Tables("TapEmp").Rows(I).Item("HousingAllow").ToString) + Val(Tb.Tables("TapEmp").Rows(I).Item("OtherAllow").ToString) + Val(Tb.Tables("TapEmp").Rows(I).Item("BonusAmount").ToString) + Val(Tb.Tables("TapEmp").Rows(I).Item("OverTimeAmount").ToString) - Val(Tb.Tables("TapEmp").Rows(I).Item("InstallmentAmount").ToString) - Val(Tb.Tables("TapEmp").Rows(I).Item("AbsenceAmount").ToString) - Val(Tb.Tables("TapEmp").Rows(I).Item("DeductionAmount").ToString) - Val(Tb.Tables("TapEmp").Rows(I).Item("Socialinsurance").ToString) + Val(GetLeaveAmount(Tb.Tables("TapEmp").Rows(I).Item("EmployeeCode").ToString, "0")) - Val(Bonus), 2)
                End If

                Command.Parameters(10).Value = Val(Tb.Tables("TapEmp").Rows(I).Item("TotalOverHourse").ToString)
                Command.Parameters(11).Value = Val(Tb.Tables("TapEmp").Rows(I).Item("AbsenceOrder").ToString)
                Command.Parameters(12).Value = CmbType.SelectedValue
                Command.Parameters(13).Value = ""
                Command.Parameters(14).Value = ""

                Command.Parameters(15).Value = CmbBanck.SelectedValue
                If currentLanguage = "ar-Sa" Then
                    ' The note joins the month name from GetData(1), the picker text and the
                    ' employee's Arabic name, with no space between the last two.
                    Command.Parameters(16).Value = " راتب شهر " & GetData(1) & " " & DTPPay.Text & Tb.Tables("TapEmp").Rows(I).Item("EmployeeNameA").ToString
                Else
                    Command.Parameters(16).Value = " Salary Month " & GetData(1) & " " & DTPPay.Text & Tb.Tables("TapEmp").Rows(I).Item("EmployeeNameA").ToString
                End If
                Command.Parameters(17).Value = Val(Tb.Tables("TapEmp").Rows(I).Item("OtherAllow").ToString)
                Command.Parameters(18).Value = Val(Tb.Tables("TapEmp").Rows(I).Item("HealthInsurance").ToString)
                Command.Parameters(19).Value = Val(Tb.Tables("TapEmp").Rows(I).Item("AbsenceAmount").ToString)
                Command.Parameters(20).Value = 0
                ' OpenBalance gets the same hire-proration amount that TotalPay subtracts, plus
                ' Bonus, so the amounts deducted above can be traced in this column.
                If Val(DateHireN) < Val(DaNo) Then
                    Command.Parameters(21).Value = Math.Round(Val(((Val(Tb.Tables("TapEmp").Rows(I).Item("Net").ToString) + Val(Tb.Tables("TapEmp").Rows(I).Item("Socialinsurance").ToString)) / DaNo) * (DaNo - DateHireN)), 2) + Val(Bonus)
                Else
                    Command.Parameters(21).Value = Val(Bonus)
                End If
                Command.Parameters(22).Value = Val(Tb.Tables("TapEmp").Rows(I).Item("Socialinsurance").ToString)
                ' GetLeaveAmount runs once per call, so each employee costs two more connections
                ' here besides the one in the TotalPay formula.
                Command.Parameters(23).Value = Val(GetLeaveAmount(Tb.Tables("TapEmp").Rows(I).Item("EmployeeCode").ToString, "0"))
                Command.Parameters(24).Value = Val(GetLeaveAmount(Tb.Tables("TapEmp").Rows(I).Item("EmployeeCode").ToString, "1"))
                ' WorkDayNo equals the days before hire plus the leave days. Example: DaNo 30,
                ' DateHireN 10 and WDtR 5 give 20 + 5 = 25. It equals WDtR alone when the employee
                ' worked the full month.
                If Val(DateHireN) < Val(DaNo) Then
                    Command.Parameters(25).Value = DaNo - DateHireN + Val(WDtR)
                Else
                    Command.Parameters(25).Value = Val(WDtR)
                End If
                N = Command.ExecuteNonQuery()
            Next
            ' Beep and the count refresh only follow when the last insert reported a row.
            MyTrans.Commit()
            If N > 0 Then
                Beep()
                GetAccountEmp()
            End If
           
        Catch ex As Exception
            ' Every PayRoll insert of this run is undone. No message is shown, and the counts are
            ' not refreshed.
            MyTrans.Rollback()
        End Try
        Command.Dispose()
        Connection.Close()
    End Sub

    ''' <summary>
    ''' Sums the PayrollDes values for codes 1 to 5 at the period end for one employee. It must
    ''' reuse the open connection and pending transaction of SAVERECORD, because ADO.NET rejects a
    ''' command on that connection without the transaction. It returns "" when no row matches.
    ''' </summary>
    Private Function GetMonthSalary(ByVal Connection As SqlConnection, ByVal Trans As SqlTransaction, ByVal EmpID As String) As String
        Using Cmd As New SqlCommand("Select dbo.PayrollDes(EmployeeCode,@PayDate,'',1) + dbo.PayrollDes(EmployeeCode,@PayDate,'',2) + dbo.PayrollDes(EmployeeCode,@PayDate,'',3) + dbo.PayrollDes(EmployeeCode,@PayDate,'',4) + dbo.PayrollDes(EmployeeCode,@PayDate,'',5) as Net from EmployeesDetails where EmployeeCode =@EmpID ", Connection, Trans)
            Cmd.Parameters.Add("@PayDate", SqlDbType.NVarChar, 50).Value = DTPPay.Text & "/" & DaNo
            Cmd.Parameters.Add("@EmpID", SqlDbType.NVarChar, 50).Value = EmpID
            Return Convert.ToString(Cmd.ExecuteScalar())
        End Using
    End Function
  
    ''' <summary>
    ''' Sums LeaveOrder rows for the employee whose DateAddPayment equals the month's first day and
    ''' whose ChPayment is 'True'. T "0" returns the sum of Amount, and T "1" the sum of
    ''' CountDayLeave. When no row matches, the SQL sum is NULL and ToString gives "", which callers
    ''' turn into 0 with Val.
    ''' </summary>
    Function GetLeaveAmount(ByVal EmpID As String, ByVal T As String)
        Try
            GetLeaveAmount = 0
            Dim Connection As New SqlClient.SqlConnection
            Connection.ConnectionString = SqlConstring
            Dim Command As New SqlClient.SqlCommand
            Dim DataReader As SqlClient.SqlDataReader
            Command.Connection = Connection
            Connection.Open()
            Command.CommandText = "Select sum(Amount) as N,sum(CountDayLeave) As D from LeaveOrder where EmployeeCode =@EmpID and DateAddPayment=@PayStart and ChPayment='True'"
            Command.Parameters.AddWithValue("@EmpID", EmpID)
            Command.Parameters.Add("@PayStart", SqlDbType.NVarChar, 50).Value = DTPPay.Text & "/01"
            DataReader = Command.ExecuteReader
            If DataReader.Read Then
                If T = "0" Then
                    GetLeaveAmount = DataReader("N").ToString
                ElseIf T = "1" Then
                    GetLeaveAmount = DataReader("D").ToString
                End If

            End If
            DataReader.Close()
            Connection.Close()
        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' Counts the employee's leave days that fall in the pay month, from ChPayment leave rows that
    ''' overlap the month between its first day and the period end. Each row adds days by one of
    ''' four cases in the loop below. Errors are swallowed, which leaves the value set so far.
    ''' </summary>
    Function GetDataLeave(ByVal EmpID As String)
        Try
            GetDataLeave = "0"
            Dim Connection As New SqlClient.SqlConnection
            Dim Command As New SqlClient.SqlCommand
            Dim DataReader As SqlClient.SqlDataReader
            Dim DataTable As New DataTable
            Dim Ad As SqlClient.SqlDataAdapter
            Dim dr As DataRow
            Dim sDate1 As New Date
            Dim EDate1 As New Date
            Connection.ConnectionString = SqlConstring
            Connection.Open()
            Command = Connection.CreateCommand
            Command.CommandType = CommandType.Text
            Command.CommandText = "Select * from LeaveOrder where EmployeeCode =@EmpID and ChPayment='True' and LeaveStart <=@PayDate and ReDate>=@PayStart"
            Command.Parameters.AddWithValue("@EmpID", EmpID)
            Command.Parameters.Add("@PayDate", SqlDbType.NVarChar, 50).Value = DTPPay.Text & "/" & DaNo
            Command.Parameters.Add("@PayStart", SqlDbType.NVarChar, 50).Value = DTPPay.Text & "/01"
            Ad = New SqlClient.SqlDataAdapter(Command.CommandText, Connection)
            Ad.SelectCommand = Command
            Tb1.Clear()
            Ad.Fill(Tb1)
            For I As Integer = 0 To Tb1.Rows.Count - 1
                sDate1 = Tb1.Rows(I).Item("LeaveStart")
                EDate1 = Tb1.Rows(I).Item("ReDate")
                ' Only month numbers are compared, not years. Case 1: the leave starts and ends in
                ' the pay month, so its own CountDayLeave is added.
                If DTPPay.Value.Month = sDate1.Month And DTPPay.Value.Month = EDate1.Month Then
                    GetDataLeave = Val(Tb1.Rows(I).Item("CountDayLeave").ToString) + Val(GetDataLeave)
                ElseIf DTPPay.Value.Month = sDate1.Month And DTPPay.Value.Month <> EDate1.Month Then
                    ' Case 2: the leave starts in the pay month and ends later. The days from
                    ' LeaveStart to the period end are added, both days included; a start on day
                    ' 25 with DaNo 30 adds 6.
                    GetDataLeave = Val(DateDiff("D", Tb1.Rows(I).Item("LeaveStart").ToString, DTPPay.Text & "/" & DaNo) + 1) + Val(GetDataLeave)

                ElseIf DTPPay.Value.Month <> sDate1.Month And DTPPay.Value.Month = EDate1.Month Then
                    ' Case 3: the leave started before the month and ends in it. The day
                    ' difference from the first of the month to ReDate is added, without the +1
                    ' used in case 2.
                    GetDataLeave = Val(DateDiff("D", DTPPay.Text & "/01", Tb1.Rows(I).Item("ReDate").ToString)) + Val(GetDataLeave)
                Else
                    ' Case 4: the leave covers the whole month. DaNo replaces the running total
                    ' instead of being added to it.
                    GetDataLeave = DaNo
                End If
            Next
            Connection.Close()
        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' V = 1 returns a month name for the picker's month, from GetMonthGogre1 when CalnderID is "0"
    ''' and from GetMonthHig1 otherwise. V = 2 returns GetAnyDays for the picker text. Any other V,
    ''' or a failure, returns Nothing.
    ''' </summary>
    Function GetData(ByVal V As Integer)
        Try
            Dim Dtp As New Date
            ' Converting the text to a Date throws when the text is not a valid date, and the
            ' Catch then makes the function return Nothing.
            Dtp = DTPPay.Text & "/01"
            If V = 1 Then
                If CalnderID = "0" Then
                    GetData = Clsmain.GetMonthGogre1(DTPPay.Value.Month)
                Else
                    GetData = Clsmain.GetMonthHig1(DTPPay.Value.Month)
                End If
            ElseIf V = 2 Then
                GetData = Clsmain.GetAnyDays(DTPPay.Text, CalnderID)
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Posting only runs after Validations passes; ShowDataPayrolls then selects the employees and
    ''' saves them.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            ShowDataPayrolls()
        End If
    End Sub
    ''' <summary>
    ''' Post is enabled only while some matched employees remain unposted. This also runs after
    ''' ArchiveFiles, so a later count change can enable the button again.
    ''' </summary>
    Private Sub TxtNotRemain_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNotRemain.TextChanged
        Try
            If Val(TxtNotRemain.Text) = 0 Then
                BtnPost.Enabled = False
            Else
                BtnPost.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Recounts for the new branch, then reloads the cost centers and banks that belong to it.
    ''' FillCostCenter resets the cost center to 0.
    ''' </summary>
    Private Sub CmbBranchName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBranchName.SelectionChangeCommitted
        GetAccountEmp()
        FillCostCenter()
    End Sub
    ''' <summary>
    ''' Builds the same filters as posting, including category, and wraps them in an EmployeeCode
    ''' subquery on EmployeesDetails when any filter is set. After a Yes on the confirmation, it
    ''' deletes PayRoll rows whose Done is 'False' for this month.
    ''' </summary>
    Sub DELETEDRECORD()
        Dim SqlSerach As String = ""
        If CmbBranchName.SelectedValue = 0 Then
        Else
            SqlSerach = SqlSerach & " And BranchID =" & CmbBranchName.SelectedValue & " "
        End If
        If CmbDepartment.SelectedValue = 0 Then
        Else
            SqlSerach = SqlSerach & " And DepartmentID =" & CmbDepartment.SelectedValue & ""
        End If
        If CmbEmpCategory.SelectedValue <> 0 Then
            SqlSerach = SqlSerach & " And CategoryID =" & CmbEmpCategory.SelectedValue & ""
        End If
        If CmbNationality.SelectedValue <> 0 Then
            SqlSerach = SqlSerach & " And Nationality =" & CmbNationality.SelectedValue & ""
        End If
        If CmbCostCenter.SelectedValue = "0" Then
        Else

            Dim leaderparent As String = CmbCostCenter.SelectedValue
            Dim DBases As String
            Dim Condition As String = ""
            DBases = Clsmain.LoadTreeCostCenter(leaderparent, Condition)
            Dim sqlNew As String = " And CostCenterID  in (" & DBases & ") "
            SqlSerach = SqlSerach & sqlNew

        End If
        If SqlSerach <> "" Then
            SqlSerach = " And EmployeeCode in (Select EmployeeCode from EmployeesDetails where EmployeeID>0 " & SqlSerach & ") "
        End If
        Dim D As String = MessageBox.Show(Clsmain.GetMsg("DeleteAllPayroll"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If D = vbYes Then
            Dim Connection As New SqlConnection
            Connection.ConnectionString = SqlConstring
            Connection.Open()
            Dim Command As New SqlClient.SqlCommand
            Dim DataReader As SqlClient.SqlDataReader
            Command.Connection = Connection
            With Command
                .CommandType = CommandType.Text
            End With
            Dim N As Integer
            Try
                ' Rows match either the full period-end key or @PayMonth, which is the picker text
                ' with a trailing slash. Rows marked Done are kept.
                Command.CommandText = "Delete from dbo.PayRoll  Where  Done ='False' and (PayRollDate=@PayDate Or PayRollDate=@PayMonth) " & SqlSerach & ""
                Command.Parameters.Add("@PayDate", SqlDbType.NVarChar, 50).Value = DTPPay.Text & "/" & DaNo
                Command.Parameters.Add("@PayMonth", SqlDbType.NVarChar, 50).Value = DTPPay.Text & "/"
                N = Command.ExecuteNonQuery()
                ' A successful delete beeps and refreshes the counts; a failed one is swallowed,
                ' and the counts are left as they were.
                If N > 0 Then
                    Beep()
                    GetAccountEmp()
                End If
            Catch ex As Exception
            End Try
            Command.Dispose()
            Connection.Close()
        End If
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub

    ''' <summary>
    ''' Opens the payroll statements form as a sibling MDI child, with its from and to months both
    ''' set to the current pay month.
    ''' </summary>
    Private Sub Btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprint.Click
        Try
            Dim F As New FrmPayrollStatments
            F.DTPFromPay.Text = DTPPay.Text
            F.DTPToPay.Text = DTPPay.Text
            F.MdiParent = Me.MdiParent
            F.Show()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs after Load, so the disabling done in ArchiveFiles wins over the enabling done during
    ''' the first count refresh.
    ''' </summary>
    Private Sub FrmPayrollSettingMontly_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Call ArchiveFiles()
    End Sub
    ''' <summary>
    ''' When FYear is True, posting and printing are disabled; the Delete button is left unchanged.
    ''' </summary>
    Sub ArchiveFiles()
        If FYear = True Then
            BtnPost.Enabled = False
            Btnprint.Enabled = False
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Same search pattern with Frm "0" for the bank or cash combo; a chosen value satisfies the
    ''' CmbBanck.Text check in Validations.
    ''' </summary>
    Private Sub CmbBanck_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBanck.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Decimal, Keys.ControlKey
                Dim f As New FrmSearchData
                f.Frm = "0"
                f.ShowDialog()
                If f.NOR <> "0" Then
                    CmbBanck.SelectedValue = f.NOR
                End If
        End Select
    End Sub
End Class
