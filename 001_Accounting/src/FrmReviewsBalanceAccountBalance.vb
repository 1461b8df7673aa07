' Produces a trial-balance report by account for the branches typed in CmbBranch. On load, the
' filter combos are filled. When the form is shown, the user's permission strings are read and the
' grid is first filled. FillGridSearch builds one SQL query whose amount columns come from
' GetBalance subqueries and loads it into the shared Tb table. It then nets the amounts in
' BalanceAccount, can drop rows that are all zero, and blanks the amounts on accounts that
' GetBalanceAcc flags. It numbers the rows and appends a separator row and a total row, whose sums
' come from SumTotal. Printing and the statement drill-down both read the same table and the
' current combo values.
Imports BasicData
Imports System.Data.SqlClient
Imports Reports
Public Class FrmReviewsBalanceAccountBalance
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds the "ViewReivewBalance" table that is filled, edited, totalled, bound to the grid and
    ''' printed, so every step after FillGridSearch works on the same rows.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Private Sub FrmReviewsBalanceAccountBalance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets the start date from a stored setting; the end date keeps its designer value.
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        FillCostCenter()
        CmbTypeRport.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Fills the level and final-account filters. CmbFininName is set to -1, which FillGridSearch
    ''' reads as "no final-account filter".
    ''' </summary>
    Sub FillComboBoxes()
        Dim strSQL As String
        Dim Tb1 As New DataSet

        strSQL = "SELECT Distinct LevelAccount,LevelAccount,LevelAccount FROM TreeAccount where LevelAccount<>0"
        Clsmain.filldataset(CmbLevel, Tb1, strSQL, "11")
        CmbLevel.SelectedIndex = 1
        Dim Tb2 As New DataSet
        strSQL = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue=2"
        Clsmain.filldataset(CmbFininName, Tb2, strSQL, "10")
        CmbFininName.SelectedValue = -1
    End Sub
    Sub FillCostCenter()
        Dim strSQL As String
        Dim Tb1 As New DataSet
        ' CmbBranch.Text is inserted directly into IN (...), so it must hold one branch ID or a
        ' comma-separated list of them. Because this method runs again when the branch combo loses
        ' focus, both lists follow the branch entered.
        strSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID in (" + CmbBranch.Text + ")"
        Clsmain.filldataset(CmbCostCenter, Tb1, strSQL, "2")
        CmbCostCenter.SelectedValue = 0
        ' A non-"0" CostCenterPosID locks the cost-center combo to that center, so every
        ' GetBalance subquery then filters by it.
        If CostCenterPosID <> "0" Then CmbCostCenter.Enabled = False : CmbCostCenter.SelectedValue = CostCenterPosID
        ' حساب
        strSQL = "SELECT AccID,AccName,AccNameEng FROM TreeAccount where AccID<>'0' And AccID in (select AccID from AccountBalance  where BranchID in (" + CmbBranch.Text + "))"
        Clsmain.filldataset(CmbAccountName, Tb1, strSQL, "1")
        CmbAccountName.SelectedValue = 0
    End Sub


    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' Drill-down only opens for rows whose MainOrSub is "1". The separator and total rows have
        ' no MainOrSub value, so double-clicking them does nothing.
        If DGVINVOICE.CurrentRow.Cells("MainOrSub").Value.ToString = "1" Then
            Dim Frm As New FrmReportOfStatmentAccount
            Frm.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString
            Frm.BrID = CmbBranch.Text
            Frm.CoID = CmbCostCenter.SelectedValue
            Frm.MdiParent = Me.MdiParent
            Frm.Show()
        End If

    End Sub

    ''' <summary>
    ''' Renumbers Sr from 1 whenever rows are added, stopping at the separator row appended by
    ''' ADDTotal. The separator and total rows therefore keep whatever Sr SerialNo gave them.
    ''' Errors, such as a null AccID, are ignored.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim Serial As Integer
            Serial = 1
            For Each Rw As DataGridViewRow In DGVINVOICE.Rows
                If Not Rw.IsNewRow Then
                    If Rw.Cells("AccID").Value = "==========" Then
                        Exit For
                    End If
                    Rw.Cells("Sr").Value = Serial
                    Serial = Serial + 1
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DGVINVOICE_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            ' Colours each row by its LevelAccount. Levels 1 to 5 get their own style, and any
            ' other value, including the separator's 0, keeps the default. Level 1 changes only
            ' the text colour.
            If Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value) = 1 Then
                ' Apply style to row 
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
            '=========================
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White
        Catch ex As Exception
        End Try

    End Sub

    Private Sub SetThisFormPermissions()
        Dim objClsPermissions As New Classes.ClsPermissions
        ' The branch list and the print button are enabled only if PermissionString grants the
        ' matching permission numbers.
        CmbBranch.Enabled = objClsPermissions.HasPermission(ModAccounting.PermissionString, 471) 'قائمة الفروع
        BtnPrint.Enabled = objClsPermissions.HasPermission(ModAccounting.PermissionString, 279)
    End Sub
    Private Sub FillGridSearch()
        Dim Fr As New Classes.FrmPleaseWait
        Fr.Show()
        Application.DoEvents()
        Try
            Dim StrSQL As String
            Dim Ter As String
            StrSQL = ""
            Ter = ""
            Dim StrAccName As String = ""
            ' Chooses the name column by UI language. For any other language StrAccName stays
            ' empty and the query has no name expression, so the fill fails and is swallowed by
            ' the Catch.
            If currentLanguage = "ar-Sa" Then
                StrAccName = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                StrAccName = " AccNameEng"
            End If
            ' When an account is chosen, LoadTreeDate supplies the comma-separated AccID list used
            ' in the IN clause, based on the chosen level and account.
            If CmbAccountName.SelectedValue <> "0" Then
                Ter = Clsmain.LoadTreeDate(CmbLevel.Text, CmbAccountName.SelectedValue, "")
                StrSQL = StrSQL + " And AccID  in (" + Ter + ")"
            End If
            ' A level value of "0" means no level filter. Otherwise accounts from level 0 up to
            ' the chosen level are kept, e.g. level 3 keeps levels 0 to 3.
            If CmbLevel.SelectedValue = "0" Then
            Else
                StrSQL = StrSQL + "  And LevelAccount Between  0 and " & CmbLevel.Text & ""
            End If

            If CmbFininName.SelectedValue = -1 Then
            Else
                ' Final-account value 3 selects both MainFinalAccount 0 and 1. Any other value
                ' except -1 is matched exactly.
                If CmbFininName.SelectedValue = 3 Then
                    StrSQL = StrSQL + "  And MainFinalAccount in (0,1)"
                Else
                    StrSQL = StrSQL + "  And MainFinalAccount=" & CmbFininName.SelectedValue & ""
                End If
            End If

            ' Report type index 0 keeps all rows, index 1 only MainOrSub=0 and index 2 only
            ' MainOrSub=1. SumTotal uses the same index to choose what to total.
            If CmbTypeRport.SelectedIndex = 1 Then
                StrSQL = StrSQL + "  And MainOrSub=0 "
            ElseIf CmbTypeRport.SelectedIndex = 2 Then
                StrSQL = StrSQL + "  And MainOrSub=1 "
            End If

            ' Each amount is a correlated subquery per TreeAccount row. SDebit is the opening
            ' debit plus TrialBal debits before @DateFrom, and SCredit mirrors it for credits.
            ' Debit and Credit are movements between @DateFrom and @DateTo. DebitCurr is the
            ' signed net of all six, e.g. opening debit 1000 + prior debits 200 - opening credit
            ' 300 - prior credits 0 + period debits 50 - period credits 20 = 930.
            Ad = New SqlDataAdapter("Select AccID," & StrAccName & " as AccName," & GetBalance("SDB") & "+" & GetBalance("DPB") & " AS SDebit," & GetBalance("SCB") & "+" & GetBalance("CPB") & " AS SCredit," & GetBalance("DB") & " as Debit, " & GetBalance("CB") & " as Credit,          " & GetBalance("SDB") & "+" & GetBalance("DPB") & "-" & GetBalance("SCB") & "-" & GetBalance("CPB") & "+" & GetBalance("DB") & "-" & GetBalance("CB") & "  as DebitCurr,MainFinalAccount,LevelAccount,MainOrSub,MainAccountNo from dbo.TreeAccount where  AccID <>'0' " & StrSQL & " Order By AccID ", SqlConstring)
            ' The two date parameters are shared by every GetBalance fragment that refers to
            ' @DateFrom or @DateTo.
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing before Fill replaces the previous results, including the old separator and
            ' total rows, instead of adding to them.
            Tb.Clear()
            Ad.Fill(Tb, "ViewReivewBalance")
            ' Netting happens before the zero filter. An account whose debits equal its credits
            ' therefore nets to 0/0 and can be dropped if DebitCurr is also 0.
            BalanceAccount()
            If ChKStartBalance.Checked = True Then
                For I As Integer = 0 To Tb.Tables("ViewReivewBalance").Rows.Count - 1
                    ' Delete only marks the row, so the indexes stay valid during the loop.
                    ' AcceptChanges then removes the marked rows in one go.
                    If Val(Tb.Tables("ViewReivewBalance").Rows(I).Item("SDebit")) = 0 And Val(Tb.Tables("ViewReivewBalance").Rows(I).Item("SCredit")) = 0 And Val(Tb.Tables("ViewReivewBalance").Rows(I).Item("Debit")) = 0 And Val(Tb.Tables("ViewReivewBalance").Rows(I).Item("Credit")) = 0 And Val(Tb.Tables("ViewReivewBalance").Rows(I).Item("DebitCurr")) = 0 Then
                        Tb.Tables("ViewReivewBalance").Rows(I).BeginEdit()
                        Tb.Tables("ViewReivewBalance").Rows(I).Delete()
                    End If
                Next
                Tb.Tables("ViewReivewBalance").AcceptChanges()
            End If
            For I As Integer = 0 To Tb.Tables("ViewReivewBalance").Rows.Count - 1
                ' Runs after the zero filter, so flagged accounts stay in the list with blank
                ' amounts. It also runs before ADDTotal, so the totals are computed from the
                ' blanked table.
                If Clsmain.GetBalanceAcc(Tb.Tables("ViewReivewBalance").Rows(I).Item("AccID"), PermissionStringAcc) = True Then
                    Tb.Tables("ViewReivewBalance").Rows(I).Item("SDebit") = DBNull.Value
                    Tb.Tables("ViewReivewBalance").Rows(I).Item("SCredit") = DBNull.Value
                    Tb.Tables("ViewReivewBalance").Rows(I).Item("Debit") = DBNull.Value
                    Tb.Tables("ViewReivewBalance").Rows(I).Item("Credit") = DBNull.Value
                    Tb.Tables("ViewReivewBalance").Rows(I).Item("DebitCurr") = DBNull.Value

                End If
            Next
            DGVINVOICE.DataSource = Tb
            DGVINVOICE.DataMember = "ViewReivewBalance"
            ' SerialNo numbers the data rows before ADDTotal appends the separator and total rows.
            ' MoveRow then selects the last row.
            Call SerialNo()
            ADDTotal()
            MoveRow()
        Catch ex As Exception

        End Try
        ' Runs whether or not the fill succeeded, and the Fr form is closed after it.
        Clsmain.DBOperation()
        Fr.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Selecting a cell in the last row, normally the total row, scrolls the grid to
                ' it.
                DGVINVOICE.CurrentCell = DGVINVOICE("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Numbers every grid row by its position, so row index 0 shows Sr 1.
    ''' </summary>
    Sub SerialNo()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            row.Cells("Sr").Value = (row.Index + 1)
        Next
    End Sub
    Public Function GetBalance(ByVal T As String)
        Dim Terms As String = ""
        If CmbCostCenter.SelectedValue = "0" Then
        Else
            Dim Ter As String
            ' A chosen cost center is expanded by LoadTreeCostCenter into an ID list, and that
            ' list limits the TrialBal rows.
            Ter = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
            Terms = " And TrialBal.CostCenterID  in (" + Ter + ") "
        End If
        If T = "SDB" Then
            Return "isnull((select Sum(isnull(StartDebit,0)) from AccountBalance where FinancialID=" + ModAccounting.FinancialID + " and AccountBalance.AccID=TreeAccount.AccID" + " and AccountBalance.BranchID in (" + CmbBranch.Text + ")" + "),0)"
        ElseIf T = "SCB" Then
            Return "isnull((select Sum(isnull(StartCredit,0)) from AccountBalance where FinancialID=" + ModAccounting.FinancialID + " and AccountBalance.AccID=TreeAccount.AccID " + " and AccountBalance.BranchID in (" + CmbBranch.Text + ")" + "),0)"
        ElseIf T = "DB" Then
            Return "isnull((Select Sum(isnull(Debit,0)) from TrialBal where FinancialID=" + ModAccounting.FinancialID + " and TrialBal.AccID=TreeAccount.AccID and TrialBal.DateGr Between @DateFrom and @DateTo " + " and TrialBal.BranchID in (" + CmbBranch.Text + ") " & Terms & "),0)"
        ElseIf T = "CB" Then
            Return "isnull((Select Sum(isnull(Credit,0)) from TrialBal where FinancialID=" + ModAccounting.FinancialID + " and TrialBal.AccID=TreeAccount.AccID and TrialBal.DateGr Between @DateFrom and @DateTo  " + " and TrialBal.BranchID in (" + CmbBranch.Text + ") " & Terms & "),0)"
        ElseIf T = "DPB" Then
            Return "isnull((Select Sum(isnull(Debit,0)) from TrialBal where FinancialID=" + ModAccounting.FinancialID + " and TrialBal.AccID=TreeAccount.AccID and TrialBal.DateGr < @DateFrom " & " and TrialBal.BranchID in (" + CmbBranch.Text + ") " & Terms & "),0)"
        ElseIf T = "CPB" Then
            Return "isnull((Select Sum(isnull(Credit,0)) from TrialBal where FinancialID=" + ModAccounting.FinancialID + " and TrialBal.AccID=TreeAccount.AccID and TrialBal.DateGr < @DateFrom " & " and TrialBal.BranchID in (" + CmbBranch.Text + ") " & Terms & "),0)"
        End If
    End Function
    ''' <summary>
    ''' Collapses each pair of columns to one side. The smaller value is subtracted from the larger
    ''' and the other side is set to 0. For example, SDebit 500 and SCredit 200 become 300 and 0,
    ''' while Debit 100 and Credit 250 become 0 and 150. DebitCurr is left as the signed net from
    ''' SQL.
    ''' </summary>
    Sub BalanceAccount()
        For I As Integer = 0 To Tb.Tables("ViewReivewBalance").Rows.Count - 1
            If Val(Tb.Tables("ViewReivewBalance").Rows(I).Item("SDebit")) >= Val(Tb.Tables("ViewReivewBalance").Rows(I).Item("SCredit")) Then
                Tb.Tables("ViewReivewBalance").Rows(I).Item("SDebit") = Val(Tb.Tables("ViewReivewBalance").Rows(I).Item("SDebit")) - Val(Tb.Tables("ViewReivewBalance").Rows(I).Item("SCredit"))
                Tb.Tables("ViewReivewBalance").Rows(I).Item("SCredit") = 0
            Else
                Tb.Tables("ViewReivewBalance").Rows(I).Item("SCredit") = Val(Tb.Tables("ViewReivewBalance").Rows(I).Item("SCredit")) - Val(Tb.Tables("ViewReivewBalance").Rows(I).Item("SDebit"))
                Tb.Tables("ViewReivewBalance").Rows(I).Item("SDebit") = 0
            End If
            'ثانى رصيد

            If Val(Tb.Tables("ViewReivewBalance").Rows(I).Item("Debit")) >= Val(Tb.Tables("ViewReivewBalance").Rows(I).Item("Credit")) Then
                Tb.Tables("ViewReivewBalance").Rows(I).Item("Debit") = Val(Tb.Tables("ViewReivewBalance").Rows(I).Item("Debit")) - Val(Tb.Tables("ViewReivewBalance").Rows(I).Item("Credit"))
                Tb.Tables("ViewReivewBalance").Rows(I).Item("Credit") = 0
            Else
                Tb.Tables("ViewReivewBalance").Rows(I).Item("Credit") = Val(Tb.Tables("ViewReivewBalance").Rows(I).Item("Credit")) - Val(Tb.Tables("ViewReivewBalance").Rows(I).Item("Debit"))
                Tb.Tables("ViewReivewBalance").Rows(I).Item("Debit") = 0
            End If
        Next
    End Sub
    ''' <summary>
    ''' Computes the total for column T with DataTable.Compute and rounds it to 2 places. With
    ''' report type index 2 it sums the MainOrSub=1 rows. With no account chosen it sums the level-1
    ''' rows, so nested levels are not counted twice. Otherwise it sums only the chosen account's
    ''' own row. Any error gives 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            If CmbTypeRport.SelectedIndex = 2 Then
                SumTotal = Math.Round(Val(Tb.Tables("ViewReivewBalance").Compute("Sum(" & T & ")", "MainOrSub=1").ToString), 2)
            Else
                If CmbAccountName.SelectedValue = "0" Then
                    SumTotal = Math.Round(Val(Tb.Tables("ViewReivewBalance").Compute("Sum(" & T & ")", "LevelAccount=1").ToString), 2)
                Else
                    SumTotal = Math.Round(Val(Tb.Tables("ViewReivewBalance").Compute("Sum(" & T & ")", "AccID='" & CmbAccountName.SelectedValue & "'").ToString), 2)
                End If
            End If
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    Private Sub ADDTotal()
        Dim DRow As DataRow
        Try
            ' The separator row has LevelAccount 0 and the AccID "==========", which RowsAdded
            ' watches for. Its amounts are null, so it does not match any SumTotal filter.
            DRow = Tb.Tables("ViewReivewBalance").NewRow
            DRow.Item("AccName") = "==============="
            DRow.Item("AccID") = "=========="
            DRow.Item("LevelAccount") = 0
            DRow.Item("SDebit") = DBNull.Value
            DRow.Item("SCredit") = DBNull.Value
            DRow.Item("Debit") = DBNull.Value
            DRow.Item("Credit") = DBNull.Value
            DRow.Item("DebitCurr") = DBNull.Value
            Tb.Tables("ViewReivewBalance").Rows.Add(DRow)
            ' The total row is added after the separator, so its sums come only from the data
            ' rows.
            DRow = Tb.Tables("ViewReivewBalance").NewRow
            DRow.Item("AccName") = Clsmain.GetMsg("TotalN")
            DRow.Item("AccID") = ""
            DRow.Item("SDebit") = SumTotal("SDebit")
            DRow.Item("SCredit") = SumTotal("SCredit")
            DRow.Item("Debit") = SumTotal("Debit")
            DRow.Item("Credit") = SumTotal("Credit")
            DRow.Item("DebitCurr") = SumTotal("DebitCurr")
            Tb.Tables("ViewReivewBalance").Rows.Add(DRow)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F7 and F4 act like the show and print buttons, but only while those buttons are enabled.
    ''' Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As _
  Message, ByVal keyData As Keys) As Boolean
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

    ''' <summary>
    ''' Handling DataError stops the grid from showing its own error dialog for bad cell values.
    ''' </summary>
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
            Dim Rptname As String = ""
            Dim Frm As New FrmMainReport
            Dim Title As String = ""

            If currentLanguage = "ar-Sa" Then
                ' Both the report file and the title are chosen by UI language. For any other
                ' language both stay empty.
                Rptname = Application.StartupPath & "\ReivewBalance.rpt"
                Title = "تقرير ميزان المراجعه بالأرصدة من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                Rptname = Application.StartupPath & "\ReivewBalanceEng.rpt"
                Title = "Report Of Trial Balance From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim ObjReport As New ClsReport
            ' The report receives the whole Tb DataSet with the table name, so it includes the
            ' separator and total rows.
            Call ObjReport.SetvaluesForReport("", Tb, Rptname, "ViewReivewBalance")
            Call Frm.GetValue(2, Title, "", "", "")
            Frm.Show()
        Catch ex As Exception

        End Try
    End Function

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub FrmReviewsBalanceAccountBalance_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Both permission strings must be loaded before SetThisFormPermissions and FillGridSearch
        ' run, since they are read by the permission checks and by GetBalanceAcc.
        ModAccounting.PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        ModAccounting.PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        FillGridSearch()
    End Sub

    Private Sub CmbAccountName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbAccountName.KeyUp
        ' Pressing Ctrl in the account combo opens the search form. A returned NOR other than "0"
        ' becomes the selected account. Any error is skipped.
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "3"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbAccountName.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                ' Same pattern as the account search, with search type "1". Focus returns to the
                ' cost-center combo afterwards.
                Frm.Frm = "1"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = Frm.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Leaving the branch combo reloads the cost-center and account lists for the branches just
    ''' entered.
    ''' </summary>
    Private Sub CmbBranch_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBranch.Leave
        FillCostCenter()
    End Sub
End Class
