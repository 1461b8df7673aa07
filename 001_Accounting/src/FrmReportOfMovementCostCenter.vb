' Lists, per account, the journal detail lines that carry a cost center in the current branch and
' financial year: the opening balance before the From date, the debits and credits within the date
' range, and the resulting balance. FillGridAccount builds one SQL query. Its amount columns come
' from GetBalance fragments, and the cost center, final-account, account and ordering combo boxes
' add the filters. The query fills the shared DataSet Tb, which is bound to the grid, and ADDTotal
' then appends a separator row and a totals row. RowsAdded numbers the rows up to that separator,
' and BTNPRINTED passes the same Tb table to a report. The report loads when the form is shown and
' again on Show or F5.
Imports Classes
Imports Classes.ClsMain
Imports Classes.ClsMain.ChangeLanguage
Imports Classes.ClsMain.ClsButtonPermision
Imports BasicData.ClsMainData
Imports BasicData.ClsUsers
Imports Classes.RoundNumbers
Imports Classes.ClsPrint
Imports PointOfSales.ClsPointOfSales
Imports System.Data.SqlClient
Public Class FrmReportOfMovementCostCenter
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the single table "ViewBalanceCostCenter", which FillGridAccount fills, ADDTotal and
    ''' SumTotal extend, and BTNPRINTED prints.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Cost center to preselect when CostCenterPosID is "0"; the value "0" makes FillGridAccount
    ''' include every non-zero cost center.
    ''' </summary>
    Public CostID As String = "0"
    ''' <summary>
    ''' FillComboBoxes must run before any SelectedValue is set, because the combos have no list
    ''' until then; a non-"0" CostCenterPosID locks the combo to that cost center.
    ''' </summary>
    Private Sub FrmReportOfMovementCostCenter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        CmbOrder.SelectedIndex = 0
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        Else
            CmbCostCenter.SelectedValue = CostID
        End If
    End Sub
    ''' <summary>
    ''' Adds the separator row first, then the totals row. The separator's AccName "===========" is
    ''' the marker where DGVINVOICE_RowsAdded stops numbering. The separator's amount columns stay
    ''' null, so Sum skips them; for example, Bal values of 100 and -40 total 60. Any exception is
    ''' swallowed and the grid is left without totals.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim NewRow As DataRow = Tb.Tables("ViewBalanceCostCenter").NewRow
            NewRow("AccNo") = "====="
            NewRow("AccName") = "==========="
            Tb.Tables("ViewBalanceCostCenter").Rows.Add(NewRow)
            NewRow = Tb.Tables("ViewBalanceCostCenter").NewRow
            NewRow("AccName") = Clsmain.GetMsg("CB")
            NewRow("OpenB") = SumTotal("OpenB")
            NewRow("Debit") = SumTotal("Debit")
            NewRow("Credit") = SumTotal("Credit")
            NewRow("Bal") = SumTotal("Bal")
            Tb.Tables("ViewBalanceCostCenter").Rows.Add(NewRow)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Uses DataTable.Compute to sum column T over the whole table and rounds the result to 2
    ''' decimals; any exception returns 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewBalanceCostCenter").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    Sub FillComboBoxes()
        Dim MyDs As New DataSet
        Dim StrSql As String
        ' Accounts are limited to TreeAccount rows with MainOrSub=1; cost centers are MainData
        ' rows with MFrmValue=5 for the current branch.
        StrSql = "SELECT AccID,AccName,AccNameEng FROM TreeAccount where MainOrSub=1"
        Clsmain.filldataset(CmbAccountName, MyDs, StrSql, "1")
        ' These starting values are the ones FillGridAccount reads as no filter: account "0", cost
        ' center "0" and final account -1.
        CmbAccountName.SelectedValue = 0
        StrSql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, MyDs, StrSql, "1")
        CmbCostCenter.SelectedValue = 0
        StrSql = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue=2"
        Clsmain.filldataset(CmbFininName, MyDs, StrSql, "10")
        CmbFininName.SelectedValue = -1
    End Sub
    ''' <summary>
    ''' Shades the Bal cell of the row being formatted; exceptions from any row index with no such
    ''' cell are ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            DGVINVOICE(DGVINVOICE.Columns("Bal").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Lavender
        Catch ex As Exception
        End Try
    End Sub
    Private Sub SetThisFormPermissions()
        Dim clsP As New ClsPermissions()

    End Sub
    Private Sub FillGridAccount()
        ' Shows the wait form and calls DoEvents so it paints before the query blocks the UI
        ' thread.
        Dim MyF As New FrmPleaseWait
        MyF.Show()
        Application.DoEvents()
        Try
            Dim STRWhereCC As String = ""
            Dim StrWhere As String = ""
            Dim nameColumn As String = ""
            Dim C, T As String
            Dim FinalAccountValue As Object = Nothing
            Dim AccountValue As Object = Nothing
            If currentLanguage = "ar-Sa" Then
                nameColumn = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                nameColumn = " AccNameEng"
            End If
            ' "0" keeps lines with any non-zero cost center; otherwise LoadTreeCostCenter supplies
            ' the comma list used in the IN clause.
            If CmbCostCenter.SelectedValue = "0" Then
                STRWhereCC &= "  And CostCenterID <>0 "
            Else
                C = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                T = " And CostCenterID  in (" & C & ") "
                STRWhereCC &= T
            End If
            If CmbFininName.SelectedValue = -1 Then
            Else
                ' Final-account choice 3 matches MainFinalAccount 0 or 1; any other choice except
                ' -1 is matched exactly through @FinalAccount.
                If CmbFininName.SelectedValue = 3 Then
                    StrWhere &= "  And MainFinalAccount in (0,1)"
                Else
                    FinalAccountValue = CmbFininName.SelectedValue
                    StrWhere = StrWhere & "  And MainFinalAccount=@FinalAccount"
                End If
            End If
            If CmbAccountName.SelectedValue = "0" Then
            Else
                AccountValue = CmbAccountName.SelectedValue.ToString
                StrWhere = StrWhere & "  And AccID=@AccID"
            End If
            ' Index 0 orders by account number and index 1 by the language's name column; this
            ' ORDER BY must stay last in StrWhere because StrWhere is appended at the end of the
            ' query.
            If CmbOrder.SelectedIndex = 0 Then
                StrWhere &= " Order By AccID"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                StrWhere &= " Order By " & nameColumn & ""
            End If

            Dim StrSQL As String
            ' OpenB is debits minus credits before @DateFrom, and Bal adds the period's debits and
            ' subtracts its credits. For example, prior debit 500, prior credit 200, period debit
            ' 100 and period credit 50 give OpenB 300 and Bal 350. The outer IN clause keeps only
            ' accounts that have a cost-center line in range, while the GetBalance sums count only
            ' movements with Done='True'.
            StrSQL = "Select AccID as AccNo," & nameColumn & " as AccName, " & GetBalance("D") & "-" & GetBalance("C") & " AS OpenB," _
                   & GetBalance("DB") & " as Debit, " _
                   & GetBalance("CB") & " as Credit, " _
                   & GetBalance("D") & "-" & GetBalance("C") & "+" & GetBalance("DB") & "-" & GetBalance("CB") & " as Bal" _
                   & " from TreeAccount where  AccID <>'0' and AccID in (Select AccID from MoveGaidDetails where CostCenterID<>0 and MovementID in (Select MoveID from MoveGaid where  BranchID=" & BranchID & " and  FinancialID=" & FinancialID & ") and DateGr Between @DateFrom and @DateTo " & STRWhereCC & ") " & StrWhere & ""

            Dim SelectCmd As New SqlCommand(StrSQL, New SqlConnection(SqlConstring))
            SelectCmd.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            SelectCmd.Parameters.AddWithValue("@DateTo", DTTo.Text)
            ' Each optional parameter is added only when its placeholder was appended above.
            If FinalAccountValue IsNot Nothing Then
                SelectCmd.Parameters.AddWithValue("@FinalAccount", FinalAccountValue)
            End If
            If AccountValue IsNot Nothing Then
                SelectCmd.Parameters.AddWithValue("@AccID", AccountValue)
            End If
            Ad = New SqlDataAdapter(SelectCmd)
            cmd = New SqlCommandBuilder(Ad)
            ' Clears the previous rows, including the old separator and totals, so the totals are
            ' recomputed from fresh data.
            Tb.Clear()

            Ad.Fill(Tb, "ViewBalanceCostCenter")
            DGVINVOICE.DataSource = Tb.Tables("ViewBalanceCostCenter")
            ' ADDTotal runs after binding so that the new rows appear in the grid; MoveRow then
            ' selects the last row, which is the totals row.
            ADDTotal()
            MoveRow()
        Catch ex As Exception
        End Try
        ' Sits outside the Try, so it runs and the wait form closes even when the query fails.
        Clsmain.DBOperation()
        MyF.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("AccNo", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Function GetBalance(ByVal T As String)
        Dim STRWhereCC As String = ""
        Dim C, SS As String
        If CmbCostCenter.SelectedValue = "0" Then
            STRWhereCC &= "  And CostCenterID <>0 "
        Else
            C = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
            SS = " And CostCenterID  in (" & C & ") "
            STRWhereCC &= SS
        End If
        If T = "DB" Then
            GetBalance = "isnull((Select Sum(isnull(DebitLocal,0)) from MoveGaidDetails where AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " And BranchID=" & BranchID & " and Done='True') and DateGr Between @DateFrom and @DateTo " & STRWhereCC & "),0)"
        ElseIf T = "CB" Then
            GetBalance = "isnull((Select Sum(isnull(CreditLocal,0)) from MoveGaidDetails where AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " And BranchID=" & BranchID & " and Done='True') and DateGr Between @DateFrom and @DateTo " & STRWhereCC & "),0)"
        ElseIf T = "D" Then
            GetBalance = "isnull((Select Sum(isnull(DebitLocal,0)) from MoveGaidDetails where AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " And BranchID=" & BranchID & " and Done='True') and DateGr < @DateFrom " & STRWhereCC & "),0)"
        ElseIf T = "C" Then
            GetBalance = "isnull((Select Sum(isnull(CreditLocal,0)) from MoveGaidDetails where AccID=TreeAccount.AccID and MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " And BranchID=" & BranchID & " and Done='True') and DateGr < @DateFrom " & STRWhereCC & "),0)"
        End If
    End Function
    ''' <summary>
    ''' Renumbers column S from 1 every time rows are added and stops at the separator row, so the
    ''' separator and totals rows get no number.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim Index As Integer = 1
            For Each R As DataGridViewRow In DGVINVOICE.Rows
                If Not R.IsNewRow Then
                    If R.Cells("AccName").Value <> "===========" Then
                        R.Cells("S").Value = Index
                        Index += 1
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
    ''' Enter moves focus as Tab does; F5 and F4 act only while their buttons are enabled, so they
    ''' follow the same permissions. The function returns its default False, so the keys still reach
    ''' normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F5 Then
            If BtnShow.Enabled = True Then
                FillGridAccount()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Opens the account statement for the clicked row's AccNo, passing the current branch and the
    ''' selected cost center.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Dim Frm As New FrmReportOfStatmentAccount
        Frm.AccNID = DGVINVOICE.CurrentRow.Cells("AccNo").Value.ToString
        Frm.BrID = BranchID
        Frm.CoID = CmbCostCenter.SelectedValue
        Frm.MdiParent = Me.MdiParent
        Frm.Show()
    End Sub

    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridAccount()
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Chooses the report file and header by language and hands Tb's table to ClsReport; the report
    ''' viewer opens even when the grid has no rows.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim StrReport As String = ""
            Dim StrFilter As String = ""
            Dim PathReport As String = ""
            Dim ReportHeader As String = ""
            If DGVINVOICE.Rows.Count > 0 Then
                If currentLanguage = "ar-Sa" Then
                    PathReport = Application.StartupPath & "\ReportBalanceCostCenter.rpt"
                    ReportHeader = "كشف حركة مراكز التكلفة من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                ElseIf currentLanguage = "en-Us" Then
                    PathReport = Application.StartupPath & "\ReportBalanceCostCenterEng.rpt"
                    ReportHeader = "Report Of Movement Cost Center From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                End If
                Dim clsR As New Reports.ClsReport
                clsR.SetvaluesForReport(StrFilter, Tb, PathReport, "ViewBalanceCostCenter")
            End If
            Dim VFR As New Reports.FrmMainReport
            VFR.GetValue(3, ReportHeader, CmbCostCenter.Text, "", "")
            VFR.Show()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Loads the user's permission string for this branch before applying permissions and running
    ''' the first report.
    ''' </summary>
    Private Sub FrmReportOfMovementCostCenter_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        FillGridAccount()
    End Sub
    Private Sub DGVINVOICE1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)
    End Sub
    ''' <summary>
    ''' Ctrl opens the search dialog in mode "1"; a returned NOR of "0" leaves the selection
    ''' unchanged.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "1"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = frm.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub
    Private Sub CmbCostCenter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCostCenter.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Same as the cost center search, but in mode "2" for accounts, and focus is not restored.
    ''' </summary>
    Private Sub CmbAccountName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbAccountName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "2"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbAccountName.SelectedValue = frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbAccountName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbAccountName.SelectedIndexChanged
    End Sub
    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick
    End Sub
    ''' <summary>
    ''' Allows only digits, Enter (13), backspace (8) and character 0 in both number boxes; every
    ''' other key is discarded.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtToNo.KeyPress, TxtFromNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TxtFromNo_TextChanged(sender As Object, e As EventArgs) Handles TxtFromNo.TextChanged
    End Sub
End Class
