' Builds a two-column balance sheet in which accounts with MainFinalAccount=2 and
' JoinCostCenter='True' fill the debit side and those with JoinCostCenter='False' fill the credit
' side of one grid. FillGridRow first loads a blank "BadgetAccount" table with one row per account
' on the larger side. FillGridSearch then fills a "Debit" and a "Credit" table and copies each
' into its own columns of that blank table by row index. After that, amounts the user may not see
' are blanked, and ADDTotal appends separator, stock, net profit or loss, and grand-total rows.
' All three tables live in the shared DataSet Tb, which is bound to the grid and handed whole to
' the report when printing.
Imports System.Data.SqlClient
Imports System.Resources
Imports Accounting.ModAccounting
Imports Classes
Imports BasicData
Imports Reports

Public Class FrmBedgetGeneralAccountNew
    ''' <summary>
    ''' Tb holds the BadgetAccount, Debit and Credit tables at once; Tb.Clear in FillGridRow empties
    ''' the rows of all three, so each Fill starts from nothing and rows from an earlier run do not
    ''' pile up.
    ''' </summary>
    Dim Clsmain As New ClsClasses 'Used To Pass Query And Recall Connection Function Here
    Dim Tb As New DataSet
    ''' <summary>
    ''' One adapter is reused by every grid query in the form, so only the query that ran last is
    ''' bound to it.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Private Sub FrmBedgetGeneralAccountNew_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Start Fill Check Order In The Form Load
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        FillCostCenter()
        ' Overrides the index 1 set inside FillComboBoxes, so the form opens with the third level
        ' in the list selected.
        CmbLevel.SelectedIndex = 2
        CmbOrder.SelectedIndex = 0
        'End Fill Check Order In The Form Load
    End Sub

    Sub FillComboBoxes()
        Dim Sql As String
        Dim Ds = New DataSet
        ' LevelAccount is selected three times to give the same three-column shape as the
        ' cost-center query (code, name, English name); level 0 is left out.
        Sql = "SELECT Distinct LevelAccount,LevelAccount,LevelAccount FROM TreeAccount where LevelAccount<>0"
        Clsmain.filldataset(CmbLevel, Ds, Sql, "11")
        CmbLevel.SelectedIndex = 1
    End Sub
    Sub FillCostCenter()
        Dim Sql As String
        Dim Ds = New DataSet
        ' CmbBranch.Text is spliced straight into an IN list, so it must hold one or more branch
        ' IDs in a form SQL accepts, such as "1,3".
        Sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID in (" & CmbBranch.Text & ")"
        Clsmain.filldataset(CmbCostCenter, Ds, Sql, "2")
        ' A value of "0" means no cost-center filter in both GetBalance and ADDTotal.
        CmbCostCenter.SelectedValue = 0
        ' When a fixed POS cost center is set, the user is locked to it and cannot pick another.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub

    ''' <summary>
    ''' Called from Shown after PermissionString is loaded. ProcessCmdKey checks these same Enabled
    ''' flags, so F7 and F4 follow the same rights as the buttons.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim clsP As New ClsPermissions
        CmbBranch.Enabled = clsP.HasPermission(PermissionString, 472)
        BtnShow.Enabled = clsP.HasPermission(PermissionString, 280)
        BtnPrint.Enabled = clsP.HasPermission(PermissionString, 281)
    End Sub

    ''' <summary>
    ''' Type "Debit" fills the debit side; any other value fills the credit side. Rows are written
    ''' into BadgetAccount by index, so BadgetAccount must already hold at least as many rows as
    ''' this side returns.
    ''' </summary>
    Private Sub FillGridSearch(Type As String)
        Try
            Dim S As String = ""
            Dim N As String = ""
            ' N picks the Arabic or English name column for both the select list and the ordering
            ' by name.
            If currentLanguage = "ar-Sa" Then
                N = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                N = " AccNameEng"
            End If

            ' "0" means all levels; otherwise only accounts at or above the chosen depth are
            ' shown. For example, level 3 keeps levels 1, 2 and 3.
            If CmbLevel.SelectedValue = "0" Then
            Else
                S = S & "  And LevelAccount <= " & CmbLevel.Text & ""
            End If
            If CmbOrder.SelectedIndex = 0 Then
                S = S & " Order By AccID   "
            ElseIf CmbOrder.SelectedIndex = 1 Then
                S = S & " ORDER BY " & N
            End If

            If Type = "Debit" Then
                ' Debit amount is the period movement (debit minus credit), plus the opening
                ' balance when start balances are included.
                If ChKStartBalance.Checked Then
                    Ad = New SqlDataAdapter("Select AccID as AccIDD,'' as AccIDC," & N & " as AccNameD, " & GetBalance("SD") & "+" & GetBalance("BBD") & " as Debit,'' as AccNameC,0.00 as Credit,LevelAccount as LevelAccountD, 0 as LevelAccountC from dbo.TreeAccount where  AccID <>'0' And MainFinalAccount=2 And JoinCostCenter='True' " & S _
                                            & " ", SqlConstring)
                Else
                    Ad = New SqlDataAdapter("Select AccID as AccIDD,'' as AccIDC," & N & " as AccNameD, " & GetBalance("BBD") & " as Debit,'' as AccNameC,0.00 as Credit,LevelAccount as LevelAccountD, 0 as LevelAccountC from dbo.TreeAccount where  AccID <>'0' And MainFinalAccount=2 And JoinCostCenter='True' " & S _
                                               & " ", SqlConstring)
                End If
                cmd = New SqlCommandBuilder(Ad)
                Ad.Fill(Tb, "Debit")
                ' Delete only marks each row as deleted, so the indexes stay fixed during the
                ' loop; AcceptChanges then drops the marked rows and packs the rest to the top.
                If CheckBox1.Checked Then
                    For i As Integer = 0 To Tb.Tables("Debit").Rows.Count - 1
                        If Val(Tb.Tables("Debit").Rows(i)("Debit")) = 0 Then
                            Tb.Tables("Debit").Rows(i).BeginEdit()
                            Tb.Tables("Debit").Rows(i).Delete()
                        End If
                    Next
                    Tb.Tables("Debit").AcceptChanges()
                End If

                ' Copies row i into row i of the blank table. If the skeleton has 12 rows and 8
                ' debit rows remain, rows 9 to 12 keep an empty debit side.
                For i As Integer = 0 To Tb.Tables("Debit").Rows.Count - 1
                    Tb.Tables("BadgetAccount").Rows(i).Item("AccIDD") = Tb.Tables("Debit").Rows(i).Item("AccIDD").ToString
                    Tb.Tables("BadgetAccount").Rows(i).Item("AccNameD") = Tb.Tables("Debit").Rows(i).Item("AccNameD").ToString
                    Tb.Tables("BadgetAccount").Rows(i).Item("Debit") = Tb.Tables("Debit").Rows(i).Item("Debit").ToString
                    Tb.Tables("BadgetAccount").Rows(i).Item("LevelAccountD") = Tb.Tables("Debit").Rows(i).Item("LevelAccountD").ToString
                Next
            Else
                ' Credit side uses credit minus debit, so an account with credits of 900 and
                ' debits of 300 shows 600 here. The extra MainFinalAccount column is loaded but
                ' never copied across.
                If ChKStartBalance.Checked Then
                    Ad = New SqlDataAdapter("Select '' as AccIDD,AccID as AccIDC,'' as AccNameD, 0.00 as Debit," & N & " as AccNameC," & GetBalance("SC") & "+" & GetBalance("BBC") & " as Credit,MainFinalAccount,0 as LevelAccountD,LevelAccount as LevelAccountC from dbo.TreeAccount where  AccID <>'0'  And MainFinalAccount=2 And JoinCostCenter='False' " & S _
                                           & "", SqlConstring)
                Else
                    Ad = New SqlDataAdapter("Select '' as AccIDD,AccID as AccIDC,'' as AccNameD, 0.00 as Debit," & N & " as AccNameC," & GetBalance("BBC") & " as Credit,MainFinalAccount,0 as LevelAccountD,LevelAccount as LevelAccountC from dbo.TreeAccount where  AccID <>'0' And MainFinalAccount=2 And JoinCostCenter='False' " & S _
                                           & " ", SqlConstring)
                End If
                cmd = New SqlCommandBuilder(Ad)
                Ad.Fill(Tb, "Credit")
                If CheckBox1.Checked Then
                    For i As Integer = 0 To Tb.Tables("Credit").Rows.Count - 1
                        If Val(Tb.Tables("Credit").Rows(i)("Credit")) = 0 Then
                            Tb.Tables("Credit").Rows(i).BeginEdit()
                            Tb.Tables("Credit").Rows(i).Delete()
                        End If
                    Next
                    Tb.Tables("Credit").AcceptChanges()
                End If

                For i As Integer = 0 To Tb.Tables("Credit").Rows.Count - 1
                    Tb.Tables("BadgetAccount").Rows(i).Item("AccIDC") = Tb.Tables("Credit").Rows(i).Item("AccIDC").ToString
                    Tb.Tables("BadgetAccount").Rows(i).Item("AccNameC") = Tb.Tables("Credit").Rows(i).Item("AccNameC").ToString
                    Tb.Tables("BadgetAccount").Rows(i).Item("Credit") = Tb.Tables("Credit").Rows(i).Item("Credit").ToString
                    Tb.Tables("BadgetAccount").Rows(i).Item("LevelAccountC") = Tb.Tables("Credit").Rows(i).Item("LevelAccountC").ToString
                Next
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Appends the summary rows after the account rows. It must run after the grid is bound,
    ''' because SUMTotal reads the grid cells rather than the table.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim costWhere As String = ""
            ' For a chosen cost center, the filter uses the whole subtree returned by
            ' LoadTreeCostCenter, not only the single ID.
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim CostTree As String
                CostTree = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                costWhere = " And ViewTrialBalance.CostCenterID  in (" & CostTree & ") "
            End If

            Dim StockAmount As String
            Dim NetBalance As String
            StockAmount = "" : NetBalance = ""
            If ChAddStock.Checked Then
                ' Stock value is the sum of average price times quantity across the selected
                ' branches, with nulls counted as 0.
                StockAmount = Clsmain.MaxAccount("Select  isnull(Sum(isnull(PriceAverage,0) * isnull(QuantityAv,0)),0) from ViewItems Where BranchID in (" & CmbBranch.Text & ")")
            End If

            ' Net result is credit minus debit on level-1 accounts outside MainFinalAccount 2,
            ' over the selected dates and cost centers. For example, 5000 period profit plus 1000
            ' opening plus 2000 stock gives 8000.
            NetBalance = Clsmain.MaxAccount("Select isnull(sum(credit-Debit),0) from ViewTrialBalance where MainFinalAccount <>2  and LevelAccount  = 1 and BranchID in (" & CmbBranch.Text & ") and FinancialID=" & FinancialID & "  and DateGr Between '" & DTFrom.Text & "' and '" & DTTo.Text & "' " & costWhere & "")
            If ChKStartBalance.Checked Then
                ' Opening balances are added only for the financial year and are not filtered by
                ' cost center.
                NetBalance = Val(NetBalance) + Val(Clsmain.MaxAccount("Select isnull(sum(StartCredit-StartDebit),0) from ViewChartOfAccount where MainFinalAccount <>2 and LevelAccount  = 1 and BranchID in (" & CmbBranch.Text & ") and FinancialID=" & FinancialID & ""))
            End If

            NetBalance = Val(NetBalance) + Val(StockAmount)
            Dim dr As DataRow
            dr = Tb.Tables("BadgetAccount").NewRow
            dr("AccNameD") = "====="
            dr("AccNameC") = "====="
            ' Level 0 keeps separator rows out of SUMTotal, which counts only level-1 rows.
            dr("LevelAccountD") = 0
            dr("LevelAccountC") = 0
            dr("Debit") = 0
            dr("Credit") = 0
            Tb.Tables("BadgetAccount").Rows.Add(dr)

            If ChAddStock.Checked Then
                dr = Tb.Tables("BadgetAccount").NewRow
                ' Each summary row carries its Arabic label in AccNameD and its English label in
                ' AccNameC.
                dr("AccNameD") = "قيمة المخزون"
                dr("AccNameC") = "Stock Amount"
                ' Level 1 makes the stock value count toward the debit total.
                dr("LevelAccountD") = 1
                dr("LevelAccountC") = 1
                dr("Debit") = Math.Round(Val(StockAmount), 2)
                dr("Credit") = 0
                Tb.Tables("BadgetAccount").Rows.Add(dr)

                dr = Tb.Tables("BadgetAccount").NewRow
                dr("AccNameD") = "====="
                dr("AccNameC") = "====="
                dr("LevelAccountD") = 0
                dr("LevelAccountC") = 0
                dr("Debit") = 0
                dr("Credit") = 0
                Tb.Tables("BadgetAccount").Rows.Add(dr)
            End If

            dr = Tb.Tables("BadgetAccount").NewRow
            ' Net result sits on the credit side at level 1, so it counts toward the credit total
            ' even when it is negative (a loss).
            dr("LevelAccountD") = 1
            dr("LevelAccountC") = 1
            dr("Debit") = 0
            dr("Credit") = Math.Round(Val(NetBalance), 2)

            ' A zero result is labelled as profit.
            If Val(dr("Credit")) >= 0 Then
                dr("AccNameD") = "## إجمــالي صــــافــي الــربـــح ##"
                dr("AccNameC") = "## Total Net Profit ##"
            Else
                dr("AccNameD") = "## إجمــالي صــــافــي الـخـسـارة ##"
                dr("AccNameC") = "## Total Net Loss ##"
            End If
            Tb.Tables("BadgetAccount").Rows.Add(dr)
            dr = Tb.Tables("BadgetAccount").NewRow
            dr("AccNameD") = "====="
            dr("AccNameC") = "====="
            dr("LevelAccountD") = 0
            dr("LevelAccountC") = 0
            dr("Debit") = 0
            dr("Credit") = 0
            Tb.Tables("BadgetAccount").Rows.Add(dr)

            ' The grand-total row has no level, so it is not counted in its own sums. If debit
            ' level-1 rows plus stock come to 50000 and credit level-1 rows plus net result also
            ' come to 50000, the row is marked balanced.
            dr = Tb.Tables("BadgetAccount").NewRow
            dr("Debit") = SUMTotal(0, "Debit", "LevelAccountD")
            dr("Credit") = SUMTotal(0, "Credit", "LevelAccountC")
            If Val(dr("Debit")) <> Val(dr("Credit")) Then
                dr("AccNameD") = "## الاجمــــالي / الميزانيه غير متوازنه ##"
                dr("AccNameC") = "## Total \ Budget Not Balanced ##"
            Else
                dr("AccNameD") = "## الاجمــــالي / الميزانيه متوازنه ##"
                dr("AccNameC") = "## Total \ Budget Balanced ##"
            End If
            Tb.Tables("BadgetAccount").Rows.Add(dr)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sums column Filed over grid rows whose level column Filed1 equals 1, starting from the TN
    ''' passed in. Cells blanked to DBNull by the permission check are skipped. The result is
    ''' rounded to 2 places and returned as Object, since no return type is declared.
    ''' </summary>
    Function SUMTotal(ByVal TN As String, ByVal Filed As String, ByVal Filed1 As String)
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If Val(row.Cells(Filed1 & "").Value) = 1 Then
                If IsDBNull(row.Cells(Filed & "").Value) Then
                Else
                    TN = Val(row.Cells(Filed & "").Value) + Val(TN)
                End If
            End If
        Next
        Return Math.Round(Val(TN), 2)
    End Function

    Private Sub FillGridRow()
        ' The wait form is shown, and DoEvents lets it paint before the long queries block the UI
        ' thread.
        Dim frm As New FrmPleaseWait
        frm.Show()
        Application.DoEvents()
        Try
            Dim S As String = ""
            If CmbLevel.SelectedValue = "0" Then
            Else
                S = S & "  And LevelAccount <= " & CmbLevel.Text & ""
            End If
            Dim Debit As String
            Dim Credit As String
            ' Counts are taken per side so the blank table matches the longer side. With 12
            ' debit-side and 9 credit-side accounts, the skeleton gets 12 rows.
            Debit = Clsmain.MaxAccount("Select Count(*) from TreeAccount where  MainFinalAccount=2 And JoinCostCenter='True' " & S & "")
            Credit = Clsmain.MaxAccount("Select Count(*) from TreeAccount where  MainFinalAccount=2 And JoinCostCenter='False' " & S & "")
            If Val(Debit) >= Val(Credit) Then
                ' Every column is a blank placeholder; only the row count matters here.
                Ad = New SqlDataAdapter("Select '' as AccIDD,'' as AccIDC,'' as AccNameD, 0.00 as Debit,'' as AccNameC,0.00 as Credit,0 as LevelAccountD,0 as LevelAccountC from dbo.TreeAccount where  AccID <>'0'  " & S & " And MainFinalAccount=2 And JoinCostCenter='True'", SqlConstring)
            Else
                Ad = New SqlDataAdapter("Select '' as AccIDD,'' as AccIDC,'' as AccNameD, 0.00 as Debit,'' as AccNameC,0.00 as Credit,0 as LevelAccountD,0 as LevelAccountC from dbo.TreeAccount where  AccID <>'0'  " & S & " And MainFinalAccount=2 And JoinCostCenter='False'", SqlConstring)
            End If
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb, "BadgetAccount")
            ' Order matters: the skeleton must exist before FillGridSearch writes into its rows by
            ' index.
            FillGridSearch("Debit")
            FillGridSearch("Credit")
            DGVINVOICE.DataSource = Tb.Tables("BadgetAccount")
            ' Blank skeleton rows carry 0.00 on both sides, so this also removes trailing rows
            ' left empty after zero-balance accounts were dropped.
            If CheckBox1.Checked Then
                For i As Integer = 0 To Tb.Tables("BadgetAccount").Rows.Count - 1
                    If Val(Tb.Tables("BadgetAccount").Rows(i)("Debit")) = 0 And Val(Tb.Tables("BadgetAccount").Rows(i)("Credit")) = 0 Then
                        Tb.Tables("BadgetAccount").Rows(i).BeginEdit()
                        Tb.Tables("BadgetAccount").Rows(i).Delete()
                    End If
                Next
                Tb.Tables("BadgetAccount").AcceptChanges()
            End If

            For i As Integer = 0 To Tb.Tables("BadgetAccount").Rows.Count - 1
                ' When GetBalanceAcc returns true for an account on either side, that side's
                ' amount is shown as empty instead of a number.
                If Clsmain.GetBalanceAcc(Tb.Tables("BadgetAccount").Rows(i)("AccIDD"), PermissionStringAcc) Then
                    Tb.Tables("BadgetAccount").Rows(i)("Debit") = DBNull.Value
                End If
                If Clsmain.GetBalanceAcc(Tb.Tables("BadgetAccount").Rows(i)("AccIDC"), PermissionStringAcc) Then
                    Tb.Tables("BadgetAccount").Rows(i)("Credit") = DBNull.Value
                End If
            Next
            ADDTotal()
            MoveRow()
        Catch ex As Exception
        End Try
        ' Runs even after an error, because the Catch swallows it, so the wait form always closes.
        Clsmain.DBOperation()
        frm.Close()
    End Sub
    'Start Move Focus To Next Row In The Grid End 
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Moves the current cell to the last row, the grand total, which scrolls it into
                ' view.
                DGVINVOICE.CurrentCell = DGVINVOICE("AccNameD", DGVINVOICE.Rows.Count() - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    'Start Get Balance during period or financial End 
    Function GetBalance(ByVal T As String)
        Dim CostWhere As String = ""
        If CmbCostCenter.SelectedValue = "0" Then
        Else
            Dim CostTree As String
            CostTree = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
            CostWhere = " And TrialBal.CostCenterID  in (" & CostTree & ") "
        End If


        ' SD and SC read opening balances from AccountBalance for the financial year and branches,
        ' with no date or cost-center filter; SC is SD with the sign flipped.
        If T = "SD" Then
            Return "isnull((select Sum(isnull(StartDebit,0)-isnull(StartCredit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID in (" & CmbBranch.Text & ")),0)" 'StartDebit
        ElseIf T = "SC" Then
            Return "isnull((select Sum(isnull(StartCredit,0)-isnull(StartDebit,0)) from AccountBalance where FinancialID=" & FinancialID & " and AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID in (" & CmbBranch.Text & ")),0)" 'StartCredit
        ElseIf T = "BBD" Then
            Return "isnull((Select Sum(isnull(Debit,0)-isnull(Credit,0)) from TrialBal where FinancialID=" & FinancialID & " and TrialBal.AccID=TreeAccount.AccID and TrialBal.DateGr between '" & DTFrom.Text & "' and '" & DTTo.Text & "'  and TrialBal.BranchID in (" & CmbBranch.Text & ") " & CostWhere & "),0)" 'BalanceD
        ElseIf T = "BBC" Then
            Return "isnull((Select Sum(isnull(Credit,0)-isnull(Debit,0))  from TrialBal where FinancialID=" & FinancialID & " and TrialBal.AccID=TreeAccount.AccID and TrialBal.DateGr between '" & DTFrom.Text & "' and '" & DTTo.Text & "'   and TrialBal.BranchID in (" & CmbBranch.Text & ") " & CostWhere & "),0)" 'BalanceC
        End If
    End Function

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter is turned into Tab to move focus to the next control. Returning False lets every
        ' key also reach its normal handler.
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridRow()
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
        Return False
    End Function

    ''' <summary>
    ''' Handling the event with an empty body stops the grid from showing its default error dialog
    ''' for bad cell values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridRow()
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' The report file and title follow the UI language, and the whole DataSet is passed with
    ''' BadgetAccount as the table to print. Any other language leaves RepName empty.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim RepName As String = ""
            Dim RepTitle As String = ""
            If currentLanguage = "ar-Sa" Then
                RepTitle = " تقرير أرصدة الميزانيه العموميه من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                RepName = Application.StartupPath & "\BadgetAccount.rpt"
            ElseIf currentLanguage = "en-Us" Then
                RepTitle = " Report Of Balance Sheet From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                RepName = Application.StartupPath & "\BadgetAccountEng.rpt"
            End If
            Dim ObjRep As New ClsReport
            ObjRep.SetvaluesForReport("", Tb, RepName, "BadgetAccount")
            Dim ObjViewer As New FrmMainReport
            ObjViewer.GetValue(2, RepTitle, "", "", "")
            ObjViewer.Show()
        Catch ex As Exception
        End Try
    End Function

    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            ' Each side is styled on its own by its level: level 1 uses brown text, and levels 2
            ' to 5 get their own back colors. Level 0 separators and the unlevelled total row keep
            ' the default style.
            If DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccountD").Value = 1 Then
                DGVINVOICE(DGVINVOICE.Columns("AccNameD").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.Brown
                DGVINVOICE(DGVINVOICE.Columns("Debit").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.Brown
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccountD").Value = 2 Then
                DGVINVOICE(DGVINVOICE.Columns("AccNameD").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.LightCyan
                DGVINVOICE(DGVINVOICE.Columns("Debit").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.LightCyan
                DGVINVOICE(DGVINVOICE.Columns("AccNameD").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.Navy
                DGVINVOICE(DGVINVOICE.Columns("Debit").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.Navy
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccountD").Value = 3 Then
                DGVINVOICE(DGVINVOICE.Columns("AccNameD").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.MistyRose
                DGVINVOICE(DGVINVOICE.Columns("Debit").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.MistyRose
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccountD").Value = 4 Then
                DGVINVOICE(DGVINVOICE.Columns("AccNameD").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.MintCream
                DGVINVOICE(DGVINVOICE.Columns("Debit").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.MintCream
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccountD").Value = 5 Then
                DGVINVOICE(DGVINVOICE.Columns("AccNameD").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Lavender
                DGVINVOICE(DGVINVOICE.Columns("Debit").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Lavender
            End If
            If DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccountC").Value = 1 Then
                DGVINVOICE(DGVINVOICE.Columns("AccNameC").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.Brown
                DGVINVOICE(DGVINVOICE.Columns("Credit").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.Brown
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccountC").Value = 2 Then
                DGVINVOICE(DGVINVOICE.Columns("AccNameC").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.LightCyan
                DGVINVOICE(DGVINVOICE.Columns("Credit").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.LightCyan
                DGVINVOICE(DGVINVOICE.Columns("AccNameC").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.Navy
                DGVINVOICE(DGVINVOICE.Columns("Credit").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.Navy
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccountC").Value = 3 Then
                DGVINVOICE(DGVINVOICE.Columns("AccNameC").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.MistyRose
                DGVINVOICE(DGVINVOICE.Columns("Credit").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.MistyRose
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccountC").Value = 4 Then
                DGVINVOICE(DGVINVOICE.Columns("AccNameC").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.MintCream
                DGVINVOICE(DGVINVOICE.Columns("Credit").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.MintCream
            ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccountC").Value = 5 Then
                DGVINVOICE(DGVINVOICE.Columns("AccNameC").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Lavender
                DGVINVOICE(DGVINVOICE.Columns("Credit").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Lavender
            End If

            ' The Sr column always gets a fixed dark blue back color with white text, whatever the
            ' row's level.
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(CType((CType(11, Byte)), Integer), CType((CType(67, Byte)), Integer), CType((CType(123, Byte)), Integer))
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FrmBedgetGeneralAccountNew_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Both permission strings are loaded for the user and branch before the first FillGridRow,
        ' which needs PermissionStringAcc to blank restricted amounts.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        FillGridRow()
    End Sub

    ''' <summary>
    ''' Renumbers every non-new row from 1 each time rows are added, so the numbers stay in order
    ''' after rows are rebound or removed.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim Sr As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.IsNewRow Then Continue For
                row.Cells("Sr").Value = Sr
                Sr += 1
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            ' The Ctrl key opens the search dialog; a returned NOR of "0" means nothing was
            ' chosen, and the current selection is kept.
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData : Frm.Frm = "1" : Frm.ShowDialog()
                If Not Frm.NOR = "0" Then CmbCostCenter.SelectedValue = Frm.NOR
                CmbCostCenter.Focus()

            Case Else
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Refreshes the cost-center list for the new branch text, which resets the selection to "0"
    ''' unless it is locked to a fixed cost center.
    ''' </summary>
    Private Sub CmbBranch_Leave(sender As Object, e As EventArgs) Handles CmbBranch.Leave
        FillCostCenter()
    End Sub

End Class
