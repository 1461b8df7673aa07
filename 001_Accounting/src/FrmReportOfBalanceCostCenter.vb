' Builds a balance report per cost center from MainData rows with MFrmValue=5, giving each one's
' opening balance, period debit, period credit and closing balance from journal lines whose
' movement is marked Done. Load seeds the start date and the branch, final-account and cost-center
' combos; Shown runs the first query and then loads permissions. FillGridSearch turns the combo
' filters into SQL, refills the shared DataSet Tb and appends a separator row and a totals row.
' The grid numbering, the drill-down and printing all read that same table.
Imports System.Data.SqlClient
Imports System.Data
Imports Classes
Public Class FrmReportOfBalanceCostCenter
    Dim Clsmain As New ClsClasses
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Private Sub FrmReportOfBalanceCostCenter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The start date comes from a stored setting, and DTTo is not set here.
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbOrder.SelectedIndex = 0
        ' FillComboBoxes must run first because FillCostCenter filters cost centers by the branch
        ' it selects.
        FillComboBoxes()
        FillCostCenter()
    End Sub

    Sub FillComboBoxes()
        Dim ds As New DataSet
        Dim ss As String
        ss = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue=2"
        Clsmain.filldataset(CmbFininName, ds, ss, "10")
        ' A value of -1 means no final-account filter in FillGridSearch.
        CmbFininName.SelectedValue = -1

        ss = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, ds, ss, "1")
        ' The global BranchID is preselected, and FillCostCenter then lists only that branch's
        ' cost centers.
        CmbBranchName.SelectedValue = BranchID
    End Sub
    Private Sub FillGridSearch()
        Dim frm As New FrmPleaseWait()
        frm.Show()
        Application.DoEvents()
        Try

            Dim AddFinalAccWhere As String = ""
            Dim ColumnName As String = ""
            Dim FinalAccountValue As Object = Nothing
            Dim BranchValue As Object = Nothing
            If ModAccounting.currentLanguage = "ar-Sa" Then
                ColumnName = " MName"
            ElseIf ModAccounting.currentLanguage = "en-Us" Then
                ColumnName = " MNameEng"
            End If
            ' -1 adds no filter, 3 takes accounts whose MainFinalAccount is 0 or 1, and any other
            ' value is matched through the @FinalAccount parameter.
            If CmbFininName.SelectedValue = -1 Then
            ElseIf CmbFininName.SelectedValue = 3 Then
                AddFinalAccWhere += "  And AccID In (Select AccID from TreeAccount  Where MainFinalAccount in (0,1))"
            Else
                AddFinalAccWhere += "  And AccID In (Select AccID from TreeAccount  Where MainFinalAccount=@FinalAccount)"
                FinalAccountValue = CmbFininName.SelectedValue

            End If
            ' Opening balance is the debit minus credit of every matching line dated before
            ' @DateFrom, with the account filter embedded in each of the three subqueries.
            Dim openb As String = "(Select isnull(SUM(DebitLocal-CreditLocal),0)  from MoveGaidDetails where CostCenterID=MainData.MDCode and MovementID in (Select MoveID from MoveGaid where FinancialID=@FinancialID and BranchID=MainData.MBranchID and Done='True') and DateGr<@DateFrom" & AddFinalAccWhere & ")"
            Dim debit As String = "(Select isnull(SUM(DebitLocal),0)  from MoveGaidDetails where CostCenterID=MainData.MDCode and MovementID in (Select MoveID from MoveGaid where FinancialID=@FinancialID and  BranchID=MainData.MBranchID and Done='True') and DateGr >= @DateFrom and DateGr <= @DateTo" & AddFinalAccWhere & ")"
            Dim credit As String = "(Select isnull(SUM(CreditLocal),0)  from MoveGaidDetails where CostCenterID=MainData.MDCode and MovementID in (Select MoveID from MoveGaid where FinancialID=@FinancialID and BranchID=MainData.MBranchID and Done='True') and DateGr >= @DateFrom and DateGr <= @DateTo" & AddFinalAccWhere & ")"
            ' The variable is emptied so the account filter stays inside the subqueries, and the
            ' same string then collects the outer MainData filters.
            AddFinalAccWhere = ""
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim lvTreeCost, lvWhere As String
                ' The returned text goes straight into an IN list, so it must be a comma-separated
                ' list of MDCode values.
                lvTreeCost = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                lvWhere = " and  MDCode  in (" & lvTreeCost & ") "
                AddFinalAccWhere += lvWhere
            End If

            If CmbBranchName.SelectedValue <> "0" Then
                AddFinalAccWhere += " and MBranchID=@BranchID "
                BranchValue = CmbBranchName.SelectedValue
            End If

            If CmbOrder.SelectedIndex = 0 Then
                AddFinalAccWhere += " Order By MDCodeID"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                AddFinalAccWhere += " Order By " & ColumnName + ""
            End If

            ' Bal repeats the subqueries. For example, opening 100, debit 50 and credit 30 give 50
            ' - 30 + 100 = 120.
            Ad = New SqlDataAdapter("Select MDCode,MDCodeID as AccNo," & ColumnName & " as AccName," & openb & " as OpenB," & debit & " as Debit," & credit & " as Credit," & debit & "-" & credit & "+" & openb & " as Bal  from MainData where  MFrmValue=5 " & AddFinalAccWhere & " ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            ' The dates are passed as the pickers' text, so SQL Server converts them.
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            If FinalAccountValue IsNot Nothing Then
                Ad.SelectCommand.Parameters.AddWithValue("@FinalAccount", FinalAccountValue)
            End If
            If BranchValue IsNot Nothing Then
                Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchValue)
            End If
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing drops the previous run's rows, including the old separator and totals,
            ' before the table is refilled.
            Tb.Clear()
            Ad.Fill(Tb, "ViewBalanceCostCenter")
            DGVINVOICE.DataSource = Tb.Tables("ViewBalanceCostCenter")

            ' The order matters. The separator is added first with zeros, so it adds nothing to
            ' the sums. ADDTotal sums the grid before its own row exists, and MoveRow then selects
            ' the last row.
            ADDLine()
            ADDTotal()
            MoveRow()

        Catch ex As Exception

        End Try
        ' This runs after the query whether it succeeded or not, before the wait form closes.
        Clsmain.DBOperation()
        frm.Close()

    End Sub

    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' The last row is the totals row appended by ADDTotal.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("AccNo", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ADDLine()
        Try
            Dim NewRow As DataRow
            NewRow = Tb.Tables("ViewBalanceCostCenter").NewRow
            ' This exact text is the marker where DGVINVOICE_RowsAdded stops numbering.
            NewRow("AccName") = "----------"
            NewRow("OpenB") = 0
            NewRow("Debit") = 0
            NewRow("Credit") = 0
            NewRow("Bal") = 0
            Tb.Tables("ViewBalanceCostCenter").Rows.Add(NewRow)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Adds the named column across every grid row, skipping DBNull, with Val turning each value
    ''' into a number, then rounds to 2 decimals. For example, 10.25 and 3.10 give 13.35.
    ''' </summary>
    Public Function SUMTotal(ByVal Filed As String)
        SUMTotal = 0
        For Each RSum As DataGridViewRow In DGVINVOICE.Rows
            If IsDBNull(RSum.Cells(Filed & "").Value) Then
            Else
                SUMTotal = Val(RSum.Cells(Filed & "").Value) + Val(SUMTotal)
            End If
        Next
        SUMTotal = Math.Round(SUMTotal, 2)
        Return SUMTotal
    End Function
    Private Sub ADDTotal()
        Try
            Dim NewRow As DataRow
            NewRow = Tb.Tables("ViewBalanceCostCenter").NewRow
            NewRow("AccName") = Clsmain.GetMsg("TotalN")
            NewRow("OpenB") = SUMTotal("OpenB")
            NewRow("Debit") = SUMTotal("Debit")
            NewRow("Credit") = SUMTotal("Credit")
            NewRow("Bal") = SUMTotal("Bal")
            Tb.Tables("ViewBalanceCostCenter").Rows.Add(NewRow)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each time rows are added, rows are renumbered from 1 in column S until the separator, so the
    ''' separator and totals rows get no number.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not (row.IsNewRow) Then
                    If row.Cells("AccName").Value <> "----------" Then
                        row.Cells("S").Value = i
                        i += 1
                    Else
                        Exit Sub
                    End If

                End If

            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' Enter moves focus like Tab, F5 reruns the query and F4 prints, each only while its button is
    ''' enabled, and Escape closes the form. No value is returned, so the function yields False and
    ''' the key still goes on to normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F5 Then
            If BtnShow.Enabled Then FillGridSearch()
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled Then BTNPRINTED()
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' The separator and totals rows have no MDCode, so DBNull.ToString gives an empty
            ' string and double-clicking them does nothing.
            If DGVINVOICE.CurrentRow.Cells("MDCode").Value.ToString = "" Then Exit Sub

            ' Opens the movement report for the clicked cost center over the same date range,
            ' inside the same MDI parent.
            Dim frm As New FrmReportOfMovementCostCenter
            frm.DTFrom.Text = DTFrom.Text
            frm.DTTo.Text = DTTo.Text
            frm.CostID = DGVINVOICE.CurrentRow.Cells("MDCode").Value.ToString
            frm.MdiParent = Me.MdiParent
            frm.Show()

        Catch ex As Exception
        End Try
    End Sub

    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    Function BTNPRINTED()
        Try


            If DGVINVOICE.Rows.Count > 0 Then
                Dim Header As String = ""
                Dim SubTitle As String = ""
                Dim ReportPath As String = ""
                Dim TitleReport As String = ""

                ' The report file and title depend on the language. Any other language leaves
                ' ReportPath and TitleReport empty.
                If ModAccounting.currentLanguage = "ar-Sa" Then
                    ReportPath = Application.StartupPath & "\ReportBalanceCostCenterAll.rpt"
                    TitleReport = "كشف أرصدة مراكز التكلفة من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                ElseIf ModAccounting.currentLanguage = "en-Us" Then
                    ReportPath = Application.StartupPath & "\ReportBalanceCostCenterAllEng.rpt"
                    TitleReport = "Report Of Cost Center Balance From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                End If

                Dim Report As New Reports.ClsReport
                ' The whole Tb goes to the report, including the separator and totals rows.
                Report.SetvaluesForReport(SubTitle, Tb, ReportPath, "ViewBalanceCostCenter")
                Dim objFrm As New Reports.FrmMainReport()
                objFrm.GetValue(3, TitleReport, CmbCostCenter.Text, "", "")
                objFrm.Show()


            End If

        Catch ex As Exception

        End Try
    End Function

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    Private Sub SetThisFormPermissions()
        Dim perm As New ClsPermissions
        ' The branch combo is only editable when the loaded permission string grants code 404.
        CmbBranchName.Enabled = perm.HasPermission(PermissionString, 404)
    End Sub

    Private Sub FrmReportOfBalanceCostCenter_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The first query runs before PermissionString is fetched for the currently selected
        ' branch.
        FillGridSearch()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", Me.CmbBranchName.SelectedValue)
        SetThisFormPermissions()
    End Sub

    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        ' Errors from the search dialog or from an unknown value are ignored.
        On Error Resume Next
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.ControlKey
                ' Pressing Ctrl opens the search dialog in mode "1". A result of "0" means nothing
                ' was chosen and the selection is kept.
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "1"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = frm.NOR
                End If
                CmbCostCenter.Focus()

        End Select
    End Sub

    Private Sub CmbBranchName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "16"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    ' Setting SelectedValue in code does not raise SelectionChangeCommitted, so
                    ' FillCostCenter does not run after a pick from this dialog.
                    CmbBranchName.SelectedValue = frm.NOR

                End If

        End Select
    End Sub

    Private Sub CmbBranchName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbBranchName.SelectionChangeCommitted
        FillCostCenter()
    End Sub
    Sub FillCostCenter()
        Dim ds As New DataSet
        Dim ss As String

        ' Branch "0" lists cost centers of all branches. Otherwise the branch value is put into
        ' the SQL text.
        If CmbBranchName.SelectedValue = "0" Then
            ss = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5"
        Else
            ss = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & CmbBranchName.SelectedValue & ""
        End If

        Clsmain.filldataset(CmbCostCenter, ds, ss, "1")
        ' Value 0 means every cost center, and FillGridSearch then adds no cost-center filter.
        CmbCostCenter.SelectedValue = 0
        ' A nonzero global CostCenterPosID fixes the cost center and locks the combo, and this
        ' reapplies whenever the branch changes.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub
    Private Sub CmbCostCenter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub
End Class
