' Shows chart-of-accounts rows with a VirualBalance figure per branch and financial year, and lets
' the user edit and save those figures. FillGridSearch turns the filter combos into a SQL
' condition suffix, fills the shared DataSet Tb and binds it to DGVINVOICE. BtnSave.Enabled serves
' as the mode flag that several methods read. Edit mode (BTNUPDATERECORD, then BtnEnableFalse)
' lists only MainOrSub=1 rows and unlocks the balance column, and CellValueChanged marks edited
' rows in column E. Saving passes each marked row to UpdateBalance, which carries the change up
' the MainAccountNo chain. The maintenance button zeroes the MainOrSub=0 rows and rebuilds them
' from the MainOrSub=1 balances.
Imports System.Data.SqlClient

Public Class FrmVirualBalance
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    Dim X As Boolean = True
    ''' <summary>
    ''' Shared by every fill and by printing. It holds either ViewChartOfAccountVirual (search) or
    ''' OpeBa (maintenance), and each fill clears it before refilling.
    ''' </summary>
    Dim Tb As New DataSet   'Defin DataSet
    Dim Ad As SqlDataAdapter  'Defin Adapter
    Dim cmd As SqlCommandBuilder 'Defin Builder
    ''' <summary>
    ''' A caller can set this before the form loads. The form then opens on MainOrSub=1 rows with
    ''' this account shown in the account combo.
    ''' </summary>
    Public AccRID As String = ""

    Private Sub FrmVirualBalance_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDName", "MDDValueNo", "MDDFrmValue", "2", CmbMainFinalAccount)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDNameEng", "MDDValueNo", "MDDFrmValue", "2", CmbMainFinalAccount)
        End If

        CmbOrder.SelectedIndex = 0
        CmbTypeRport.SelectedIndex = 0

        FillComboBoxes()
        ' SelectionChangeCommitted fires only on a user selection, so the handler is called
        ' directly. It loads the permissions, account list and cost centers for the default
        ' branch.
        CmbBranchName_SelectionChangeCommitted(sender, e)
        If AccRID <> "" Then
            ' Index 2 of the report type is the case FillGridSearch maps to MainOrSub=1.
            CmbTypeRport.SelectedIndex = 2
            CmbLevel.SelectedIndex = 0
            If currentLanguage = "ar-Sa" Then
                ' Only the combo text is set here. The grid itself is filled later, from the Shown
                ' event.
                CmbAccountName.Text = Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", AccRID)
            ElseIf currentLanguage = "en-Us" Then
                CmbAccountName.Text = Clsmain.GetEnter4("TreeAccount", "AccNameEng", "AccID", AccRID)
            End If
        End If

    End Sub
    Sub FillComboBoxes()
        '#### Filling The Combo Boxes of the search section afrer update case

        Dim Dsll As New DataSet        'Defin DataSet
        Dim strQuery As String

        strQuery = "SELECT Distinct LevelAccount,LevelAccount,LevelAccount FROM TreeAccount where LevelAccount<>0"
        Clsmain.filldataset(CmbLevel, Dsll, strQuery, "11")
        ' Index 1 is the default level; the Load path with AccRID moves it back to index 0.
        CmbLevel.SelectedIndex = 1
        Dim Dsf15 As New DataSet
        strQuery = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue=2"
        Clsmain.filldataset(CmbFininName, Dsf15, strQuery, "10")
        ' A selected value of -1 tells FillGridSearch to add no MainFinalAccount condition.
        CmbFininName.SelectedValue = -1
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", "0", CmbBranchName)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", "0", CmbBranchName)
        End If
        ' Preselects the branch held in the global BranchID.
        CmbBranchName.SelectedValue = BranchID
    End Sub
    Sub FillCostCenter()
        Dim strQueryComFir As String
        '#### Filling The Combo Boxes of the search section
        Dim DsComFrom As New DataSet        'Defin DataSet
        ' Lists cost centers of the global branch (not the combo's branch), leaving out any MDCode
        ' that appears in the PerNo column of a cost center row of the same branch.
        strQueryComFir = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " )"
        Clsmain.filldataset(CmbCostCenter, DsComFrom, strQueryComFir, "2")
        CmbCostCenter.SelectedValue = 0
    End Sub

    Private Sub SetThisFormPermissions()
        ' PermissionString is reloaded for the chosen branch in
        ' CmbBranchName_SelectionChangeCommitted, so these checks follow the branch.
        CmbBranchName.Enabled = ClsPer.HasPermission(PermissionString, 377)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 542)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 48)
    End Sub

    Public Sub BTNUPDATERECORD()
        ' A user without permission 581 must pass the PIN dialog, and P = 0 from that dialog
        ' cancels entering edit mode.
        If Not ClsPer.HasPermission(PermissionString, 581) Then
            Dim Frm As New Classes.FrmConfimPasswordPIN
            Frm.ShowDialog()
            If Frm.P = 0 Then Exit Sub
        End If

        ' The final account and level filters are forced to fixed positions before the edit grid
        ' is loaded.
        CmbFininName.SelectedIndex = 3
        CmbLevel.SelectedIndex = 0
        X = True
        ' This must run before FillGridSearch, which reads BtnSave.Enabled to pick the edit query
        ' and to skip the total rows.
        BtnEnableFalse()
        FillGridSearch()
    End Sub

    Private Sub BTNENABLEDTRUE()
        ' Permissions are applied first, and the assignments below then set the read-mode buttons.
        SetThisFormPermissions()
        BtnSave.Enabled = False
        BtnEdit.Enabled = True
        BtnPrint.Enabled = True

        BtnMantOpen.Enabled = True
        BtnUndo.Enabled = False
        ' Returns the grid to read-only and clears every change flag. BtnSave is already disabled
        ' at this point, so resetting E does not re-flag rows through CellValueChanged.
        DGVINVOICE.Columns("VirualBalance").ReadOnly = True
        For I = 0 To DGVINVOICE.Rows.Count - 1
            DGVINVOICE.Rows(I).Cells("E").Value = 0
        Next
    End Sub

    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnEdit.Enabled = False
        BtnPrint.Enabled = False

        BtnMantOpen.Enabled = False
        BtnUndo.Enabled = True
        ' The branch cannot change while edits are pending, because saved rows carry their branch
        ' in BranchIDR.
        CmbBranchName.Enabled = False
        ' Edit mode: only the balance column becomes writable. The refill that follows brings
        ' fresh rows whose E is 0 from the query.
        DGVINVOICE.Columns("VirualBalance").ReadOnly = False
        For I = 0 To DGVINVOICE.Rows.Count - 1
            DGVINVOICE.Rows(I).Cells("E").Value = 0
        Next
    End Sub

    Private Sub FillGridSearch()
        Dim F As New Classes.FrmPleaseWait
        ' DoEvents lets the wait form paint before the blocking query runs.
        F.Show()
        System.Windows.Forms.Application.DoEvents()
        Try
            ' STRS collects conditions that each begin with " And", so it can be appended to
            ' either base WHERE clause below, with the ORDER BY last.
            Dim STRS As String = ""
            Dim STRCon As String = ""
            If currentLanguage = "ar-Sa" Then
                STRCon = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                STRCon = " AccNameEng"
            End If
            '=+=+=+=+=+=+=+=+=+=+=+=+=+=+=+Search=+=+=+=+=+=+=+=+=+=+=+=+=+=+=+=+=+=
            If CmbFininName.SelectedValue = -1 Then 'MainFinalAccount
            Else
                ' Value 3 is the one choice that matches two final-account codes (0 and 1); any
                ' other value is matched exactly.
                If CmbFininName.SelectedValue = 3 Then
                    STRS = STRS & "  And MainFinalAccount in (0,1)" 'MainFinalAccount
                Else
                    STRS = STRS & "  And MainFinalAccount=" & CmbFininName.SelectedValue & "" 'MainFinalAccount
                End If
            End If

            ' Index 0 of the report type adds no MainOrSub condition, so main and sub accounts are
            ' both listed.
            If CmbTypeRport.SelectedIndex = 1 Then
                STRS = STRS & "  And MainOrSub=0 "
            ElseIf CmbTypeRport.SelectedIndex = 2 Then
                STRS = STRS & "  And MainOrSub=1 "
            End If
            If CmbAccountName.SelectedValue <> "0" Then
                ' The chosen account is widened to a list of AccIDs by LoadTreeDate at the chosen
                ' level, and only those accounts are listed.
                Dim St As String = Clsmain.LoadTreeDate(CmbLevel.Text, CmbAccountName.SelectedValue, "")
                STRS = STRS & " And AccID  in (" & St & ")"
            End If
            If CmbLevel.SelectedValue = "0" Then

            Else
                ' The level filter keeps every account at or above the chosen depth. Example:
                ' final account 1, type index 2, level 3 and order 0 give " And MainFinalAccount=1
                ' And MainOrSub=1 And LevelAccount between 0 and 3 Order By AccID".
                STRS = STRS & "  And LevelAccount between  0 and " & CmbLevel.Text & "" 'LevelAccount
            End If

            If CmbOrder.SelectedIndex = 0 Then
                STRS = STRS & " Order By AccID"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                STRS = STRS & " ORDER BY " & STRCon
            End If
            '=+=+=+=+=+=+=+=+=+=+=+=+=+=+=+Search2=+=+=+=+=+=+=+=+=+=+=+=+=+=+=+=+=+=
            If BtnSave.Enabled = True Then
                ' Edit mode fixes MainOrSub=1 in the base condition, while read mode uses
                ' AccID<>'0'. Each row gets its balance from the GetBalance subquery, the combo
                ' branch echoed as BranchIDR, and E = 0 as the change flag.
                Ad = New SqlClient.SqlDataAdapter("Select  AccID," & STRCon & " as AccName,MainFinalAccount," & GetBalance() & " AS VirualBalance ," & CmbBranchName.SelectedValue & " as BranchIDR,LevelAccount,0 as E,MainOrSub,MainAccountNo from TreeAccount where  MainOrSub =1" & STRS & "", SqlConstring)
            Else
                Ad = New SqlClient.SqlDataAdapter("Select  AccID," & STRCon & " as AccName,MainFinalAccount," & GetBalance() & " AS VirualBalance ," & CmbBranchName.SelectedValue & " as BranchIDR,LevelAccount,0 as E,MainOrSub,MainAccountNo from TreeAccount where  AccID <>'0' " & STRS & "", SqlConstring)
            End If

            cmd = New SqlCommandBuilder(Ad)
            ' Clear empties the rows of every table in Tb but keeps their columns, so the grid's
            ' bound columns survive the refill.
            Tb.Clear()
            Ad.Fill(Tb, "ViewChartOfAccountVirual")
            DGVINVOICE.DataSource = Tb.Tables("ViewChartOfAccountVirual")
            ' Total rows are added only in read mode, so the edit grid and the save loop see
            ' account rows only.
            If BtnSave.Enabled = False Then
                ADDTotal()
            End If
            ' FillData runs after binding, because it writes into grid rows that exist only once
            ' the DataSource is set.
            FillData()
            MoveRow()
        Catch ex As Exception
        End Try
        ' Runs after the Try, so it is reached whether the fill succeeded or not, and the wait
        ' form always closes.
        Clsmain.DBOperation()
        F.Close()
    End Sub
    ''' <summary>
    ''' Returns SQL text, not a number. It is a correlated subquery on TreeAccount.AccID, so it only
    ''' works inside a query over TreeAccount. It sums the account's rows for the year and the combo
    ''' branch, rounds to 3 decimals, and gives 0 when no row exists.
    ''' </summary>
    Function GetBalance()
        Return "isnull((Select Round(SUM(VirualBalance),3) from AccountBalance where FinancialID=" & FinancialID & " And AccID=TreeAccount.AccID And BranchID=" & CmbBranchName.SelectedValue & "),0)"
    End Function
    Private Sub MoveRow()
        Try
            ' The last row is selected; in read mode that is the total row added by ADDTotal.
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Picks which rows to total so that parent rows, which already include their children, are not
    ''' counted twice. With type index 2 it sums the sub accounts; with no account chosen it sums
    ''' the level 1 rows; otherwise it takes the chosen account's own row. Example: the chosen
    ''' account's row holds 120.456, which gives 120.46.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            If CmbTypeRport.SelectedIndex = 2 Then
                ' When no row matches, Compute returns DBNull, whose text Val turns into 0.
                SumTotal = Math.Round(Val(Tb.Tables("ViewChartOfAccountVirual").Compute("Sum(" & T & ")", "MainOrSub=1").ToString), 2)
            ElseIf CmbAccountName.SelectedValue = "0" Then
                SumTotal = Math.Round(Val(Tb.Tables("ViewChartOfAccountVirual").Compute("Sum(" & T & ")", "LevelAccount=1").ToString), 2)
            Else
                SumTotal = Math.Round(Val(Tb.Tables("ViewChartOfAccountVirual").Compute("Sum(" & T & ")", "AccID='" & CmbAccountName.SelectedValue & "'").ToString), 2)
            End If
        Catch ex As Exception
            SumTotal = 0
        End Try

    End Function
    Private Sub ADDTotal()
        Try
            ' A separator row at level 0 comes first. Its dashed AccName is the marker
            ' DGVINVOICE_RowsAdded stops numbering at.
            Dim DR As DataRow = Tb.Tables("ViewChartOfAccountVirual").NewRow
            DR("AccName") = "----------"
            DR("VirualBalance") = 0
            DR("LevelAccount") = 0
            Tb.Tables("ViewChartOfAccountVirual").Rows.Add(DR)

            DR = Tb.Tables("ViewChartOfAccountVirual").NewRow
            DR("AccName") = Clsmain.GetMsg("TotalN")
            ' The total is computed before this row is added, so neither the new row nor the
            ' separator (balance 0) affects it.
            DR("VirualBalance") = SumTotal("VirualBalance")
            Tb.Tables("ViewChartOfAccountVirual").Rows.Add(DR)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            ' Enter is turned into Tab so the user moves between fields. The function returns its
            ' default False, so every key still goes through normal processing.
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F7 Then
            ' Each function key mirrors a button and acts only while that button is enabled, so
            ' the keys follow the same mode and permission rules as the buttons.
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
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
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
                ' Moving focus out of the grid ends a cell still being edited, so its value is in
                ' the row before the save loop reads it.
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

    Private Sub DGVINVOICE_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellValueChanged
        Try
            ' Only edits made in edit mode are marked. The flag goes on the current row, which is
            ' the row the user is typing in.
            If BtnSave.Enabled = True Then
                If DGVINVOICE IsNot Nothing AndAlso DGVINVOICE.CurrentRow IsNot Nothing Then
                    DGVINVOICE.CurrentRow.Cells("E").Value = 1
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        ' Handling the event stops the grid from showing its own error dialog for values it cannot
        ' convert.
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    Function BTNPRINTED()
        Try
            Dim ReportName As String = ""
            If currentLanguage = "ar-Sa" Then
                ' The report file is read from the application folder, with a separate layout per
                ' language. Both layouts take Tb and its ViewChartOfAccountVirual table.
                ReportName = Application.StartupPath & "\CardAccountBalanceVirual.rpt"
            ElseIf currentLanguage = "en-Us" Then
                ReportName = Application.StartupPath & "\CardAccountBalanceVirualEng.rpt"
            End If
            Dim Clsr As New Reports.ClsReport
            Clsr.SetvaluesForReport("", Tb, ReportName, "ViewChartOfAccountVirual")
            Dim Frm As New Reports.FrmMainReport
            Frm.Show()
        Catch ex As Exception
        End Try
    End Function
    Private Sub FillData()
        For Each dgvr As DataGridViewRow In DGVINVOICE.Rows
            ' The placeholder new row has no bound data, so it is skipped.
            If dgvr.IsNewRow = False Then
                dgvr.Cells("CmbMainFinalAccount").Value = dgvr.Cells("MainFinalAccount").Value
            End If
        Next
    End Sub
    Private Sub FrmVirualBalance_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        FillGridSearch()
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        UPDATARECORDBALANCECARDACCOUNT()
    End Sub
    Private Sub UPDATARECORDBALANCECARDACCOUNT()
        For Each dgvr As DataGridViewRow In DGVINVOICE.Rows
            If dgvr.IsNewRow = False Then
                ' Only rows the user changed (E = 1) are written. Each write uses the row's own
                ' AccID and BranchIDR, and is then logged through SaveAllTransfer.
                If dgvr.Cells("E").Value.ToString = "1" Then
                    UpdateBalance(Val(dgvr.Cells("VirualBalance").Value.ToString), dgvr.Cells("AccID").Value.ToString, dgvr.Cells("BranchIDR").Value.ToString)
                    Clsmain.SaveAllTransfer("تعديل الرصيد التقديري للحسابات", 54, 1, dgvr.Cells("AccID").Value.ToString, CmbBranchName.SelectedValue)
                End If
            End If
        Next
        ' Read mode is restored before the refill, so FillGridSearch uses the read query and adds
        ' the total rows.
        BTNENABLEDTRUE()
        Beep()
        FillGridSearch()
    End Sub

    ''' <summary>
    ''' Writes the new balance for AccID and then walks up the parent chain through GetMainNo,
    ''' adding the same difference to each ancestor. Example: stored 100 and typed 150 give a
    ''' difference of 50; the parent's 400 becomes 450 and the grandparent's 1000 becomes 1050. The
    ''' walk stops at MainAccountNo 0.
    ''' </summary>
    Function UpdateBalance(ByVal VisuBa As String, ByVal AccID As String, ByVal BranID As String)
        Dim MNO As String = 0
        Dim Fl As Integer = 0
        Dim safAcc As String = 0
        Dim F As String = AccID
        Dim Rows As Integer = 0
        Do While (Fl = 0)

            Dim SqlConn As New SqlConnection
            SqlConn.ConnectionString = SqlConstring
            If SqlConn.State = ConnectionState.Closed Then SqlConn.Open()
            Dim Sqlcmd As New SqlCommand
            Sqlcmd.Connection = SqlConn
            Sqlcmd.CommandType = CommandType.Text
            Try
                Sqlcmd.Parameters.Clear()
                ' On the first pass safAcc keeps the difference between the typed value and the
                ' stored one. Every later pass turns that difference into the ancestor's stored
                ' value plus the difference.
                If F = AccID Then
                    safAcc = Val(VisuBa) - Val(Clsmain.GetBalance(F, "VirualBalance", BranID))
                Else
                    VisuBa = Val(safAcc) + Val(Clsmain.GetBalance(F, "VirualBalance", BranID))
                End If
                Sqlcmd.CommandText = "Update  AccountBalance  Set [VirualBalance]=@VirualBalance  where AccID= @AccID  and BranchID= @BranchID and FinancialID=@FinancialID "
                Sqlcmd.Parameters.AddWithValue("@VirualBalance", Val(VisuBa))
                Sqlcmd.Parameters.AddWithValue("@AccID", F)
                Sqlcmd.Parameters.AddWithValue("@BranchID", BranID)
                Sqlcmd.Parameters.AddWithValue("@FinancialID", FinancialID)
                Rows = Sqlcmd.ExecuteNonQuery()
                MNO = Clsmain.GetMainNo(F)
                ' When no balance row exists for this account, branch and year, one is inserted
                ' with zero start and balance columns, so the chain is not broken by a missing
                ' row.
                If Rows = 0 Then
                    Try
                        Sqlcmd.Parameters.Clear()
                        Sqlcmd.CommandText = "INSERT INTO AccountBalance ([AccID] ,[FinancialID] ,[BranchID] ,[StartDebit] ,[StartCredit],[BalanceDebit] ,[BalanceCredit],[MainAccountNo],[VirualBalance])   VALUES(@AccID,@FinancialID,@BranchID,0,0,0,0,@MainAccountNo,@VirualBalance)"
                        Sqlcmd.Parameters.AddWithValue("@AccID", F)
                        Sqlcmd.Parameters.AddWithValue("@FinancialID", FinancialID)
                        Sqlcmd.Parameters.AddWithValue("@BranchID", BranID)
                        Sqlcmd.Parameters.AddWithValue("@MainAccountNo", MNO)
                        Sqlcmd.Parameters.AddWithValue("@VirualBalance", Val(VisuBa))
                        Rows = Sqlcmd.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                End If
                ' After a successful write, F moves to the parent number, and the loop ends when
                ' the parent is 0.
                If Rows > 0 Then
                    F = MNO
                    If F = 0 Then
                        Fl = 1
                    Else
                        Fl = 0
                    End If
                End If
                ' When neither the update nor the insert affected a row, the walk stops at this
                ' level.
                If Rows = 0 Then
                    Fl = 1
                End If
            Catch ex As Exception
            End Try
            ' Each level opens its own connection, which is closed at the end of the pass.
            Sqlcmd.Dispose()
            SqlConn.Close()
        Loop
    End Function

    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            ' The row colours follow the account depth from 1 to 5; other levels, such as the
            ' separator and total rows, get no row colour.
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

            ' The Sr column always keeps a dark blue background with white text, whatever the
            ' row's level colour.
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbBranchName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbBranchName.SelectionChangeCommitted
        Try
            ' Permissions are per user and branch, so changing the branch reloads PermissionString
            ' before the buttons are re-enabled.
            PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
            SetThisFormPermissions()
            Dim strpayD As String = ""
            Dim DsCustomer As New DataSet        'Defin DataSet
            ' Branch 0 leaves the account list unfiltered. Any other branch lists only accounts
            ' that have a balance row in that branch.
            If CmbBranchName.SelectedValue <> 0 Then
                strpayD = " And AccID in (select AccID from AccountBalance  where BranchID=" & CmbBranchName.SelectedValue & ")"
            End If


            strpayD = "SELECT AccID,AccName,AccNameEng FROM TreeAccount where AccID<>'0'" & strpayD
            Clsmain.filldataset(CmbAccountName, DsCustomer, strpayD, "1")

            CmbAccountName.SelectedValue = 0
            ' A TypeUser of 0 enables the maintenance button whatever the permissions allow.
            If Clsmain.GetEnter4("UsersData", "TypeUser", "UserID", UserLoginID) = 0 Then ' 0 Super User
                BtnMantOpen.Enabled = True

            End If
            FillCostCenter()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Loads the chosen branch's MainOrSub=1 balances from ViewChartOfAccount into table OpeBa,
    ''' numbered by ROW_NUMBER in the chosen order. The maintenance run uses these rows as its
    ''' source.
    ''' </summary>
    Private Sub FillGridMan()
        Try
            Dim STRO As String = ""

            Dim STRCon As String = ""
            If currentLanguage = "ar-Sa" Then
                STRCon = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                STRCon = " AccNameEng"
            End If
            If CmbOrder.SelectedIndex = 0 Then
                STRO = " Order By AccID"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                STRO = " Order By" & STRCon
            End If


            Ad = New SqlClient.SqlDataAdapter("Select ROW_NUMBER() OVER(" & STRO & ") as Sr,AccID," & STRCon & " as AccName,MainFinalAccount,VirualBalance ,BranchID as BranchIDR,LevelAccount,0 as E,MainAccountNo from dbo.ViewChartOfAccount where   BranchID=@BranchID and MainOrSub=1", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb, "OpeBa")
            DGVINVOICE.DataSource = Tb.Tables("OpeBa")
            FillData()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    Private Sub BTNUNDORECORD()
        ' On Yes, pending edits are dropped: read mode returns and the grid is reloaded from the
        ' database.
        Dim Answer As String = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If Answer = vbYes Then
            BTNENABLEDTRUE()
            Beep()
            FillGridSearch()
        End If
    End Sub
    Private Sub BtnMantOpen_Click(sender As Object, e As EventArgs) Handles BtnMantOpen.Click
        Dim Answer As String = MessageBox.Show(Clsmain.GetMsg("MentenVirBal") & vbNewLine & Clsmain.GetMsg("MenteOpenBalWait"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Answer = vbYes Then

            ' The order is required: sub-account balances are loaded first, then UpdateAndDelete
            ' zeroes the main accounts, then InsertTrans adds each sub balance back up its chain.
            ' The parent totals are rebuilt from zero this way.
            FillGridMan()
            UpdateAndDelete()
            InsertTrans()
            MessageBox.Show(Clsmain.GetMsg("MenteVirBalFinish"), Clsmain.GetMsg("HeaderRepN"))
            FillGridSearch()
        Else
            Exit Sub
        End If
    End Sub
    Sub UpdateAndDelete()
        Try
            Dim SqlConn As New SqlConnection
            SqlConn.ConnectionString = SqlConstring
            Dim Sqlcmd As New SqlCommand
            Sqlcmd.Connection = SqlConn
            SqlConn.Open()
            ' Sets VirualBalance to 0 for every MainOrSub=0 account of the branch and year; no
            ' rows are removed.
            Sqlcmd.CommandText = "Update  AccountBalance set  VirualBalance=0 where BranchID=@BranchID and FinancialID=@FinancialID and  accID in (Select AccID from  TreeAccount where MainOrSub=0) "
            Sqlcmd.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
            Sqlcmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            Sqlcmd.ExecuteNonQuery()
            Sqlcmd.Dispose()
            SqlConn.Close()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub InsertTrans()
        ' Each grid row adds its own balance to all of its ancestors.
        For Each dgvr As DataGridViewRow In Me.DGVINVOICE.Rows
            UpdateOpenBalance(dgvr.Cells("AccID").Value, Val(dgvr.Cells("VirualBalance").Value))
        Next
    End Sub
    ''' <summary>
    ''' Adds VisBal to each ancestor of AccID, walking up the parent chain. The first pass, where F
    ''' is still AccID, does not run the update, so the sub account's own value is not rewritten.
    ''' Example: after zeroing, a parent with subs of 30 and 20 ends at 30, then 50.
    ''' </summary>
    Function UpdateOpenBalance(ByVal AccID As String, ByVal VisBal As String)
        Dim MNO As String = 0
        Dim F As String = AccID
        Dim Fl As Integer = 0
        Dim Rows As Integer = 0
        Do While (Fl = 0)
            Dim SqlConn As New SqlConnection
            SqlConn.ConnectionString = SqlConstring
            If SqlConn.State = ConnectionState.Closed Then SqlConn.Open()
            Dim Sqlcmd As New SqlCommand
            Sqlcmd.Connection = SqlConn
            Sqlcmd.CommandType = CommandType.Text
            Try
                If F <> AccID Then
                    Sqlcmd.CommandText = " Update  [dbo].[AccountBalance] Set [VirualBalance]=@VirualBalance  where AccID=@AccID  and BranchID=@BranchID and FinancialID=@FinancialID"
                    Sqlcmd.Parameters.AddWithValue("@VirualBalance", Val(Clsmain.GetBalance(F, "VirualBalance", BranchID) + Val(VisBal)))
                    Sqlcmd.Parameters.AddWithValue("@AccID", F)
                    Sqlcmd.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
                    Sqlcmd.Parameters.AddWithValue("@FinancialID", FinancialID)
                    Rows = Sqlcmd.ExecuteNonQuery
                End If
                MNO = Clsmain.GetMainNo(F)
                ' A missing ancestor row is inserted, with its balance set to the stored figure
                ' plus VisBal.
                If Rows = 0 Then
                    Try
                        Sqlcmd.Parameters.Clear()
                        Sqlcmd.CommandText = "INSERT INTO AccountBalance ([AccID] ,[FinancialID] ,[BranchID] ,[StartDebit] ,[StartCredit],[BalanceDebit] ,[BalanceCredit],[MainAccountNo],[VirualBalance])   VALUES(@AccID,@FinancialID,@BranchID,0,0,0,0,@MainAccountNo,@VirualBalance)"
                        Sqlcmd.Parameters.AddWithValue("@AccID", F)
                        Sqlcmd.Parameters.AddWithValue("@FinancialID", FinancialID)
                        Sqlcmd.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
                        Sqlcmd.Parameters.AddWithValue("@MainAccountNo", MNO)
                        Sqlcmd.Parameters.AddWithValue("@VirualBalance", Val(Clsmain.GetBalance(F, "VirualBalance", BranchID)) + Val(VisBal))
                        Rows = Sqlcmd.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                End If
                F = MNO
                ' The walk ends when GetMainNo returns 0 for the current account.
                If F = 0 Then
                    Fl = 1
                Else
                    Fl = 0
                End If

            Catch ex As Exception
            End Try
            Sqlcmd.Dispose()
            SqlConn.Close()
        Loop
    End Function

    Private Sub CmbAccountName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbAccountName.KeyUp
        ' Pressing Ctrl opens the search form for accounts. A returned NOR of "0" means nothing
        ' was picked, and errors in this handler are skipped.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FRM As New BasicData.FrmSearchData
                FRM.Frm = "3"
                FRM.ShowDialog()
                If FRM.NOR <> "0" Then
                    CmbAccountName.SelectedValue = FRM.NOR
                    CmbAccountName.Focus()
                End If
        End Select
    End Sub
    Private Sub CmbBranchName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FRM As New BasicData.FrmSearchData
                FRM.Frm = "16"
                FRM.ShowDialog()
                If FRM.NOR <> "0" Then
                    CmbBranchName.SelectedValue = FRM.NOR
                    CmbBranchName.Focus()
                End If
        End Select
    End Sub
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FRM As New BasicData.FrmSearchData
                FRM.Frm = "1"
                FRM.ShowDialog()
                If FRM.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = FRM.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Renumbers Sr from 1 on every add, stopping at the dashed separator so the total rows stay
    ''' unnumbered.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim I As Integer = 1
            For Each dgvr As DataGridViewRow In Me.DGVINVOICE.Rows
                If (dgvr.IsNewRow <> True) Then
                    If dgvr.Cells("AccName").Value = "----------" Then
                        Exit For
                    End If
                    dgvr.Cells("Sr").Value = I
                    I += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
End Class
