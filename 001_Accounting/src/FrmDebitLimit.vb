' Lists leaf accounts from TreeAccount with their branch balance and debit limit, and lets the
' user edit MaxBalance and AccPeriod and save them back. Load fills the combos, then calls the
' branch handler to load permissions and the account and salesman lists, then builds the grid.
' FillGridSearch builds one SQL query from the filter controls and fills the shared DataSet Tb;
' the grid, the totals rows and the printed report all read from Tb. BtnSave.Enabled works as the
' edit-mode flag that several handlers test. The hidden column E marks which rows were edited, and
' only those rows are saved.
Imports System.Data.SqlClient
Imports System.Data
Imports BasicData
Imports Classes
Imports PointOfSales
Imports Reports
Public Class FrmDebitLimit
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    Private X As Boolean = True
    ''' <summary>
    ''' The one DataSet reused by every refresh. Its table "TreeAccount" is cleared and refilled,
    ''' bound to the grid, summed for totals and passed to the report.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Set by the caller before the form loads; it picks the CmbType index, and FillGridSearch uses
    ''' that index to choose the FrmValueCust 0 or 1 filter.
    ''' </summary>
    Public TypeAccID As Integer = 0
    ''' <summary>
    ''' When the caller sets this, the form opens on that single account and the balance filter is
    ''' turned off.
    ''' </summary>
    Public TypeAccNo As String = ""
    Private Sub FrmDebitLimit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDName", "MDDValueNo", "MDDFrmValue", "2", CmbMainFinalAccount)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDNameEng", "MDDValueNo", "MDDFrmValue", "2", CmbMainFinalAccount)
        End If
        CmbOrder.SelectedIndex = 0
        ' Index 2 adds a "balance <> TxtBalance" condition; Val of an empty box is 0, so by
        ' default only accounts with a nonzero balance are listed.
        CmbBalance.SelectedIndex = 2
        CmbType.SelectedIndex = TypeAccID
        FillComboBoxes()

        ' Setting SelectedValue in code does not raise SelectionChangeCommitted, so it is called
        ' here to load the permissions and the account and salesman lists for the default branch.
        CmbBranchName_SelectionChangeCommitted(sender, e)

        If TypeAccNo <> "" Then
            ' Index 0 adds no balance condition, so the chosen account shows even when its balance
            ' is zero.
            CmbBalance.SelectedIndex = 0
            If currentLanguage = "ar-Sa" Then
                CmbAccountName.Text = Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", TypeAccNo)
            ElseIf currentLanguage = "en-Us" Then
                CmbAccountName.Text = Clsmain.GetEnter4("TreeAccount", "AccNameEng", "AccID", TypeAccNo)
            End If
        End If

        FillGridSearch()
    End Sub
    ''' <summary>
    ''' Only the branch combo is filled here and set to the global BranchID; the other lists depend
    ''' on the branch and are built in the branch handler.
    ''' </summary>
    Sub FillComboBoxes()
        Dim du As New DataSet
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", "0", CmbBranchName)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", "0", CmbBranchName)
        End If
        CmbBranchName.SelectedValue = BranchID

    End Sub
    ''' <summary>
    ''' PermissionString is reloaded for the selected branch in the branch handler, so these flags
    ''' follow the branch.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        CmbBranchName.Enabled = ClsPer.HasPermission(PermissionString, 378)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 198)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 197)
    End Sub
    ''' <summary>
    ''' Enters edit mode; users without permission 581 must pass the PIN dialog, and a result of P =
    ''' 0 cancels. The refetch runs with BtnSave enabled, so no totals rows are added and they
    ''' cannot be edited or saved.
    ''' </summary>
    Sub BTNUPDATERECORD()

        If ClsPer.HasPermission(PermissionString, 581) = False Then
            Dim frm321 As New Classes.FrmConfimPasswordPIN
            frm321.ShowDialog()
            If frm321.P = 0 Then Exit Sub
        End If

        X = True
        BtnEnableFalse()
        FillGridSearch()
    End Sub
    ''' <summary>
    ''' Leaves edit mode: locks the two editable columns again and clears every E flag.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnSave.Enabled = False
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnPrint.Enabled = True

        DGVINVOICE.Columns("MaxBalance").ReadOnly = True
        DGVINVOICE.Columns("AccPeriod").ReadOnly = True

        For i = 0 To DGVINVOICE.Rows.Count - 1
            DGVINVOICE.Rows(i).Cells("E").Value = 0
        Next
    End Sub
    ''' <summary>
    ''' Enters edit mode: unlocks MaxBalance and AccPeriod and zeroes E, so that later edits alone
    ''' mark rows for saving.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnPrint.Enabled = False

        DGVINVOICE.Columns("MaxBalance").ReadOnly = False
        DGVINVOICE.Columns("AccPeriod").ReadOnly = False

        For i = 0 To DGVINVOICE.Rows.Count - 1
            DGVINVOICE.Rows(i).Cells("E").Value = 0
        Next
    End Sub
    ''' <summary>
    ''' Each filter adds an " And ..." fragment to the fixed base condition, so every fragment must
    ''' start with And, and ORDER BY must be added last.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim FrmP2 As New FrmPleaseWait
        FrmP2.Show()
        Application.DoEvents()
        Try
            Dim Where As String = ""
            Dim WhereSalesman As String = ""


            Dim CMLType As String = ""
            ' Rounded debit-minus-credit total of the account for the global BranchID; the balance
            ' filters and the balance sort use it, while CurBal uses the selected branch and
            ' FinancialID.
            Dim Blans As String = "Round((Select Sum(StartDebit+BalanceDebit-StartCredit-BalanceCredit) as B from  AccountBalance where AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID=" & BranchID & "),2)"
            Dim Short1 As String = ""
            If currentLanguage = "ar-Sa" Then
                Short1 = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                Short1 = " AccNameEng"
            End If
            ' A value of "0" means all accounts. All three parameters are always added further
            ' down, even when the text does not use them.
            If CmbAccountName.SelectedValue = "0" Then
            Else
                Where = Where & "  And AccID=@AccID"
            End If

            If CmbNameSalesman.SelectedValue = "0" Then
            Else
                WhereSalesman = WhereSalesman & "  And SalemanID = @SalemanID"
            End If

            ' Index 0 keeps accounts with FrmValueCust=0 and index 1 those with FrmValueCust=1,
            ' both in the selected branch; the salesman condition only works inside this subquery.
            ' Any other index adds no such restriction.
            If CmbType.SelectedIndex = 0 Then
                Where = Where & "  And AccID in (Select AccID from ProviderCustomers where BranchID=@BranchID and FrmValueCust=0 " & WhereSalesman & ")"
            ElseIf CmbType.SelectedIndex = 1 Then
                Where = Where & "  And AccID in (Select AccID from ProviderCustomers where BranchID=@BranchID and FrmValueCust=1 " & WhereSalesman & ")"
            End If

            ' Over-limit filter. Index 0 compares debit minus credit and index 1 compares credit
            ' minus debit against MaxBalance, and accounts whose MaxBalance is 0 are left out.
            ' Example: debit 1500, credit 300 gives 1200, which is over 1000, so the account is
            ' listed.
            If ChAddStock.Checked Then
                If CmbType.SelectedIndex = 0 Then
                    Where = Where & " and (Select Sum(StartDebit+BalanceDebit-StartCredit-BalanceCredit) as B from  AccountBalance where AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID=" & BranchID & ")>MaxBalance and MaxBalance<>0 "
                ElseIf CmbType.SelectedIndex = 1 Then
                    Where = Where & " and (Select Sum(StartCredit+BalanceCredit-StartDebit-BalanceDebit) as B from  AccountBalance where AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID=" & BranchID & ")>MaxBalance and MaxBalance<>0 "
                End If
            End If
            ' Indexes 1 to 6 map to =, <>, >, >=, <, <= against the number in TxtBalance, and
            ' index 0 adds nothing; "12.5" compares as 12.5.
            If CmbBalance.SelectedIndex = 1 Then
                Where = Where & " and " & Blans & "=" & Val(TxtBalance.Text) & ""
            ElseIf CmbBalance.SelectedIndex = 2 Then
                Where = Where & " and " & Blans & "<>" & Val(TxtBalance.Text) & ""
            ElseIf CmbBalance.SelectedIndex = 3 Then
                Where = Where & " and " & Blans & ">" & Val(TxtBalance.Text) & ""
            ElseIf CmbBalance.SelectedIndex = 4 Then
                Where = Where & " and " & Blans & ">=" & Val(TxtBalance.Text) & ""
            ElseIf CmbBalance.SelectedIndex = 5 Then
                Where = Where & " and " & Blans & "<" & Val(TxtBalance.Text) & ""
            ElseIf CmbBalance.SelectedIndex = 6 Then
                Where = Where & " and " & Blans & "<=" & Val(TxtBalance.Text) & ""
            End If

            ' Sort options: by AccID, by the language's name column, or by the branch balance
            ' descending or ascending.
            If CmbOrder.SelectedIndex = 0 Then
                Where = Where & " Order By AccID"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                Where = Where & " ORDER BY " & Short1 & ""
            ElseIf CmbOrder.SelectedIndex = 2 Then
                Where = Where & " ORDER BY " & Blans & " DESC "
            ElseIf CmbOrder.SelectedIndex = 3 Then
                Where = Where & " ORDER BY " & Blans & " ASC "
            End If

            ' Sr and E start as 0 placeholders: Sr is numbered in RowsAdded and E marks edits.
            ' CurBal is 0 when the account has no balance rows in this branch and financial year.
            Ad = New SqlDataAdapter("Select  0 as Sr,AccID," & Short1 & " as AccName,MainFinalAccount,MaxBalance ,AccPeriod,LevelAccount,isnull((Select SUM(StartDebit)+sum(BalanceDebit)-SUM(StartCredit)-SUM(BalanceCredit) from AccountBalance where AccID=TreeAccount.AccID and BranchID=@BranchID and FinancialID=" & FinancialID & "),0) as  CurBal,0 as E from TreeAccount where  MainOrSub =1 and AccID<>'0' " & Where & "", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@AccID", Convert.ToString(CmbAccountName.SelectedValue))
            Ad.SelectCommand.Parameters.AddWithValue("@SalemanID", Convert.ToString(CmbNameSalesman.SelectedValue))
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", Convert.ToString(CmbBranchName.SelectedValue))
            cmd = New SqlCommandBuilder(Ad)
            ' Clear empties the rows but keeps the table, so the grid binding and the column names
            ' stay valid.
            Tb.Clear()
            Ad.Fill(Tb, "TreeAccount")
            DGVINVOICE.DataSource = Tb.Tables("TreeAccount")

            ' Runs after binding, because it copies each row's MainFinalAccount into the combo
            ' column of the grid.
            FillData()
            ' Totals rows are added only outside edit mode, and focus then moves to the last row,
            ' which is the totals row.
            If BtnSave.Enabled = False Then
                ADDTotal()
                MoveRow()

            End If

        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        FrmP2.Close()
    End Sub
    ''' <summary>
    ''' Makes the last row current so the grid scrolls to the totals.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sums column T over the whole table with DataTable.Compute and rounds to 2 places. An empty
    ''' table gives an empty string, which Val turns into 0. Example: 1000 and 2500.456 give
    ''' 3500.46.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("TreeAccount").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    ''' <summary>
    ''' Adds a separator row and then a totals row. The separator holds zeros, so it leaves the sums
    ''' unchanged, and its "----------" name is the marker where Sr numbering stops.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim NewRow As DataRow
            NewRow = Tb.Tables("TreeAccount").NewRow()
            NewRow("AccName") = "----------"
            NewRow("MaxBalance") = 0
            NewRow("LevelAccount") = 0
            NewRow("AccPeriod") = ""

            NewRow("CurBal") = 0
            Tb.Tables("TreeAccount").Rows.Add(NewRow)

            NewRow = Tb.Tables("TreeAccount").NewRow()
            NewRow("AccName") = Clsmain.GetMsg("TotalN")
            NewRow("MaxBalance") = SumTotal("MaxBalance")
            NewRow("CurBal") = SumTotal("CurBal")
            NewRow("AccPeriod") = ""
            Tb.Tables("TreeAccount").Rows.Add(NewRow)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Shortcut keys: Enter acts as Tab, F7 shows, F4 prints, F3 edits, F5 saves, Esc closes, each
    ''' only while its button is enabled. The function returns the default False, so the key is
    ''' still processed as normal afterwards.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = (Keys.Enter) Then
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
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then

                BTNUPDATERECORD()

            Else

            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                ' Moving focus off the grid ends the cell edit, so the last typed value is
                ' committed before the rows are read.
                BtnShow.Focus()
                UPDATARECORDBALANCECARDACCOUNT()

            Else

            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else

            End If
        End If

    End Function
    ''' <summary>
    ''' Ignored in edit mode; otherwise opens the account statement report for the clicked row's
    ''' AccID and the selected branch.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If BtnSave.Enabled = True Then Exit Sub

        Dim FRM As New FrmReportOfStatmentAccount
        FRM.AccNID = DGVINVOICE.CurrentRow.Cells("AccID").Value.ToString
        FRM.BrID = CmbBranchName.SelectedValue
        FRM.CoID = 0
        FRM.MdiParent = Me.MdiParent
        FRM.Show()
    End Sub

    ''' <summary>
    ''' In edit mode any cell change marks the current row with E = 1, and that flag selects the row
    ''' for saving.
    ''' </summary>
    Private Sub DGVINVOICE_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellValueChanged
        Try
            If BtnSave.Enabled = True Then

                If DGVINVOICE IsNot Nothing AndAlso DGVINVOICE.CurrentRow IsNot Nothing Then
                    DGVINVOICE.CurrentRow.Cells("E").Value = 1
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub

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
    ''' <summary>
    ''' Chooses the Arabic or English report file, hands it Tb (with the totals rows when they are
    ''' present) and an empty search text, then shows the report viewer.
    ''' </summary>
    Function BTNPRINTED()
        Try

            Dim ReportName As String = ""
            Dim Search As String = ""

            If currentLanguage = "ar-Sa" Then
                ReportName = Application.StartupPath & "\CardAccountDebitLimit.rpt"
            ElseIf currentLanguage = "en-Us" Then
                ReportName = Application.StartupPath & "\CardAccountDebitLimitEng.rpt"
            End If

            Dim objRpt As New ClsReport
            objRpt.SetvaluesForReport(Search, Tb, ReportName, "TreeAccount")

            Dim FRM As New FrmMainReport
            FRM.Show()

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Copies each row's MainFinalAccount code into the combo column so the grid shows the matching
    ''' name from CmbMainFinalAccount.
    ''' </summary>
    Private Sub FillData()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If row.IsNewRow = False Then
                row.Cells("CmbMainFinalAccount").Value = row.Cells("MainFinalAccount").Value

            End If
        Next
    End Sub

    ''' <summary>
    ''' Repeats the copy once the form has been shown, after the load-time fill.
    ''' </summary>
    Private Sub FrmDebitLimit_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        FillData()

    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        UPDATARECORDBALANCECARDACCOUNT()
    End Sub
    ''' <summary>
    ''' Saves only rows whose E is "1". Each one gets an UPDATE and an entry through
    ''' SaveAllTransfer; the form then leaves edit mode and refetches, which adds the totals back.
    ''' </summary>
    Private Sub UPDATARECORDBALANCECARDACCOUNT()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If row.IsNewRow = False Then
                If row.Cells("E").Value.ToString = "1" Then
                    UpdateBalance(Val(row.Cells("MaxBalance").Value.ToString), Val(row.Cells("AccPeriod").Value.ToString), row.Cells("AccID").Value.ToString)
                    Clsmain.SaveAllTransfer("تعديل رصيد حد المديونية للحسابات", 9, 1, row.Cells("AccID").Value.ToString, 0)
                End If

            End If
        Next
        BTNENABLEDTRUE()
        Beep()
        FillGridSearch()
    End Sub
    ''' <summary>
    ''' Opens its own connection for each row it saves. Val turns the strings into numbers, so an
    ''' empty cell is stored as 0.
    ''' </summary>
    Function UpdateBalance(ByVal MaxBalance As String, ByVal AccPeriod As String, ByVal AccID As String)
        Dim Cn As New SqlConnection
        Cn.ConnectionString = SqlConstring
        If Cn.State = ConnectionState.Closed Then Cn.Open()
        Dim Co As New SqlCommand
        Co.Connection = Cn
        Co.CommandType = CommandType.Text
        Try
            Co.Parameters.Clear()
            Co.CommandText = "Update  TreeAccount  Set [MaxBalance]=@MaxBalance ,[AccPeriod]=@AccPeriod  where AccID= @AccID"
            Co.Parameters.AddWithValue("@MaxBalance", Val(MaxBalance))
            Co.Parameters.AddWithValue("@AccPeriod", Val(AccPeriod))
            Co.Parameters.AddWithValue("@AccID", AccID)
            Co.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Co.Dispose()
        Cn.Close()
    End Function
    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Numbers the Sr column from 1 every time rows are added, and stops at the separator, so the
    ''' separator and totals rows get no number.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Dim Counter As Integer = 1
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If row.IsNewRow = False Then
                If row.Cells("AccName").Value = "----------" Then
                    Exit Sub
                End If
                row.Cells("Sr").Value = Counter
                Counter = Counter + 1


            End If
        Next
    End Sub

    Private Sub CmbBranchName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBranchName.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Reloads the user's permission string for the chosen branch and applies it. It then rebuilds
    ''' the account list (limited to accounts with balance rows in that branch unless the branch is
    ''' 0) and the salesman list, and resets both to 0, which means all.
    ''' </summary>
    Private Sub CmbBranchName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBranchName.SelectionChangeCommitted
        Try

            PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)


            SetThisFormPermissions()
            Dim Where As String = ""
            Dim Du As New DataSet
            If CmbBranchName.SelectedValue <> 0 Then
                Where = " And AccID in (select AccID from AccountBalance  where BranchID=" & CmbBranchName.SelectedValue & ")"
            End If
            Where = "SELECT AccID,AccName,AccNameEng FROM TreeAccount where AccID<>'0'" & Where
            Clsmain.filldataset(CmbAccountName, Du, Where, "1")
            CmbAccountName.SelectedValue = 0

            Du = New DataSet
            If CmbBranchName.SelectedValue = "0" Then
                Where = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo"
            Else
                ' The salesman list is filtered by the global BranchID, not by the branch chosen
                ' in the combo.
                Where = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
            End If
            Clsmain.filldataset(CmbNameSalesman, Du, Where, "1")
            CmbNameSalesman.SelectedValue = 0

            ' A nonzero SalesmanPosID locks the salesman filter to that salesman.
            If SalesmanPosID <> "0" Then
                CmbNameSalesman.Enabled = False
                CmbNameSalesman.SelectedValue = SalesmanPosID

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search dialog with this combo's search code; a result NOR of "0"
    ''' means nothing was picked, and the combo is left unchanged.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim F2 As New FrmSearchData
                F2.Frm = 26
                F2.ShowDialog()
                If F2.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = F2.NOR
                End If
        End Select

    End Sub
    Private Sub CmbAccountName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbAccountName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim F2 As New FrmSearchData
                F2.Frm = 3
                F2.ShowDialog()

                If F2.NOR <> "0" Then
                    CmbAccountName.SelectedValue = F2.NOR
                End If
        End Select

    End Sub

    Private Sub CmbBranchName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim F2 As New FrmSearchData
                F2.Frm = 16
                F2.ShowDialog()
                If F2.NOR <> "0" Then
                    CmbBranchName.SelectedValue = F2.NOR
                End If
        End Select

    End Sub

    Private Sub CmbAccountName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbAccountName.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Allows digits (codes 48 to 57), '.' (46) and Backspace (8) and blocks every other key.
    ''' Several dots can still be typed, and Val then reads "1.2.3" as 1.2.
    ''' </summary>
    Private Sub TxtBalance_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBalance.KeyPress
        If (Asc(e.KeyChar) >= 48) And (Asc(e.KeyChar) <= 57) Then
            ' OK
        Else

            If (Asc(e.KeyChar) = 46) Or (Asc(e.KeyChar) = 8) Then
                Exit Sub
            Else
                ' Cancel
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TxtBalance_TextChanged(sender As Object, e As EventArgs) Handles TxtBalance.TextChanged

    End Sub

    ''' <summary>
    ''' The salesman filter only works for type 0, so for any other type it is cleared to 0 and
    ''' disabled.
    ''' </summary>
    Private Sub CmbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbType.SelectedIndexChanged
        If CmbType.SelectedIndex = 0 Then
            CmbNameSalesman.Enabled = True
        Else
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = 0

        End If
    End Sub

    Private Sub CmbNameSalesman_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbNameSalesman.SelectedIndexChanged


    End Sub
End Class
