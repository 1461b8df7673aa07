' Lists employee loan installments in a grid, with a totals row added at the end, and passes the
' same data to a Crystal report. On load the form fills the filter combo boxes, reads the user's
' permission string, enables the buttons to match, and runs the first query. LoadLeave builds a
' parameterised filter from the controls and fills the shared dataset Tb. BTNPRINTED then gives
' that dataset to the report viewer. The employee code and name combo boxes keep each other in
' step. Pressing Ctrl in a filter combo opens a search dialog. With Option Compare Text, string
' comparisons ignore case, so "ar-SA" also matches the language checks.
Option Compare Text
Imports System.Data.Common
Imports System.Data.SqlClient
Imports Classes
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Win32
Public Class FrmReportLoans
    Dim X As Boolean = True
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions

    ''' <summary>
    ''' Shared by LoadLeave, which fills it, ADDTotal, which appends the totals row, and BTNPRINTED,
    ''' which prints it. It always holds the most recent load.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    ''' <summary>
    ''' The keyboard shortcuts in ProcessCmdKey check these Enabled flags, so permissions gate F4
    ''' and F7 as well as the buttons.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnDetails.Enabled = ClsPer.HasPermission(PermissionString, 314)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 315)
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter is turned into Tab so it moves focus between fields. F4, F7 and Escape only act when
    ''' the matching button is enabled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        If keyData = Keys.F4 Then
            If BtnPrint.Enabled Then
                BTNPRINTED()
            Else
            End If
        End If


        If keyData = Keys.F7 Then
            If BtnDetails.Enabled Then
                LoadLeave()
            Else
            End If
        End If

        If keyData = Keys.Escape Then
            If BtnExit.Enabled Then
                Me.Close()
            Else
            End If
        End If

    End Function

    ''' <summary>
    ''' A forward wheel turn sends Up and a backward turn sends Down, so the wheel steps the focused
    ''' part of the date.
    ''' </summary>
    Private Sub DTFrom_MouseWheel(sender As Object, e As MouseEventArgs) Handles DTFrom.MouseWheel, DTTo.MouseWheel
        If e.Delta > 0 Then
            SendKeys.Send("{up}")
        Else
            SendKeys.Send("{DOWN}")
        End If
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub



    ''' <summary>
    ''' The report template is chosen by language. For any other language RPath stays empty. The
    ''' report gets whatever Tb last loaded, totals row included, and any error is swallowed.
    ''' </summary>
    Public Function BTNPRINTED()
        Try

            Dim Ds As Reports.DSReport
            Ds = New Reports.DSReport
            'Report
            Dim RName = ""
            Dim RPath = ""

            If currentLanguage = "ar-Sa" Then
                RPath = Application.StartupPath & "\RptReportLoans.rpt"
            ElseIf currentLanguage = "en-Us" Then
                RPath = Application.StartupPath & "\RptReportLoansEng.rpt"
            End If
            Dim RV As New Reports.ClsReport
            RV.SetvaluesForReport(RName, Tb, RPath, "ViewLoansInstallment")
            Dim M As New Reports.FrmMainReport
            M.Show()


        Catch ex As Exception
        End Try

    End Function

    Private Sub LoadLeave()
        Dim Frm As New Classes.FrmPleaseWait
        Frm.Show()
        Application.DoEvents()
        Try


            Dim W1 As String = ""
            Dim Params As New List(Of SqlParameter)
            ' The date range is applied only when both pickers are checked. Their text is sent as
            ' string parameters.
            If DTFrom.Checked And DTTo.Checked Then
                W1 &= "And LoanOrderDate  BETWEEN @DateFrom AND @DateTo"
                Params.Add(New SqlParameter("@DateFrom", DTFrom.Text))
                Params.Add(New SqlParameter("@DateTo", DTTo.Text))
            End If
            ' A value of zero means "no filter", the same state FillComboBoxes sets. The employee
            ' filter sends the combo text, not its selected value.
            If CmbEmpNo.SelectedValue <> 0 Then
                W1 &= " and EmployeeCode =@EmployeeCode"
                Params.Add(New SqlParameter("@EmployeeCode", CmbEmpNo.Text))
            End If
            If CmbJobDepartment.SelectedValue <> 0 Then
                W1 &= " and DepartmentID =@DepartmentID"
                Params.Add(New SqlParameter("@DepartmentID", CmbJobDepartment.SelectedValue))

            End If
            If CmbStatus.SelectedValue <> 0 Then
                W1 &= " and Status =@Status"
                Params.Add(New SqlParameter("@Status", CmbStatus.SelectedValue))
            End If
            If CmbEmpCategory.SelectedValue <> 0 Then
                W1 &= " and CategoryID =@CategoryID"
                Params.Add(New SqlParameter("@CategoryID", CmbEmpCategory.SelectedValue))
            End If


            ' Index 0 applies no active filter, index 1 adds Active=0, and index 2 adds Active=1.
            If CmbTypeEmp.SelectedIndex = 0 Then
            ElseIf CmbTypeEmp.SelectedIndex = 1 Then
                W1 &= " And Active  =0"
            ElseIf CmbTypeEmp.SelectedIndex = 2 Then
                W1 &= " And Active  =1"
            End If

            ' Either name column is aliased as EmployeeNameA, so the grid and ADDTotal see the
            ' same column name in both languages.
            Dim Lan As String = ""
            If currentLanguage = "ar-Sa" Then
                Lan = "EmployeeNameA"
            Else
                Lan = "EmployeeNameE"
            End If

            ' Payment sums PayRoll.Loan for the employee between FromMonth and ToMonth inclusive,
            ' and is 0 when no payroll rows exist. Remain is InstallmentAmount minus that sum.
            ' Example: an installment of 500 with deductions of 200 and 100 in range gives Payment
            ' 300 and Remain 200.
            Ad = New SqlDataAdapter("Select EmployeeCode," + Lan + " as  EmployeeNameA,LoanOrderNo,LoanOrderDate, InstallmentNo,InstallmentIn,FromMonth,InstallmentAmount, (select isnull(SUM(Loan),0)  from PayRoll where PayRoll.EmployeeCode=ViewLoansInstallment.EmployeeCode and PayRoll.PayRollDate>=ViewLoansInstallment.FromMonth and PayRoll.PayRollDate<=ViewLoansInstallment.ToMonth) as Payment, isnull(InstallmentAmount,0)- (select isnull(SUM(Loan),0)  from PayRoll where PayRoll.EmployeeCode=ViewLoansInstallment.EmployeeCode and PayRoll.PayRollDate>=ViewLoansInstallment.FromMonth and PayRoll.PayRollDate<=ViewLoansInstallment.ToMonth) as Remain from ViewLoansInstallment where BranchID<>0" & W1, SqlConstring)
            Ad.SelectCommand.Parameters.AddRange(Params.ToArray())
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first stops repeated loads from stacking rows, including the previous
            ' totals row.
            Tb.Clear()
            Ad.Fill(Tb, "ViewLoansInstallment")
            DataGridView1.DataSource = Tb.Tables("ViewLoansInstallment")
            ' Must run after the grid is bound, because SUMTotal reads the grid rows, not the
            ' table.
            ADDTotal()
        Catch ex As Exception
        End Try
        ' Runs after the Try block whether or not the query failed, so the wait form always
        ' closes.
        Clsmain.DBOperation()
        Frm.Close()
    End Sub

    ''' <summary>
    ''' The combos must be filled before LoadLeave, which reads their SelectedValue. Permissions are
    ''' applied before the first load.
    ''' </summary>
    Private Sub FrmReportLoans_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillComboBoxes()
        CmbTypeEmp.SelectedIndex = 0
        PermissionString = Clsmain.GetEnter6("UserDataPermissionHR", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        LoadLeave()
    End Sub

    ''' <summary>
    ''' The local Tb hides the field, so combo data never enters the report dataset. Each combo is
    ''' left at SelectedValue 0, which LoadLeave treats as "no filter". The employee lists include
    ''' only rows with Active=0.
    ''' </summary>
    Sub FillComboBoxes()

        Dim Str As String
        Dim Tb As New DataSet
        Str = "SELECT DepartmentID,DepartmentNameA,DepartmentNameE FROM Departments"
        Clsmain.filldataset(CmbJobDepartment, Tb, Str, "1")
        CmbJobDepartment.SelectedValue = 0

        Str = "SELECT StTypeID,StTypeNameA,StTypeNameE FROM EmpStatus"
        Clsmain.filldataset(CmbStatus, Tb, Str, "1")
        CmbStatus.SelectedValue = 0


        Str = "SELECT CategoryID,CategoryNameA,CategoryNameE FROM EmployeeCategory"
        Clsmain.filldataset(CmbEmpCategory, Tb, Str, "1")
        CmbEmpCategory.SelectedValue = 0

        Str = "SELECT EmployeeCode,EmployeeCode,EmployeeCode FROM ViewEmployessStatus where Active=0"
        Clsmain.filldataset(CmbEmpNo, Tb, Str, "1")
        CmbEmpNo.SelectedValue = 0


        Str = "SELECT EmployeeCode,EmployeeNameE,EmployeeNameA FROM ViewEmployessStatus where Active=0"
        Clsmain.filldataset(CmbEmpName, Tb, Str, "1")
        CmbEmpName.SelectedValue = 0

    End Sub

    ''' <summary>
    ''' Adds the Val of the named column over every grid row, starting from TN. Example: rows of 500
    ''' and 300 with TN 0 return "800". It is called before the totals row is added, so that row is
    ''' not counted.
    ''' </summary>
    Function SUMTotal(ByVal TN As String, ByVal Filed1 As String)
        For Each dgvRow As DataGridViewRow In DataGridView1.Rows
            With dgvRow.Cells
                If Filed1 Is Nothing Then
                    Filed1 = ""
                End If
                If Filed1 Is Nothing Then
                    Filed1 = ""
                End If
                TN = Val(.Item(Filed1).Value) + Val(TN) ''الاجمالى
            End With

        Next
        Return TN
    End Function

    ''' <summary>
    ''' Appends a row with the localized total label and the three summed amounts. Every other
    ''' column is left empty. Failures are ignored, so the grid then shows no totals row.
    ''' </summary>
    Private Sub ADDTotal()
        Dim ArmyRow As DataRow
        Try
            ArmyRow = Tb.Tables("ViewLoansInstallment").NewRow()
            ArmyRow("EmployeeNameA") = Clsmain.GetMsg("TotalN")
            ArmyRow("InstallmentAmount") = SUMTotal(0, "InstallmentAmount")

            ArmyRow("Payment") = SUMTotal(0, "Payment")
            ArmyRow("Remain") = SUMTotal(0, "Remain")
            Tb.Tables("ViewLoansInstallment").Rows.Add(ArmyRow)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Ctrl opens the employee search dialog. A result of "0" means nothing was chosen. On Error
    ''' Resume Next hides any failure.
    ''' </summary>
    Private Sub CmbEmpNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbEmpNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Search As New FrmSearchData
                Dim RValue As String
                Search.Frm = 9
                Search.ShowDialog()
                RValue = Search.NOR
                If RValue <> "0" Then
                    CmbEmpNo.Text = RValue

                End If
        End Select
    End Sub

    ''' <summary>
    ''' Looks up the name for the current code in the column for the current language. A code of "0"
    ''' first resets the name combo.
    ''' </summary>
    Private Sub CmbEmpNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbEmpNo.SelectedIndexChanged
        Try
            If CmbEmpNo.SelectedValue = "0" Then
                CmbEmpName.SelectedValue = 0
            End If
            If currentLanguage = "ar-Sa" Then
                CmbEmpName.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeNameA", "EmployeeCode", CmbEmpNo.Text)
            Else
                CmbEmpName.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeNameE", "EmployeeCode", CmbEmpNo.Text)
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Even from the name combo, the search result is written to the code combo.
    ''' </summary>
    Private Sub CmbEmpName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbEmpName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Search As New FrmSearchData
                Dim RValue As String
                Search.Frm = 9
                Search.ShowDialog()
                RValue = Search.NOR
                If RValue <> "0" Then
                    CmbEmpNo.Text = RValue

                End If
        End Select
    End Sub

    ''' <summary>
    ''' Does the reverse lookup of CmbEmpNo_SelectedIndexChanged, finding the code from the selected
    ''' name.
    ''' </summary>
    Private Sub CmbEmpName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbEmpName.SelectionChangeCommitted
        Try
            If CmbEmpName.SelectedValue = "0" Then
                CmbEmpNo.SelectedValue = 0
            End If
            If currentLanguage = "ar-Sa" Then
                CmbEmpNo.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeCode", "EmployeeNameA", CmbEmpName.Text)
            Else
                CmbEmpNo.Text = Clsmain.GetEnter4("ViewEmployessStatus", "EmployeeCode", "EmployeeNameE", CmbEmpName.Text)
            End If
        Catch ex As Exception
        End Try

    End Sub


    Private Sub BtnDetails_Click(sender As Object, e As EventArgs) Handles BtnDetails.Click
        Call LoadLeave()
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' Opens the loan form under the same MDI parent, keyed by the LoanOrderNo of the clicked row.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Try
            Dim Frm As New FrmLoans
            Frm.MdiParent = Me.MdiParent
            Frm.LoFormID = DataGridView1.CurrentRow.Cells("LoanOrderNo").Value.ToString()
            Frm.Show()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handling this event keeps the grid from showing its default data error dialog.
    ''' </summary>
    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub


    ''' <summary>
    ''' Same Ctrl search pattern, with a different dialog mode. The result is applied as
    ''' SelectedValue rather than Text.
    ''' </summary>
    Private Sub CmbJobDepartment_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbJobDepartment.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Search As New FrmSearchData
                Dim RValue As String
                Search.Frm = 17
                Search.ShowDialog()
                RValue = Search.NOR
                If RValue <> "0" Then
                    CmbJobDepartment.SelectedValue = RValue

                End If
        End Select

    End Sub

    Private Sub CmbStatus_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbStatus.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Search As New FrmSearchData
                Dim RValue As String
                Search.Frm = 18
                Search.ShowDialog()
                RValue = Search.NOR
                If RValue <> "0" Then
                    CmbStatus.SelectedValue = RValue

                End If
        End Select
    End Sub

    Private Sub CmbEmpName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbEmpName.SelectedIndexChanged

    End Sub

    Private Sub CmbJobDepartment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbJobDepartment.SelectedIndexChanged

    End Sub

    Private Sub CmbStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbStatus.SelectedIndexChanged

    End Sub
End Class
