' Builds an income statement in the grid from the TreeAccount chart: a trading section (rows with
' MainFinalAccount=0) and then a profit/loss section (MainFinalAccount=1). Each account's debit
' and credit come from SQL subqueries that GetBalance builds over TrialBal, plus AccountBalance
' opening figures when that option is checked, filtered by the branch list, date range and cost
' center. FillGridSearch runs both passes into the same DataSet table, nets each row with
' BalanceAccount, binds the grid and then appends total rows. The totals are read back from the
' bound grid by SUMTotal, so binding must come before ADDTotalTrading and ADDTotalProfit. The
' Shown event loads the permission strings before the first fill, and printing hands the same
' DataSet to a Crystal report.
Imports Classes
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class FrmIncomingAccounting
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Form-level DataSet that holds the "ViewTradingAccount" table; the fill, the total rows, the
    ''' grid binding and the report all share it.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Private Sub FrmIncomingAccounting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' DTFrom starts from a stored setting; DTTo keeps its designer value.
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        FillCostCenter()
        CmbOrder.SelectedIndex = 0
    End Sub
    Sub FillComboBoxes()
        Dim Sql As String
        Dim Tb As New DataSet
        ' The level column is selected three times to fill the value and both display columns that
        ' filldataset expects.
        Sql = "SELECT Distinct LevelAccount,LevelAccount,LevelAccount FROM TreeAccount where LevelAccount<>0"
        Clsmain.filldataset(CmbLevel, Tb, Sql, "11")
        CmbLevel.SelectedIndex = 1
    End Sub
    Sub FillCostCenter()
        Dim Sql As String
        Dim Tb As New DataSet
        ' CmbBranch.Text is placed inside an IN (...) list, so it must hold one or more
        ' comma-separated branch IDs.
        Sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID in (" & CmbBranch.Text & ")"
        Clsmain.filldataset(CmbCostCenter, Tb, Sql, 2)
        CmbCostCenter.SelectedValue = 0
        ' A non-"0" CostCenterPosID locks the combo to that cost center.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        Dim CheckPermission As New ClsPermissions
        CmbBranch.Enabled = CheckPermission.HasPermission(PermissionString, 470)
        BtnShow.Enabled = CheckPermission.HasPermission(PermissionString, 368)
        BtnPrint.Enabled = CheckPermission.HasPermission(PermissionString, 369)
    End Sub
    Private Sub FillGridSearch()
        Dim Frm As New FrmPleaseWait
        Frm.Show()
        ' DoEvents lets the wait form paint before the blocking queries run.
        Application.DoEvents()
        Try
            ' Cleared only once, so rows from the u=0 pass, including its total rows, stay in the
            ' table during the u=1 pass.
            Tb.Clear()

            ' u is used as the MainFinalAccount value: 0 gives the trading section, 1 gives the
            ' profit/loss section.
            For u As Integer = 0 To 1
                Dim C As String = ""
                Dim GetColName As String = ""

                If currentLanguage = "ar-Sa" Then
                    GetColName = " AccName"
                ElseIf currentLanguage = "en-Us" Then
                    GetColName = " AccNameEng"
                End If
                ' Level "0" means no depth limit; otherwise only accounts from level 0 up to the
                ' chosen level are kept.
                If CmbLevel.SelectedValue = "0" Then
                Else
                    C &= "  And LevelAccount Between  0 and " + CmbLevel.Text + ""
                End If
                If CmbOrder.SelectedIndex = 0 Then
                    C &= " Order By AccID  "
                ElseIf CmbOrder.SelectedIndex = 1 Then
                    C &= " ORDER BY " & GetColName & ""
                ElseIf CmbOrder.SelectedIndex = 2 Then
                    C &= " ORDER By MainFinalAccount,AccID "
                End If
                ' With opening balances, each side is the opening sum plus the period movement,
                ' e.g. StartDebit 100 plus period Debit 50 gives Debit1 150.
                If ChKStartBalance.Checked = True Then
                    Ad = New SqlDataAdapter("Select AccID ," & GetColName & " as AccName, " & GetBalance("SD") & "+" & GetBalance("BBD") & " as Debit1," & GetBalance("SC") & "+" & GetBalance("BBC") & " as Credit1,LevelAccount,MainFinalAccount,MainOrSub  from dbo.TreeAccount where  AccID <>'0'  And MainFinalAccount=" & u & " " & C & " ", SqlConstring)
                Else
                    Ad = New SqlDataAdapter("Select AccID ," & GetColName & " as AccName, " & GetBalance("BBD") & "  as Debit1, " & GetBalance("BBC") & " as Credit1,LevelAccount,MainFinalAccount,MainOrSub  from dbo.TreeAccount where  AccID <>'0'  And MainFinalAccount=" & u & " " & C & " ", SqlConstring)
                End If

                ' Ad.Fill appends to the existing table, so the second pass adds rows after the
                ' first pass's totals.
                cmd = New SqlCommandBuilder(Ad)
                Ad.Fill(Tb, "ViewTradingAccount")

                ' Nets every row in the table, including rows kept from the earlier pass.
                BalanceAccount()
                If CheckBox1.Checked = True Then
                    For I As Integer = 0 To Tb.Tables("ViewTradingAccount").Rows.Count - 1
                        ' The AccID <> "" check keeps the separator and total rows added by the
                        ' first pass, because their AccID is "".
                        If Tb.Tables("ViewTradingAccount").Rows(I)("AccID") <> "" Then
                            If Val(Tb.Tables("ViewTradingAccount").Rows(I)("Debit1")) = 0 And Val(Tb.Tables("ViewTradingAccount").Rows(I)("Credit1")) = 0 Then
                                Tb.Tables("ViewTradingAccount").Rows(I).BeginEdit()
                                ' Deleted rows are only marked here; AcceptChanges below removes
                                ' them. Indexes stay valid during the loop because the rows are
                                ' still in the collection.
                                Tb.Tables("ViewTradingAccount").Rows(I).Delete()
                            End If
                        End If
                    Next
                    Tb.Tables("ViewTradingAccount").AcceptChanges()
                End If

                For K As Integer = 0 To Tb.Tables("ViewTradingAccount").Rows.Count - 1
                    ' When GetBalanceAcc returns True for an account under PermissionStringAcc,
                    ' its amounts are shown as DBNull, and SUMTotal skips DBNull values.
                    If Clsmain.GetBalanceAcc(Tb.Tables("ViewTradingAccount").Rows(K)("AccID"), PermissionStringAcc) = True Then
                        Tb.Tables("ViewTradingAccount").Rows(K)("Debit1") = System.DBNull.Value
                        Tb.Tables("ViewTradingAccount").Rows(K)("Credit1") = System.DBNull.Value
                    End If
                Next
                ' Binding must happen before the totals, because SUMTotal reads the grid rows and
                ' not the table.
                DGVINVOICE.DataSource = Tb.Tables("ViewTradingAccount")
                If u = 0 Then
                    ADDTotalTrading()
                ElseIf u = 1 Then
                    ADDTotalProfit()
                End If
            Next
            ' The Try swallows errors, so the wait form below is still closed after a failure.
            MoveRow()
        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        Frm.Close()
    End Sub
    Private Sub MoveRow()
        Try
            ' Moves the current cell to the last row so the final totals are scrolled into view.
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ADDTotalTrading()
        Try
            Dim Ts As String = ""
            Dim STOKVAL As String = "0"
            ' Sums only level-1 rows; the separator and total rows use level 0, so they are left
            ' out.
            Dim SumDebit1 As String = SUMTotal(0, "Debit1", "LevelAccount")
            Dim SumCredit1 As String = SUMTotal(0, "Credit1", "LevelAccount")
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Ts = " And ViewTrialBalance.CostCenterID  in (" + Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "") + ") "
            End If
            ' The stock value is the sum of PriceAverage times QuantityAv over ViewItems for the
            ' selected branches, with nulls counted as 0.
            If ChAddStock.Checked = True Then
                STOKVAL = Clsmain.MaxAccount("Select  isnull(Sum(isnull(PriceAverage,0) * isnull(QuantityAv,0)),0) from ViewItems Where BranchID in (" + CmbBranch.Text + ")")
            End If

            If ChAddStock.Checked = True Then
                Dim rw0 As DataRow
                rw0 = Tb.Tables("ViewTradingAccount").NewRow
                rw0("AccID") = "====="
                If currentLanguage = "ar-Sa" Then
                    rw0("AccName") = "## قـيـمـة الـمـخـزون ##"
                ElseIf currentLanguage = "en-Us" Then
                    rw0("AccName") = "## Stock Amount ##"
                End If

                ' Level 1 lets later SUMTotal calls count the stock row as a credit, including the
                ' net profit pass.
                rw0("LevelAccount") = 1
                rw0("Debit1") = 0
                rw0("Credit1") = Math.Round(Val(STOKVAL), 2)
                Tb.Tables("ViewTradingAccount").Rows.Add(rw0)
            End If
            Dim rw As DataRow
            rw = Tb.Tables("ViewTradingAccount").NewRow
            rw("AccID") = ""
            rw("AccName") = "====="
            rw("LevelAccount") = 0
            rw("Debit1") = 0
            rw("Credit1") = 0
            Tb.Tables("ViewTradingAccount").Rows.Add(rw)
            rw = Tb.Tables("ViewTradingAccount").NewRow
            rw("LevelAccount") = 0
            rw("AccID") = ""
            ' The balancing figure goes on the side opposite the larger total. Example: credit
            ' 1000 plus stock 200 against debit 900 gives 1200 >= 900, so Debit1 is 300 and the
            ' row is labelled profit; with debit 1500, Credit1 is 300 and the row is labelled
            ' loss. A tie is shown as a profit of 0.
            If Math.Round(Val(SumCredit1) + Val(STOKVAL), 2) >= Math.Round(Val(SumDebit1), 2) Then
                rw("Debit1") = Math.Round(Val(SumCredit1) + Val(STOKVAL) - Val(SumDebit1), 2)
                If currentLanguage = "ar-Sa" Then
                    rw("AccName") = "## إجمــالي ربــــح المتـــاجـرة ##"
                ElseIf currentLanguage = "en-Us" Then
                    rw("AccName") = "## Total Trading Profit ##"
                End If

                rw("Credit1") = 0
            Else
                rw("Debit1") = 0
                rw("Credit1") = Math.Round(Val(SumDebit1) - (Val(SumCredit1) + Val(STOKVAL)), 2)
                If currentLanguage = "ar-Sa" Then
                    rw("AccName") = "## إجمــالي خـسـارة المتــاجــرة ##"
                ElseIf currentLanguage = "en-Us" Then
                    rw("AccName") = "## Total Loss Trading ##"
                End If

            End If
            Tb.Tables("ViewTradingAccount").Rows.Add(rw)

            rw = Tb.Tables("ViewTradingAccount").NewRow
            rw("AccID") = ""
            rw("AccName") = "====="
            rw("LevelAccount") = 0
            rw("Debit1") = 0
            rw("Credit1") = 0
            Tb.Tables("ViewTradingAccount").Rows.Add(rw)


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reduces each row to a single net side. Example: Debit1 150 and Credit1 40 become 110 and 0;
    ''' Debit1 30 and Credit1 100 become 0 and 70; equal values become 0 and 0.
    ''' </summary>
    Sub BalanceAccount()
        For I As Integer = 0 To Tb.Tables("ViewTradingAccount").Rows.Count - 1
            If Val(Tb.Tables("ViewTradingAccount").Rows(I)("Debit1")) >= Val(Tb.Tables("ViewTradingAccount").Rows(I)("Credit1")) Then
                Tb.Tables("ViewTradingAccount").Rows(I)("Debit1") = Val(Tb.Tables("ViewTradingAccount").Rows(I)("Debit1")) - Val(Tb.Tables("ViewTradingAccount").Rows(I)("Credit1"))
                Tb.Tables("ViewTradingAccount").Rows(I)("Credit1") = 0
            Else
                Tb.Tables("ViewTradingAccount").Rows(I)("Credit1") = Val(Tb.Tables("ViewTradingAccount").Rows(I)("Credit1")) - Val(Tb.Tables("ViewTradingAccount").Rows(I)("Debit1"))
                Tb.Tables("ViewTradingAccount").Rows(I)("Debit1") = 0
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns an SQL fragment, not a number; each subquery is correlated to TreeAccount.AccID of
    ''' the outer SELECT. T selects opening debit/credit (SD/SC) or period debit/credit (BBD/BBC);
    ''' any other code leaves the result unset.
    ''' </summary>
    Function GetBalance(ByVal T As String)
        Dim ss As Object
        Dim Ts As String = ""
        ' A cost center other than "0" narrows only the TrialBal subqueries, to that center and
        ' the IDs that LoadTreeCostCenter returns for it. Opening balances ignore the cost center.
        If CmbCostCenter.SelectedValue = "0" Then
        Else
            Ts = " And TrialBal.CostCenterID  in (" + Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "") + ") "
        End If

        If T = "SD" Then
            ' The outer isnull makes an account with no balance rows yield 0, so the Debit1 +
            ' Credit1 arithmetic in SQL never meets NULL.
            ss = "isnull((select Sum(isnull(StartDebit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID in (" + CmbBranch.Text + ")),0)"
        ElseIf T = "SC" Then
            ss = "isnull((select Sum(isnull(StartCredit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID in (" + CmbBranch.Text + ")),0)"
        ElseIf T = "BBD" Then
            ss = "isnull((Select Sum(isnull(Debit,0)) from TrialBal where FinancialID=" & FinancialID & " and TrialBal.AccID=TreeAccount.AccID and TrialBal.DateGr between '" & DTFrom.Text & "' and '" & DTTo.Text & "'  and TrialBal.BranchID in (" + CmbBranch.Text + ") " + Ts + "),0)"
        ElseIf T = "BBC" Then
            ss = "isnull((Select Sum(isnull(Credit,0))  from TrialBal where FinancialID=" & FinancialID & " and TrialBal.AccID=TreeAccount.AccID and TrialBal.DateGr between '" & DTFrom.Text & "' and '" & DTTo.Text & "'   and TrialBal.BranchID in (" + CmbBranch.Text + ") " + Ts + "),0)"
        End If
        Return ss
    End Function
    Private Sub ADDTotalProfit()
        Try

            ' At this point the grid holds level-1 rows from both passes, plus the stock row when
            ' it was added, so the net result covers both sections.
            Dim SumDebit1 As String = SUMTotal(0, "Debit1", "LevelAccount")
            Dim SumCredit1 As String = SUMTotal(0, "Credit1", "LevelAccount")

            Dim rw As DataRow
            rw = Tb.Tables("ViewTradingAccount").NewRow
            rw("AccID") = ""
            rw("AccName") = "====="
            rw("LevelAccount") = 0
            rw("Debit1") = 0
            rw("Credit1") = 0
            Tb.Tables("ViewTradingAccount").Rows.Add(rw)

            rw = Tb.Tables("ViewTradingAccount").NewRow
            rw("LevelAccount") = 0
            rw("AccID") = ""
            ' Same side rule as the trading total: a surplus of credits is shown in Debit1 as net
            ' profit, and a surplus of debits in Credit1 as net loss.
            If Math.Round(Val(SumCredit1), 2) >= Math.Round(Val(SumDebit1), 2) Then
                rw("Debit1") = Math.Round(Val(SumCredit1) - Val(SumDebit1), 2)
                If currentLanguage = "ar-Sa" Then
                    rw("AccName") = "## إجمــالي صــــافــي الــربـــح ##"
                ElseIf currentLanguage = "en-Us" Then
                    rw("AccName") = "## Total Net Profit ##"
                End If

                rw("Credit1") = 0

            Else
                rw("Debit1") = 0
                rw("Credit1") = Math.Round(Val(SumDebit1) - Val(SumCredit1), 2)
                If currentLanguage = "ar-Sa" Then
                    rw("AccName") = "## إجمــالي صــــافــي الـخـسـارة ##"
                ElseIf currentLanguage = "en-Us" Then
                    rw("AccName") = "## Total Net Loss ##"
                End If

            End If
            Tb.Tables("ViewTradingAccount").Rows.Add(rw)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' TN starts as the caller's seed (0 here) and accumulates the Filed column over grid rows
    ''' whose Filed1 value is 1, skipping DBNull cells. Example: level-1 Debit1 values 10.5 and 4.25
    ''' return 14.75.
    ''' </summary>
    Function SUMTotal(ByVal TN As String, ByVal Filed As String, ByVal Filed1 As String)
        For Each OneRow As DataGridViewRow In DGVINVOICE.Rows
            If Val(OneRow.Cells(Filed1 & "").Value) = 1 Then
                If IsDBNull(OneRow.Cells(Filed & "").Value) = True Then
                Else
                    TN = Val(OneRow.Cells(Filed & "").Value) + Val(TN)
                End If
            End If
        Next
        Return Math.Round(Val(TN), 2)
    End Function
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' No value is returned, so the result is False and each key still goes on to normal processing
    ''' after the shortcut runs.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F7 Then
            ' The F7 and F4 shortcuts obey the same permissions as the Show and Print buttons.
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

    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' Only rows with MainOrSub "1" open the statement form, which gets the account, branch
        ' list and cost center.
        If DGVINVOICE.CurrentRow.Cells("MainOrSub").Value.ToString() = "1" Then
            Dim frm As New FrmReportOfStatmentAccount
            frm.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString()
            frm.BrID = CmbBranch.Text
            frm.CoID = CmbCostCenter.SelectedValue
            frm.MdiParent = Me.MdiParent
            frm.Show()
        End If
    End Sub

    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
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
    Function BTNPRINTED()
        Try
            Dim Report As String = ""
            Dim Title As String = ""
            ' The report file and title follow the UI language; for any other language both stay
            ' empty.
            If currentLanguage = "ar-Sa" Then
                Report = Application.StartupPath & "\TradingAccount.rpt"
                Title = " تقرير حساب قائمة الدخل " + " من تاريخ : " + DTFrom.Text + " إلى تاريخ : " + DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                Report = Application.StartupPath & "\TradingAccountEng.rpt"
                Title = " Report Of Income List " + " From Date : " + DTFrom.Text + " To Date : " + DTTo.Text & ""
            End If

            Dim RPCAL As New Reports.ClsReport
            ' The whole DataSet is passed under the table name "ViewTradingAccount", so the report
            ' sees the total and separator rows as well.
            RPCAL.SetvaluesForReport("", Tb, Report, "ViewTradingAccount")
            Dim FRPL_MAIN As New Reports.FrmMainReport
            FRPL_MAIN.GetValue(2, Title, "", "", "")
            FRPL_MAIN.Show()

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Renumbers every row on each add, so Sr always runs 1..n in grid order.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim I As Integer = 1
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                r.Cells("Sr").Value = I
                I = I + 1
            Next

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGVINVOICE_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            ' Row colours follow the account level; levels outside 1 to 5, such as the level-0
            ' total rows, keep the default style.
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

            ' The Sr cell always gets a fixed dark-blue background with white text, whatever the
            ' row's level.
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index(), DGVINVOICE.Rows(e.RowIndex).Index()).Style.BackColor = Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White

        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmIncomingAccounting_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The permission strings must be loaded before SetThisFormPermissions and the first fill,
        ' because FillGridSearch checks PermissionStringAcc for every account.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        FillGridSearch()
    End Sub

    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        ' Errors from the dialog or from setting a value that is not in the list are ignored.
        On Error Resume Next
        ' Select Case
        Select Case e.KeyCode
            ' Pressing Ctrl opens the search dialog; a result other than "0" becomes the selected
            ' cost center.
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

    ''' <summary>
    ''' The cost-center list is filtered by the branch text, so it is reloaded whenever the branch
    ''' field loses focus.
    ''' </summary>
    Private Sub CmbBranch_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBranch.Leave
        FillCostCenter()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
