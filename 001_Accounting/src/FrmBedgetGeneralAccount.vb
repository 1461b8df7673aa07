' Builds a financial-position report from the account tree. It covers accounts with
' MainFinalAccount 2, shows it in a grid and can print it. FillGridSearch assembles one SQL query
' whose debit and credit columns are correlated subqueries produced by GetBalance, and fills the
' shared dataset Tb. It then nets each account to a single side with BalanceAccount, optionally
' drops zero rows, and binds the grid. ADDTotal then appends separator, stock, net profit or loss
' and grand total rows, and reads its totals back from the grid. The same "ViewTradingAccount"
' table in Tb feeds the grid, the printed report and the row styling, so every step works on one
' shared table.
Imports Classes
Imports System.Math
Public Class FrmBedgetGeneralAccount
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the single table "ViewTradingAccount" that is filled, edited, bound to DGVINVOICE and
    ''' handed to the report; it is cleared before each fill so rows from earlier runs do not pile
    ''' up.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder

    Private Sub FrmBedgetGeneralAccount_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        FillCostCenter()
        ' Overrides the index that FillComboBoxes set, so the level list must hold at least three
        ' entries when the form loads.
        CmbLevel.SelectedIndex = 2
        CmbOrder.SelectedIndex = 0
    End Sub
    Public Sub FillComboBoxes()
        Dim ds As New DataSet
        ' Each distinct nonzero level appears once, and the same number is repeated in all three
        ' selected columns.
        Dim sql = "SELECT Distinct LevelAccount,LevelAccount,LevelAccount FROM TreeAccount where LevelAccount<>0"
        Clsmain.filldataset(CmbLevel, ds, sql, "11")
        CmbLevel.SelectedIndex = 1

    End Sub
    Public Sub FillCostCenter()
        Dim ds As New DataSet
        Dim sql As String
        ' The branch combo's text is placed inside an IN list, so it can hold one branch ID or a
        ' comma-separated list of IDs; cost centres are the MainData rows with MFrmValue 5.
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID in (" & CmbBranch.Text & ")"
        Clsmain.filldataset(CmbCostCenter, ds, sql, "2")
        ' A value of 0 means no cost-centre filter: GetBalance and ADDTotal skip the filter when
        ' SelectedValue is "0"; a nonzero CostCenterPosID instead locks the combo to that centre.
        CmbCostCenter.SelectedValue = 0
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        Dim clsPermission As New ClsPermissions
        CmbBranch.Enabled = clsPermission.HasPermission(PermissionString, 529)
        BtnShow.Enabled = clsPermission.HasPermission(PermissionString, 798)
        BtnPrint.Enabled = clsPermission.HasPermission(PermissionString, 799)
    End Sub
    Private Sub FillGridSearch()
        Dim frmwait As New FrmPleaseWait
        frmwait.Show()
        Application.DoEvents()
        Try

            Dim RecId As Integer
            Dim strwhere As String = ""
            Dim Desname As String = ""

            ' Chooses the name column that becomes AccName in the query, matching the interface
            ' language.
            If currentLanguage = "ar-Sa" Then
                Desname = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                Desname = " AccNameEng"
            End If
            ' Level "0" means all levels; otherwise accounts from level 0 up to the chosen level
            ' are kept, e.g. choosing 3 adds "Between 0 and 3".
            If CmbLevel.SelectedValue = "0" Then
            Else
                strwhere += "  And LevelAccount Between  0 and " & CmbLevel.Text & ""

            End If

            ' The ORDER BY is appended to the same string as the filters, so it must stay the last
            ' piece added to strwhere.
            If CmbOrder.SelectedIndex = 0 Then
                strwhere += " Order By AccID   "
            ElseIf CmbOrder.SelectedIndex = 1 Then
                strwhere += " ORDER BY " & Desname
            End If

            ' With opening balances included, each side is the opening amount plus the period
            ' amount, e.g. opening debit 1,000 plus period debit 400 gives Debit1 1,400; without
            ' them only the period movement is shown.
            If ChKStartBalance.Checked Then
                Ad = New SqlClient.SqlDataAdapter("Select AccID ," & Desname & " as AccName," & GetBalance("SD") & "+" & GetBalance("BBD") & " as Debit1," & GetBalance("SC") & "+" & GetBalance("BBC") & " as Credit1,LevelAccount,MainFinalAccount,MainOrSub,JoinCostCenter from dbo.TreeAccount where  AccID <>'0' And MainFinalAccount=2 " & strwhere & "", SqlConstring)

            Else

                Ad = New SqlClient.SqlDataAdapter("Select AccID ," & Desname & " as AccName, " & GetBalance("BBD") & " as Debit1," & GetBalance("BBC") & " as Credit1,LevelAccount,MainFinalAccount,MainOrSub,JoinCostCenter from dbo.TreeAccount where  AccID <>'0' And MainFinalAccount=2  " & strwhere & "", SqlConstring)
            End If


            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clears all tables in the dataset so the fill below replaces rather than appends.
            Tb.Clear()
            Ad.Fill(Tb, "ViewTradingAccount")
            ' Netting runs before the zero filter so the filter judges the netted amounts; an
            ' account with equal debit and credit becomes zero on both sides and can then be
            ' dropped.
            Call BalanceAccount()
            If CheckBox1.Checked = True Then
                ' Delete only marks these freshly loaded rows, so they stay in Rows and the index
                ' loop is not shifted; AcceptChanges then removes them for good.
                For RecId = 0 To Tb.Tables("ViewTradingAccount").Rows.Count - 1
                    If Tb.Tables("ViewTradingAccount").Rows(RecId).Item("AccName") <> "=====" Then
                        If Val(Tb.Tables("ViewTradingAccount").Rows(RecId).Item("Debit1")) = 0 And Val(Tb.Tables("ViewTradingAccount").Rows(RecId).Item("Credit1")) = 0 Then
                            Tb.Tables("ViewTradingAccount").Rows(RecId).BeginEdit()
                            Tb.Tables("ViewTradingAccount").Rows(RecId).Delete()
                        End If
                    End If
                Next RecId
                Tb.Tables("ViewTradingAccount").AcceptChanges()
            End If


            For I As Integer = 0 To Tb.Tables("ViewTradingAccount").Rows.Count - 1
                ' Accounts for which GetBalanceAcc returns true keep their row but lose their
                ' amounts; the DBNull values are later skipped by SUMTotal.
                If Clsmain.GetBalanceAcc(Tb.Tables("ViewTradingAccount").Rows(I).Item("AccID"), PermissionStringAcc) Then
                    Tb.Tables("ViewTradingAccount").Rows(I).Item("Debit1") = DBNull.Value
                    Tb.Tables("ViewTradingAccount").Rows(I).Item("Credit1") = DBNull.Value
                End If
            Next
            ' The table is bound before ADDTotal runs because SUMTotal reads the grid rows, not
            ' the table.
            DGVINVOICE.DataSource = Tb.Tables("ViewTradingAccount")
            ADDTotal()
            MoveRow()
        Catch ex As Exception

        End Try
        ' Runs after both success and a caught exception, just before the wait form closes.
        Clsmain.DBOperation()
        frmwait.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Moves the current cell to the last row, which after ADDTotal is the grand total
                ' row.
                DGVINVOICE.CurrentCell = DGVINVOICE("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Nets every row onto one side: when JoinCostCenter is "True" the balance goes to Debit1 as
    ''' debit minus credit, otherwise to Credit1 as credit minus debit. For debit 500 and credit
    ''' 200, Debit1 becomes 300 in the first case, and Credit1 becomes -300 in the second.
    ''' </summary>
    Sub BalanceAccount()
        For I As Integer = 0 To Tb.Tables("ViewTradingAccount").Rows.Count - 1
            If Tb.Tables("ViewTradingAccount").Rows(I).Item("JoinCostCenter") = "True" Then
                Tb.Tables("ViewTradingAccount").Rows(I).Item("Debit1") = Val(Tb.Tables("ViewTradingAccount").Rows(I).Item("Debit1")) - Val(Tb.Tables("ViewTradingAccount").Rows(I).Item("Credit1"))
                Tb.Tables("ViewTradingAccount").Rows(I).Item("Credit1") = 0
            Else
                Tb.Tables("ViewTradingAccount").Rows(I).Item("Credit1") = Val(Tb.Tables("ViewTradingAccount").Rows(I).Item("Credit1")) - Val(Tb.Tables("ViewTradingAccount").Rows(I).Item("Debit1"))
                Tb.Tables("ViewTradingAccount").Rows(I).Item("Debit1") = 0
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns SQL text, not a number: each fragment is a correlated subquery on TreeAccount.AccID,
    ''' so it only works inside the TreeAccount query. "SD" and "SC" read opening amounts from
    ''' AccountBalance with no date or cost-centre filter. "BBD" and "BBC" read TrialBal movements
    ''' between the two dates. Any other code returns Nothing.
    ''' </summary>
    Function GetBalance(T As String)
        Dim Str As Object
        Dim StrCostCenter As String = ""

        If CmbCostCenter.SelectedValue = "0" Then
        Else
            Dim TreeIdCostCenter As String
            Dim Filednames As String = ""
            ' The returned ID list is placed in an IN clause, so the selected cost centre filters
            ' the period movements together with whatever IDs LoadTreeCostCenter returns for it.
            TreeIdCostCenter = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue.ToString, Filednames)
            StrCostCenter = " And TrialBal.CostCenterID  in (" & TreeIdCostCenter & ") "
        End If
        If T = "SD" Then
            Str = "isnull((select Sum(isnull(StartDebit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID in (" & CmbBranch.Text & ")),0)"
        ElseIf T = "SC" Then
            Str = "isnull((select Sum(isnull(StartCredit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID in (" & CmbBranch.Text & ")),0)"
        ElseIf T = "BBD" Then
            Str = "isnull((Select Sum(isnull(Debit,0)) from TrialBal where FinancialID=" & FinancialID & " and TrialBal.AccID=TreeAccount.AccID and TrialBal.DateGr between '" & DTFrom.Text & "' and '" & DTTo.Text & "'  and TrialBal.BranchID in (" & CmbBranch.Text & ") " & StrCostCenter & "),0)"
        ElseIf T = "BBC" Then
            Str = "isnull((Select Sum(isnull(Credit,0))  from TrialBal where FinancialID=" & FinancialID & " and TrialBal.AccID=TreeAccount.AccID and TrialBal.DateGr between '" & DTFrom.Text & "' and '" & DTTo.Text & "'   and TrialBal.BranchID in (" & CmbBranch.Text & ") " & StrCostCenter & "),0)"
        End If

        Return Str
    End Function
    ''' <summary>
    ''' Works out the profit or loss as credit minus debit over level 1 accounts that are not
    ''' MainFinalAccount 2. It can add opening balances and stock value, then appends summary rows
    ''' whose LevelAccount decides what SUMTotal counts.
    ''' </summary>
    Private Sub ADDTotal()
        Try


            Dim strwhere As String = ""
            ' Starts at "0" so the sum below still works when stock is not added.
            Dim StockValue As String = "0"
            Dim MaxGeneralAccountCredit As String = ""

            If CmbCostCenter.SelectedValue = "0" Then

            Else
                Dim TreeIdCostCenter As String
                Dim Filednames As String = ""
                TreeIdCostCenter = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue.ToString, Filednames)
                strwhere = " And ViewTrialBalance.CostCenterID  in (" & TreeIdCostCenter & ") "
            End If

            If ChAddStock.Checked = True Then
                ' Stock is valued as average price times available quantity over the selected
                ' branches.
                StockValue = Clsmain.MaxAccount("Select  isnull(Sum(isnull(PriceAverage,0) * isnull(QuantityAv,0)),0) from ViewItems Where BranchID in (" & CmbBranch.Text & ")")
            End If
            MaxGeneralAccountCredit = Clsmain.MaxAccount("Select isnull(sum(credit-Debit),0) from ViewTrialBalance where MainFinalAccount <>2  and LevelAccount  = 1 and BranchID in (" & CmbBranch.Text & ") and FinancialID=" & FinancialID & "  and DateGr Between '" & DTFrom.Text & "' and '" & DTTo.Text & "' " & strwhere & "")

            'StartBalance
            If ChKStartBalance.Checked Then
                MaxGeneralAccountCredit = Val(MaxGeneralAccountCredit) + Val(Clsmain.MaxAccount("Select isnull(sum(StartCredit-StartDebit),0) from ViewChartOfAccount where MainFinalAccount <>2 and LevelAccount  = 1 and BranchID in (" & CmbBranch.Text & ") and FinancialID=" & FinancialID & ""))
            End If

            ' For example, a period result of 1,000, an opening result of 200 and stock of 250
            ' give 1,450.
            MaxGeneralAccountCredit = Val(MaxGeneralAccountCredit) + Val(StockValue)

            Dim DtTotal As DataRow
            DtTotal = Tb.Tables("ViewTradingAccount").NewRow

            ' Separator rows use level 0, so SUMTotal leaves them out of the grand total.
            DtTotal("AccName") = "====="
            DtTotal("LevelAccount") = 0
            DtTotal("Debit1") = 0
            DtTotal("Credit1") = 0
            Tb.Tables("ViewTradingAccount").Rows.Add(DtTotal)
            If ChAddStock.Checked Then
                '=========================================================
                DtTotal = Tb.Tables("ViewTradingAccount").NewRow
                If currentLanguage = "ar-Sa" Then
                    DtTotal("AccName") = "## قـيـمـة الـمـخـزون ##"
                ElseIf currentLanguage = "en-Us" Then
                    DtTotal("AccName") = "## Stock Amount ##"
                End If
                ' Level 1 makes the stock value count in the debit grand total.
                DtTotal("LevelAccount") = 1
                DtTotal("Debit1") = Round(Val(StockValue), 2)
                DtTotal("Credit1") = 0
                Tb.Tables("ViewTradingAccount").Rows.Add(DtTotal)
                '===========================================================
                DtTotal = Tb.Tables("ViewTradingAccount").NewRow
                DtTotal("AccName") = "====="
                DtTotal("LevelAccount") = 0
                DtTotal("Debit1") = 0
                DtTotal("Credit1") = 0
                Tb.Tables("ViewTradingAccount").Rows.Add(DtTotal)
                '============================================================
            End If

            DtTotal = Tb.Tables("ViewTradingAccount").NewRow

            ' Level 1 makes this row count in the credit grand total.
            DtTotal("LevelAccount") = 1
            ' Both branches put the amount in Credit1; only the label differs, so a loss of 400
            ' appears as -400 credit under the loss caption.
            If Round(Val(MaxGeneralAccountCredit), 2) > 0 Then

                '======================================================================
                DtTotal("Debit1") = 0
                DtTotal("Credit1") = Round(Val(MaxGeneralAccountCredit), 2)
                If currentLanguage = "ar-Sa" Then

                    DtTotal("AccName") = "## إجمــالي صــــافــي الــربـــح ##"
                ElseIf currentLanguage = "en-Us" Then

                    DtTotal("AccName") = "## Total Net Profit ##"

                End If

            Else
                '======================================================================
                DtTotal("Debit1") = 0
                DtTotal("Credit1") = Round(Val(MaxGeneralAccountCredit), 2)
                If currentLanguage = "ar-Sa" Then

                    DtTotal("AccName") = "## إجمــالي صــــافــي الـخـسـارة ##"
                ElseIf currentLanguage = "en-Us" Then

                    DtTotal("AccName") = "## Total Net Loss ##"

                End If
            End If

            Tb.Tables("ViewTradingAccount").Rows.Add(DtTotal)
            '==============================================
            DtTotal = Tb.Tables("ViewTradingAccount").NewRow

            DtTotal("AccName") = "====="
            DtTotal("LevelAccount") = 0
            DtTotal("Debit1") = 0
            DtTotal("Credit1") = 0
            Tb.Tables("ViewTradingAccount").Rows.Add(DtTotal)
            '=========================================================
            DtTotal = Tb.Tables("ViewTradingAccount").NewRow
            ' The total row itself has no LevelAccount yet, so it does not count toward its own
            ' sums. For example, level 1 debits of 1,200 and 250 against credits of 1,450 give
            ' equal sides and the balanced caption.
            DtTotal("Debit1") = SUMTotal(0, "Debit1", "LevelAccount")
            DtTotal("Credit1") = SUMTotal(0, "Credit1", "LevelAccount")
            ' Exact comparison of the two rounded sums decides between the balanced and not
            ' balanced captions.
            If Val(DtTotal("Debit1")) <> Val(DtTotal("Credit1")) Then

                If currentLanguage = "ar-Sa" Then
                    DtTotal("AccName") = "## الاجمــــالي / الميزانيه غير متوازنه ##"
                ElseIf currentLanguage = "en-Us" Then
                    DtTotal("AccName") = "## Total \ Budget Not Balanced ##"
                End If
            Else
                If currentLanguage = "ar-Sa" Then
                    DtTotal("AccName") = "## الاجمــــالي / الميزانيه متوازنه ##"
                ElseIf currentLanguage = "en-Us" Then
                    DtTotal("AccName") = "## Total \ Budget Balanced ##"
                End If
            End If

            Tb.Tables("ViewTradingAccount").Rows.Add(DtTotal)

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Adds Filed over grid rows whose Filed1 column equals 1, skipping DBNull cells, starting from
    ''' the seed in TN. It rounds to two places, e.g. a seed 0 plus 120.25 and 79.75 returns 200.
    ''' </summary>
    Function SUMTotal(ByVal TN As String, ByVal Filed As String, ByVal Filed1 As String)
        Dim row As DataGridViewRow
        For Each row In DGVINVOICE.Rows
            If Val(row.Cells(Filed1 & "").Value) = 1 Then
                If IsDBNull(row.Cells(Filed & "").Value) Then

                Else
                    TN = Val(row.Cells(Filed & "").Value) + Val(TN)
                End If

            End If
        Next
        Return Round(Val(TN), 2)
    End Function
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Enter becomes Tab, F7 shows and F4 prints only when the matching button is enabled, and
    ''' Escape closes. Nothing is returned, so the result is False and the key still goes on to
    ''' normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F7 Then
            If BtnShow.Enabled Then
                FillGridSearch()
            Else
            End If
        End If

        If keyData = Keys.F4 Then
            If BtnPrint.Enabled Then
                BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Handling this event stops the grid from raising its default error dialog for bad cell
    ''' values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        Call FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Picks the Arabic or English report file by language and builds a title holding both dates,
    ''' then hands the whole dataset and the table name to the report class.
    ''' </summary>
    Public Function BTNPRINTED()
        Try

            Dim rptname As String = ""
            Dim TitleRpt As String = ""
            If currentLanguage = "ar-Sa" Then
                rptname = Application.StartupPath & "\TradingAccount.rpt"
                TitleRpt = " تقرير قائمة أرصدة المركز المالي من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                rptname = Application.StartupPath & "\TradingAccountEng.rpt"
                TitleRpt = " Report Of Financial Position From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If

            Dim ObjRpt As New Reports.ClsReport

            ObjRpt.SetvaluesForReport("", Tb, rptname, "ViewTradingAccount")
            Dim frm As New Reports.FrmMainReport
            frm.GetValue(2, TitleRpt, "", "", "")
            frm.Show()

        Catch ex As Exception

        End Try
    End Function
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            ' Renumbers every row on each addition, so Sr always runs 1..n in current grid order.
            Dim SerialNumber = 1
            ''Display Serial Number 
            For Each R As DataGridViewRow In DGVINVOICE.Rows
                R.Cells("Sr").Value = SerialNumber
                SerialNumber += 1
            Next
        Catch ex As Exception
        End Try

    End Sub
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            ' Rows are coloured by account level; separator rows at level 0 get no level colour,
            ' but the Sr cell of each row is still styled below.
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

            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White
        Catch ex As Exception
        End Try

    End Sub

    Private Sub FrmBedgetGeneralAccount_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Both permission strings are loaded here, before SetThisFormPermissions and the first
        ' grid fill use them; Shown runs after Load, so the combos are already filled.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        FillGridSearch()
    End Sub

    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        ' Pressing Ctrl opens the search dialog; a returned NOR of "0" leaves the current cost
        ' centre unchanged.
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim ObjSearch As New BasicData.FrmSearchData
                ObjSearch.Frm = "1"
                ObjSearch.ShowDialog()
                If ObjSearch.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = ObjSearch.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub

    Private Sub CmbBranch_Leave(sender As Object, e As EventArgs) Handles CmbBranch.Leave
        ' The cost-centre list is filtered by the branch text, so it is rebuilt whenever the
        ' branch field loses focus.
        FillCostCenter()
    End Sub

    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' Only rows whose MainOrSub is "1" open an account statement; separator and total rows
        ' hold DBNull there, whose text is empty, so they do nothing.
        If DGVINVOICE.CurrentRow.Cells("MainOrSub").Value.ToString = "1" Then
            Dim frmReportAcc As New FrmReportOfStatmentAccount
            frmReportAcc.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString
            frmReportAcc.BrID = CmbBranch.Text
            frmReportAcc.CoID = CmbCostCenter.SelectedValue
            frmReportAcc.MdiParent = Me.MdiParent
            frmReportAcc.Show()
        End If
    End Sub
End Class
