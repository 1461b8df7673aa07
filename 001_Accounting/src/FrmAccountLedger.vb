' Builds a per-account ledger summary from TreeAccount, giving each account its opening balance,
' its debits and credits for the chosen period, and its net balance, filtered by branch, account
' level, final-account category, main/sub type, cost center and an optional selected account. Load
' fills the filter combos, and Shown loads the user's permission strings, applies them and runs
' the first search. FillGridSearch builds the WHERE text, embeds the balance subqueries from
' GetBalance, fills the shared DataSet Tb, prunes and masks rows, then binds the grid and appends
' a separator row and a totals row. Printing hands that same Tb to the report, so it reflects the
' last search shown.
Imports System.Data.SqlClient
Imports Classes
Public Class FrmAccountLedger
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Shared result set holding table "ViewChartOfAccount"; FillGridSearch writes it, and
    ''' SumTotal, ADDTotal and BTNPRINTED read it.
    ''' </summary>
    Dim Tb As New DataSet
    Private Ad As SqlDataAdapter
    Private cmd As SqlCommandBuilder

    Private Sub FrmAccountLedger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        ' The combo's display column depends on the language; any other language value leaves
        ' CmbMainFinalAccount unfilled.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDName", "MDDValueNo", "MDDFrmValue", "2", CmbMainFinalAccount)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDNameEng", "MDDValueNo", "MDDFrmValue", "2", CmbMainFinalAccount)
        End If
        ' Index 0 adds no MainOrSub filter in FillGridSearch.
        CmbTypeRport.SelectedIndex = 0
        FillComboBoxes()
        FillCostCenter()
    End Sub


    Sub FillComboBoxes()
        Dim Str As String
        Dim Da As New DataSet
        ' LevelAccount is repeated in three columns to match the value/name/English-name shape of
        ' the other queries passed to filldataset.
        Str = "SELECT Distinct LevelAccount,LevelAccount,LevelAccount " _
            & "FROM TreeAccount where LevelAccount<>0"
        Clsmain.filldataset(CmbLevel, Da, Str, "11")
        ' FillGridSearch uses this combo's text as the upper bound of LevelAccount.
        CmbLevel.SelectedIndex = 1

        Dim da1 As New DataSet
        Str = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue=2"
        Clsmain.filldataset(CmbFininName, da1, Str, "10")
        ' -1 means no MainFinalAccount filter in FillGridSearch.
        CmbFininName.SelectedValue = -1
    End Sub


    Sub FillCostCenter()
        Dim Str As String
        Dim Da As New DataSet

        ' CmbBranch.Text is placed verbatim inside IN (...), so it must hold one or more
        ' comma-separated branch IDs.
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID in (" & CmbBranch.Text & ")"
        Clsmain.filldataset(CmbCostCenter, Da, Str, "1")
        ' 0 means all cost centers, both here and in GetBalance.
        CmbCostCenter.SelectedValue = 0

        ' A nonzero CostCenterPosID locks the combo to that cost center.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If

        ' Only accounts with an AccountBalance row in the selected branches are offered; the
        ' dataset Da is reused for this second query.
        Str = "SELECT AccID,AccName,AccNameEng FROM TreeAccount where AccID<>'0' And AccID in (select AccID from AccountBalance  where BranchID in (" & CmbBranch.Text & "))"
        Clsmain.filldataset(CmbAccountName, Da, Str, "1")
        ' 0 means no single-account filter in FillGridSearch and SumTotal.
        CmbAccountName.SelectedValue = 0

    End Sub

    Private Sub SetThisFormPermissions()
        Dim _ClsPermissions As New ClsPermissions
        CmbBranch.Enabled = _ClsPermissions.HasPermission(PermissionString, 476)

        BtnPrint.Enabled = _ClsPermissions.HasPermission(PermissionString, 273)
    End Sub

    Private Sub FillGridSearch()

        Dim _FrmPleaseWait As New FrmPleaseWait
        _FrmPleaseWait.Show()
        ' DoEvents lets the wait form paint before the blocking query runs.
        Application.DoEvents()
        Try
            Dim Str As String = ""
            Dim ColName As String = ""
            Dim AccLevel As String, BId As String

            If currentLanguage = "ar-Sa" Then
                ColName = " AccName"

            ElseIf currentLanguage = "en-Us" Then
                ColName = " AccNameEng"
            End If

            ' For a chosen account, LoadTreeDate returns a list that is inserted into an IN clause
            ' together with the level text; BId is passed empty.
            If CmbAccountName.SelectedValue <> "0" Then
                BId = ""
                AccLevel = Clsmain.LoadTreeDate(CmbLevel.Text, CmbAccountName.SelectedValue, BId)
                Str = Str & " And AccID  in (" & AccLevel & ")"
            End If

            If CmbLevel.SelectedValue = "0" Then
            Else
                Str = Str & "  And LevelAccount between  0 and " & CmbLevel.Text & ""
            End If


            ' Value 3 expands to categories 0 and 1; any other value except -1 filters on that
            ' category alone.
            If CmbFininName.SelectedValue = -1 Then
            Else
                If CmbFininName.SelectedValue = 3 Then
                    Str = Str & "  And MainFinalAccount in (0,1)"
                Else
                    Str = Str & "  And MainFinalAccount=" & CmbFininName.SelectedValue & ""
                End If
            End If

            ' Index 1 keeps MainOrSub=0 rows and index 2 keeps MainOrSub=1 rows; index 0 keeps
            ' both.
            If CmbTypeRport.SelectedIndex = 1 Then
                Str = Str & "  And MainOrSub=0 "
            ElseIf CmbTypeRport.SelectedIndex = 2 Then
                Str = Str & "  And MainOrSub=1 "
            End If

            ' Each amount is a correlated subquery from GetBalance, and Bal is computed in SQL as
            ' opening + debit - credit; e.g. opening 100, debit 50 and credit 30 give Bal 120.
            Ad = New SqlDataAdapter("Select AccID," & ColName & " as AccName,MainFinalAccount," & GetBalance("S") & " AS StartDebit," & GetBalance("DB") & " as BalanceDebit, " & GetBalance("CB") & "  as BalanceCredit, " & GetBalance("S") & "+" & GetBalance("DB") & "-" & GetBalance("CB") & " as Bal,LevelAccount,MainOrSub from dbo.TreeAccount where  AccID <>'0'  " & Str & "  Order By AccID ", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first stops repeated searches from appending to earlier rows.
            Tb.Clear()

            Ad.Fill(Tb, "ViewChartOfAccount")

            ' Rows whose four amounts are all zero are deleted. Delete only marks a row until
            ' AcceptChanges, so the forward loop's indexes stay valid.
            If ChKStartBalance.Checked = True Then
                Dim i As Integer
                For i = 0 To Tb.Tables("ViewChartOfAccount").Rows.Count - 1
                    If Val(Tb.Tables("ViewChartOfAccount").Rows(i)("StartDebit")) = 0 And Val(Tb.Tables("ViewChartOfAccount").Rows(i)("BalanceDebit")) = 0 And Val(Tb.Tables("ViewChartOfAccount").Rows(i)("BalanceCredit")) = 0 And Val(Tb.Tables("ViewChartOfAccount").Rows(i)("Bal")) = 0 Then
                        Tb.Tables("ViewChartOfAccount").Rows(i).BeginEdit()
                        Tb.Tables("ViewChartOfAccount").Rows(i).Delete()
                    End If
                Next i
                ' AcceptChanges removes the marked rows from the table.
                Tb.Tables("ViewChartOfAccount").AcceptChanges()
            End If

            For i As Integer = 0 To Tb.Tables("ViewChartOfAccount").Rows.Count - 1
                ' When GetBalanceAcc returns True for an account under PermissionStringAcc, its
                ' amounts are blanked but the row stays; Sum in SumTotal skips these nulls.
                If Clsmain.GetBalanceAcc(Tb.Tables("ViewChartOfAccount").Rows(i)("AccID"), PermissionStringAcc) = True Then
                    Tb.Tables("ViewChartOfAccount").Rows(i).Item("StartDebit") = DBNull.Value
                    Tb.Tables("ViewChartOfAccount").Rows(i).Item("BalanceDebit") = DBNull.Value
                    Tb.Tables("ViewChartOfAccount").Rows(i).Item("BalanceCredit") = DBNull.Value
                    Tb.Tables("ViewChartOfAccount").Rows(i).Item("Bal") = DBNull.Value
                End If
            Next

            ' Order matters here. SerialNo and FillData run before ADDTotal, so the separator and
            ' total rows get no serial or category value, and MoveRow runs last so it lands on the
            ' total row.
            DGVINVOICE.DataSource = Tb.Tables("ViewChartOfAccount")
            Call SerialNo()
            Call FillData()
            ADDTotal()
            MoveRow()

        Catch ex As Exception

        End Try
        ' DBOperation runs whether or not the search succeeded, before the wait form closes.
        Clsmain.DBOperation()
        _FrmPleaseWait.Close()
    End Sub

    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Moves the current cell to the last grid row, which is the total row after
                ' ADDTotal.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Sub SerialNo()
        For Each r As DataGridViewRow In DGVINVOICE.Rows
            ' Serial numbers are 1-based grid positions.
            r.Cells("Sr").Value = r.Index + 1
        Next
    End Sub

    ''' <summary>
    ''' Returns SQL text rather than a value. "S" is the opening balance from AccountBalance
    ''' (StartDebit - StartCredit), with no date or cost-center filter. "DB" and "CB" sum TrialBal
    ''' debits or credits between the two date texts, inclusive. Any other code returns Nothing.
    ''' </summary>
    Function GetBalance(ByVal T As String)
        Dim FilterCostCenterID As String = ""
        If CmbCostCenter.SelectedValue = "0" Then

        Else
            ' LoadTreeCostCenter yields the list for the IN clause, and it is called again on each
            ' GetBalance call.
            Dim CostCenterID As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
            FilterCostCenterID = " And CostCenterID  in (" & CostCenterID & ") "
        End If

        If T = "S" Then
            Return "isnull((Select Sum(isnull(StartDebit,0)-isnull(StartCredit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and BranchID in (" & CmbBranch.Text & ") ),0)"
        ElseIf T = "DB" Then
            Return "isnull((Select Sum(isnull(Debit,0))  from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and DateGr between '" & DTFrom.Text & "' and '" & DTTo.Text & "' and BranchID in (" & CmbBranch.Text & ") " & FilterCostCenterID & "),0)"
        ElseIf T = "CB" Then
            Return "isnull((Select Sum(isnull(Credit,0)) from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and DateGr between '" & DTFrom.Text & "' and '" & DTTo.Text & "' and BranchID in (" & CmbBranch.Text & ") " & FilterCostCenterID & "),0)"
        End If
    End Function

    ''' <summary>
    ''' Picks which rows make up a total. With report type index 2 it sums every MainOrSub=1 row.
    ''' With no account selected it sums only level-1 rows; for example, level-1 Bal values 120 and
    ''' -20 give 100. With an account selected it uses that account's row alone. Any failure yields
    ''' 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            If CmbTypeRport.SelectedIndex = 2 Then
                Return Math.Round(Val(Tb.Tables("ViewChartOfAccount").Compute("Sum(" & T & ")", "MainOrSub=1").ToString), 2)
            Else
                If CmbAccountName.SelectedValue = "0" Then
                    Return Math.Round(Val(Tb.Tables("ViewChartOfAccount").Compute("Sum(" & T & ")", "LevelAccount=1").ToString), 2)
                Else
                    Return Math.Round(Val(Tb.Tables("ViewChartOfAccount").Compute("Sum(" & T & ")", "AccID='" & CmbAccountName.SelectedValue & "'").ToString), 2)
                End If
            End If
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Private Sub ADDTotal()
        Try
            ' The separator row has LevelAccount 0 and a null MainOrSub, so none of SumTotal's
            ' filters match it and CellFormatting gives it no level color.
            Dim newRow = Tb.Tables("ViewChartOfAccount").NewRow
            newRow("AccID") = "====="
            newRow("AccName") = "====="
            newRow("LevelAccount") = 0
            newRow("StartDebit") = 0
            newRow("BalanceDebit") = 0
            newRow("BalanceCredit") = 0
            newRow("Bal") = 0
            Tb.Tables("ViewChartOfAccount").Rows.Add(newRow)

            newRow = Tb.Tables("ViewChartOfAccount").NewRow
            ' The total row's AccName comes from the localized message "TotalN"; its other key
            ' columns stay null.
            newRow("AccName") = Clsmain.GetMsg("TotalN")
            newRow("StartDebit") = SumTotal("StartDebit")
            newRow("BalanceDebit") = SumTotal("BalanceDebit")
            newRow("BalanceCredit") = SumTotal("BalanceCredit")
            newRow("Bal") = SumTotal("Bal")
            Tb.Tables("ViewChartOfAccount").Rows.Add(newRow)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' Enter becomes Tab, so it moves focus between fields.
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        ' F7 searches and F4 prints only while the matching button is enabled, so the permission
        ' checks also gate the keys.
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            End If
        End If

        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            End If
        End If

        ' The function never sets a return value, so it returns False and each key still continues
        ' through normal processing.
        If keyData = Keys.Escape Then
            Me.Close()
        End If

    End Function


    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' Only rows whose MainOrSub is "1" open a statement, which receives the account, the
        ' branch text and the cost center. A null MainOrSub, as on the total row, becomes an empty
        ' string and does nothing.
        If DGVINVOICE.CurrentRow.Cells("MainOrSub").Value.ToString = "1" Then
            Dim FrmRep As New FrmReportOfStatmentAccount
            FrmRep.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString
            FrmRep.BrID = CmbBranch.Text
            FrmRep.CoID = CmbCostCenter.SelectedValue
            FrmRep.MdiParent = Me.MdiParent
            FrmRep.Show()
        End If
    End Sub

    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Chooses the report file under the startup folder and a title containing both date texts by
    ''' language, then passes the full Tb, total rows included, to the report.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim str As String = ""
            Dim ColNameSelect As String = ""
            Dim SpacialText As String = ""

            If currentLanguage = "ar-Sa" Then
                ColNameSelect = System.Windows.Forms.Application.StartupPath & "\CardAccountLedger.rpt"
                SpacialText = " تقرير الاستاذ العام من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text

            ElseIf currentLanguage = "en-Us" Then
                ColNameSelect = System.Windows.Forms.Application.StartupPath & "\CardAccountLedgerEng.rpt"
                SpacialText = " Report Of General Ledger From Date : " & DTFrom.Text & " To Date : " & DTTo.Text
            End If

            Dim ObjRpt As New Reports.ClsReport
            ObjRpt.SetvaluesForReport("", Tb, ColNameSelect, "ViewChartOfAccount")

            Dim _FrmMainReport As New Reports.FrmMainReport
            _FrmMainReport.GetValue(2, SpacialText, "", "", "")
            _FrmMainReport.Show()

        Catch ex As Exception

        End Try
    End Function

    Private Sub FillData()
        For Each p As DataGridViewRow In DGVINVOICE.Rows
            If p.IsNewRow = False Then
                ' Copies each row's MainFinalAccount code into the grid's CmbMainFinalAccount
                ' column.
                p.Cells("CmbMainFinalAccount").Value = p.Cells("MainFinalAccount").Value
            End If
        Next
    End Sub

    Private Sub DGVINVOICE_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            ' Rows at levels 1 to 5 get distinct colors; other levels, including the separator's
            ' 0, keep the default style.
            If Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value) = 1 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Brown
            ElseIf Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value) = 2 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightCyan
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Navy
            ElseIf Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value) = 3 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.MistyRose
            ElseIf Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value) = 4 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.MintCream
            ElseIf Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value) = 5 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Lavender
            End If
            ' The Sr cell is always dark blue with white text.
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White
        Catch ex As Exception
        End Try
    End Sub


    Private Sub FrmAccountLedger_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Both permission strings must be loaded before SetThisFormPermissions and FillGridSearch,
        ' which read them.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        FillGridSearch()
        FillData()
    End Sub

    Private Sub CmbAccountName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbAccountName.KeyUp
        ' Any error inside this handler is ignored.
        On Error Resume Next
        Select Case e.KeyCode
            ' The Control key opens the search dialog in mode "3"; a result of "0" leaves the
            ' selection unchanged.
            Case Keys.ControlKey
                Dim _FrmSearchData As New BasicData.FrmSearchData
                _FrmSearchData.Frm = "3"
                _FrmSearchData.ShowDialog()
                If _FrmSearchData.NOR <> "0" Then
                    CmbAccountName.SelectedValue = _FrmSearchData.NOR
                End If
        End Select
    End Sub

    Private Sub CmbBranch_Leave(sender As Object, e As EventArgs) Handles CmbBranch.Leave
        ' The cost-center and account lists both depend on the branch text, so leaving the branch
        ' combo reloads them.
        FillCostCenter()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
