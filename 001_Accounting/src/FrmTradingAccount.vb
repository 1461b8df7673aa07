' Builds a trading-account report for a date range, a branch list in CmbBranch.Text and an
' optional cost-center subtree. FillGridSearch builds a SELECT over TreeAccount rows with
' MainFinalAccount=0, whose debit and credit columns are correlated subqueries from GetBalance; it
' fills the shared dataset Tb, nets each row with BalanceAccount, can drop zero rows and blanks
' restricted accounts. It then binds the grid, and ADDTotal appends separator, stock,
' profit-or-loss and total rows summed from the grid. Printing hands the same Tb to the report, so
' it matches the last shown grid. Shown loads the permission strings before the first fill.
Imports System.Data.SqlClient
Imports Classes
Imports Reports

Public Class FrmTradingAccount
    ''' <summary>
    ''' Shared helper for settings, combo filling, scalar queries and account-permission checks used
    ''' throughout the form.
    ''' </summary>
    Dim Clsmain As New ClsClasses

    ''============================================================================================================
    Dim Tb As New DataSet
    ''' <summary>
    ''' Rebuilt on every FillGridSearch, so it always holds the last query that was run.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''==============================================================================================================
    Private Sub FrmTradingAccount_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Only the start date is taken from the stored setting "D"; DTTo keeps whatever value the
        ' control already has.
        DTFrom.Text = Clsmain.GetSetting("D")


        ' FillCostCenter filters by CmbBranch.Text, and CmbBranch_Leave refills it whenever the
        ' branch text changes.
        FillComboBoxes()
        FillCostCenter()
        ' Index 0 orders the grid by AccID and index 1 by the account name (see FillGridSearch).
        CmbOrder.SelectedIndex = 0

    End Sub
    '=============================================================================================================================

    Sub FillComboBoxes()

        Dim ds11 As New DataSet
        ' Level 0 is excluded. The level column is repeated so the result has the same
        ' three-column shape as the cost-center query passed to filldataset.
        Dim SqlSTR As String = "SELECT Distinct LevelAccount,LevelAccount,LevelAccount" & " FROM TreeAccount where LevelAccount<>0"
        Clsmain.filldataset(CmbLevel, ds11, SqlSTR, "11")
        ''======================================================================================================
        CmbLevel.SelectedIndex = 1

    End Sub
    '==============================================================================================================================================================
    Sub FillCostCenter()
        ''================================== Fill Cost Center Data ============================================================
        Dim Ds6 As New DataSet
        ' CmbBranch.Text goes straight into an IN list, so it can hold one branch ID or a
        ' comma-separated list.
        Dim sqlstr As String = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID in (" & CmbBranch.Text & ")"
        Clsmain.filldataset(CmbCostCenter, Ds6, sqlstr, "2")
        ' Value 0 means no cost-center filter; GetBalance skips the cost-center condition when the
        ' selection is "0".
        CmbCostCenter.SelectedValue = 0
        ' A non-"0" CostCenterPosID locks the combo to that cost center, so every balance is
        ' limited to its subtree.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub

    ''' <summary>
    ''' The buttons' enabled state also gates the F7 and F4 shortcuts in ProcessCmdKey, so these
    ''' codes control both the mouse and the keyboard paths.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim Per As New ClsPermissions
        CmbBranch.Enabled = Per.HasPermission(PermissionString, 468)
        BtnShow.Enabled = Per.HasPermission(PermissionString, 274)
        BtnPrint.Enabled = Per.HasPermission(PermissionString, 275)
    End Sub
    '==============================================================================================================================================================
    Private Sub FillGridSearch()
        ' DoEvents lets the wait form paint before the query blocks the UI thread.
        Dim wt As New FrmPleaseWait
        wt.Show()
        Application.DoEvents()
        Try
            ''====================================================================
            Dim sqlSTRcheck As String = ""
            Dim sqlSTRcheck1 As String = ""
            ' Chooses which name column is aliased as AccName, so the grid and report always read
            ' AccName.
            If currentLanguage = "ar-Sa" Then
                sqlSTRcheck1 = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                sqlSTRcheck1 = " AccNameEng"
            End If

            ''===================Fill Filed CMB=================================
            If CmbLevel.SelectedValue = "0" Then
            Else
                ' Keeps accounts from level 0 up to the chosen level; a selected value of "0"
                ' applies no level limit.
                sqlSTRcheck = sqlSTRcheck & "  And LevelAccount Between  0 and " & CmbLevel.Text & ""
            End If
            If CmbOrder.SelectedIndex = 0 Then
                sqlSTRcheck = sqlSTRcheck & " Order By AccID   "
            ElseIf CmbOrder.SelectedIndex = 1 Then
                sqlSTRcheck = sqlSTRcheck & " ORDER BY " & sqlSTRcheck1
            End If

            ' With opening balances, Debit1 = StartDebit + period Debit and Credit1 = StartCredit
            ' + period Credit. For example, an opening debit of 1000 and a period debit of 500
            ' give Debit1 1500. Without the check, only period movements are used.
            If ChKStartBalance.Checked = True Then
                Ad = New SqlDataAdapter("Select AccID ," & sqlSTRcheck1 & " as AccName," & GetBalance("SD") & "+" & GetBalance("BBD") & " as Debit1," & GetBalance("SC") & "+" & GetBalance("BBC") & " as Credit1,LevelAccount,MainFinalAccount,MainOrSub " & "from dbo.TreeAccount where  AccID <>'0' And MainFinalAccount=0 " & sqlSTRcheck & "" & "", SqlConstring)
            Else
                Ad = New SqlDataAdapter("Select AccID ," & sqlSTRcheck1 & " as AccName, " & GetBalance("BBD") & " as Debit1," & GetBalance("BBC") & " as Credit1,LevelAccount,MainFinalAccount,MainOrSub " & "from dbo.TreeAccount where  AccID <>'0' And MainFinalAccount=0  " & sqlSTRcheck & "" & "", SqlConstring)
            End If
            cmd = New SqlCommandBuilder(Ad)
            ' Clears the previous result, including the total rows appended by ADDTotal, so
            ' repeated runs do not stack them.
            Tb.Clear()
            Ad.Fill(Tb, "ViewTradingAccount")
            ' Netting has to come before the zero filter. A row with debit 400 and credit 400
            ' becomes 0 and 0 and is then removed when CheckBox1 is checked.
            BalanceAccount()
            ''===================================================================
            ''==============Hide Account Zero====================================================
            If CheckBox1.Checked = True Then
                For x = 0 To Tb.Tables("ViewTradingAccount").Rows.Count - 1
                    ' Total rows have an empty AccID, but none exist yet at this point; the check
                    ' keeps blank-ID rows out of the filter.
                    If Tb.Tables("ViewTradingAccount").Rows(x).Item("AccID") <> "" Then
                        If Val(Tb.Tables("ViewTradingAccount").Rows(x).Item("Debit1")) = 0 And Val(Tb.Tables("ViewTradingAccount").Rows(x).Item("Credit1")) = 0 Then
                            Tb.Tables("ViewTradingAccount").Rows(x).BeginEdit()
                            ' Delete only marks the row, so it stays in the collection and the
                            ' loop indexes stay valid; AcceptChanges below then removes the marked
                            ' rows.
                            Tb.Tables("ViewTradingAccount").Rows(x).Delete()

                        End If
                    End If
                Next
                Tb.Tables("ViewTradingAccount").AcceptChanges()

            End If
            For i = 0 To Tb.Tables("ViewTradingAccount").Rows.Count - 1

                ' When GetBalanceAcc returns True, both amounts become DBNull. SUMTotal skips
                ' DBNull cells, so these accounts stay out of the totals.
                If Clsmain.GetBalanceAcc(Tb.Tables("ViewTradingAccount").Rows(i).Item("AccID"), PermissionStringAcc) = True Then
                    Tb.Tables("ViewTradingAccount").Rows(i).Item("Debit1") = DBNull.Value
                    Tb.Tables("ViewTradingAccount").Rows(i).Item("Credit1") = DBNull.Value
                End If
            Next

            ' Binding has to happen before ADDTotal, because SUMTotal reads grid rows rather than
            ' the table.
            DGVINVOICE.DataSource = Tb.Tables("ViewTradingAccount")
            ADDTotal()
            ' Puts the current cell on the last row, which ADDTotal has just made the grand total.
            MoveRow()
        Catch ex As Exception

        End Try
        ' Runs after the Try, so it runs whether the fill succeeded or the exception was
        ' swallowed.
        Clsmain.DBOperation()
        wt.Close()
    End Sub
    '===============================================================
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    '==============================================================================================================================================================
    Public Sub BalanceAccount()
        ' Leaves each row with a balance on one side only. Debit 500 and credit 200 become debit
        ' 300, credit 0. Debit 100 and credit 400 become debit 0, credit 300. Equal amounts fall
        ' into the first branch and give 0 and 0.
        For loopX = 0 To Tb.Tables("ViewTradingAccount").Rows.Count - 1
            If Val(Tb.Tables("ViewTradingAccount").Rows(loopX).Item("Debit1")) >= (Val(Tb.Tables("ViewTradingAccount").Rows(loopX).Item("Credit1"))) Then
                Tb.Tables("ViewTradingAccount").Rows(loopX).Item("Debit1") = Val(Tb.Tables("ViewTradingAccount").Rows(loopX).Item("Debit1")) - Val(Tb.Tables("ViewTradingAccount").Rows(loopX).Item("Credit1"))
                Tb.Tables("ViewTradingAccount").Rows(loopX).Item("Credit1") = 0
            Else
                Tb.Tables("ViewTradingAccount").Rows(loopX).Item("Credit1") = Val(Tb.Tables("ViewTradingAccount").Rows(loopX).Item("Credit1")) - Val(Tb.Tables("ViewTradingAccount").Rows(loopX).Item("Debit1"))
                Tb.Tables("ViewTradingAccount").Rows(loopX).Item("Debit1") = 0
            End If

        Next
    End Sub
    '==============================================================================================================================================================
    Public Function GetBalance(ByVal T As String)
        ' Returns SQL text, not a number: a scalar subquery correlated to TreeAccount.AccID that
        ' is embedded in the outer SELECT. Any code other than SD, SC, BBD or BBC returns Nothing.
        Dim FinalAccount = Nothing

        Dim SQLStrCostCenter As String = ""
        If CmbCostCenter.SelectedValue = "0" Then
        Else
            ' LoadTreeCostCenter supplies the ID list for the selected cost center's tree, which
            ' is used as an IN list on TrialBal.CostCenterID.
            Dim TreeID As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
            SQLStrCostCenter = " And TrialBal.CostCenterID  in (" & TreeID & ") "
        End If
        If T = "SD" Then
            ' Opening balances (SD and SC) come from AccountBalance and are filtered only by
            ' financial year and branch, not by date or cost center.
            FinalAccount = "isnull((select Sum(isnull(StartDebit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID in (" & CmbBranch.Text & ")),0)"
        ElseIf T = "SC" Then
            FinalAccount = "isnull((select Sum(isnull(StartCredit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID in (" & CmbBranch.Text & ")),0)"
        ElseIf T = "BBD" Then
            ' Period movements (BBD and BBC) come from TrialBal between the two date-box texts,
            ' which are quoted as SQL strings, and are filtered by branch and, optionally, cost
            ' center.
            FinalAccount = "isnull((Select Sum(isnull(Debit,0)) from TrialBal where FinancialID=" & FinancialID & " and TrialBal.AccID=TreeAccount.AccID and TrialBal.DateGr between '" & DTFrom.Text & "' and '" & DTTo.Text & "'  and TrialBal.BranchID in (" & CmbBranch.Text & ") " & SQLStrCostCenter & "),0)"
        ElseIf T = "BBC" Then
            FinalAccount = "isnull((Select Sum(isnull(Credit,0))  from TrialBal where FinancialID=" & FinancialID & " and TrialBal.AccID=TreeAccount.AccID and TrialBal.DateGr between '" & DTFrom.Text & "' and '" & DTTo.Text & "'   and TrialBal.BranchID in (" & CmbBranch.Text & ") " & SQLStrCostCenter & "),0)"
        End If
        Return FinalAccount
    End Function
    '==============================================================================================================================================================
    Private Sub ADDTotal()
        Try
            Dim stockamount As String
            stockamount = "0"
            ' Only level-1 rows are summed; SUMTotal skips rows at every other level.
            Dim TotalDebit1 As String = SUMTotal(0, "Debit1", "LevelAccount")
            Dim TotalCredit1 As String = SUMTotal(0, "Credit1", "LevelAccount")
            If ChAddStock.Checked Then
                ' Stock value is the sum of average price × quantity in ViewItems for the listed
                ' branches, and is read only when ChAddStock is checked.
                stockamount = Clsmain.MaxAccount("Select  isnull(Sum(isnull(PriceAverage,0) * isnull(QuantityAv,0)),0) from ViewItems Where BranchID in (" & CmbBranch.Text & ")")
            End If
            ' Separator rows use LevelAccount 0, so SUMTotal ignores them.
            Dim R As DataRow = Tb.Tables("ViewTradingAccount").NewRow
            R("AccID") = ""
            R("AccName") = "====="
            R("LevelAccount") = 0
            R("Debit1") = 0
            R("Credit1") = 0
            Tb.Tables("ViewTradingAccount").Rows.Add(R)
            If ChAddStock.Checked Then
                R = Tb.Tables("ViewTradingAccount").NewRow
                R("AccID") = ""
                If currentLanguage = "ar-Sa" Then
                    R("AccName") = "## قـيـمـة الـمـخـزون ##"
                ElseIf currentLanguage = "en-Us" Then
                    R("AccName") = "## Stock Amount ##"
                End If

                ' The stock row is level 1 with its value in Credit1, so the grand total below
                ' counts it on the credit side.
                R("LevelAccount") = 1
                R("Debit1") = 0
                R("Credit1") = Math.Round(Val(stockamount), 2)
                Tb.Tables("ViewTradingAccount").Rows.Add(R)
                R = Tb.Tables("ViewTradingAccount").NewRow
                R("AccID") = ""
                R("AccName") = "====="
                R("LevelAccount") = 0
                R("Debit1") = 0
                R("Credit1") = 0
                Tb.Tables("ViewTradingAccount").Rows.Add(R)
            End If
            R = Tb.Tables("ViewTradingAccount").NewRow
            R("LevelAccount") = 1

            ' Profit is credits plus stock minus debits, placed in Debit1 to balance the columns.
            ' Credits 10000, stock 2000 and debits 9000 give a profit of 3000 in Debit1. Debits
            ' 15000 against 12000 give a loss of 3000 in Credit1.
            If (Math.Round(Val(TotalCredit1) + Val(stockamount), 2) >= (Math.Round(Val(TotalDebit1), 2))) Then
                R("Debit1") = Math.Round(Val(TotalCredit1) + Val(stockamount) - Val(TotalDebit1), 2)
                R("AccID") = ""
                If currentLanguage = "ar-Sa" Then
                    R("AccName") = "## إجمــالي ربــــح المتـــاجـرة ##"
                ElseIf currentLanguage = "en-Us" Then
                    R("AccName") = "## Total Trading Profit ##"
                End If

                R("Credit1") = 0
            Else
                R("Debit1") = 0
                R("Credit1") = Math.Round(Val(TotalDebit1) - (Val(TotalCredit1) + Val(stockamount)), 2)
                R("AccID") = ""
                If currentLanguage = "ar-Sa" Then
                    R("AccName") = "## إجمــالي خـسـارة المتــاجــرة ##"
                ElseIf currentLanguage = "en-Us" Then
                    R("AccName") = "## Total Loss Trading ##"
                End If

            End If


            Tb.Tables("ViewTradingAccount").Rows.Add(R)
            R = Tb.Tables("ViewTradingAccount").NewRow
            R("AccID") = ""
            R("AccName") = "====="
            R("LevelAccount") = 0
            R("Debit1") = 0
            R("Credit1") = 0
            Tb.Tables("ViewTradingAccount").Rows.Add(R)

            R = Tb.Tables("ViewTradingAccount").NewRow
            R("AccID") = ""
            If currentLanguage = "ar-Sa" Then
                R("AccName") = "## الاجمــــالي  ##"
            ElseIf currentLanguage = "en-Us" Then
                R("AccName") = "## Total ##"
            End If

            ' Summed again from the grid, which now includes the stock and profit-or-loss rows at
            ' level 1. In the profit example, both columns come to 12000.
            R("Debit1") = SUMTotal(0, "Debit1", "LevelAccount")
            R("Credit1") = SUMTotal(0, "Credit1", "LevelAccount")

            Tb.Tables("ViewTradingAccount").Rows.Add(R)
        Catch ex As Exception
        End Try

    End Sub
    '==============================================================================================================================================================
    Public Function SUMTotal(ByVal TN As String, ByVal Filed As String, ByVal Filed1 As String)

        ' Walks the bound grid rows, so it sees rows added to the table since binding. TN starts
        ' as the string "0" and accumulates through Val.
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            With row.Cells
                If Val(.Item(Filed1 & "").Value) = 1 Then
                    If IsDBNull(.Item(Filed & "").Value) Then
                    Else
                        TN = Val(.Item(Filed & "").Value) + Val(TN)
                    End If
                End If
            End With
        Next
        Return Math.Round(Val(TN), 2)
    End Function
    '==============================================================================================================================================================
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter is turned into Tab to move focus. F7 and F4 run only while their buttons are enabled.
    ''' The function returns no value, so it returns False and the key is not marked as handled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F7 Then
            If Not BtnShow.Enabled = True Then
                Exit Function
            End If
            FillGridSearch()
        End If
        If keyData = Keys.F4 Then
            If Not BtnPrint.Enabled = True Then
                Exit Function
            End If
            BTNPRINTED()
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    '==============================================================================================================================================================
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' Only rows with MainOrSub "1" open a statement. The appended rows have a null MainOrSub,
        ' whose ToString is empty, so they never open one.
        If DGVINVOICE.CurrentRow.Cells("MainOrSub").Value.ToString = "1" Then
            Dim Frm As New FrmReportOfStatmentAccount
            Frm.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString
            ' The statement gets the same branch text and cost center as this report, so its
            ' figures use the same filters.
            Frm.BrID = CmbBranch.Text
            Frm.CoID = CmbCostCenter.SelectedValue
            Frm.MdiParent = Me.MdiParent
            Frm.Show()
        End If

    End Sub
    '==============================================================================================================================================================
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        ' Handling DataError stops the grid from showing its default error dialog; the error is
        ' then ignored.
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    '==

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub
    '==
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    '==============================================================================================================================================================
    Public Function BTNPRINTED()
        Try
            Dim rptST As String = ""
            Dim TTL As String = ""
            If currentLanguage = "ar-Sa" Then
                ' The report file is chosen by language from the application folder, and the title
                ' includes the date range shown.
                rptST = Application.StartupPath & "\TradingAccount.rpt"
                TTL = " تقرير حساب المتاجره من تاريخ " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                rptST = Application.StartupPath & "\TradingAccountEng.rpt"
                TTL = " Report Of Trading From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If

            Dim rpt As New ClsReport
            ' Passes Tb with the appended total rows, so the printout matches the grid.
            rpt.SetvaluesForReport("", Tb, rptST, "ViewTradingAccount")
            Dim Str As New FrmMainReport
            Str.GetValue(2, TTL, "", "", "")
            Str.Show()
        Catch ex As Exception
        End Try
    End Function


    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        '==============================================================================================================
        ''============= numbering ====================================
        Try
            ' Renumbers every row each time rows are added. ADDTotal adds rows one at a time, so
            ' the whole grid is renumbered several times per run.
            Dim rnum = 1
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                Row.Cells("Sr").Value = rnum
                rnum = rnum + 1
            Next
        Catch ex As Exception

        End Try
    End Sub
    '==============================================================================================================================================================
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        ''===================================================================
        Try


            ' Colours rows by account level. Level 1 changes only the text colour, levels 2 to 5
            ' change the background, and level 0 separators and the grand total keep the defaults.
            If Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value) = 1 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Brown
            ElseIf Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value) = 2 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.LightCyan
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Navy
            ElseIf Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value) = 3 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.MistyRose
            ElseIf Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value) = 4 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.MintCream
            ElseIf Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value) = 5 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.BackColor = System.Drawing.Color.Lavender
            End If
            ' The serial-number column always has white text on dark blue, whatever the row level.
            Me.DGVINVOICE(Me.DGVINVOICE.Columns("Sr").Index, Me.DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            Me.DGVINVOICE(Me.DGVINVOICE.Columns("Sr").Index, Me.DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmTradingAccount_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Both permission strings are loaded for the current user and branch before
        ' SetThisFormPermissions and the first fill, which both depend on them.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        FillGridSearch()
    End Sub

    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        ' Errors in the search dialog are ignored, and the combo keeps its current value.
        On Error Resume Next
        Select Case e.KeyCode
            ' Pressing Ctrl opens the search dialog in mode "1"; a result of "0" means nothing was
            ' chosen, and the selection is left unchanged.
            Case Keys.ControlKey
                Dim Mainlist As New BasicData.FrmSearchData
                Mainlist.Frm = "1"
                Mainlist.ShowDialog()
                ''===============================
                If Not Mainlist.NOR = "0" Then
                    CmbCostCenter.SelectedValue = Mainlist.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub

    Private Sub CmbBranch_Leave(sender As Object, e As EventArgs) Handles CmbBranch.Leave
        ' Refills the cost centers for the new branch text. This also resets the selection to 0
        ' unless a fixed cost center is locked.
        FillCostCenter()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
