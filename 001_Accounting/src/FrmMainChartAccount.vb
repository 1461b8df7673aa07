' Builds a balance report over the chart of accounts for the branches typed in CmbBranch. On Shown
' it loads the user's permission strings, enables controls and fills the account and cost-center
' lists, then runs FillGridSearch. FillGridSearch turns the filter controls into a WHERE fragment
' and fills the shared DataSet Tb with one grouped row per account. It then clears amounts on rows
' that GetBalanceAcc flags, binds Tb to the grid and appends a separator row and a totals row
' through ADDTotal and SumTotal. RowsAdded numbers the rows and CellFormatting colours them;
' printing hands the same Tb to a report.
Imports System.Data.SqlClient
Public Class FrmMainChartAccount
    Private Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Shared by FillGridSearch, ADDTotal, SumTotal and BTNPRINTED, so the printed report holds
    ''' exactly what the grid last showed, including the separator and totals rows.
    ''' </summary>
    Private Tb As New DataSet
    ''' <summary>
    ''' A new adapter and command builder are created on every search.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Private Sub FrmMainChartAccount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The language picks which name column fills the combo; any other language value leaves
        ' CmbMainFinalAccount unfilled.
        If currentLanguage = "ar-Sa" Then 'Arabic
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDName", "MDDValueNo", "MDDFrmValue", "2", CmbMainFinalAccount)
        ElseIf currentLanguage = "en-Us" Then 'English us
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDNameEng", "MDDValueNo", "MDDFrmValue", "2", CmbMainFinalAccount)
        End If

        ' Index 0 of CmbTypeRport adds no MainOrSub filter, and index 0 of DUOrder orders by AccID
        ' in FillGridSearch.
        CmbTypeRport.SelectedIndex = 0
        DUOrder.SelectedIndex = 0
        FillComboBoxes()
    End Sub

    Public Sub FillComboBoxes()
        Dim str As String
        '-------------------------Load  Data In CmbLevel--------------------
        Dim Tb1 As New DataSet
        ' LevelAccount is selected three times so the result has the same three-column shape as
        ' the other queries passed to filldataset, a value followed by two name columns.
        str = "SELECT Distinct LevelAccount,LevelAccount,LevelAccount" _
            & " " & " FROM TreeAccount where LevelAccount<>0"
        Clsmain.filldataset(CmbLevel, Tb1, str, "11")
        ' Setting index 1 needs at least two distinct non-zero levels in TreeAccount; with fewer
        ' the assignment throws, and nothing here catches it.
        CmbLevel.SelectedIndex = 1

        '------------------------------------Load The Financial Name-----------------------------------------------------
        Dim Tb3 As New DataSet
        str = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue=2"
        Clsmain.filldataset(CmbFininName, Tb3, str, "10")
        ' FillGridSearch reads -1 as "no financial filter".
        CmbFininName.SelectedValue = -1
    End Sub
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' Only rows with MainOrSub "1" open the statement form. The separator and totals rows have
        ' no MainOrSub value, which converts to an empty string and is ignored.
        If DGVINVOICE.CurrentRow IsNot Nothing AndAlso DGVINVOICE.CurrentRow.Cells("MainOrSub").Value.ToString() = "1" Then
            Dim FrmCheckCard As New FrmReportOfStatmentAccount
            FrmCheckCard.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString()
            ' The branch text is passed as typed, and elsewhere it is placed inside IN (...), so
            ' it may be a comma list.
            FrmCheckCard.BrID = CmbBranch.Text
            FrmCheckCard.MdiParent = Me.MdiParent
            FrmCheckCard.Show()
        End If
    End Sub
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            ' The level sets the row colours, and the separator row (level 0) keeps the defaults.
            ' Any failure while formatting is swallowed, so a missing column only leaves a row
            ' unstyled.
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
            'This is The BackColor
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White

        Catch ex As Exception
        End Try
    End Sub
    Private Sub FillData()
        ' Copies each row's MainFinalAccount code into the CmbMainFinalAccount column, skipping
        ' the grid's new-row placeholder.
        For Each dgvr As DataGridViewRow In DGVINVOICE.Rows
            If Not dgvr.IsNewRow Then
                dgvr.Cells("CmbMainFinalAccount").Value = dgvr.Cells("MainFinalAccount").Value

            End If
        Next
    End Sub
    Private Sub FillGridSearch()
        '------------------------------------------Start Code Proccorigal-------------------------------------------------
        Dim FPleaseWait As New Classes.FrmPleaseWait
        ' DoEvents lets the wait form paint before the blocking query runs on the UI thread.
        FPleaseWait.Show()
        Application.DoEvents()
        Try
            Dim reallocationstring = ""
            Dim DUOrderString = ""
            Dim AccNameStr = ""

            If currentLanguage = "ar-Sa" Then 'Arabic
                AccNameStr = " AccName"
            ElseIf currentLanguage = "en-Us" Then 'English us
                AccNameStr = " AccNameEng"
            End If
            '--------------------------CmbFininName Selected---------------------------------------------
            If CmbFininName.SelectedValue = -1 Then

            Else
                ' Value 3 widens the filter to both MainFinalAccount 0 and 1; any other value
                ' filters on itself.
                If CmbFininName.SelectedValue = 3 Then
                    reallocationstring += "  And MainFinalAccount in (0,1)"
                Else
                    reallocationstring = reallocationstring & "  And MainFinalAccount=" & CmbFininName.SelectedValue & ""
                End If
            End If
            ''--------------------------CmbLevel Selected---------------------------------------------

            If CmbLevel.SelectedValue = "0" Then
            Else
                reallocationstring += "  And LevelAccount between " _
                                     & " 0" & " and " & CmbLevel.Text & ""
            End If
            ' Index 1 keeps only MainOrSub=0 rows, index 2 only MainOrSub=1 rows, and index 0
            ' keeps both.
            If CmbTypeRport.SelectedIndex = 1 Then
                reallocationstring += "  And MainOrSub=0 "
            ElseIf CmbTypeRport.SelectedIndex = 2 Then
                reallocationstring += "  And MainOrSub=1 "
            End If

            Dim [Sub] As String
            Dim T1 As String
            ' With an account chosen, the string returned by LoadTreeDate is spliced into an IN
            ' list, so it must already be a valid comma-separated list of AccID values.
            If CmbAccountName.SelectedValue <> "0" Then
                Dim AccName1 As String = CmbLevel.Text
                Dim AccID1 As String = CmbAccountName.SelectedValue
                T1 = ""
                [Sub] = Clsmain.LoadTreeDate(AccName1, AccID1, T1)
                reallocationstring += " And AccID  in (" & [Sub] & ")"
            End If

            ' When checked, only accounts with at least one non-zero opening or movement amount
            ' are kept.
            If Me.ChKStartBalance.Checked = True Then
                reallocationstring += "  And  (StartDebit<>0 Or BalanceDebit<>0 Or StartCredit <>0 Or BalanceCredit<>0) "
            End If

            ' Ordering by name uses the same language-dependent column that is selected and
            ' grouped on.
            If DUOrder.SelectedIndex = 0 Then
                DUOrderString = " Order By AccID "
            ElseIf DUOrder.SelectedIndex = 1 Then
                DUOrderString = " Order By " & AccNameStr
            End If

            ''-------------------------------------------------------------------------------------------------
            Ad = New SqlDataAdapter("Select AccID," & AccNameStr & " as AccName,MainAccountNo,MainFinalAccount," _
                                              & "Case When MainOrSub=0 then '------------------' else  TaxNo End as TaxNo,sum(isnull(StartDebit,0))as StartDebit,sum(isnull(BalanceDebit,0)) AS BalanceDebit ," _
                                              & "sum(isnull(StartCredit,0)) as StartCredit,sum(isnull(BalanceCredit,0)) AS BalanceCredit,SUM(StartDebit)+sum(BalanceDebit) AS Debit ," _
                                              & "SUM(StartCredit)+SUM(BalanceCredit) AS Credit,SUM(StartDebit)+sum(BalanceDebit)-SUM(StartCredit)-SUM(BalanceCredit) AS Balance,LevelAccount,MainOrSub from ViewChartOfAccount where " _
                                              & " AccID <>'0' and BranchID in (" + CmbBranch.Text + ") " _
                                              & " " & reallocationstring & " Group By AccID," _
                                              & "" & AccNameStr & ",MainFinalAccount,LevelAccount,MainAccountNo,MainOrSub,TaxNo " & DUOrderString & "", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            ' Clear empties every table in Tb, including the separator and totals rows from the
            ' previous run, before the refill.
            Tb.Clear()
            Ad.Fill(Tb, "ViewChartOfAccount")
            For I As Integer = 0 To Tb.Tables("ViewChartOfAccount").Rows.Count - 2
                ' For rows where GetBalanceAcc returns True against the user's account permission
                ' string, Debit, Credit, Balance and StartDebit are blanked before display and
                ' totalling.
                If Clsmain.GetBalanceAcc(Tb.Tables("ViewChartOfAccount").Rows(I)("AccID"), PermissionStringAcc) = True Then
                    Tb.Tables("ViewChartOfAccount").Rows(I)("Debit") = DBNull.Value
                    Tb.Tables("ViewChartOfAccount").Rows(I)("Credit") = DBNull.Value
                    Tb.Tables("ViewChartOfAccount").Rows(I)("Balance") = DBNull.Value
                    Tb.Tables("ViewChartOfAccount").Rows(I)("StartDebit") = DBNull.Value
                End If
            Next
            ' The order matters. Binding comes first so FillData can see grid rows, ADDTotal then
            ' adds rows that the binding shows, and MoveRow jumps to the end.
            DGVINVOICE.DataSource = Tb.Tables("ViewChartOfAccount")
            FillData()
            ADDTotal()
            MoveRow()
        Catch ex As Exception

        End Try
        ' DBOperation and closing the wait form run even when the query failed, because the error
        ' is swallowed above.
        Clsmain.DBOperation()
        FPleaseWait.Close()
    End Sub
    Private Sub ADDTotal()
        Try
            Dim rr1 As DataRow
            ' The separator row's "=====" name is where RowsAdded stops numbering, and its level 0
            ' keeps it out of the level-1 totals.
            rr1 = Tb.Tables("ViewChartOfAccount").NewRow()
            rr1.Item("AccID") = "====="
            rr1.Item("AccName") = "====="
            rr1.Item("LevelAccount") = 0
            rr1.Item("Debit") = 0
            rr1.Item("Credit") = 0
            rr1.Item("Balance") = 0
            rr1.Item("StartDebit") = 0
            rr1.Item("StartCredit") = 0
            rr1.Item("BalanceDebit") = 0
            rr1.Item("BalanceCredit") = 0
            Tb.Tables("ViewChartOfAccount").Rows.Add(rr1)

            rr1 = Tb.Tables("ViewChartOfAccount").NewRow()
            ' The totals are computed before this row is added, so the row never counts itself.
            rr1.Item("AccName") = Clsmain.GetMsg("TotalN")
            rr1.Item("Debit") = SumTotal("Debit")
            rr1.Item("Credit") = SumTotal("Credit")
            rr1.Item("Balance") = SumTotal("Balance")
            rr1.Item("StartDebit") = SumTotal("StartDebit")
            rr1.Item("StartCredit") = SumTotal("StartCredit")
            rr1.Item("BalanceDebit") = SumTotal("BalanceDebit")
            rr1.Item("BalanceCredit") = SumTotal("BalanceCredit")
            Tb.Tables("ViewChartOfAccount").Rows.Add(rr1)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CmbCostCenter_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        ' Errors are ignored. Pressing Ctrl opens the search dialog, and NOR "0" means nothing was
        ' picked, which leaves the selection unchanged.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSelected As New BasicData.FrmSearchData
                FrmSelected.Frm = "1"
                FrmSelected.ShowDialog()
                If Not FrmSelected.NOR = "0" Then
                    CmbCostCenter.SelectedValue = FrmSelected.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub
    Function SumTotal(ByVal T As String)
        Try
            ' Sub-account reports sum MainOrSub=1 rows. Otherwise, with no account chosen, level-1
            ' rows are summed, so level-1 Debits of 150 and 200 give 350. With an account chosen,
            ' only that account's own row is summed.
            If CmbTypeRport.SelectedIndex = 2 Then
                ' Compute returns DBNull when no row matches, which becomes an empty string and
                ' Val gives 0. Results are rounded to 2 places, and any exception also yields 0.
                SumTotal = Math.Round(Val(Tb.Tables("ViewChartOfAccount").Compute("Sum(" _
          & "" & T & ")", "MainOrSub=1").ToString), 2)
            Else
                If CmbAccountName.SelectedValue = "0" Then
                    SumTotal = Math.Round(Val(Tb.Tables("ViewChartOfAccount").Compute("Sum(" _
                       & "" & T & ")", "LevelAccount=1").ToString), 2)
                Else
                    SumTotal = Math.Round(Val(Tb.Tables("ViewChartOfAccount").Compute("Sum(" _
                       & "" & T & ")", "AccID='" & CmbAccountName.SelectedValue & "'").ToString), 2)
                End If
            End If

        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Moves the current cell to the AccID column of the grid's last row.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

        ' Enter is turned into Tab. F5 and F4 only act when their buttons were enabled by
        ' permissions. The function returns False by default, so normal key handling still
        ' follows.
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F5 Then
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

    Public Function BTNPRINTED()
        Try

            Dim stDocPath As String = ""
            Dim str As String = ""
            ''--------------------------------------------------------------------
            If currentLanguage = "ar-Sa" Then 'arabic
                ' The report file is chosen by language from the startup folder; for any other
                ' language the path stays empty.
                stDocPath = Application.StartupPath & "\CardAccountBalance.rpt"
            ElseIf currentLanguage = "en-Us" Then 'English us
                stDocPath = Application.StartupPath & "\CardAccountBalanceEng.rpt"
            End If
            Dim Rpt As New Reports.ClsReport
            ''--------------------------------------------------------------------
            Rpt.SetvaluesForReport(str, Tb, stDocPath, "ViewChartOfAccount")
            Dim FrmRpt As New Reports.FrmMainReport
            FrmRpt.Show()
        Catch ex As Exception


        End Try
    End Function
    Sub FillAccountName()

        '--------------------------------------------Load Account Name------------------------------------------------------------------------
        Dim T1 As New DataSet
        Dim str As String

        ' Only accounts that have AccountBalance rows in the listed branches are offered. The
        ' branch text goes straight into IN (...), and the same DataSet T1 is reused for the
        ' cost-center list.
        str = "SELECT AccID,AccName,AccNameEng FROM TreeAccount where AccID<>'0' And AccID in (select AccID from AccountBalance " _
              & " where BranchID in (" + CmbBranch.Text + "))"
        Clsmain.filldataset(CmbAccountName, T1, str, "1")
        CmbAccountName.SelectedValue = 0
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID in (" + CmbBranch.Text + ")"
        Clsmain.filldataset(CmbCostCenter, T1, str, "1")
        CmbCostCenter.SelectedValue = 0
    End Sub
    Private Sub FrmMainChartAccount_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The permission strings must be loaded first, because SetThisFormPermissions and the
        ' search read them.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)

        SetThisFormPermissions()
        FillAccountName()

        '------------------------Fill Grid Line Search-------------------------------
        FillGridSearch()
        ''----------------------------------FillData--------------------------------------------------------------
        FillData()
        ''-------------------------------------------------------------------------------------------------
    End Sub
    Private Sub SetThisFormPermissions()

        Dim ClsPer As New Classes.ClsPermissions
        ' Each control is enabled only when the user's permission string grants its numeric code.
        CmbBranch.Enabled = ClsPer.HasPermission(PermissionString, 475)
        BtnShow.Enabled = ClsPer.HasPermission(PermissionString, 216)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 217)
    End Sub

    Private Sub CmbAccountName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbAccountName.KeyUp

        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSelected As New BasicData.FrmSearchData
                FrmSelected.Frm = "3"
                FrmSelected.ShowDialog()
                If Not FrmSelected.NOR = "0" Then
                    CmbAccountName.SelectedValue = FrmSelected.NOR
                End If

        End Select
    End Sub
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            ' Every batch of added rows renumbers the grid from 1. Numbering stops at the
            ' separator, so the separator and totals rows get no Sr.
            Dim IR As Integer = 1
            For Each dgr As DataGridViewRow In DGVINVOICE.Rows
                If Not dgr.IsNewRow Then
                    If dgr.Cells("AccName").Value = "=====" Then
                        Exit For
                    End If
                    dgr.Cells("Sr").Value = IR
                    IR = IR + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbBranch_Leave(sender As Object, e As EventArgs) Handles CmbBranch.Leave

        ' Leaving the branch box reloads the account and cost-center lists for the branches now
        ' typed.
        FillAccountName()
    End Sub
End Class
