' Builds a per-account comparison of actual balances against stored VirualBalance figures for the
' chosen branches, cost center and date range. It shows the result in DGVINVOICE and hands the
' same DataSet to a report. On Shown the form reads the user's permission strings, enables buttons
' from them and runs FillGridSearch; the Show button and F7 rerun it later. FillGridSearch
' assembles one SQL statement from the filter combos, with GetBalance supplying correlated
' subqueries and BranchList the branch ids, fills Tb, derives a difference and status per row,
' then appends a separator and a total row. BTNPRINTED reads Tb as it stands, so a printout
' reflects the last search shown.
Imports System.Data.SqlClient
Imports BasicData
Imports Classes
Imports Reports

Public Class FrmAccountVirualBalanceBedget
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the single VirualBalanceBudget table; it is cleared and refilled on each search and is
    ''' also what BTNPRINTED passes to the report.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Private Sub FrmAccountVirualBalanceBedget_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")

        ' With any currentLanguage other than these two exact strings, CmbMainFinalAccount stays
        ' unfilled.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDName", "MDDValueNo", "MDDFrmValue", "2", CmbMainFinalAccount)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDNameEng", "MDDValueNo", "MDDFrmValue", "2", CmbMainFinalAccount)
        End If

        ' Index 0 adds no MainOrSub filter in FillGridSearch; only indexes 1 and 2 do.
        CmbTypeRport.SelectedIndex = 0
        FillComboBoxes()
        FillCostCenter()
    End Sub

    Sub FillComboBoxes()
        Dim sql As String
        Dim dsCmbIncomeAccount As New DataSet

        ' The level is selected three times so the query has the same three-column shape as the
        ' other lists loaded through filldataset.
        sql = "SELECT Distinct LevelAccount,LevelAccount,LevelAccount FROM TreeAccount where LevelAccount<>0"

        Clsmain.filldataset(CmbLevel, dsCmbIncomeAccount, sql, "11")
        ' FillGridSearch keeps levels from 0 up to the chosen level's text, so the second entry is
        ' the default depth.
        CmbLevel.SelectedIndex = 1

        Dim dsCMB As New DataSet
        sql = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue=2"
        Clsmain.filldataset(CmbFininName, dsCMB, sql, "10")
        ' -1 means FillGridSearch applies no MainFinalAccount filter.
        CmbFininName.SelectedValue = -1
    End Sub
    Sub FillCostCenter()
        Dim sql As String
        Dim ds As New DataSet

        ' When CmbBranch yields no numeric ids, BranchList gives "NULL", and IN (NULL) matches no
        ' rows, so the list comes back empty.
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID in (" & BranchList() & ")"
        Clsmain.filldataset(CmbCostCenter, ds, sql, "1")
        ' "0" tells GetBalance to skip the cost-center restriction.
        CmbCostCenter.SelectedValue = 0
        ' A fixed cost-center position locks the combo to that center, so every search is limited
        ' to it.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If

        ' Only accounts that have an AccountBalance row in one of the selected branches are
        ' offered.
        sql = "SELECT AccID,AccName,AccNameEng FROM TreeAccount where AccID<>'0' And AccID in (select AccID from AccountBalance  where BranchID in (" & BranchList() & "))"
        Clsmain.filldataset(CmbAccountName, ds, sql, "1")

        CmbAccountName.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Splits CmbBranch.Text on commas, trims spaces and single quotes, keeps only parts that parse
    ''' as Long and rejoins them; "'3', 7,x" becomes "3,7". It is re-read on every call, so each
    ''' query uses the current branch text.
    ''' </summary>
    Private Function BranchList() As String
        Dim Ids As New List(Of String)
        For Each Part As String In If(CmbBranch.Text, "").Split(","c)
            Dim Id As Long
            If Long.TryParse(Part.Trim().Trim("'"c), Id) Then
                Ids.Add(Id.ToString(Globalization.CultureInfo.InvariantCulture))
            End If
        Next
        If Ids.Count = 0 Then Return "NULL"
        Return String.Join(",", Ids)
    End Function

    Private Sub SetThisFormPermissions()
        Dim ClsPermsiion = New ClsPermissions
        ' Each control is enabled only when its permission code is granted; ProcessCmdKey checks
        ' the same Enabled flags, so F7 and F4 follow these permissions too.
        CmbBranch.Enabled = ClsPermsiion.HasPermission(PermissionString, 579)
        BtnPrint.Enabled = ClsPermsiion.HasPermission(PermissionString, 543)
        BtnShow.Enabled = ClsPermsiion.HasPermission(PermissionString, 85)
    End Sub
    Private Sub FillGridSearch()

        Dim FrmBill As New FrmPleaseWait
        FrmBill.Show()
        ' Lets the wait form paint before the blocking query runs.
        Application.DoEvents()
        Try
            Dim Filter As String = ""

            Dim aa As String = ""
            Dim cc As String = ""
            Dim bb As String = ""
            If currentLanguage = "ar-Sa" Then
                aa = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                aa = " AccNameEng"
            End If
            ' LoadTreeDate returns the id list for the chosen account at the chosen level, so the
            ' grid is limited to those accounts.
            If CmbAccountName.SelectedValue <> "0" Then
                cc = Clsmain.LoadTreeDate(CmbLevel.Text, CmbAccountName.SelectedValue, bb)
                Filter = Filter & " And AccID  in (" & cc & ")"
            End If

            If CmbLevel.SelectedValue = "0" Then
            Else
                ' Uses the combo text: level 3 gives "between 0 and 3", keeping every account from
                ' level 1 through 3.
                Filter = Filter & "  And LevelAccount between  0 and " & CmbLevel.Text & ""
            End If

            If CmbFininName.SelectedValue = -1 Then
            Else
                ' Value 3 covers MainFinalAccount 0 and 1 together; any other value is matched
                ' exactly.
                If CmbFininName.SelectedValue = 3 Then
                    Filter = Filter & "  And MainFinalAccount in (0,1)"
                Else
                    Filter = Filter & "  And MainFinalAccount=" & CmbFininName.SelectedValue & ""
                End If
            End If
            ' Index 1 keeps rows with MainOrSub=0, index 2 rows with MainOrSub=1.
            If CmbTypeRport.SelectedIndex = 1 Then
                Filter = Filter & "  And MainOrSub=0 "
            ElseIf CmbTypeRport.SelectedIndex = 2 Then
                Filter = Filter & "  And MainOrSub=1 "
            End If

            ' Bal is the debit sum minus the credit sum within the date range; VirualBalance is
            ' not limited by date or cost center. VirualBalanceDiff and VirualBalanceStats come
            ' back empty and are filled in the loop below.
            Ad = New SqlDataAdapter("Select AccID," & aa & " as AccName,MainFinalAccount, " & GetBalance("DB") & "-" & GetBalance("CB") & " as Bal,LevelAccount," & GetBalance("V") & " as VirualBalance, 0.00 as VirualBalanceDiff,JoinCostCenter, '' as VirualBalanceStats,MainOrSub from dbo.TreeAccount where  AccID <>'0'  " & Filter & "  Order By AccID ", SqlConstring)
            ' These fill the @DateFrom and @DateTo markers that GetBalance writes into the debit
            ' and credit subqueries.
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", If(DTFrom.Text, ""))
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", If(DTTo.Text, ""))
            cmd = New SqlCommandBuilder(Ad)
            ' Without clearing, a repeated search would append to the previous rows.
            Tb.Clear()
            Ad.Fill(Tb, "VirualBalanceBudget")
            If ChKStartBalance.Checked = True Then
                ' Deleting by index inside the loop works because rows are only marked deleted
                ' until AcceptChanges removes them.
                For i As Integer = 0 To Tb.Tables("VirualBalanceBudget").Rows.Count - 1
                    If Val(Tb.Tables("VirualBalanceBudget").Rows(i)("Bal")) = 0 Then
                        Tb.Tables("VirualBalanceBudget").Rows(i).BeginEdit()
                        Tb.Tables("VirualBalanceBudget").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("VirualBalanceBudget").AcceptChanges()
            End If

            Dim j As Integer
            For j = 0 To Tb.Tables("VirualBalanceBudget").Rows.Count - 1
                ' Unlinked accounts compare the absolute balance with the budget: Bal -500 and
                ' VirualBalance 400 give 500-400 = 100. Cost-center accounts use budget minus
                ' balance: Bal 300 and VirualBalance 400 give 100.
                If Tb.Tables("VirualBalanceBudget").Rows(j)("JoinCostCenter") = "False" Then
                    Tb.Tables("VirualBalanceBudget").Rows(j)("VirualBalanceDiff") = Math.Round((Math.Abs(Val(Tb.Tables("VirualBalanceBudget").Rows(j)("Bal")))) - (Val(Tb.Tables("VirualBalanceBudget").Rows(j)("VirualBalance"))), 2)
                Else
                    Tb.Tables("VirualBalanceBudget").Rows(j)("VirualBalanceDiff") = Math.Round((Val(Tb.Tables("VirualBalanceBudget").Rows(j)("VirualBalance"))) - (Val(Tb.Tables("VirualBalanceBudget").Rows(j)("Bal"))), 2)
                End If
                ' A positive difference takes the VirualBalanceStatsA message; zero or negative
                ' takes VirualBalanceStatsS.
                If Val(Tb.Tables("VirualBalanceBudget").Rows(j)("VirualBalanceDiff")) > 0 Then
                    Tb.Tables("VirualBalanceBudget").Rows(j)("VirualBalanceStats") = Clsmain.GetMsg("VirualBalanceStatsA")
                Else
                    Tb.Tables("VirualBalanceBudget").Rows(j)("VirualBalanceStats") = Clsmain.GetMsg("VirualBalanceStatsS")

                End If
                ' Bal is blanked after the difference and status were computed from it, so those
                ' two columns still reflect the hidden value.
                If Clsmain.GetBalanceAcc(Tb.Tables("VirualBalanceBudget").Rows(j)("AccID"), PermissionStringAcc) = True Then
                    Tb.Tables("VirualBalanceBudget").Rows(j)("Bal") = DBNull.Value
                End If
            Next

            DGVINVOICE.DataSource = Tb.Tables("VirualBalanceBudget")

            ' FillData needs the bound rows; the separator goes in before the total row, and
            ' MoveRow then lands on the last row.
            FillData()
            ADDLine()
            ADDTotal()
            MoveRow()

        Catch ex As Exception
        End Try
        ' Runs whether or not the search threw, and the wait form is closed after it.
        Clsmain.DBOperation()

        FrmBill.Close()

    End Sub


    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Making the last row current scrolls the grid down to the total row.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns a SQL fragment for T: "V" gives the budget sum, "DB" the debit sum and "CB" the
    ''' credit sum, each correlated to TreeAccount.AccID and wrapped in isnull so accounts without
    ''' rows give 0. Any other T returns Nothing.
    ''' </summary>
    Function GetBalance(T As String)
        Dim AddQuer2 As String = ""
        If CmbCostCenter.SelectedValue = "0" Then
        Else
            ' The chosen cost center is expanded into its list of ids; only the DB and CB
            ' fragments use this restriction.
            Dim BBS As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
            AddQuer2 = " And CostCenterID  in (" & BBS & ") "
        End If


        If T = "V" Then
            GetBalance = "isnull((select Sum(isnull(VirualBalance,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and BranchID in (" & BranchList() & ")),0)"
        ElseIf T = "DB" Then
            GetBalance = "isnull((Select Sum(isnull(Debit,0)) " _
                & " from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID" _
                & " and DateGr between @DateFrom and @DateTo and BranchID in (" & BranchList() & ") " & AddQuer2 & "),0)"

        ElseIf T = "CB" Then
            GetBalance = "isnull((Select Sum(isnull(Credit,0))" _
                & " from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID" _
                & " and DateGr between @DateFrom and @DateTo and BranchID in (" & BranchList() & ") " & AddQuer2 & "),0)"

        End If


    End Function


    Private Sub ADDLine()
        Dim Trow As DataRow

        Try
            ' The separator has LevelAccount 0, so CellFormatting gives it no level colour and
            ' SumTotal's level-1 filter skips it.
            Trow = Tb.Tables("VirualBalanceBudget").NewRow
            Trow("AccName") = "====="
            Trow("LevelAccount") = 0
            Tb.Tables("VirualBalanceBudget").Rows.Add(Trow)

        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Picks the rows to total. Report type 2 sums rows with MainOrSub=1. With no account chosen
    ''' only level-1 rows are summed. With an account chosen only that account's row counts. Any
    ''' Compute error yields 0.
    ''' </summary>
    Function SumTotal(T As String)
        Try
            If CmbTypeRport.SelectedIndex = 2 Then
                SumTotal = Math.Round(Val(Tb.Tables("VirualBalanceBudget").Compute("Sum(" & T & ")", "MainOrSub=1").ToString), 2)
            Else

                If CmbAccountName.SelectedValue = "0" Then
                    SumTotal = Math.Round(Val(Tb.Tables("VirualBalanceBudget").Compute("Sum(" & T & ")", "LevelAccount=1").ToString), 2)

                Else
                    SumTotal = Math.Round(Val(Tb.Tables("VirualBalanceBudget").Compute("Sum(" & T & ")", "AccID='" & CmbAccountName.SelectedValue & "'").ToString), 2)
                End If
            End If
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function

    ''' <summary>
    ''' The total row has no AccID, MainOrSub or LevelAccount, so it gets no serial number, cannot
    ''' be double-clicked and takes no level colour.
    ''' </summary>
    Private Sub ADDTotal()
        Dim Trow As DataRow
        Try

            Trow = Tb.Tables("VirualBalanceBudget").NewRow
            Trow("AccName") = Clsmain.GetMsg("TotalN")
            Trow("Bal") = SumTotal("Bal")
            Trow("VirualBalanceDiff") = SumTotal("VirualBalanceDiff")
            Trow("VirualBalance") = SumTotal("VirualBalance")

            Tb.Tables("VirualBalanceBudget").Rows.Add(Trow)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter moves focus as Tab does; F7 and F4 act only when their buttons are enabled. Nothing is
    ''' returned explicitly, so the default False lets normal key handling continue.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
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

    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' Only rows with MainOrSub "1" open a statement; the separator and total rows have no
        ' MainOrSub, so they do nothing here.
        If DGVINVOICE.CurrentRow.Cells("MainOrSub").Value.ToString = "1" Then
            Dim FrmAccountStatement As New FrmReportOfStatmentAccount
            FrmAccountStatement.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString
            FrmAccountStatement.BrID = BranchList()
            FrmAccountStatement.CoID = CmbCostCenter.SelectedValue
            FrmAccountStatement.MdiParent = Me.MdiParent
            FrmAccountStatement.Show()
        End If
    End Sub


    ''' <summary>
    ''' Handling the event at all suppresses the grid's default error dialog; the body does nothing
    ''' more.
    ''' </summary>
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

            Dim SSQL1 As String = ""
            Dim PathA As String = ""
            Dim Rptheader As String = ""

            ' The report file and header text are chosen by language, and the header carries both
            ' date strings.
            If currentLanguage = "ar-Sa" Then
                PathA = Application.StartupPath & "\BudgetAccountBalance.rpt"
                Rptheader = " تقرير الموازنة التقديرية  من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                PathA = Application.StartupPath & "\BudgetAccountBalanceEng.rpt"
                Rptheader = " Report Estimated Budget  From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If

            Dim RPTR As New ClsReport
            ' Tb is passed as it stands, separator and total rows included.
            RPTR.SetvaluesForReport("", Tb, PathA, "VirualBalanceBudget")
            Dim FRMREPORTS = New FrmMainReport
            FRMREPORTS.GetValue(2, Rptheader, "", "", "")
            FRMREPORTS.Show()


        Catch ex As Exception
        End Try

    End Function

    Private Sub FillData()


        ' Copies each MainFinalAccount code into the CmbMainFinalAccount column so it shows the
        ' names loaded on Load.
        For Each row As DataGridViewRow In DGVINVOICE.Rows

            If Not row.IsNewRow Then
                row.Cells("CmbMainFinalAccount").Value = row.Cells("MainFinalAccount").Value
            End If
        Next

    End Sub


    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try

            ' Levels 1 to 5 each get their own colours; other levels keep the default style.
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

            ' The Sr column is always dark blue with white text, whatever the level.
            Me.DGVINVOICE(Me.DGVINVOICE.Columns("Sr").Index, Me.DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
            Me.DGVINVOICE(Me.DGVINVOICE.Columns("Sr").Index, Me.DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White

        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmAccountVirualBalanceBedget_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Shown runs after Load, so the shared permission strings are set before
        ' SetThisFormPermissions and the first search read them.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        FillGridSearch()
        FillData()

    End Sub

    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded

        Try
            ' Numbering restarts at 1 on every add and stops at the first row with a null AccID,
            ' which is the separator. With ten accounts, rows 1 to 10 are numbered, and the
            ' separator and total rows are not.
            Dim Sr As Integer = 1

            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    If IsDBNull(row.Cells("AccID").Value) Then
                        Exit For
                    Else
                        row.Cells("Sr").Value = Sr
                        Sr = Sr + 1
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbAccountName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbAccountName.KeyUp
        On Error Resume Next

        ' Releasing Ctrl opens the search dialog; a NOR of "0" means nothing was picked, so the
        ' selection is kept.
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim MyCard As New FrmSearchData
                MyCard.Frm = "3"
                MyCard.ShowDialog()
                If MyCard.NOR <> "0" Then
                    CmbAccountName.SelectedValue = MyCard.NOR
                End If
        End Select

    End Sub


    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim MyCard As New FrmSearchData
                MyCard.Frm = "1"
                MyCard.ShowDialog()
                If MyCard.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = MyCard.NOR

                End If
                ' Focus returns to the combo after the dialog closes.
                CmbCostCenter.Focus()
        End Select
    End Sub

    Private Sub CmbBranch_Leave(sender As Object, e As EventArgs) Handles CmbBranch.Leave

        ' Reloads cost centers and accounts for the new branch list; the grid is not refreshed
        ' until the next search.
        FillCostCenter()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
