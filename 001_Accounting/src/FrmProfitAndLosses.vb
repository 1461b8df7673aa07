' Builds a profit and loss sheet for the chosen branches, period and cost center, shows it in a
' grid and passes the same data set to a printed report. FillProfitTrading first computes one
' trading profit or loss figure from level-1 trial balance accounts with MainFinalAccount=0 and
' puts it as the first row of the shared ViewTradingAccount table. FillGridSearch then appends the
' MainFinalAccount=1 accounts, with amounts computed in SQL built by GetBalance, nets each row,
' binds the grid and calls ADDTotal. ADDTotal sums the grid's level-1 rows through SUMTotal and
' appends a balancing net row and a total row. The Shown handler loads the permission strings
' before the first run, because the grid step reads PermissionStringAcc.
Imports System.Data.SqlClient
Imports Classes
Imports Reports
Public Class FrmProfitAndLosses
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Shared across runs: FillProfitTrading clears it, FillGridSearch and ADDTotal add rows to its
    ''' ViewTradingAccount table, and BTNPRINTED hands it to the report, so printing always shows
    ''' the last run.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Replaced with a new adapter for each query, and cmd is rebuilt alongside it.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Private Sub FrmProfitAndLosses_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' FillCostCenter reads CmbBranch.Text as a comma-separated list inside an IN clause, so it
        ' depends on that box already holding branch IDs.
        DTFrom.Text = Clsmain.GetSetting("D")
        Call FillComboBoxes()
        Call FillCostCenter()
        CmbOrder.SelectedIndex = 0
    End Sub

    Sub FillComboBoxes()
        Dim sql As String
        Dim Tb1 As New DataSet
        sql = "SELECT Distinct LevelAccount,LevelAccount,LevelAccount" & _
                " FROM TreeAccount where LevelAccount<>0"
        Clsmain.filldataset(CmbLevel, Tb1, sql, "11")
        ' Index 1 picks the second distinct level returned, so the query must yield at least two
        ' levels or setting the index throws.
        CmbLevel.SelectedIndex = 1
    End Sub

    Sub FillCostCenter()
        Dim sql As String
        Dim Tb1 As New DataSet
        sql = "SELECT MDCode,MName,MNameEng" & _
               " FROM MainData where MFrmValue=5 and MBranchID in (" & CmbBranch.Text & ")"
        Clsmain.filldataset(CmbCostCenter, Tb1, sql, "2")
        CmbCostCenter.SelectedValue = 0
        ' A non-zero CostCenterPosID locks the box to that cost center, so every query below is
        ' filtered by it.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub

    Private Sub SetThisFormPermissions()
        Dim objPermission As New ClsPermissions
        ' Each control's Enabled state follows a numbered check against PermissionString, which
        ' the Shown handler loads before calling this.
        CmbBranch.Enabled = objPermission.HasPermission(PermissionString, 469)
        BtnShow.Enabled = objPermission.HasPermission(PermissionString, 276)
        BtnPrint.Enabled = objPermission.HasPermission(PermissionString, 277)
    End Sub

    ''' <summary>
    ''' Produces the first row of the sheet and then hands off to FillGridSearch for the account
    ''' rows; a wait form stays up for the whole run and is closed even if the Try block fails.
    ''' </summary>
    Private Sub FillProfitTrading()
        Dim frmx As New FrmPleaseWait
        frmx.Show()
        Application.DoEvents()
        Try
            Dim PreInventory As String = "0"
            Dim mTreeCostCenterId As String = ""
            Dim PreNetPurchase As String = ""
            Dim PreNetSales As String = ""

            Dim CCellName As String = ""
            If currentLanguage = "ar-Sa" Then
                CCellName = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                CCellName = " AccNameEng"
            End If
            ' Optional stock value: the sum of average price times quantity over all items in the
            ' selected branches, added to the trading figure below.
            If ChAddStock.Checked = True Then
                PreInventory = Clsmain.MaxAccount("Select  isnull(Sum(isnull(PriceAverage,0) * isnull(QuantityAv,0)),0) from ViewItems Where BranchID in (" & CmbBranch.Text & ")")
            End If
            ' A value of "0" means no cost center filter; otherwise LoadTreeCostCenter supplies
            ' the ID list used in an IN condition.
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                mTreeCostCenterId = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                mTreeCostCenterId = " And ViewTrialBalance.CostCenterID  in (" & mTreeCostCenterId & ") "
            End If

            ' Credit minus debit over the period, so a positive result is a profit; for example
            ' credits of 9000 and debits of 7500 give 1500.
            PreNetSales = Clsmain.MaxAccount("Select isnull(sum(credit-Debit),0) from ViewTrialBalance where MainFinalAccount =0 and LevelAccount  = 1 and BranchID in (" & CmbBranch.Text & ") and FinancialID=" & FinancialID & "  and DateGr Between '" & DTFrom.Text & "' and '" & DTTo.Text & "' " & mTreeCostCenterId & "")
            If ChKStartBalance.Checked = True Then
                PreNetSales = Val(PreNetSales) + Val(Clsmain.MaxAccount("Select isnull(sum(StartCredit-StartDebit),0) from ViewChartOfAccount where MainFinalAccount =0 and LevelAccount  = 1 and BranchID in (" & CmbBranch.Text & ") and FinancialID=" & FinancialID & ""))
            End If
            ' Val turns each string into a number before adding, and the sum is stored back as a
            ' string.
            PreNetSales = Val(PreNetSales) + Val(PreInventory)

            ' Gives the table the same columns that FillGridSearch later fills, aliasing the
            ' language-specific name column to AccName.
            Ad = New SqlDataAdapter("Select AccID , " & CCellName & " as AccName, MaxBalance as Debit1,MaxBalance as Credit1,LevelAccount,MainFinalAccount,MainOrSub  from dbo.TreeAccount where  ID=0 ", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            ' Empties the previous run's rows so the trading row becomes row 0.
            Tb.Clear()
            Ad.Fill(Tb, "ViewTradingAccount")
            Dim R As DataRow
            R = Tb.Tables("ViewTradingAccount").NewRow
            ' For example 1500.456 becomes a credit of 1500.46 labelled profit; -200 becomes a
            ' debit of 200 labelled loss; exactly zero falls into the loss branch with a debit of
            ' 0.
            If Math.Round(Val(PreNetSales), 2) > 0 Then
                R("AccID") = ""
                R("Credit1") = Math.Round(Val(PreNetSales), 2)
                R("Debit1") = 0
                If currentLanguage = "ar-Sa" Then
                    R("AccName") = "## إجمــالي ربــــح المتـــاجـرة ##"
                ElseIf currentLanguage = "en-Us" Then
                    R("AccName") = "## Total Trading Profit ##"
                End If
            Else
                R("AccID") = ""
                R("Debit1") = Math.Round(-1 * Val(PreNetSales), 2)
                R("Credit1") = 0
                If currentLanguage = "ar-Sa" Then
                    R("AccName") = "## إجمــالي خـسـارة المتــاجــرة ##"
                ElseIf currentLanguage = "en-Us" Then
                    R("AccName") = "## Total Loss Trading ##"
                End If
            End If

            ' Level 1 puts this row into ADDTotal's level-1 sums; its empty AccID keeps it out of
            ' the zero-row removal in FillGridSearch.
            R("LevelAccount") = 1
            Tb.Tables("ViewTradingAccount").Rows.Add(R)
            Call FillGridSearch()

        Catch ex As Exception

        End Try

        ' Runs after the Try block whether or not it succeeded.
        Clsmain.DBOperation()
        frmx.Close()

    End Sub
    Private Sub FillGridSearch()
        Try
            BtnShow.Enabled = False
            Dim sqlStr As String = ""
            Dim CCellName As String = ""
            If currentLanguage = "ar-Sa" Then
                CCellName = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                CCellName = " AccNameEng"
            End If
            If CmbLevel.SelectedValue = "0" Then
            Else
                ' For example a level of 3 keeps accounts at levels 0 through 3.
                sqlStr = sqlStr & "  And LevelAccount Between  0 and " & CmbLevel.Text & ""
            End If
            If CmbOrder.SelectedIndex = 0 Then
                sqlStr = sqlStr & " Order By AccID   "
            ElseIf CmbOrder.SelectedIndex = 1 Then
                sqlStr = sqlStr & " ORDER BY " & CCellName
            End If
            ' With start balances included, each side becomes the opening amount plus the period
            ' movement for that account.
            If ChKStartBalance.Checked = True Then
                Ad = New SqlDataAdapter("Select AccID ," & CCellName & " as AccName," & GetBalance("SD") & "+" & GetBalance("BBD") & " as Debit1," & GetBalance("SC") & "+" & GetBalance("BBC") & " as Credit1,LevelAccount,MainFinalAccount,MainOrSub" & _
                        " from dbo.TreeAccount where  AccID <>'0' And MainFinalAccount=1 " & sqlStr & "", SqlConstring)

            Else
                Ad = New SqlDataAdapter("Select AccID ," & CCellName & " as AccName, " & GetBalance("BBD") & " as Debit1," & GetBalance("BBC") & " as Credit1,LevelAccount,MainFinalAccount,MainOrSub" & _
                           " from dbo.TreeAccount where  AccID <>'0' And MainFinalAccount=1  " & sqlStr & "", SqlConstring)

            End If
            cmd = New SqlCommandBuilder(Ad)
            ' Fill appends to the table FillProfitTrading just prepared, so the trading row stays
            ' at index 0 ahead of the account rows.
            Ad.Fill(Tb, "ViewTradingAccount")

            ' Netting runs before the zero-row removal, so accounts whose debits and credits
            ' cancel out are removed as well.
            Call BalanceAccount()
            If CheckBox1.Checked = True Then

                ' Fill and BalanceAccount leave these rows Unchanged or Modified, so Delete only
                ' marks them and the indexes stay valid until AcceptChanges removes them.
                For I As Integer = 0 To Tb.Tables("ViewTradingAccount").Rows.Count - 1
                    If Tb.Tables("ViewTradingAccount").Rows(I).Item("AccID") <> "" Then
                        If Val(Tb.Tables("ViewTradingAccount").Rows(I).Item("Debit1")) = 0 And Val(Tb.Tables("ViewTradingAccount").Rows(I).Item("Credit1")) = 0 Then
                            Tb.Tables("ViewTradingAccount").Rows(I).BeginEdit()
                            Tb.Tables("ViewTradingAccount").Rows(I).Delete()
                        End If
                    End If
                Next
                Tb.Tables("ViewTradingAccount").AcceptChanges()
            End If

            ' Starts at 1 to skip the trading row; accounts for which GetBalanceAcc returns True
            ' against PermissionStringAcc get both amounts cleared to DBNull, and SUMTotal then
            ' leaves them out.
            For I As Integer = 1 To Tb.Tables("ViewTradingAccount").Rows.Count - 1
                If Clsmain.GetBalanceAcc(Tb.Tables("ViewTradingAccount").Rows(I).Item("AccID"), PermissionStringAcc) = True Then
                    Tb.Tables("ViewTradingAccount").Rows(I).Item("Debit1") = DBNull.Value
                    Tb.Tables("ViewTradingAccount").Rows(I).Item("Credit1") = DBNull.Value
                End If
            Next
            ' Binding must come before ADDTotal, because SUMTotal reads the grid rows rather than
            ' the table.
            DGVINVOICE.DataSource = Tb.Tables("ViewTradingAccount")
            Call ADDTotal()
            BtnShow.Enabled = True
            Call MoveRow()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Making a cell in the last row current scrolls the grid down to the totals row at
                ' the bottom.
                DGVINVOICE.CurrentCell = DGVINVOICE("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reduces each row to one side: a debit of 500 against a credit of 300 becomes a debit of 200
    ''' with credit 0, a debit of 100 against a credit of 400 becomes a credit of 300 with debit 0,
    ''' and equal amounts give 0 on both sides.
    ''' </summary>
    Sub BalanceAccount()
        For I As Integer = 0 To Tb.Tables("ViewTradingAccount").Rows.Count - 1
            If Val(Tb.Tables("ViewTradingAccount").Rows(I).Item("Debit1")) >= Val(Tb.Tables("ViewTradingAccount").Rows(I).Item("Credit1")) Then
                Tb.Tables("ViewTradingAccount").Rows(I).Item("Debit1") = Val(Tb.Tables("ViewTradingAccount").Rows(I).Item("Debit1")) - Val(Tb.Tables("ViewTradingAccount").Rows(I).Item("Credit1"))
                Tb.Tables("ViewTradingAccount").Rows(I).Item("Credit1") = 0
            Else
                Tb.Tables("ViewTradingAccount").Rows(I).Item("Credit1") = Val(Tb.Tables("ViewTradingAccount").Rows(I).Item("Credit1")) - Val(Tb.Tables("ViewTradingAccount").Rows(I).Item("Debit1"))
                Tb.Tables("ViewTradingAccount").Rows(I).Item("Debit1") = 0
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns SQL text, not a number: a correlated subquery tied to TreeAccount.AccID of the outer
    ''' query. SD and SC give opening debit and credit from AccountBalance; BBD and BBC give period
    ''' debit and credit from TrialBal, and only these two take the cost center filter. Any other
    ''' code returns Nothing.
    ''' </summary>
    Function GetBalance(ByVal T As String)
        Dim mTreeCostCenterId As String = ""
        If CmbCostCenter.SelectedValue = "0" Then
        Else
            mTreeCostCenterId = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
            mTreeCostCenterId = " And TrialBal.CostCenterID  in (" & mTreeCostCenterId & ") "
        End If
        If T = "SD" Then
            GetBalance = "isnull((select Sum(isnull(StartDebit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID in (" & CmbBranch.Text & ")),0)"
        ElseIf T = "SC" Then
            GetBalance = "isnull((select Sum(isnull(StartCredit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID in (" & CmbBranch.Text & ")),0)"
        ElseIf T = "BBD" Then
            GetBalance = "isnull((Select Sum(isnull(Debit,0)) from TrialBal where FinancialID=" & FinancialID & " and TrialBal.AccID=TreeAccount.AccID and TrialBal.DateGr between '" & DTFrom.Text & "' and '" & DTTo.Text & "'  and TrialBal.BranchID in (" & CmbBranch.Text & ") " & mTreeCostCenterId & "),0)"
        ElseIf T = "BBC" Then
            GetBalance = "isnull((Select Sum(isnull(Credit,0))  from TrialBal where FinancialID=" & FinancialID & " and TrialBal.AccID=TreeAccount.AccID and TrialBal.DateGr between '" & DTFrom.Text & "' and '" & DTTo.Text & "'   and TrialBal.BranchID in (" & CmbBranch.Text & ") " & mTreeCostCenterId & "),0)"
        End If
    End Function
    ''' <summary>
    ''' Adds a separator, a net row that balances the two sides, a second separator and a total row.
    ''' PreNetSales holds the level-1 debit sum and PreInventory the level-1 credit sum;
    ''' PreNetPurchase stays 0.
    ''' </summary>
    Private Sub ADDTotal()
        Try

            Dim PreNetPurchase As String = "0"
            Dim PreNetSales As String = SUMTotal(0, "Debit1", "LevelAccount")
            Dim PreInventory As String = SUMTotal(0, "Credit1", "LevelAccount")


            Dim R As DataRow
            R = Tb.Tables("ViewTradingAccount").NewRow
            R("AccID") = ""
            R("AccName") = "====="
            R("LevelAccount") = 0
            R("Debit1") = 0
            R("Credit1") = 0
            Tb.Tables("ViewTradingAccount").Rows.Add(R)
            R = Tb.Tables("ViewTradingAccount").NewRow
            R("LevelAccount") = 1
            ' For example level-1 credits of 10000 against debits of 7000 put 3000 on the debit
            ' side as net profit; credits of 6000 against debits of 8000 put 2000 on the credit
            ' side as net loss.
            If Math.Round(Val(PreInventory) + Val(PreNetPurchase), 2) >= Math.Round(Val(PreNetSales), 2) Then
                R("Debit1") = Math.Round(Val(PreInventory) + Val(PreNetPurchase) - Val(PreNetSales), 2)
                R("AccID") = ""
                If currentLanguage = "ar-Sa" Then
                    R("AccName") = "## إجمــالي صــــافــي الــربـــح ##"
                ElseIf currentLanguage = "en-Us" Then
                    R("AccName") = "## Total Net Profit ##"
                End If
                R("Credit1") = 0
            Else
                R("Debit1") = 0
                R("Credit1") = Math.Round(Val(PreNetSales) - (Val(PreInventory) + Val(PreNetPurchase)), 2)
                R("AccID") = ""
                If currentLanguage = "ar-Sa" Then
                    R("AccName") = "## إجمــالي صــــافــي الـخـسـارة ##"
                ElseIf currentLanguage = "en-Us" Then
                    R("AccName") = "## Total Net Loss ##"
                End If
            End If
            Tb.Tables("ViewTradingAccount").Rows.Add(R)

            R = Tb.Tables("ViewTradingAccount").NewRow
            R("AccID") = ""
            R("AccName") = "====="
            ' Level 0 keeps the separator out of SUMTotal, which counts only level-1 rows.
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
            ' Both sums are taken before this row is added, and they include the net row, so they
            ' come out equal: 10000 against 7000 plus 3000 in the example above.
            R("Debit1") = SUMTotal(0, "Debit1", "LevelAccount")
            R("Credit1") = SUMTotal(0, "Credit1", "LevelAccount")
            Tb.Tables("ViewTradingAccount").Rows.Add(R)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Adds the Filed column over grid rows whose Filed1 column holds 1, skipping DBNull cells,
    ''' starting from TN and rounding to two places; rows hold 1200 and 300.555 at level 1 gives
    ''' 1500.56.
    ''' </summary>
    Function SUMTotal(ByVal TN As String, ByVal Filed As String, ByVal Filed1 As String)
        For Each row As DataGridViewRow In DGVINVOICE.Rows

            If Val(row.Cells(Filed1 & "").Value) = 1 Then
                If IsDBNull(row.Cells(Filed & "").Value) = True Then
                ElseIf 1 = 1 Then
                    TN = Val(row.Cells(Filed & "").Value) + Val(TN)
                End If

            End If
        Next
        SUMTotal = Math.Round(Val(TN), 2)
    End Function

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter moves focus as Tab does; F7 and F4 run Show and Print only while their buttons are
    ''' enabled. The function never sets a result, so it returns False and each key still goes
    ''' through normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")

        End If
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                Call FillProfitTrading()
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
    ''' Handling this event keeps the grid from showing its own error dialog for bad cell values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            Dim errorMessage As String
            errorMessage = ex.ToString
        End Try
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        Call FillProfitTrading()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints whatever Tb holds from the last run, choosing the report file and title by language;
    ''' the table name passed must match the one the report reads.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim rptname As String = ""
            Dim FTitle As String = ""
            If currentLanguage = "ar-Sa" Then
                rptname = Application.StartupPath & "\TradingAccount.rpt"
                FTitle = " تقرير حساب الارباح والخسائر من تاريخ " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                rptname = Application.StartupPath & "\TradingAccountEng.rpt"
                FTitle = " Report Of Profit And Loss From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If

            Dim obj As New ClsReport
            obj.SetvaluesForReport("", Tb, rptname, "ViewTradingAccount")
            Dim objViewer As New FrmMainReport
            objViewer.GetValue(2, FTitle, "", "", "")
            objViewer.Show()
        Catch ex As Exception

        End Try
    End Function

    Private Sub DGVINVOICE_RowsAdded(sender As System.Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        'Numbering the Grid rows
        Try
            ' Renumbers every row from 1 after each addition, so the Sr column stays continuous as
            ' ADDTotal appends rows.
            Dim CNT As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                row.Cells("Sr").Value = CNT
                CNT = CNT + 1
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            ' Colours rows by account level 1 to 5; separator rows at level 0 keep the default
            ' style.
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
            ' The Sr column always gets white text on dark blue, whatever the row level.
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmProfitAndLosses_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Both permission strings come from UserDataPermission for the logged-in user and branch,
        ' and they must be loaded before SetThisFormPermissions and FillGridSearch read them.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        Call SetThisFormPermissions()
        ' Runs the report once as soon as the form appears, without waiting for Show.
        Call FillProfitTrading()
    End Sub

    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            ' Pressing Ctrl opens the search dialog; a returned NOR other than "0" becomes the
            ' selected cost center.
            Case Keys.ControlKey
                Dim frmx As New BasicData.FrmSearchData
                frmx.Frm = "1"
                frmx.ShowDialog()
                If frmx.NOR <> "0" Then
                    Me.CmbCostCenter.SelectedValue = frmx.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub

    Private Sub CmbBranch_Leave(sender As Object, e As EventArgs) Handles CmbBranch.Leave
        ' Cost centers are filtered by the branch text, so the list is reloaded whenever focus
        ' leaves the branch box.
        Call FillCostCenter()
    End Sub

    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' Only rows whose MainOrSub value is "1" open a statement; the added summary rows hold
        ' DBNull there, which ToString turns into an empty string, so they do nothing.
        If DGVINVOICE.CurrentRow.Cells("MainOrSub").Value.ToString = "1" Then
            Dim NewRep As New FrmReportOfStatmentAccount
            ' The statement form gets the same branch list and cost center as this sheet and opens
            ' under the same MDI parent.
            NewRep.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString
            NewRep.BrID = CmbBranch.Text
            NewRep.CoID = CmbCostCenter.SelectedValue
            NewRep.MdiParent = Me.MdiParent
            NewRep.Show()
        End If
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
