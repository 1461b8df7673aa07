' Builds a cash-flow statement in a grid. For each of four TypeCash groups it loads main accounts
' with opening and closing balances computed by SQL subqueries, then appends a section total and a
' separator row. It then adds net-flow, opening-cash, ending-cash and check rows. Every row lives
' in the single table ViewReivewBalance of the DataSet Tb, which is bound to DGVINVOICE. Totals
' are summed from the bound grid rather than the table, so binding must happen before each total
' is added. Branch text, cost center, date range and FinancialID filter every query, and the
' permission strings loaded in Shown gate buttons, shortcuts and which account amounts are
' blanked.
Imports Classes
Imports BasicData
Public Class FrmStatementFlowCash
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Tb holds the one report table that every fill, total and print call works on; it is also the
    ''' grid's data source.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' A new adapter and command builder are created for each query rather than reused.
    ''' </summary>
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' The start date comes from setting "D"; order index 0 sorts by AccID.
    ''' </summary>
    Private Sub FrmStatementFlowCash_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        FillCostCenter()
        DUOrder.SelectedIndex = 0
    End Sub
    Sub FillComboBoxes()
        Dim Sql As String
        Dim Ds As New DataSet
        ' LevelAccount is selected three times so the combo fill gets three columns; level 0 is
        ' excluded, and index 1 selects the second listed level.
        Sql = "SELECT Distinct LevelAccount,LevelAccount,LevelAccount FROM TreeAccount where LevelAccount<>0"
        Clsmain.filldataset(CmbLevel, Ds, Sql, "11")
        CmbLevel.SelectedIndex = 1
    End Sub
    Sub FillCostCenter()
        Dim sql As String
        Dim ds As New DataSet
        ' CmbBranch.Text is placed verbatim inside IN (...), so it must be a comma-separated list
        ' of branch IDs valid in SQL.
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID in (" & CmbBranch.Text & ")"
        Clsmain.filldataset(CmbCostCenter, ds, sql, "1")
        ' Cost center 0 means no cost center filter; a CostCenterPosID other than "0" locks the
        ' combo to that center.
        CmbCostCenter.SelectedValue = 0
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub

    Private Sub DGVINVOICE_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' Only account rows carry MainOrSub "1"; total and separator rows leave it null, its
        ' ToString is empty, so double-clicking them opens nothing.
        If DGVINVOICE.CurrentRow.Cells("MainOrSub").Value.ToString = "1" Then
            Dim Fm As New FrmReportOfStatmentAccount
            Fm.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString
            Fm.BrID = CmbBranch.Text
            Fm.CoID = CmbCostCenter.SelectedValue
            Fm.MdiParent = Me.MdiParent
            Fm.Show()
        End If
    End Sub
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        ' Header cells arrive with RowIndex -1 and separator rows have no level, so failures here
        ' are swallowed by the empty Catch.
        Try
            If Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value()) = 1 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Brown
            ElseIf Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value()) = 2 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightCyan
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Navy
            ElseIf Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value()) = 3 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.MistyRose
            ElseIf Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value()) = 4 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.MintCream
            ElseIf Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value()) = 5 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Lavender
            ElseIf Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value()) = 0 Then
                ' Level 0 is what the total rows use, so they show pink.
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Pink
            End If
            ' The Sr column is always white on dark blue, whatever the row's level.
            DGVINVOICE.Item(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            DGVINVOICE.Item(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White
        Catch ex As Exception

        End Try
    End Sub


    Private Sub SetThisFormPermissions()
        Dim oPermissionHelper As New ClsPermissions
        With oPermissionHelper
            ' Permission 374 gates branch choice, 531 Show (and F7), 532 Print (and F4).
            CmbBranch.Enabled = .HasPermission(PermissionString, 374)
            BtnShow.Enabled = .HasPermission(PermissionString, 531)
            BtnPrint.Enabled = .HasPermission(PermissionString, 532)
        End With
    End Sub
    ''' <summary>
    ''' Resets Tb so it holds only a net income row before the group loops append to it.
    ''' </summary>
    Private Sub FillProfit()
        Try
            Dim TotalProfit = "0"
            Dim AddQuery As String = ""
            Dim Total = ""
            Dim IDCostCenter As String = ""
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim CostCenterID As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                AddQuery = " And CostCenterID  in (" & CostCenterID & ") "
            End If
            ' Sums Credit-Debit for level-1 accounts whose MainFinalAccount is not 2, limited by
            ' branch, year, dates and cost center; e.g. credits 900 and debits 600 give 300.
            Total = Clsmain.MaxAccount("Select isnull(sum(Credit-Debit),0) from ViewTrialBalance where MainFinalAccount <>2 and LevelAccount  = 1 and BranchID in (" & CmbBranch.Text & ") and FinancialID=" & FinancialID & "  and DateGr Between '" & DTFrom.Text & "' and '" & DTTo.Text & "' " & AddQuery & "")
            If ChKStartBalance.Checked = True Then
                ' Opening Credit-Debit from ViewChartOfAccount is added with no date or cost
                ' center filter.
                Total = Val(Total) + Val(Clsmain.MaxAccount("Select isnull(sum(StartCredit-StartDebit),0) from ViewChartOfAccount where MainFinalAccount <>2 and LevelAccount  = 1 and BranchID in (" & CmbBranch.Text & ") and FinancialID=" & FinancialID & ""))
            End If
            ' TotalProfit stays "0", so this only turns Total into a number.
            Total = Val(Total) + Val(TotalProfit)
            ' Filling this query creates the table with the same columns as the group queries, so
            ' NewRow below has AccID, DebitCurr, TypeCash and the rest.
            Ad = New SqlClient.SqlDataAdapter("Select AccID , AccName, MaxBalance as SDebit,MaxBalance as SCredit,0.00 as DebitCurr,MainFinalAccount,LevelAccount,MainOrSub,MainAccountNo,TypeCash  from dbo.TreeAccount where  ID=0 ", SqlConstring)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb, "ViewReivewBalance")
            Dim NewRow = Tb.Tables("ViewReivewBalance").NewRow
            NewRow("DebitCurr") = Math.Round(Val(Total), 2)
            NewRow("AccID") = ""
            If currentLanguage = "ar-Sa" Then
                NewRow("AccName") = "## إجمــالي صافي الدخـل ##"
            ElseIf currentLanguage = "en-Us" Then
                NewRow("AccName") = "## Total Net Income ##"
            End If
            NewRow("LevelAccount") = 1
            ' With SDebit=Total and SCredit=0, BalanceAccount later keeps DebitCurr=Total, and
            ' TypeCash 1 makes ADDTotal(1) count it in the first section.
            NewRow("SDebit") = NewRow("DebitCurr")
            NewRow("TypeCash") = 1
            NewRow("SCredit") = 0
            Tb.Tables("ViewReivewBalance").Rows.Add(NewRow)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FillGridSearch()
        ' DoEvents lets the wait form paint before the queries block the UI thread.
        Dim frmi As New Classes.FrmPleaseWait : frmi.Show() : Application.DoEvents()
        Try
            ' The net income row is added only when ChAddProfit is unchecked; otherwise the table
            ' is just emptied.
            If ChAddProfit.Checked = False Then
                FillProfit()
            Else
                Tb.Clear()
            End If
            For I = 1 To 4
                Dim AddQuery = ""
                Dim LanguageDisplay = ""
                If currentLanguage = "ar-Sa" Then
                    LanguageDisplay = " AccName"
                ElseIf currentLanguage = "en-Us" Then
                    LanguageDisplay = " AccNameEng"
                End If
                If CmbLevel.SelectedValue = "0" Then
                Else
                    ' Keeps levels 0 through the chosen level.
                    AddQuery &= "  And LevelAccount Between  0 and " & CmbLevel.Text & ""
                End If

                AddQuery &= " And TypeCash=" & I & ""
                If DUOrder.SelectedIndex = 0 Then
                    AddQuery &= " Order By AccID   "
                ElseIf DUOrder.SelectedIndex = 1 Then
                    AddQuery &= " ORDER BY " & LanguageDisplay
                End If
                ' SDebit is the opening balance (S= plus movement before DTFrom); SCredit adds the
                ' movement inside the range, giving the closing balance. E.g. S=100, P<=20, P==30
                ' give SDebit 120 and SCredit 150.
                Ad = New SqlClient.SqlDataAdapter("Select AccID," & LanguageDisplay & " as AccName," & GetBalance("S=") & "+" & GetBalance("P<") & "  AS SDebit   , " & GetBalance("S=") & "+" & GetBalance("P<") & "+" & GetBalance("P=") & "   as SCredit,  0.00 as DebitCurr,MainFinalAccount,LevelAccount,MainOrSub,MainAccountNo,TypeCash" _
                                                   & " from dbo.TreeAccount where  AccID <>'0' and  MainOrSub=1" _
                                                   & AddQuery & " ", SqlConstring)
                cmd = New SqlClient.SqlCommandBuilder(Ad)
                Ad.Fill(Tb, "ViewReivewBalance")
                ' Runs over the whole table each pass, earlier groups included; the example gives
                ' DebitCurr 120-150 = -30.
                BalanceAccount()
                ' Deletes account rows whose DebitCurr is 0. Rows with empty AccID (net income,
                ' totals) stay, and separators are skipped because their DebitCurr is null. Delete
                ' only marks rows that came from Fill, so indexes stay valid until AcceptChanges
                ' removes them.
                If ChKStartBalance.Checked = True Then
                    For j = 0 To Tb.Tables("ViewReivewBalance").Rows.Count - 1
                        If IsDBNull(Tb.Tables("ViewReivewBalance").Rows(j).Item("DebitCurr")) Then
                        Else
                            If Val(Tb.Tables("ViewReivewBalance").Rows(j).Item("DebitCurr")) = 0 And Tb.Tables("ViewReivewBalance").Rows(j).Item("AccID") <> "" Then
                                Tb.Tables("ViewReivewBalance").Rows(j).BeginEdit()
                                Tb.Tables("ViewReivewBalance").Rows(j).Delete()
                            End If
                        End If
                    Next
                    Tb.Tables("ViewReivewBalance").AcceptChanges()
                End If
                For i2 = 0 To Tb.Tables("ViewReivewBalance").Rows.Count - 1
                    ' Accounts for which GetBalanceAcc returns True under the user's
                    ' PermissionStringAcc get all three amounts blanked.
                    If Clsmain.GetBalanceAcc(Tb.Tables("ViewReivewBalance").Rows(i2).Item("AccID"), PermissionStringAcc) = True Then
                        Tb.Tables("ViewReivewBalance").Rows(i2).Item("SDebit") = DBNull.Value
                        Tb.Tables("ViewReivewBalance").Rows(i2).Item("SCredit") = DBNull.Value
                        Tb.Tables("ViewReivewBalance").Rows(i2).Item("DebitCurr") = DBNull.Value
                    End If
                Next
                ' Binding must precede ADDTotal, because SUMTotal reads the grid rows, not the
                ' table.
                DGVINVOICE.DataSource = Tb
                DGVINVOICE.DataMember = "ViewReivewBalance"
                ADDTotal(I)
            Next
            ADDTotalNet()
            MoveRow()
        Catch ex As Exception

        End Try
        ' This runs after the swallowed Catch too, so the wait form closes even when a query
        ' fails.
        Clsmain.DBOperation()
        frmi.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Making the last row current scrolls the grid to the bottom, where the check row
                ' ends up.
                DGVINVOICE.CurrentCell = DGVINVOICE("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            ' Every add renumbers all rows from 1, so Sr follows grid order after each fill.
            Dim NUM As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows()
                row.Cells("Sr").Value = NUM
                NUM = NUM + 1
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns SQL text, not a number: an isnull(...,0) scalar subquery correlated on
    ''' TreeAccount.AccID, so accounts with no rows give 0. Any code other than the three below
    ''' returns Nothing.
    ''' </summary>
    Public Function GetBalance(ByVal T As String)
        Dim AddQuery As String = ""
        ' The chosen center is expanded by LoadTreeCostCenter into an ID list; only P= and P< use
        ' it.
        If CmbCostCenter.SelectedValue = "0" Then
        Else
            Dim CostCenterID As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
            AddQuery = " And CostCenterID  in (" & CostCenterID & ") "
        End If
        ''''''''''S=''''''''''''''
        If T = "S=" Then
            ' Opening Debit-Credit for the year and branches, with no date or cost center filter.
            GetBalance = "isnull((Select Sum(isnull(StartDebit-StartCredit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and BranchID in (" & CmbBranch.Text & ")),0)"

            ''''''''''''''' P= ''''''''''''''''''
        ElseIf T = "P=" Then
            GetBalance = "isnull((Select Sum(isnull(Debit-Credit,0)) from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and DateGr Between '" & DTFrom.Text & "' and '" & DTTo.Text & "' " & "" & " and BranchID in (" & CmbBranch.Text & ") " & AddQuery & " ),0)"
            ''''''''''''''''P<
        ElseIf T = "P<" Then
            ' Movement dated before DTFrom, which together with S= gives the balance at the start
            ' of the range.
            GetBalance = "isnull((Select Sum(isnull(Debit-Credit,0)) from TrialBal where FinancialID=" & FinancialID & " and AccID=TreeAccount.AccID and DateGr < '" & DTFrom.Text & "' " & "" & " and BranchID in (" & CmbBranch.Text & ") " & AddQuery & "),0)"
        End If
    End Function
    ''' <summary>
    ''' Separators, marked by AccID "==========", are skipped. Total rows are recomputed too, which
    ''' leaves them equal to their own SDebit minus SCredit sums.
    ''' </summary>
    Sub BalanceAccount()
        For k = 0 To Tb.Tables("ViewReivewBalance").Rows.Count - 1
            If Tb.Tables("ViewReivewBalance").Rows(k).Item("AccID") <> "==========" Then
                Tb.Tables("ViewReivewBalance").Rows(k).Item("DebitCurr") = Val(Tb.Tables("ViewReivewBalance").Rows(k).Item("SDebit")) - Val(Tb.Tables("ViewReivewBalance").Rows(k).Item("SCredit"))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Adds column Filed over grid rows whose TypeCash equals Filed1, starting from TN (callers
    ''' pass 0), and rounds to 2 places. Rows with null TypeCash (separators, check row) are
    ''' skipped. E.g. group-1 rows with DebitCurr 300 and -30 give 270.
    ''' </summary>
    Public Function SUMTotal(ByVal TN As String, ByVal Filed As String, ByVal Filed1 As Integer)
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If IsDBNull(row.Cells("TypeCash").Value) = True Then
            Else
                If Val(row.Cells("TypeCash").Value) = Filed1 Then
                    TN = Val(row.Cells(If(Filed, "")).Value) + Val(TN)
                End If
            End If
        Next
        Return Math.Round(Val(TN), 2)
    End Function

    Private Sub ADDTotal(ByVal T As String)
        Try
            Dim NewRow1 = Tb.Tables("ViewReivewBalance").NewRow
            ' Groups 1 to 3 are tagged 11 and group 4 is tagged 12, so ADDTotalNet can sum the
            ' first three sections and read group 4 on its own.
            If T = "1" Then
                NewRow1("AccName") = Clsmain.GetMsg("NetCash") & " " & Clsmain.GetMsg("FlowCash1")
                NewRow1("TypeCash") = 11
            ElseIf T = "2" Then
                NewRow1("AccName") = Clsmain.GetMsg("NetCash") & " " & Clsmain.GetMsg("FlowCash2")
                NewRow1("TypeCash") = 11
            ElseIf T = "3" Then
                NewRow1("AccName") = Clsmain.GetMsg("NetCash") & " " & Clsmain.GetMsg("FlowCash3")
                NewRow1("TypeCash") = 11
            ElseIf T = "4" Then
                NewRow1("AccName") = Clsmain.GetMsg("NetCash") & " " & Clsmain.GetMsg("FlowCash4")
                NewRow1("TypeCash") = 12
            End If
            ' An empty AccID keeps the row out of the zero-balance delete, and LevelAccount 0
            ' colours it pink.
            NewRow1("AccID") = ""
            NewRow1("LevelAccount") = 0
            ' Only rows already in the grid with TypeCash equal to T count: the current group's
            ' accounts, plus the net income row for group 1.
            NewRow1("SDebit") = SUMTotal(0, "SDebit", T)
            NewRow1("SCredit") = SUMTotal(0, "SCredit", T)
            NewRow1("DebitCurr") = SUMTotal(0, "DebitCurr", T)
            Tb.Tables("ViewReivewBalance").Rows.Add(NewRow1)

            NewRow1 = Tb.Tables("ViewReivewBalance").NewRow
            NewRow1("AccName") = "==============="
            ' This AccID makes BalanceAccount skip the row, and its null TypeCash keeps it out of
            ' every SUMTotal.
            NewRow1("AccID") = "=========="
            NewRow1("SDebit") = DBNull.Value
            NewRow1("SCredit") = DBNull.Value
            NewRow1("DebitCurr") = DBNull.Value
            Tb.Tables("ViewReivewBalance").Rows.Add(NewRow1)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each row here is read by the next through SUMTotal, so the order of adds must be kept.
    ''' </summary>
    Private Sub ADDTotalNet()
        Try
            Dim NewRow1 = Tb.Tables("ViewReivewBalance").NewRow
            NewRow1("AccName") = Clsmain.GetMsg("NetCash") & " " & Clsmain.GetMsg("FlowCash")
            NewRow1("TypeCash") = 13
            NewRow1("AccID") = ""
            NewRow1("LevelAccount") = 0
            NewRow1("SDebit") = 0
            NewRow1("SCredit") = 0
            ' Net flow is the sum of the TypeCash 11 section totals, e.g. 500 + -200 + -100 = 200.
            NewRow1("DebitCurr") = Math.Round(Val(SUMTotal(0, "DebitCurr", 11)), 2)
            Tb.Tables("ViewReivewBalance").Rows.Add(NewRow1)

            NewRow1 = Tb.Tables("ViewReivewBalance").NewRow
            NewRow1("AccName") = Clsmain.GetMsg("FlowCashFirst")
            NewRow1("AccID") = ""
            NewRow1("LevelAccount") = 0
            NewRow1("SDebit") = 0
            NewRow1("SCredit") = 0
            ' Opening cash is the SDebit of group-4 account rows, e.g. 1000. Group 4's own total
            ' is tagged 12, so it is not counted twice.
            NewRow1("DebitCurr") = Math.Round(Val(SUMTotal(0, "SDebit", 4)), 2)
            NewRow1("TypeCash") = 13
            NewRow1("LevelAccount") = 0
            Tb.Tables("ViewReivewBalance").Rows.Add(NewRow1)

            NewRow1 = Tb.Tables("ViewReivewBalance").NewRow
            NewRow1("AccName") = Clsmain.GetMsg("FlowCashEnd")
            NewRow1("AccID") = ""
            NewRow1("LevelAccount") = 0
            NewRow1("SDebit") = 0
            NewRow1("SCredit") = 0
            ' Ending cash sums the two TypeCash 13 rows, 200 + 1000 = 1200; tagging this row 14
            ' keeps it out of that sum.
            NewRow1("DebitCurr") = Math.Round(Val(SUMTotal(0, "DebitCurr", 13)), 2)
            NewRow1("TypeCash") = 14
            NewRow1("LevelAccount") = 0
            Tb.Tables("ViewReivewBalance").Rows.Add(NewRow1)


            NewRow1 = Tb.Tables("ViewReivewBalance").NewRow
            NewRow1("AccName") = "==============="
            NewRow1("AccID") = "=========="
            NewRow1("SDebit") = DBNull.Value
            NewRow1("SCredit") = DBNull.Value
            NewRow1("DebitCurr") = DBNull.Value
            Tb.Tables("ViewReivewBalance").Rows.Add(NewRow1)

            NewRow1 = Tb.Tables("ViewReivewBalance").NewRow
            NewRow1("AccID") = ""
            NewRow1("LevelAccount") = 1
            NewRow1("SDebit") = 0
            NewRow1("SCredit") = 0
            ' Ending cash minus group 4's DebitCurr total, e.g. 1200 - 1200 = 0, selects
            ' FlowCashOk; any other result selects FlowCashNo. The row has no TypeCash, so no sum
            ' includes it.
            NewRow1("DebitCurr") = Math.Round(Val(SUMTotal(0, "DebitCurr", 14) - SUMTotal(0, "DebitCurr", 12)), 2)
            If Val(NewRow1("DebitCurr")) = 0 Then
                NewRow1("AccName") = Clsmain.GetMsg("FlowCashOk")
            Else
                NewRow1("AccName") = Clsmain.GetMsg("FlowCashNo")
            End If
            NewRow1("LevelAccount") = 0
            Tb.Tables("ViewReivewBalance").Rows.Add(NewRow1)

        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' The shortcuts honour the same enabled state as the Show and Print buttons, so
        ' permissions gate them too. The function returns no value, so its result is False.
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
        If keyData = (Keys.Escape) Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Having any handler suppresses the grid's default data-error dialog; errors are then ignored.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As System.Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(sender As System.Object, e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' The current language picks the .rpt file in the startup folder and a header showing the date
    ''' range. The whole Tb, totals and separators included, becomes the report's ViewReivewBalance
    ''' source.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim nameReport = ""
            Dim FRM As New Reports.FrmMainReport
            Dim Header = ""
            If currentLanguage = "ar-Sa" Then
                nameReport = Application.StartupPath & "\StatmentFlowCash.rpt"
                Header = "تقرير قائمة التدفقات النقدية من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                nameReport = Application.StartupPath & "\StatmentFlowCashEng.rpt"
                Header = "Report Of Cash Flow From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim prt As New Reports.ClsReport
            prt.SetvaluesForReport("", Tb, nameReport, "ViewReivewBalance")
            FRM.GetValue(2, Header, "", "", "")
            FRM.Show()
        Catch ex As Exception

        End Try
    End Function

    Private Sub DGVINVOICE_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub FrmStatementFlowCash_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        ' Both permission strings are loaded for the user and branch before SetThisFormPermissions
        ' and FillGridSearch, which read them; the report is then built on first show.
        PermissionString = CStr(Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID))
        PermissionStringAcc = CStr(Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID))
        SetThisFormPermissions()
        FillGridSearch()
    End Sub

    Private Sub CmbCostCenter_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        ' Errors from the dialog or the selection are ignored.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                ' Ctrl opens the search dialog in mode "1"; a returned NOR other than "0" becomes
                ' the selected cost center.
                frm.Frm = "1"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = frm.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub

    Private Sub CmbBranch_Leave(sender As Object, e As System.EventArgs) Handles CmbBranch.Leave
        ' The cost center list depends on CmbBranch.Text, so it is refilled whenever the branch
        ' box loses focus.
        FillCostCenter()
    End Sub
End Class
