' Maintains the list of alternative items for one main item, stored as ItemsAlternative rows keyed
' by AlterItem. The user picks the main item by number or by name, which loads its alternatives
' into the grid through the shared table Tb. Edit switches to an edit mode where rows are added,
' changed or removed only in memory. Save then replaces the stored list in one transaction by
' deleting every row for the main item and inserting the grid rows. BTNENABLEDTRUE (browse) and
' BtnEnableFalse (edit) keep the two modes, and the string DeleteROW carries the clicked grid row
' from the grid click to the add button. Option Compare Text makes every string comparison here
' case-insensitive, including the language checks and IsValis.
Option Compare Text
Imports System.Data.SqlClient
Imports Classes
Public Class FrmItemAlternative
    Private Clsmain As New ClsClasses
    Private ClsPer As New ClsPermissions
    ''' <summary>
    ''' X is set to True by BTNEDITRECORD and to False by NEWRECORD and BTNUNDORECORD.
    ''' </summary>
    Dim X As Boolean = True
    ''' <summary>
    ''' One table stays bound to the grid for the form's lifetime. Loaders clear and refill it
    ''' instead of replacing it, and BtnAddItem_Click appends to it. Its columns (ID, ItemID,
    ''' CmbItemNameD, AlterNotes) must therefore match the grid column names used throughout the
    ''' class.
    ''' </summary>
    Dim Tb As New DataTable
    ''' <summary>
    ''' Every load rebuilds the adapter and its command builder. Saving does not go through them,
    ''' because SaveRecord and DeleteRecord write with their own local commands.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim TbU As New DataSet
    Dim AdU As SqlDataAdapter
    Dim cmdU As SqlCommandBuilder
    ''' <summary>
    ''' Holds a grid row index as text, set by a cell click in edit mode. An empty value means no
    ''' row is chosen, so BtnAddItem_Click adds or merges a row instead of overwriting the clicked
    ''' one.
    ''' </summary>
    Dim DeleteROW As String = ""
    ''' <summary>
    ''' Order matters. BTNENABLEDTRUE enables Edit and Delete, SetThisFormPermissions inside it
    ''' narrows them, and ArchiveFiles runs last so an archive year disables editing whatever the
    ''' permissions. A preset ItemNo preselects that main item and is then cleared, so a later
    ''' opening of the form starts empty.
    ''' </summary>
    Private Sub FrmItemAlternative_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        ArchiveFiles()
        If ItemNo <> "" Then
            CmbItemsMainNo.Text = ItemNo
            ' SelectionChangeCommitted fires only on a user selection. Setting Text in code
            ' therefore has to call the handler directly to sync the name combo and load the grid.
            CmbItemsMainNo_SelectionChangeCommitted(sender, e)
            FillGridAdju()
            ItemNo = ""
        End If
        CmbItemsMainNo.Focus()
    End Sub
    ''' <summary>
    ''' Mirrors the layout horizontally: each direct child of a top-level Panel gets Left = panel
    ''' width − (Left + Width) and RightToLeft.Yes. Example: in a panel 800 wide, a control at Left
    ''' 100 with Width 200 moves to Left 500. Deeper nested controls and controls outside panels
    ''' keep their position.
    ''' </summary>
    Sub flipflop()
        For Each ctl As Control In Me.Controls
            Dim ctrlParent As Control = ctl
            ctrlParent = Nothing
            If TypeOf ctl Is Panel Then
                For Each childControl As Control In ctl.Controls
                    Dim ctrl = childControl
                    ctrl.Location = New Point(Val(ctl.Width - (childControl.Left + childControl.Width)), childControl.Top)
                    ctrl.RightToLeft = RightToLeft.Yes
                    ctrl = Nothing
                Next
            End If
        Next
        ' The grid is set back to left-to-right after its siblings are mirrored.
        DGVINVOICE.RightToLeft = RightToLeft.No
    End Sub
    ''' <summary>
    ''' When FYear is True the four editing buttons are disabled. ProcessCmdKey checks the same
    ''' Enabled flags, so F3, F5, F6 and F8 are blocked as well.
    ''' </summary>
    Sub ArchiveFiles()
        If FYear = True Then
            Me.BtnUndo.Enabled = False
            Me.BtnSave.Enabled = False
            Me.BtnEdit.Enabled = False
            Me.BtnDelete.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Edit and Delete follow two entries of the user's permission string. BTNENABLEDTRUE calls
    ''' this after enabling both, so every return to browse mode reapplies the limits.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 747)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 748)
    End Sub

    ''' <summary>
    ''' Fills the group combo from MainData with the name column of the current language, and in
    ''' English also mirrors the layout through flipflop. If currentLanguage matches neither value,
    ''' the combo stays empty and nothing is mirrored.
    ''' </summary>
    Private Sub FrmItemAlternative_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "2", CmbGruopName)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "2", CmbGruopName)
            flipflop()
        End If
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")
        FillComboBoxes()
    End Sub
    ''' <summary>
    ''' Fills the main item's name combo and number combo from Items. The number query selects
    ''' ItemID three times, so both the display and the value of that combo are the item number.
    ''' SelectedValue = 0 puts both on the value the rest of the form treats as no main item chosen.
    ''' </summary>
    Sub FillComboBoxes()
        Dim SqlFill As String
        Dim Sds As New DataSet
        SqlFill = "SELECT ItemID,ItemName,ItemNameEng FROM Items"
        Clsmain.filldataset(CmbItemMainName, Sds, SqlFill, "4")
        CmbItemMainName.SelectedValue = 0
        Dim Sds4 As New DataSet
        SqlFill = "SELECT ItemID,ItemID,ItemID FROM Items"
        Clsmain.filldataset(CmbItemsMainNo, Sds, SqlFill, "4")
        CmbItemsMainNo.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Lets a caller preselect a main item before the form is shown. The value goes into ItemNo,
    ''' which FrmItemAlternative_Shown consumes and clears.
    ''' </summary>
    Function GetItemNo(ItemR As String)
        ItemNo = ItemR
    End Function
    Private Sub FillGridAdju()
        Dim cmbncell As String = ""
        Dim cmbncell2 As String = ""
        If currentLanguage = "ar-Sa" Then
            cmbncell = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            cmbncell = "ItemNameEng"
        End If
        GetItemsDeta()
        ' With no main item chosen, the query filters on ID = 0 instead, which still returns the
        ' columns the grid binds to.
        If CmbItemsMainNo.SelectedValue = "0" Then
            Ad = New SqlDataAdapter("Select ID,ItemID,(select " & cmbncell & " from items where items.ItemID=ItemsAlternative.ItemID)  as CmbItemNameD,AlterNotes from ItemsAlternative where ID =0  ", SqlConstring)
        Else
            Ad = New SqlDataAdapter("Select ID,ItemID,(select " & cmbncell & " from items where items.ItemID=ItemsAlternative.ItemID)  as CmbItemNameD,AlterNotes from ItemsAlternative where AlterItem =@AlterItem", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@AlterItem", CmbItemsMainNo.Text)
        End If
        cmd = New SqlCommandBuilder(Ad)

        ' Clearing and refilling the same table keeps the grid binding, and any unsaved grid rows
        ' are discarded.
        Tb.Clear()
        Ad.Fill(Tb)
        DGVINVOICE.DataSource = Tb
    End Sub
    ''' <summary>
    ''' Acts only in edit mode, that is while Save is enabled. The clicked row index goes into
    ''' DeleteROW so a later add overwrites that row. A click in the Delete column removes the row
    ''' from the bound table after confirmation; the database changes only when SaveRecord rewrites
    ''' the list. Any other column copies the row into the input fields, and CmbItemNo_Leave fills
    ''' the name. Errors are swallowed.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            If BtnSave.Enabled = True Then
                DeleteROW = ""
                DeleteROW = e.RowIndex.ToString
                If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                    Dim DE As String
                    DE = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
                    If DE = vbYes Then
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        DeleteROW = ""
                        ClearText()
                        CmbItemNo.Focus()
                    End If
                Else
                    CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                    CmbItemNo_Leave(sender, e)
                    TxtNotesA.Text = DGVINVOICE.CurrentRow.Cells("AlterNotes").Value.ToString
                    CmbItemNo.Focus()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Attaching a handler stops the DataGridView from showing its default error dialog. The empty
    ''' Try leaves the bad value unreported.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Shortcut keys mirror the buttons: F3 edit, F4 import (gated by BtnExport), F5 save, F6 undo,
    ''' F8 delete, Escape close, each only while its button is enabled. The function returns False
    ''' on every path, so the key is still passed on to the focused control after the action runs.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If (keyData = Keys.F8) Then
            If BtnDelete.Enabled = True Then
                DELETERECORDmESSGE()
            Else
                Exit Function
            End If
        End If
        If (keyData = Keys.F6) Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
                Exit Function
            End If
        End If
        If (keyData = Keys.F3) Then
            If BtnEdit.Enabled = True Then
                BTNEDITRECORD()
            Else
                Exit Function
            End If
        End If
        If (keyData = Keys.F4) Then
            If BtnExport.Enabled = True Then
                ImportItems()
            Else
                Exit Function
            End If
        End If
        If (keyData = Keys.F5) Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
                Exit Function
            End If
        End If

        If (keyData = Keys.Escape) Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
                Exit Function
            End If
        End If

    End Function
    ''' <summary>
    ''' Browse mode: only Edit, Delete and Exit are active, and the grid fills the form with its
    ''' headers visible. All text and combo boxes are disabled, then the two main item combos are
    ''' re-enabled so the user can pick which list to view. DeleteROW is reset so no stale row index
    ''' carries into the next edit.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnExport.Enabled = False
        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True
        EnableFalseTextBox(Me)
        SetThisFormPermissions()
        DeleteROW = ""
        CmbItemsMainNo.Enabled = True
        CmbItemMainName.Enabled = True
        ' The group combo is always read-only; it only shows the main item's group as set by
        ' GetItemsDeta.
        CmbGruopName.Enabled = False
    End Sub
    ''' <summary>
    ''' Edit mode: Save, Undo and import become active. Exit is disabled, so neither the button nor
    ''' Escape closes the form. The grid docks to the bottom to make room for the input fields. The
    ''' main item combos are locked so the list being edited can't switch to another main item.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnExport.Enabled = True
        DGVINVOICE.Dock = DockStyle.Bottom
        DGVINVOICE.ColumnHeadersVisible = False
        EnableTrueTextBox(Me)
        ClearText()
        CmbItemsMainNo.Enabled = False
        CmbItemMainName.Enabled = False
        CmbGruopName.Enabled = False
    End Sub
    ''' <summary>
    ''' Walks depth-first through every container, so text and combo boxes nested inside panels are
    ''' reached too.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)

            If TypeOf ctrl Is TextBox Then
                CType(ctrl, TextBox).Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                CType(ctrl, ComboBox).Enabled = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same walk as EnableFalseTextBox but setting Enabled = True. BtnEnableFalse then locks the
    ''' main item combos again.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)

            If TypeOf ctrl Is TextBox Then
                CType(ctrl, TextBox).Enabled = True
            End If
            If TypeOf ctrl Is ComboBox Then
                CType(ctrl, ComboBox).Enabled = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Empties the top-level inputs and Tb, then enters edit mode with blank item fields.
    ''' </summary>
    Private Sub NEWRECORD()
        Try
            X = False
            CLEARDATA()
            Tb.Clear()
            BtnEnableFalse()
            CmbItemNo.Text = ""
            CmbItemName.Text = ""
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Clears only the form's direct children; text and combo boxes inside panels or other
    ''' containers keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
        Next
    End Sub

    Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Saving needs at least one grid row. Otherwise the user sees the enter-item message and
    ''' nothing is written.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If DGVINVOICE.Rows.Count > 0 Then
            SaveRecord()
        Else
            MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Deleting the whole list needs a chosen main item and a Yes answer. Users lacking permission
    ''' 581 must also pass the PIN dialog, which reports success through a nonzero P; P = 0 cancels
    ''' the delete.
    ''' </summary>
    Private Sub DELETERECORDmESSGE()
        If CmbItemsMainNo.SelectedValue <> "0" Then
            Dim DE As String
            DE = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If DE = vbYes Then
                Dim P As Integer = 0
                If ClsPer.HasPermission(PermissionString, 581) = False Then
                    Dim FRM2 As New FrmConfimPasswordPIN
                    FRM2.ShowDialog()
                    P = FRM2.P
                    If P = 0 Then
                        Exit Sub
                    End If
                End If
                DeleteRecord()
            Else
                Exit Sub
            End If
        Else
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
    ''' <summary>
    ''' Removes every ItemsAlternative row of the main item in one statement, logs the action
    ''' through SaveAllTransfer and reloads the now empty grid. A failure in the statement or the
    ''' logging is swallowed, and the connection is closed after the Try either way.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim cn As New SqlConnection
        cn.ConnectionString = SqlConstring()
        cn.Open()

        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandType = CommandType.Text
        Try
            cmd.Parameters.Clear()
            cmd.CommandText = "Delete ItemsAlternative where AlterItem=@AlterItem"
            cmd.Parameters.AddWithValue("@AlterItem", CmbItemsMainNo.Text)
            Dim effect As Integer = cmd.ExecuteNonQuery
            Clsmain.SaveAllTransfer("حذف أصناف بديلة", 5, 1, CmbItemsMainNo.Text, 0)
            Beep()
            FillGridAdju()
        Catch ex As Exception
        End Try
        cmd.Dispose()
        cn.Close()
    End Sub
    ''' <summary>
    ''' Replaces the stored list as a whole. Inside one transaction it deletes all rows for the main
    ''' item, then inserts one row per grid row, so rows removed in the grid disappear and edited
    ''' rows are rewritten. Any exception rolls back, which leaves the previous list intact and the
    ''' form in edit mode.
    ''' </summary>
    Sub SaveRecord()
        Dim cn As New SqlConnection
        cn.ConnectionString = SqlConstring()
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        Dim SqlTran As SqlTransaction = cn.BeginTransaction()
        cmd.Transaction = SqlTran
        cmd.CommandType = CommandType.Text
        Try
            cmd.CommandText = "Delete ItemsAlternative where AlterItem=@AlterItem"
            cmd.Parameters.AddWithValue("@AlterItem", CmbItemsMainNo.Text)
            Dim effect As Integer = cmd.ExecuteNonQuery
            cmd.Parameters.Clear()
            cmd.CommandText = "INSERT INTO ItemsAlternative ([AlterItem],[ItemID],[AlterNotes]) VALUES (@AlterItem,@ItemID,@AlterNotes)"
            ' The insert parameters are declared once and only their values change per row.
            ' AlterItem and ItemID are NVarChar(50), and the notes are NText.
            cmd.Parameters.Add("@AlterItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@AlterNotes", SqlDbType.NText).Direction = ParameterDirection.Input

            For Each row As DataGridViewRow In DGVINVOICE.Rows()
                ' The grid's new-row placeholder is skipped. ToString turns a DBNull notes cell
                ' into an empty string.
                If Not row.IsNewRow Then
                    cmd.Parameters(0).Value = CmbItemsMainNo.Text
                    cmd.Parameters(1).Value = row.Cells("ItemID").Value.ToString
                    cmd.Parameters(2).Value = row.Cells("AlterNotes").Value.ToString
                    effect = cmd.ExecuteNonQuery
                End If
            Next
            SqlTran.Commit()
            ' effect holds the row count of the last statement run. Example: three grid rows give
            ' three inserts and effect = 1 from the last one, so the form returns to browse mode
            ' and reloads. With no data rows, effect is the delete count; if that is 0, the
            ' transaction is committed but the form stays in edit mode.
            If effect > 0 Then
                Clsmain.SaveAllTransferItems("حذف أصناف بديلة", 5, 1, CmbItemsMainNo.Text, 0, "")
                BTNENABLEDTRUE()
                Beep()
                FillGridAdju()
            End If
        Catch ex As Exception
            SqlTran.Rollback()
        End Try
        cmd.Dispose()
        cn.Close()
    End Sub
    ''' <summary>
    ''' Editing requires a chosen main item and, for users lacking permission 581, a successful PIN
    ''' dialog. It then enters edit mode on the list FillGridAdju last loaded, so additions and
    ''' removals build on that content.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If CmbItemsMainNo.SelectedValue = "0" Then
            CmbItemsMainNo.Focus()
            MessageBox.Show(Clsmain.GetMsg("SelectEditItems"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If ClsPer.HasPermission(PermissionString, 581) = False Then
            Dim FRM2 As New FrmConfimPasswordPIN
            FRM2.ShowDialog()
            Dim P As Integer = FRM2.P
            If P = 0 Then
                Exit Sub
            End If
        End If
        X = True
        BtnEnableFalse()
        CmbItemNo.Focus()
    End Sub
    Private Sub BtnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub
    ''' <summary>
    ''' After confirmation, returns to browse mode and reloads the list from the database,
    ''' discarding unsaved grid changes.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim FF As String
        FF = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If FF = vbYes Then
            X = False
            BTNENABLEDTRUE()
            CLEARDATA()
            FillGridAdju()
        Else
            Exit Sub
        End If
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Clears only the three input fields for one alternative; the main item and the grid stay as
    ''' they are.
    ''' </summary>
    Sub ClearText()
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        TxtNotesA.Text = ""
    End Sub
    ''' <summary>
    ''' Returns the index, as text, of the first grid row whose ItemID equals i, or an empty string
    ''' when no row matches. Under Option Compare Text the match ignores case. Example: with rows A
    ''' and B, input B returns 1.
    ''' </summary>
    Function IsValis(ByVal i As String) As String
        Try
            IsValis = ""
            For Each row As DataGridViewRow In DGVINVOICE.Rows()
                If row.Cells("ItemID").Value = i Then
                    IsValis = row.Cells("ItemID").RowIndex.ToString
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Runs four checks in order and stops at the first failure. The item number must exist in
    ''' Items, and its StatsItems must not be 1, which is rejected as not active. A name must be
    ''' filled in, and the alternative's SelectedValue must differ from the main item's, so an item
    ''' can't be its own alternative.
    ''' </summary>
    Function ValidationsData() As Boolean
        ValidationsData = True
        If Clsmain.GetEnter4("Items", "ItemID", "ItemID", CmbItemNo.Text) = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            ValidationsData = False
            Exit Function
        End If
        If Clsmain.GetEnter4("Items", "StatsItems", "ItemID", CmbItemNo.Text) = "1" Then
            MessageBox.Show(Clsmain.GetMsg("NotActive"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            ValidationsData = False
            Exit Function
        End If
        If Len(CmbItemName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            ValidationsData = False
            Exit Function
        End If
        If CmbItemsMainNo.SelectedValue = CmbItemNo.SelectedValue Then
            MessageBox.Show(Clsmain.GetMsg("NoteAddItemAlter"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            ValidationsData = False
            Exit Function
        End If
    End Function
    ''' <summary>
    ''' Overwrites the three visible cells of row ROW with the input fields, then clears the fields.
    ''' ROW arrives as a text index from DeleteROW or IsValis and is converted to Integer. An
    ''' out-of-range index is swallowed.
    ''' </summary>
    Function EditInvoice(ROW As Integer)
        Try
            DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
            DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
            DGVINVOICE.Rows(ROW).Cells("AlterNotes").Value = TxtNotesA.Text
            ClearText()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' After validation, a row chosen by a grid click (DeleteROW) is overwritten. Otherwise an item
    ''' already in the grid is updated in place instead of being added twice, and a new item becomes
    ''' a new row in Tb with the current cell moved to the end. Example: the grid holds A and B, no
    ''' row is clicked, and the user enters B with new notes; IsValis returns 1, so row 1 gets the
    ''' notes.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        Dim IN2D As Integer = 0
        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
            Exit Sub
        End If
        Try
            If ValidationsData() = True Then
                If Not DeleteROW = "" Then
                    EditInvoice(DeleteROW)
                End If
                If DeleteROW = "" Then
                    If IsValis(CmbItemNo.Text) = "" Then
                        Dim Rw As DataRow = Tb.NewRow
                        Rw!ItemID = CmbItemNo.Text
                        Rw!CmbItemNameD = CmbItemName.Text
                        Rw!AlterNotes = TxtNotesA.Text
                        Tb.Rows.Add(Rw)
                        DGVINVOICE.DataSource = Tb
                        MoveRow(1)
                    Else
                        EditInvoice(IsValis(CmbItemNo.Text))
                    End If
                End If
                ClearText()
                CmbItemNo.Focus()
                DeleteROW = ""
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Makes the last grid row, column 0, current so the newly appended row is in view.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim n As Integer = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE(0, n)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Renumbers the S column 1, 2, 3 … over every data row whenever rows are added; the new-row
    ''' placeholder gets no number. Numbers are refreshed only on additions.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim SR As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows()
                If Not row.IsNewRow Then
                    row.Cells("S").Value = SR
                    SR += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnExport.Click
        ImportItems()
    End Sub
    ''' <summary>
    ''' Copies another main item's alternatives into the grid. FrmSearchData with Frm = 4 returns
    ''' the chosen item in NOR, empty on cancel. The rows belong to the current main item only once
    ''' SaveRecord inserts them under it. This is reachable only in edit mode, since BtnExport is
    ''' enabled only there.
    ''' </summary>
    Sub ImportItems()
        Dim FRM22 As New FrmSearchData
        FRM22.Frm = "4"
        FRM22.ShowDialog()
        If FRM22.NOR = "" Then
            Exit Sub
        End If
        FillGridSearchUnitImport(FRM22.NOR)
    End Sub
    ''' <summary>
    ''' Runs the same query as FillGridAdju, keyed by the searched item. Tb is cleared first, so the
    ''' imported rows replace the grid content instead of being appended.
    ''' </summary>
    Private Sub FillGridSearchUnitImport(ByVal ItemNoR As String)
        Try
            Dim cmbncell As String = ""
            If currentLanguage = "ar-Sa" Then
                cmbncell = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                cmbncell = "ItemNameEng"
            End If
            Ad = New SqlDataAdapter("Select ID,ItemID,(select " & cmbncell & " from items where items.ItemID=ItemsAlternative.ItemID)  as CmbItemNameD,AlterNotes from ItemsAlternative where AlterItem =@AlterItem", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@AlterItem", ItemNoR)
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb)
            DGVINVOICE.DataSource = Tb
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Item numbers are typed with the English keyboard layout.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Resolves the typed item number to its name in the current language. An unknown number shows
    ''' a message, clears both fields and returns focus here. The grid click also calls this to show
    ''' the clicked row's name.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        Try
            If CmbItemNo.Text.Trim <> "" Then
                Dim msg As String = ""
                If currentLanguage = "ar-Sa" Then
                    msg = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    msg = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If
                If msg = "" Then
                    MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbItemNo.Text = ""
                    CmbItemName.Text = ""
                    CmbItemNo.Focus()
                    Exit Sub
                Else
                    CmbItemName.Text = msg
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The name and notes fields switch the keyboard to the language of the interface.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus, TxtNotesA.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
    ''' <summary>
    ''' Works in reverse of CmbItemNo_Leave: finds the item number for the typed name. An unknown
    ''' name clears both fields.
    ''' </summary>
    Private Sub CmbItemName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        Try
            If CmbItemName.Text.Trim <> "" Then
                Dim msg As String = ""
                If currentLanguage = "ar-Sa" Then
                    msg = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    msg = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If
                If msg = "" Then
                    MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbItemNo.Text = ""
                    CmbItemName.Text = ""
                    CmbItemName.Focus()
                    Exit Sub
                Else
                    CmbItemNo.Text = msg
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Enter moves on to the notes only when a name is present. Ctrl opens the item search seeded
    ''' with the typed name; a chosen item fills the number and name, while a cancel keeps focus
    ''' here. On Error Resume Next ignores any failure in these steps.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemName.Text.Trim = "" Then
                    CmbItemName.Focus()
                    Exit Sub
                Else
                    TxtNotesA.Focus()
                End If
            Case Keys.ControlKey
                If CmbItemName.Text.Trim = "" Then
                Else
                    Dim FRM3 As New FrmSearchItemsAll
                    FRM3.GETITEMSNO(CmbItemName.Text, "")
                    FRM3.ShowDialog()
                    If FRM3.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                    Else
                        CmbItemNo.Text = FRM3.ItemSearchNo
                        CmbItemName.Text = FRM3.ItemSearchName
                        TxtNotesA.Focus()
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Enter in the notes moves focus to the add button, which ends the number, name, notes
    ''' sequence.
    ''' </summary>
    Private Sub TxtNotesA_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNotesA.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' When GetUnitBarcode returns 1 for the typed text, Enter goes straight to the notes;
    ''' otherwise an empty number keeps focus here. Ctrl opens the item search seeded with the typed
    ''' number.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    TxtNotesA.Focus()
                Else
                    If CmbItemNo.Text.Trim = "" Then
                        CmbItemNo.Focus()
                        Exit Sub
                    Else
                        TxtNotesA.Focus()
                    End If
                End If
            Case Keys.ControlKey
                If CmbItemNo.Text.Trim = "" Then
                Else
                    Dim FRM3 As New FrmSearchItemsAll
                    FRM3.GETITEMSNO("", CmbItemNo.Text)
                    FRM3.ShowDialog()
                    If FRM3.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbItemNo.Text = FRM3.ItemSearchNo
                        CmbItemName.Text = FRM3.ItemSearchName
                        TxtNotesA.Focus()
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Enter moves to the main name combo. Ctrl opens the search form and writes its NOR result
    ''' into the combo even when it is empty, then runs the selection handler to sync the name and
    ''' reload the grid.
    ''' </summary>
    Private Sub CmbItemsMainNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemsMainNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemMainName.Focus()
            Case Keys.ControlKey
                Dim FRM23 As New FrmSearchData
                FRM23.Frm = "4"
                FRM23.ShowDialog()
                CmbItemsMainNo.Text = FRM23.NOR
                CmbItemsMainNo_SelectionChangeCommitted(sender, e)
        End Select
    End Sub
    ''' <summary>
    ''' Ctrl runs the same search as the number combo; Enter moves focus to the alternative's number
    ''' field.
    ''' </summary>
    Private Sub CmbItemMainName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemMainName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
            Case Keys.ControlKey
                Dim FRM23 As New FrmSearchData
                FRM23.Frm = "4"
                FRM23.ShowDialog()
                CmbItemsMainNo.Text = FRM23.NOR
                CmbItemsMainNo_SelectionChangeCommitted(sender, e)
        End Select
    End Sub
    ''' <summary>
    ''' Syncs the name combo from the chosen number in the current language, or resets it to 0 when
    ''' no item is chosen, then reloads the grid.
    ''' </summary>
    Private Sub CmbItemsMainNo_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemsMainNo.SelectionChangeCommitted
        If CmbItemsMainNo.SelectedValue = "0" Then
            CmbItemMainName.SelectedValue = 0
        Else
            If currentLanguage = "ar-Sa" Then
                CmbItemMainName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemsMainNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                CmbItemMainName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemsMainNo.Text)
            End If
        End If
        FillGridAdju()
    End Sub
    ''' <summary>
    ''' Mirrors the number handler: looks up the number from the chosen name, then reloads the grid.
    ''' </summary>
    Private Sub CmbItemMainName_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemMainName.SelectionChangeCommitted
        If CmbItemMainName.SelectedValue = "0" Then
            CmbItemsMainNo.SelectedValue = 0
        Else
            If currentLanguage = "ar-Sa" Then
                CmbItemsMainNo.Text = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemMainName.Text)
            ElseIf currentLanguage = "en-Us" Then
                CmbItemsMainNo.Text = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemMainName.Text)
            End If
        End If
        FillGridAdju()
    End Sub

    ''' <summary>
    ''' Reads the main item's group code and selects it in the read-only group combo. The
    ''' concatenation turns SelectedValue into a string for the parameter. Failures are swallowed,
    ''' and the combo is left unchanged when no row is read.
    ''' </summary>
    Public Sub GetItemsDeta()
        Try
            If CmbItemsMainNo.SelectedValue <> "0" Then
                Dim Cn As New SqlConnection
                Cn.ConnectionString = SqlConstring()
                Dim SqlCmd As New SqlCommand
                SqlCmd.Connection = Cn
                Cn.Open()
                SqlCmd.CommandText = "SELECT MDCodeUnit,MDCodeGroup FROM Items WHERE  ItemID=@ItemID "
                SqlCmd.Parameters.AddWithValue("@ItemID", CmbItemsMainNo.SelectedValue & "")
                Dim DRRRR As SqlDataReader = SqlCmd.ExecuteReader
                If DRRRR.Read Then
                    CmbGruopName.SelectedValue = DRRRR("MDCodeGroup")
                End If
                SqlCmd.Dispose()
                DRRRR.Close()
                Cn.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Enter moves focus to the add button.
    ''' </summary>
    Private Sub CmbBatchNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
        End Select
    End Sub

    Private Sub CmbItemName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbItemName.SelectedIndexChanged

    End Sub

    Private Sub CmbItemNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbItemNo.SelectedIndexChanged

    End Sub
End Class
