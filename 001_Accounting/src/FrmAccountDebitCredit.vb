' Builds an aged debit/credit balance report of the chart of accounts and shows it in a grid that
' can be sent to a report viewer. The Shown handler loads the account and cost-center lists for
' the branch, reads the user's permission strings, enables the buttons and runs the first search.
' FillGridSearch assembles one grouped query whose aging columns are correlated subqueries
' produced by AgeAdd. It then fills the shared DataSet Tb, drops or blanks rows and appends a
' separator and a totals row through ADDTotal and SumTotal. Printing reuses whatever Tb holds at
' that moment.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO
Imports System.Data.SqlClient
Imports System.Drawing.Printing

''' <summary>
''' The form keeps one result table, "ViewDebitOrCredit" inside Tb, that the grid, the totals and
''' the printout all read.
''' </summary>
Public Class FrmAccountDebitCredit

    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Shared by FillGridSearch, SumTotal, ADDTotal and BTNPRINTED, so the totals and the printout
    ''' reflect the last search, including its appended rows.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Recreated on every search with the full SELECT text, and then used once to fill Tb.
    ''' </summary>
    Dim Ad As SqlClient.SqlDataAdapter

    ''' <summary>
    ''' Attached to the current adapter each time a search runs.
    ''' </summary>
    Dim cmd As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' The combo defaults are set before FillComboBoxes, and the branch-dependent lists wait for
    ''' the Shown handler.
    ''' </summary>
    Private Sub FrmAccountDebitCredit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CmbOrder.SelectedIndex = 0
        CmbTypeRport.SelectedIndex = 0

        FillComboBoxes()
    End Sub
    ''' <summary>
    ''' Loads the level, branch and final-account combos. The branch starts at the global BranchID,
    ''' and the final-account combo starts at -1, which FillGridSearch reads as "no final-account
    ''' filter".
    ''' </summary>
    Public Sub FillComboBoxes()

        Dim sqlstring As String

        Dim Dv As New DataSet
        ' Level zero is excluded, and level 1 is preselected so that a report opens at the top
        ' level only.
        sqlstring = "SELECT Distinct LevelAccount,LevelAccount,LevelAccount FROM TreeAccount where LevelAccount<>0"
        Clsmain.filldataset(CmbLevel, Dv, sqlstring, "11")
        CmbLevel.SelectedIndex = 1

        Dim Dv1 As New DataSet
        sqlstring = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, Dv1, sqlstring, "1")
        CmbBranchName.SelectedValue = BranchID

        Dim Dv5 As New DataSet
        sqlstring = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue=2"
        Clsmain.filldataset(CmbFininName, Dv5, sqlstring, "10")
        CmbFininName.SelectedValue = -1


    End Sub
    ''' <summary>
    ''' Each control is enabled only when PermissionString holds the numbered right. It must run
    ''' after the Shown handler has loaded PermissionString for the user and branch.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim permissions As New Classes.ClsPermissions

        CmbBranchName.Enabled = permissions.HasPermission(PermissionString, 381)
        BtnShow.Enabled = permissions.HasPermission(PermissionString, 89)
        BtnPrint.Enabled = permissions.HasPermission(PermissionString, 90)
    End Sub

    ''' <summary>
    ''' Builds and runs the report query, then post-processes the rows. Every filter fragment starts
    ''' with "And" because it is appended after the fixed "AccID &lt;&gt;'0' and FinancialID="
    ''' condition. Any exception is swallowed, so a failed query leaves the grid unchanged and still
    ''' closes the wait window.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim Dv11 As New Classes.FrmPleaseWait
        Dv11.Show()
        ' Lets the wait form paint before the blocking database call.
        Application.DoEvents()
        Try


            Dim sqlstring As String = ""
            Dim Sqlstring3 As String = ""
            Dim FldNameAcc As String = ""
            '==========================Str Cond=================================================

            If currentLanguage = "ar-Sa" Then
                FldNameAcc = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                FldNameAcc = " AccNameEng"
            End If


            ' A branch value of "0" means all branches, so no branch condition is added.
            If CmbBranchName.SelectedValue = "0" Then
            Else
                sqlstring = sqlstring & "  And BranchID=" & CmbBranchName.SelectedValue & ""
            End If

            ' A value of -1 means no filter, and 3 selects both final-account types 0 and 1 at
            ' once.
            If CmbFininName.SelectedValue = -1 Then

            Else
                If CmbFininName.SelectedValue = 3 Then
                    sqlstring = sqlstring & "  And MainFinalAccount in (0,1)"
                Else
                    sqlstring = sqlstring & "  And MainFinalAccount=" & CmbFininName.SelectedValue & ""
                End If
            End If

            ' Report type index 0 keeps both kinds, index 1 keeps MainOrSub=0 and index 2 keeps
            ' MainOrSub=1. SumTotal relies on index 2 to choose its filter.
            If CmbTypeRport.SelectedIndex = 1 Then
                sqlstring = sqlstring & "  And MainOrSub=0 "
            ElseIf CmbTypeRport.SelectedIndex = 2 Then
                sqlstring = sqlstring & "  And MainOrSub=1 "
            End If


            Dim StrAcc As String

            Dim Str As String = ""
            If CmbAccountName.SelectedValue <> "0" Then

                ' The result is spliced directly into IN (...), so it has to be a comma-separated
                ' list of AccID values that SQL Server can parse.
                StrAcc = Clsmain.LoadTreeDate(CmbLevel.Text, CmbAccountName.SelectedValue, Str)
                sqlstring = sqlstring & " And AccID  in (" & StrAcc & ")"
            End If

            If CmbLevel.SelectedValue = "0" Then
            Else
                ' The level limit is inclusive. With level 3 chosen, rows at levels 0 through 3
                ' remain.
                sqlstring = sqlstring & "  And LevelAccount between  0 and " & CmbLevel.Text & ""
            End If

            If CmbOrder.SelectedIndex = 0 Then
                Sqlstring3 = Sqlstring3 & " Order By AccID   "
            ElseIf CmbOrder.SelectedIndex = 1 Then
                Sqlstring3 = Sqlstring3 & " ORDER BY " & FldNameAcc
            End If

            '=====================================End Str Cond=================================================================
            Ad = New SqlClient.SqlDataAdapter("Select AccID," & FldNameAcc & " as AccName,MainFinalAccount,sum(StartDebit)-sum(StartCredit) AS OpeningBalance," & AgeAdd(0, DTTo.Text) & " as Age30," & AgeAdd(1, DTTo.Text) & " as Age60 ," & AgeAdd(2, DTTo.Text) & " as Age90," & AgeAdd(3, DTTo.Text) & " as Age120," & AgeAdd(4, DTTo.Text) & " as Age121,(SUM(StartDebit)- SUM(StartCredit)+" & AgeAdd(5, DTTo.Text) & "-" & AgeAdd(6, DTTo.Text) & ") as CurBal,LevelAccount,MainOrSub from dbo.ViewChartOfAccount where  AccID <>'0' and FinancialID=" & FinancialID & " " & sqlstring & " Group By AccID," & FldNameAcc & ",MainFinalAccount,LevelAccount,MainOrSub " & Sqlstring3 & "", SqlConstring)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing first stops a repeated search from appending to the previous rows.
            Tb.Clear()
            Ad.Fill(Tb, "ViewDebitOrCredit")
            If ChKStartBalance.Checked = True Then
                For I As Integer = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                    If Val((Tb.Tables("ViewDebitOrCredit").Rows(I)("CurBal"))) = 0 Then
                        Tb.Tables("ViewDebitOrCredit").Rows(I).BeginEdit()
                        Tb.Tables("ViewDebitOrCredit").Rows(I).Delete()
                    End If
                Next
                Tb.Tables("ViewDebitOrCredit").AcceptChanges()
            End If

            For I As Integer = 0 To Tb.Tables("ViewDebitOrCredit").Rows.Count - 1
                ' For accounts flagged by GetBalanceAcc against PermissionStringAcc, every amount
                ' is replaced by DBNull. Because this runs before ADDTotal, DataTable.Compute
                ' skips those nulls and the totals leave those accounts out.
                If Clsmain.GetBalanceAcc(Tb.Tables("ViewDebitOrCredit").Rows(I)("AccID"), PermissionStringAcc) = True Then
                    Tb.Tables("ViewDebitOrCredit").Rows(I)("OpeningBalance") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(I)("Age30") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(I)("Age60") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(I)("Age90") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(I)("Age120") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(I)("Age121") = DBNull.Value
                    Tb.Tables("ViewDebitOrCredit").Rows(I)("CurBal") = DBNull.Value
                End If
            Next

            Me.DGVINVOICE.DataSource = Tb.Tables("ViewDebitOrCredit")
            ' The totals are appended after binding, so the grid shows them as its last two rows.
            ADDTotal()
            MoveRow()
        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        Dv11.Close()

    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the lookup dialog, and a returned NOR of "0" means nothing was picked.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp

        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "1"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = FrmSearch.NOR
                End If
                CmbCostCenter.Focus()
        End Select

    End Sub
    ''' <summary>
    ''' Puts the current cell on the last grid row, which is the totals row, so the grid scrolls to
    ''' it.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("AccID", DGVINVOICE.Rows.Count - 1)
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns an SQL scalar subquery, not a value, and it refers to ViewChartOfAccount.AccID, so
    ''' it only works embedded in FillGridSearch's query. Codes 0 to 4 are month buckets that
    ''' together cover every entry up to DT: 0 covers the month ending at DT, 1 to 3 cover each
    ''' earlier month, and 4 covers everything on or before four months back. Codes 5 and 6 return
    ''' total debit and total credit up to the To date. For a To date on the 15th, code 0 covers the
    ''' 16th of the previous month through the 15th.
    ''' </summary>
    Function AgeAdd(ByVal DayCount As String, ByVal DT As Date)
        Dim FirstDate As String = ""
        Dim SecoundDate As String = ""
        Dim Sqlstring As String = ""
        ' Branch and cost-center filters apply only to these TrialBal subqueries, not to the
        ' opening balance taken from the view.
        If CmbBranchName.SelectedValue <> "0" Then
            Sqlstring = " and BranchID=" & CmbBranchName.SelectedValue & ""
        End If

        If CmbCostCenter.SelectedValue <> "0" Then
            Dim StrCostCenter As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
            Sqlstring = Sqlstring & " And CostCenterID  in (" & StrCostCenter & ") "
        End If

        ' The lower bound uses > and the upper uses <=, so an entry dated exactly one month back
        ' falls in bucket 1, not bucket 0.
        If DayCount = 0 Then
            FirstDate = Format(DateAdd("M", -1, DT), "yyyy/MM/dd")
            SecoundDate = Format(DT, "yyyy/MM/dd")
            AgeAdd = "(SELECT  isnull(SUM(isnull(Debit,0) - isnull(Credit,0)),0)  FROM TrialBal   WHERE  DateGr > '" & FirstDate & "' AND DateGr<= '" & SecoundDate & "' and ViewChartOfAccount.AccID=TrialBal.AccID  " & Sqlstring & ")"
        ElseIf DayCount = 1 Then
            FirstDate = Format(DateAdd("M", -2, DT), "yyyy/MM/dd")
            SecoundDate = Format(DateAdd("M", -1, DT), "yyyy/MM/dd")
            AgeAdd = "(SELECT  isnull(SUM(isnull(Debit,0) - isnull(Credit,0)),0)  FROM TrialBal   WHERE  DateGr > '" & FirstDate & "' AND DateGr<= '" & SecoundDate & "' and ViewChartOfAccount.AccID=TrialBal.AccID   " & Sqlstring & ")"
        ElseIf DayCount = 2 Then
            FirstDate = Format(DateAdd("M", -3, DT), "yyyy/MM/dd")
            SecoundDate = Format(DateAdd("M", -2, DT), "yyyy/MM/dd")
            AgeAdd = "(SELECT  isnull(SUM(isnull(Debit,0) - isnull(Credit,0)) ,0) FROM TrialBal   WHERE  DateGr > '" & FirstDate & "' AND DateGr<= '" & SecoundDate & "' and ViewChartOfAccount.AccID=TrialBal.AccID   " & Sqlstring & ")"
        ElseIf DayCount = 3 Then
            FirstDate = Format(DateAdd("M", -4, DT), "yyyy/MM/dd")
            SecoundDate = Format(DateAdd("M", -3, DT), "yyyy/MM/dd")
            AgeAdd = "(SELECT  isnull(SUM(isnull(Debit,0) - isnull(Credit,0)),0)  FROM TrialBal   WHERE  DateGr > '" & FirstDate & "' AND DateGr<= '" & SecoundDate & "' and ViewChartOfAccount.AccID=TrialBal.AccID   " & Sqlstring & ")"
        ElseIf DayCount = 4 Then
            FirstDate = Format(DateAdd("M", -4, DT), "yyyy/MM/dd")
            SecoundDate = Format(DateAdd("M", -3, DT), "yyyy/MM/dd")
            ' Only the lower cutoff, four months back, is used, and entries on or before it all
            ' count as the oldest bucket.
            AgeAdd = "(SELECT  isnull(SUM(isnull(Debit,0) - isnull(Credit,0)),0)  FROM TrialBal   WHERE  DateGr <='" & FirstDate & "'  and ViewChartOfAccount.AccID=TrialBal.AccID   " & Sqlstring & ")"
        ElseIf DayCount = 5 Then
            ' These two compare against the raw DTTo text rather than the formatted date used by
            ' the buckets above.
            AgeAdd = "(SELECT  isnull(SUM(Debit),0)   FROM TrialBal   WHERE   AccID =ViewChartOfAccount.AccID   " & Sqlstring & " and DateGr <='" & DTTo.Text & "')"
        ElseIf DayCount = 6 Then
            AgeAdd = "(SELECT  isnull(SUM(Credit),0)  FROM TrialBal   WHERE   AccID =ViewChartOfAccount.AccID   " & Sqlstring & " and DateGr <='" & DTTo.Text & "')"
        End If
    End Function
    ''' <summary>
    ''' Sums one column of the result table, rounded to 2 places, and returns 0 if Compute fails.
    ''' With report type 2 it adds every MainOrSub=1 row. With no account chosen it adds only
    ''' level-1 rows. Otherwise it takes the chosen account's own row. The separator row added just
    ''' before has LevelAccount 0 and no MainOrSub, so it never matches these filters.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)

        Try
            If CmbTypeRport.SelectedIndex = 2 Then
                SumTotal = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Compute("Sum(" & T & ")", "MainOrSub=1").ToString), 2)
            Else
                If CmbAccountName.SelectedValue = "0" Then
                    SumTotal = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Compute("Sum(" & T & ")", "LevelAccount=1").ToString), 2)
                Else
                    SumTotal = Math.Round(Val(Tb.Tables("ViewDebitOrCredit").Compute("Sum(" & T & ")", "AccID='" & CmbAccountName.SelectedValue & "'").ToString), 2)
                End If
            End If
        Catch ex As Exception
            SumTotal = 0
        End Try

    End Function


    ''' <summary>
    ''' Appends two rows: a separator with zero amounts and LevelAccount 0, which gets no level
    ''' colour, and a totals row filled by SumTotal. RowsAdded stops numbering at the separator's
    ''' AccName text, so the two rows keep an empty Sr.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim Drow As DataRow = Tb.Tables("ViewDebitOrCredit").NewRow
            Drow("AccName") = "===================="
            Drow("AccID") = "======"
            Drow("OpeningBalance") = 0
            Drow("Age30") = 0
            Drow("Age60") = 0
            Drow("Age90") = 0
            Drow("Age120") = 0
            Drow("Age121") = 0
            Drow("CurBal") = 0
            Drow("LevelAccount") = 0
            Tb.Tables("ViewDebitOrCredit").Rows.Add(Drow)
            Drow = Tb.Tables("ViewDebitOrCredit").NewRow
            Drow("AccName") = Clsmain.GetMsg("TotalN")
            Drow("AccID") = ""
            Drow("CurBal") = SumTotal("CurBal")
            Drow("Age30") = SumTotal("Age30")
            Drow("Age60") = SumTotal("Age60")
            Drow("Age90") = SumTotal("Age90")
            Drow("Age120") = SumTotal("Age120")
            Drow("Age121") = SumTotal("Age121")
            Drow("OpeningBalance") = SumTotal("OpeningBalance")
            Tb.Tables("ViewDebitOrCredit").Rows.Add(Drow)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' Enter moves focus like Tab, F7 searches and F4 prints only when their buttons are enabled,
    ''' and Escape closes the form. The function returns nothing, so it yields False and the key
    ''' still gets its normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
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


        If (keyData = Keys.Escape) Then
            Me.Close()
        End If
    End Function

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

    ''' <summary>
    ''' Sends the current contents of Tb, with its separator and totals rows, to the
    ''' language-specific report file, and passes the To date text to the report form.
    ''' </summary>
    Public Function BTNPRINTED()
        Try

            Dim StrCustom As String = ""
            Dim Path As String = ""
            Dim Sqlstring As String = ""

            If currentLanguage = "ar-Sa" Then
                Path = Application.StartupPath & "\CreditOrDebit.rpt"
                Sqlstring = DTTo.Text
            ElseIf currentLanguage = "en-Us" Then
                Path = Application.StartupPath & "\CreditOrDebitEng.rpt"
                Sqlstring = DTTo.Text
            End If

            Dim Rpt As New Reports.ClsReport
            Rpt.SetvaluesForReport("", Tb, Path, "ViewDebitOrCredit")
            Dim FrmRpt As New Reports.FrmMainReport
            FrmRpt.GetValue(2, Sqlstring, "", "", "")
            FrmRpt.Show()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Rows are coloured by LevelAccount from 1 to 5. Other values, such as the separator's 0,
    ''' leave the row style untouched, while the Sr column is always painted dark blue with white
    ''' text.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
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

            DGVINVOICE.Item(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            DGVINVOICE.Item(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The order matters here. The branch handler first loads the account and cost-center combos
    ''' and sets them to 0 before the search reads them. The permission strings for this user and
    ''' branch are then loaded before SetThisFormPermissions and the first FillGridSearch use them.
    ''' </summary>
    Private Sub FrmAccountDebitCredit_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        CmbBranchName_SelectionChangeCommitted(sender, e)
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)

        SetThisFormPermissions()
        FillGridSearch()
    End Sub
    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    ''' <summary>
    ''' Renumbers every row from 1 on each add, skipping the placeholder new row and stopping at the
    ''' separator, so the numbers stay sequential after each rebind.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim Y As Integer = 1
            For Each dgvRow As DataGridViewRow In DGVINVOICE.Rows
                If dgvRow.IsNewRow Then Continue For
                If dgvRow.Cells("AccName").Value.ToString = "====================" Then
                    Exit For
                End If
                dgvRow.Cells("Sr").Value = Y
                Y = Y + 1
            Next
        Catch ex As Exception

        End Try

    End Sub

    Private Sub CmbAccountName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbAccountName.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "3"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbAccountName.SelectedValue = FrmSearch.NOR
                End If
        End Select

    End Sub



	Private Sub CmbBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
		On Error Resume Next
		Select Case (e.KeyCode)
			Case Keys.ControlKey
				Dim FrmSearch As New BasicData.FrmSearchData
				FrmSearch.Frm = "16"
				FrmSearch.ShowDialog()
				If FrmSearch.NOR <> "0" Then
					CmbBranchName.SelectedValue = FrmSearch.NOR
				End If
		End Select
	End Sub

	Private Sub CmbBranchName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBranchName.SelectedIndexChanged

	End Sub

	''' <summary>
	''' Reloads the account list, limited to accounts with AccountBalance rows in the selected
	''' branch, and the cost-center list for that branch, then resets both to 0. FillGridSearch and
	''' AgeAdd treat 0 as "no filter", and a branch of 0 loads every account and cost center.
	''' </summary>
	Private Sub CmbBranchName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBranchName.SelectionChangeCommitted
		Try
			Dim STR, sqlstring As String
			Dim Dv As New DataSet
			sqlstring = ""
			If CmbBranchName.SelectedValue <> 0 Then
				sqlstring = " And AccID in (select AccID from AccountBalance  where BranchID=" & CmbBranchName.SelectedValue & ")"
			End If

			STR = "SELECT AccID,AccName,AccNameEng FROM TreeAccount where AccID<>'0'" & sqlstring & ""
			Clsmain.filldataset(CmbAccountName, Dv, STR, "1")
			CmbAccountName.SelectedValue = 0


			If CmbBranchName.SelectedValue <> 0 Then
				sqlstring = " and MBranchID =" & CmbBranchName.SelectedValue & ""
			End If

			sqlstring = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5" & sqlstring & ""
			Clsmain.filldataset(CmbCostCenter, Dv, sqlstring, "1")
			CmbCostCenter.SelectedValue = 0

		Catch ex As Exception

		End Try

	End Sub
	Private Sub CmbAccountName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbAccountName.SelectedIndexChanged

	End Sub
End Class
