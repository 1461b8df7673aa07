' Edits the list of component items linked to a main item and one of its units, stored as
' ItemsJoin rows keyed by JoinItem and JoinUnitID. Choosing the main item, by number or by name,
' and then its unit reloads the grid from ItemsJoin into the shared table Tb. In edit mode the
' item, unit, quantity and batch inputs build or change grid rows through BtnAddItem, which merges
' duplicates or overwrites a clicked row. Save then replaces every stored row for that item/unit
' pair with the grid's rows in one transaction. Buttons switch between a browse layout and an edit
' layout, and the function keys run the same actions only while the matching button is enabled.
' Option Compare Text makes the string comparisons in this file, including the item/unit/batch
' match in IsValis, ignore letter case.
Option Compare Text
Public Class FrmItemJoins
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' Backing table for DGVINVOICE. Each reload clears it and fills it again rather than replacing
    ''' it, so the grid stays bound to this one instance and rows added by BtnAddItem go into the
    ''' same table that SaveRecord later reads through the grid.
    ''' </summary>
    Dim Tb As New DataTable
    ''' <summary>
    ''' Rebuilt by FillGridAdju and FillGridSearchUnitImport on each load. This file only uses its
    ''' select command to fill Tb.
    ''' </summary>
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Written by the item search dialogs opened from CmbItemNo and CmbItemName.
    ''' </summary>
    Dim WareID As String = ""
    ''' <summary>
    ''' Set True when editing starts and False on NEWRECORD and undo.
    ''' </summary>
    Dim X As Boolean = True
    ''' <summary>
    ''' Grid row index, as text, of the row last clicked while editing. Empty means the next add
    ''' appends a row or merges into a matching one; non-empty means it overwrites that row.
    ''' BtnAddItem resets it after each add.
    ''' </summary>
    Dim DeleteROW As String = ""

    ''' <summary>
    ''' Loads the permission string for the current user and branch before BTNENABLEDTRUE runs,
    ''' because SetThisFormPermissions reads it from there. ArchiveFiles comes after BTNENABLEDTRUE
    ''' so that its disables are not undone. If another form stored an item number through
    ''' GetItemNo, that item opens directly and ItemNo is cleared so a later opening does not reuse
    ''' it.
    ''' </summary>
    Private Sub FrmItemJoins_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString",
                             "UserID", UserLoginID,
                             "BranchID", BranchID)
        BTNENABLEDTRUE()
        ArchiveFiles()
        If ItemNo <> "" Then
            CmbItemsMainNo.Text = ItemNo
            ' Calling the selection handler by hand fills the main item name, its unit list and
            ' the grid, as if the user had picked the number.
            CmbItemsMainNo_SelectionChangeCommitted(sender, e)
            FillGridAdju()
            ItemNo = ""
        End If
        CmbItemsMainNo.Focus()
    End Sub
    ''' <summary>
    ''' Mirrors the layout for English: each child of every top-level Panel moves so its distance
    ''' from the right edge becomes its distance from the left. Example: in a 500-wide panel, a
    ''' control at Left 20 with Width 100 moves to 500 - (20 + 100) = 380. Controls nested deeper
    ''' than a panel's direct children are not moved.
    ''' </summary>
    Sub flipflop()
        Dim cn As Control
        For Each cn In Me.Controls
            Dim pn As Control = cn
            pn = Nothing

            If TypeOf cn Is Panel Then
                Dim t As Control
                For Each t In cn.Controls
                    With t
                        .Location = New Point(Val(cn.Width - (t.Left + t.Width)), t.Top)
                        .RightToLeft = RightToLeft.Yes
                    End With
                Next
            End If
        Next
        ' The grid is the one control reset to left-to-right after the mirroring.
        DGVINVOICE.RightToLeft = RightToLeft.No
    End Sub
    ''' <summary>
    ''' When the global FYear flag is True, every button that changes data is disabled, leaving
    ''' find, export state and exit as BTNENABLEDTRUE set them.
    ''' </summary>
    Sub ArchiveFiles()
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Runs at the end of BTNENABLEDTRUE, so each return to browse mode replaces the blanket True
    ''' given to edit and delete with the result of the permission checks.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        ' need permissions: Edit
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 636)
        ' need permissions: delete
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 637)
    End Sub
    ''' <summary>
    ''' Unit and group combos are filled from the Arabic name column (MName) or the English one
    ''' (MNameEng), chosen by currentLanguage. Any other language value leaves them unfilled and
    ''' skips the mirroring.
    ''' </summary>
    Private Sub FrmItemJoins_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "2", CmbGruopName)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "2", CmbGruopName)
            flipflop()
        End If
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")
        FillComboBoxes()
    End Sub
    ''' <summary>
    ''' Fills both main-item selectors from Items: the name combo and a number combo whose query
    ''' selects ItemID in all three columns. Both selectors are set to 0, the value the selection
    ''' handlers and FillGridAdju treat as "no main item".
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim ds11 As New DataSet
        Dim qu As String

        qu = "SELECT ItemID,ItemName,ItemNameEng FROM Items"
        Clsmain.filldataset(CmbItemMainName, ds11, qu, "4")
        CmbItemMainName.SelectedValue = 0

        Dim ds As New DataSet
        qu = "SELECT ItemID,ItemID,ItemID FROM Items"
        Clsmain.filldataset(CmbItemsMainNo, ds11, qu, "4")
        CmbItemsMainNo.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Only stores the number in the shared ItemNo. It has an effect only if it is called before
    ''' the form's Shown event, which consumes ItemNo.
    ''' </summary>
    Function GetItemNo(ItemR As String)
        ItemNo = ItemR
    End Function
    ''' <summary>
    ''' Reloads the grid for the selected main item and main unit. It also sets the group combo and
    ''' the hide-price checkbox from the loaded data.
    ''' </summary>
    Private Sub FillGridAdju()
        Dim ItemNameGrid As String = ""
        Dim Notes As String = ""
        If currentLanguage = "ar-Sa" Then
            ' SQL expression for the grid's name column: the item name, with " # " and the batch
            ' number appended when BatchNo is not empty. It is concatenated into the query text
            ' because it is a fixed expression, not user input.
            ItemNameGrid = "Case When  BatchNo ='' then ItemName  else ItemName +' # '+ BatchNo end"
        ElseIf currentLanguage = "en-Us" Then
            ItemNameGrid = "Case When  BatchNo ='' then ItemNameEng  else ItemNameEng +' # '+ BatchNo end"
        End If
        ' The group combo shows the main item's MDCodeGroup. It is always disabled, so the user
        ' only reads it.
        If CmbItemsMainNo.SelectedValue <> "0" Then CmbGruopName.SelectedValue = Clsmain.GetEnter4("Items",
                                       "MDCodeGroup", "ItemID", CmbItemsMainNo.SelectedValue)
        If CmbItemsMainNo.SelectedValue = "0" Then
            ' With no main item, the query filters on ID = 0. This gives Tb its columns, so
            ' BtnAddItem can still create rows with the right fields.
            Ad = New SqlClient.SqlDataAdapter("Select ID,ItemID,(select " & ItemNameGrid & " from items where items.ItemID=ItemsJoin.ItemID)  as CmbItemNameD,UnitID,Quantity,BatchNo,HidePriceJoin,HidePriceMain from ItemsJoin where ID =0 ", SqlConstring)
        Else
            ' Join rows are stored per main item number and main unit, so changing either selector
            ' calls this method again.
            Ad = New SqlClient.SqlDataAdapter("Select ID,ItemID,(select " & ItemNameGrid & " from items where items.ItemID=ItemsJoin.ItemID)  as CmbItemNameD,UnitID,Quantity,BatchNo,HidePriceJoin,HidePriceMain from ItemsJoin where JoinItem =@JoinItem and JoinUnitID=@JoinUnitID", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@JoinItem", CmbItemsMainNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@JoinUnitID", CmbUnitMain.SelectedValue)
        End If
        cmd = New SqlClient.SqlCommandBuilder(Ad)
        ' Clear drops the rows but keeps the columns. Fill then adds rows to the same table, which
        ' keeps the binding intact.
        Tb.Clear()
        Ad.Fill(Tb)
        DGVINVOICE.DataSource = Tb
        ' The checkbox takes HidePriceJoin from the first row only. The bit column's
        ' "True"/"False" text converts implicitly to Boolean. SaveRecord writes the checkbox value
        ' back to every row.
        If Tb.Rows.Count > 0 Then ChJoinItem.Checked = Tb.Rows(0)("HidePriceJoin").ToString
        FillData()
    End Sub
    ''' <summary>
    ''' Lets through digits (codes 48–57), '.' (46) and Backspace (8), and swallows any other key.
    ''' Because several dots can still be typed, later Val calls read only the leading number, for
    ''' example "1.2.3" gives 1.2.
    ''' </summary>
    Private Sub TxtQty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtQty.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        Else
            If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Else
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Acts only in edit mode, which is when Save is enabled. Clicking the Delete column removes
    ''' that row after confirmation. Clicking any other cell loads the row into the inputs and
    ''' records its index in DeleteROW, so the next add overwrites that row. Exceptions are ignored,
    ''' including the header row's index of -1.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            If BtnSave.Enabled = True Then
                DeleteROW = ""
                DeleteROW = e.RowIndex.ToString
                If e.ColumnIndex = DGVINVOICE.Columns.Item("Delete").Index Then
                    Dim s1 As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"),
                   MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3,
                   MessageBoxOptions.RightAlign)
                    If s1 = vbYes Then
                        ' DeleteROW is text and converts implicitly to the integer row index.
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        FillData()
                        ' Cleared so the next add appends or merges again instead of targeting a
                        ' row that is now gone.
                        DeleteROW = ""
                        ClearText()
                        CmbItemNo.Focus()
                    End If
                Else
                    CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells.Item("ItemID").Value.ToString
                    ' Calling the Leave handler fills the name, the unit list for this item and
                    ' branch, and the batch list. The unit can only be selected after that list
                    ' exists.
                    CmbItemNo_Leave(sender, e)
                    CmbUnitName.SelectedValue = DGVINVOICE.CurrentRow.Cells.Item("UnitID").Value.ToString
                    Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbBatchNo)
                    TxtQty.Text = DGVINVOICE.CurrentRow.Cells.Item("Quantity").Value.ToString
                    TxtQty.Focus()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Handling the event at all stops the grid's default error dialog when a cell value does not
    ''' fit its column. The handler itself does nothing.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try

    End Sub
    ''' <summary>
    ''' Keyboard shortcuts: F8 delete, F6 undo, F7 find, F3 edit, F4 import, F5 save, Esc close.
    ''' Each runs only while its button is enabled, so the shortcuts follow the same mode and
    ''' permission state as the buttons. The function never assigns a result, so it returns False
    ''' and the key still goes through normal processing.
    ''' </summary>
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If (keyData = (Keys.F8)) Then
            If BtnDelete.Enabled = True Then
                DELETERECORDmESSGE()
            Else
            End If
        End If
        If (keyData = (Keys.F6)) Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
            End If
        End If
        If (keyData = (Keys.F7)) Then

            If BtnFind.Enabled = True Then
                BTNFINDRECORD()
            Else
            End If
        End If
        If (keyData = (Keys.F3)) Then
            If BtnEdit.Enabled = True Then
                BTNEDITRECORD()
            Else
            End If
        End If
        If (keyData = (Keys.F4)) Then
            If BtnExport.Enabled = True Then
                ImportItems()
            Else
            End If
        End If
        If (keyData = (Keys.F5)) Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
            End If
        End If
        If (keyData = (Keys.Escape)) Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
            End If
        End If
    End Function
    ''' <summary>
    ''' Browse mode. The grid fills the form, and every TextBox and ComboBox in the control tree is
    ''' disabled. The main item and main unit selectors are then re-enabled, so they must come after
    ''' EnableFalseTextBox. Permissions are applied after edit and delete are set to True, so they
    ''' have the final say.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnFind.Enabled = True
        BtnDelete.Enabled = True
        BtnExport.Enabled = False
        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True
        EnableFalseTextBox(Me)
        SetThisFormPermissions()
        DeleteROW = ""
        CmbItemsMainNo.Enabled = True
        CmbItemMainName.Enabled = True
        CmbUnitMain.Enabled = True
        CmbGruopName.Enabled = False
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
    End Sub
    ''' <summary>
    ''' Edit mode. Save, undo and import are enabled, the grid docks to the bottom to leave room for
    ''' the inputs, and the entry fields are cleared. The main item and unit selectors are locked,
    ''' so the JoinItem/JoinUnitID pair that SaveRecord deletes and reinserts cannot change while
    ''' rows are being edited.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnFind.Enabled = False
        BtnDelete.Enabled = False
        BtnExport.Enabled = True
        DGVINVOICE.Dock = DockStyle.Bottom
        DGVINVOICE.ColumnHeadersVisible = False
        EnableTrueTextBox(Me)
        ClearText()
        CmbItemsMainNo.Enabled = False
        CmbItemMainName.Enabled = False
        CmbUnitMain.Enabled = False
        CmbGruopName.Enabled = False
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first, so TextBoxes and ComboBoxes inside panels and group
    ''' boxes are disabled too.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each cnt As Control In root.Controls
            EnableFalseTextBox(cnt)
            If TypeOf cnt Is TextBox Then
                DirectCast(cnt, TextBox).Enabled = False
            End If
            If TypeOf cnt Is ComboBox Then
                DirectCast(cnt, ComboBox).Enabled = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox for enabling the same controls.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each cnt As Control In root.Controls
            EnableTrueTextBox(cnt)
            If TypeOf cnt Is TextBox Then
                DirectCast(cnt, TextBox).Enabled = True
            End If
            If TypeOf cnt Is ComboBox Then
                DirectCast(cnt, ComboBox).Enabled = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Starts an empty list: clears the top-level inputs and the grid's table, then switches to
    ''' edit mode.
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
    ''' Blanks only TextBoxes and ComboBoxes that are direct children of the form. Controls inside
    ''' containers keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        Dim cn As Control
        For Each cn In Me.Controls
            If TypeOf cn Is TextBox Or TypeOf cn Is ComboBox Then
                cn.Text = ""
            End If
        Next
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Saves only when the grid reports rows. Otherwise it shows the "enter item" message.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If DGVINVOICE.Rows.Count > 0 Then
            SaveRecord()
        Else
            MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub
    ''' <summary>
    ''' Needs CmbItemNo to hold a value other than "0", then a Yes on the confirmation. Users
    ''' without permission 581 must also pass the PIN dialog, and the method stops when that
    ''' dialog's P is 0.
    ''' </summary>
    Private Sub DELETERECORDmESSGE()

        If CmbItemNo.SelectedValue <> "0" Then
            Dim s1 As String = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"),
            MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3,
            MessageBoxOptions.RightAlign)
            If s1 = vbYes Then
                If Not ClsPer.HasPermission(PermissionString, 581) Then : Dim fConfirmPass As New Classes.FrmConfimPasswordPIN()
                    fConfirmPass.ShowDialog()
                    If fConfirmPass.P = 0 Then Exit Sub
                End If
                DeleteRecord()
            Else
                Exit Sub
            End If
        Else
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
    ''' <summary>
    ''' Removes every ItemsJoin row for the current main item and unit, logs the action through
    ''' SaveAllTransfer, and reloads the grid, which then shows the empty list. A failure in the
    ''' delete skips the log and the reload. The connection is opened before the Try and closed
    ''' after it.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim n As Integer
        Dim cn As New SqlClient.SqlConnection
        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = cn
        cmd.CommandType = CommandType.Text

        Try
            cmd.Parameters.Clear()
            cmd.CommandText = "Delete ItemsJoin where JoinItem=@JoinItem and JoinUnitID=@JoinUnitID"
            cmd.Parameters.AddWithValue("@JoinItem", CmbItemsMainNo.Text)
            cmd.Parameters.AddWithValue("@JoinUnitID", CmbUnitMain.SelectedValue)
            n = cmd.ExecuteNonQuery
            Clsmain.SaveAllTransfer("حذف أصناف ملحقة", 5, 1, CmbItemsMainNo.Text, 0)
            Beep()
            FillGridAdju()
        Catch ex As Exception
        End Try
        cmd.Dispose()
        cn.Close()
    End Sub

    ''' <summary>
    ''' Replace-all save inside one transaction: first delete the stored rows for this main item and
    ''' unit, then insert one row per grid row. Any exception rolls back both steps, so the
    ''' previously stored list stays unchanged.
    ''' </summary>
    Public Sub SaveRecord()
        Dim n As Integer
        Dim cn As New SqlClient.SqlConnection
        cn.ConnectionString = SqlConstring
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = cn
        Dim tran As SqlClient.SqlTransaction
        tran = cn.BeginTransaction
        cmd.Transaction = tran
        cmd.CommandType = CommandType.Text
        Try
            cmd.CommandText = "Delete ItemsJoin where JoinItem=@JoinItem and JoinUnitID=@JoinUnitID"
            cmd.Parameters.AddWithValue("@JoinItem", CmbItemsMainNo.Text)
            cmd.Parameters.AddWithValue("@JoinUnitID", CmbUnitMain.SelectedValue)
            n = cmd.ExecuteNonQuery
            ' The delete added @JoinItem and @JoinUnitID with AddWithValue. Without clearing them,
            ' adding those names again for the insert would leave duplicate parameters on the
            ' command.
            cmd.Parameters.Clear()
            cmd.CommandText = "INSERT INTO ItemsJoin ([JoinItem],[ItemID],[UnitID],[Quantity],[Price],[Notes],[HidePriceJoin],[HidePriceMain],[BatchNo],[QtyFixed],[JoinUnitID]) VALUES (@JoinItem,@ItemID,@UnitID,@Quantity,@Price,@Notes,@HidePriceJoin,@HidePriceMain,@BatchNo,@QtyFixed,@JoinUnitID)"
            ' Parameters are added in the column order of the INSERT, and the loop below sets them
            ' by position 0–10. Any reordering here has to be matched in the loop.
            cmd.Parameters.Add("@JoinItem", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@UnitID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Quantity", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Price", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@Notes", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@HidePriceJoin", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@HidePriceMain", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@QtyFixed", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@JoinUnitID", SqlDbType.Int).Direction = ParameterDirection.Input

            For Each row As DataGridViewRow In DGVINVOICE.Rows
                ' Skips the grid's placeholder row for new entries.
                If Not row.IsNewRow Then
                    cmd.Parameters(0).Value = CmbItemsMainNo.Text
                    cmd.Parameters(1).Value = row.Cells("ItemID").Value.ToString
                    cmd.Parameters(2).Value = row.Cells("UnitID").Value.ToString
                    cmd.Parameters(3).Value = Val(row.Cells("Quantity").Value)
                    ' Price is always 0 and Notes always empty. HidePriceMain and QtyFixed are
                    ' always False. HidePriceJoin comes from the one checkbox for every row.
                    cmd.Parameters(4).Value = 0
                    cmd.Parameters(5).Value = ""
                    cmd.Parameters(6).Value = ChJoinItem.Checked
                    cmd.Parameters(7).Value = False
                    cmd.Parameters(8).Value = row.Cells("BatchNo").Value.ToString
                    cmd.Parameters(9).Value = False
                    cmd.Parameters(10).Value = CmbUnitMain.SelectedValue
                    ' n keeps only the last count: the last insert's, or the delete's when no data
                    ' row was inserted.
                    n = cmd.ExecuteNonQuery
                End If
            Next
            tran.Commit()
            ' The commit happens before this test, so a count of 0 keeps the saved data but skips
            ' the log, the return to browse mode and the reload.
            If n > 0 Then
                Clsmain.SaveAllTransferItems("إضافةأصناف ملحقة", 5, 1, CmbItemsMainNo.Text, 0, "")
                BTNENABLEDTRUE()
                Beep()
                FillGridAdju()
            End If
        Catch ex As Exception
            tran.Rollback()
        End Try
        cmd.Dispose()
        cn.Close()
    End Sub
    ''' <summary>
    ''' Needs a main item to be selected. Without permission 581 the PIN dialog must also succeed.
    ''' Edit mode then clears the entry fields and puts focus on the component item number.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If CmbItemsMainNo.SelectedValue = "0" Then : CmbItemsMainNo.Focus()
            MessageBox.Show(Clsmain.GetMsg("SelectEditItems"), Clsmain.GetMsg("HeaderRepN"))
        Else
            If Not ClsPer.HasPermission(PermissionString, 581) Then : Dim fConfirmPass As New Classes.FrmConfimPasswordPIN()
                fConfirmPass.ShowDialog()
                If fConfirmPass.P = 0 Then Exit Sub
            End If
            X = True
            BtnEnableFalse()
            CmbItemNo.Focus()
        End If
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub
    ''' <summary>
    ''' After a Yes, returns to browse mode and reloads the grid from the database, which discards
    ''' any grid changes that were not saved.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim s As String = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"),
        MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3,
        MessageBoxOptions.RightAlign)
        If s = vbYes Then
            X = False
            BTNENABLEDTRUE()
            CLEARDATA()
            FillGridAdju()
        End If
    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Clears only the item and quantity inputs. The unit and batch selections keep their values
    ''' until the next item lookup refills them.
    ''' </summary>
    Sub ClearText()
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        TxtQty.Text = ""
    End Sub
    ''' <summary>
    ''' Copies UnitID into the CmbUnitD combo column so each row shows its unit name. New and loaded
    ''' rows have no CmbUnitD value of their own, so this runs after every load and every add or
    ''' removal.
    ''' </summary>
    Private Sub FillData()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If Not row.IsNewRow Then
                row.Cells.Item("CmbUnitD").Value = row.Cells.Item("UnitID").Value
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns the index, as text, of the first grid row with the same item, unit and batch, or ""
    ''' if none matches. Example: if row 2 matches, the result is "2" and BtnAddItem merges into it.
    ''' Errors are swallowed and leave the result as set so far.
    ''' </summary>
    Function IsValis(i As String, i1 As String, i2 As String) As String
        Try
            IsValis = ""
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.Cells.Item("ItemID").Value = i And row.Cells.Item("UnitID").Value = i1 And
                    row.Cells.Item("BatchNo").Value = i2 Then
                    IsValis = row.Cells.Item("ItemID").RowIndex.ToString
                    Exit Function
                End If
            Next
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows a message and focuses the
    ''' field concerned. The item must exist and have a StatsItems value other than "1", name and
    ''' unit must be filled, the component must differ from the main item, and the quantity must be
    ''' above zero.
    ''' </summary>
    Function ValidationsData() As Boolean
        ValidationsData = True
        If Clsmain.GetEnter4("Items", "ItemID", "ItemID", CmbItemNo.Text) = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            ValidationsData = False
        ElseIf Clsmain.GetEnter4("Items", "StatsItems", "ItemID", CmbItemNo.Text) = "1" Then
            MessageBox.Show(Clsmain.GetMsg("NotActive"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            ValidationsData = False
        ElseIf Len(CmbItemName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            ValidationsData = False
        ElseIf Len(CmbUnitName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN"))
            CmbUnitName.Focus()
            ValidationsData = False
        ElseIf CmbItemsMainNo.SelectedValue = CmbItemNo.SelectedValue Then
            MessageBox.Show(Clsmain.GetMsg("NoteAddItemJoin"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            ValidationsData = False
        ElseIf Val(TxtQty.Text) <= 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQty.Focus()
            ValidationsData = False
        Else
        End If
    End Function
    ''' <summary>
    ''' Writes the current inputs into a grid row. It also rebuilds the shown name with " # batch"
    ''' so the row matches what the database expression would give.
    ''' </summary>
    Function EditInvoice(ROW As Integer)
        Try
            DGVINVOICE.Rows(ROW).Cells.Item("ItemID").Value = CmbItemNo.Text
            If CmbBatchNo.SelectedValue = "" Then
                DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
            Else
                DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text + " # " & CmbBatchNo.SelectedValue
            End If
            DGVINVOICE.Rows(ROW).Cells.Item("UnitID").Value = CmbUnitName.SelectedValue
            DGVINVOICE.Rows(ROW).Cells.Item("BatchNo").Value = CmbBatchNo.SelectedValue
            ' DeleteROW set means the user clicked this row, so the quantity is replaced.
            ' Otherwise the row is a duplicate found by IsValis, and the quantity is added to it.
            ' Example: a row holding 2 and an input of 3 becomes 3 when edited and 5 when merged,
            ' rounded to 4 decimals.
            If DeleteROW <> "" Then
                DGVINVOICE.Rows(ROW).Cells.Item("Quantity").Value = Math.Round(Val(TxtQty.Text), 4)
            Else
                DGVINVOICE.Rows(ROW).Cells.Item("Quantity").Value =
               Math.Round(Val(DGVINVOICE.Rows(ROW).Cells.Item("Quantity").Value + Val(TxtQty.Text)), 4)
            End If
            ClearText()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Adds the entered component to the grid. If a row was clicked, that row is overwritten. If a
    ''' row already has the same item, unit and batch, the quantities are merged. Otherwise a new
    ''' row goes into Tb. Afterwards the inputs reset and the batch selector is hidden again.
    ''' </summary>
    Private Sub BtnAddItem_Click(sender As Object, e As EventArgs) Handles BtnAddItem.Click
        Dim Tr As Integer = 0
        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
            Exit Sub
        End If
        Try
            If ValidationsData() = True Then
                If DeleteROW <> "" Then
                    EditInvoice(DeleteROW)
                End If
                ' After the edit branch, DeleteROW is still set, so this block is skipped. Both
                ' paths reach the reset below.
                If DeleteROW = "" Then
                    If IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbBatchNo.SelectedValue) = "" Then
                        Dim dr As DataRow = Tb.NewRow
                        dr.Item("ItemID") = CmbItemNo.Text
                        If CmbBatchNo.SelectedValue = "" Then
                            dr.Item("CmbItemNameD") = CmbItemName.Text
                        Else
                            dr.Item("CmbItemNameD") = CmbItemName.Text + " # " & CmbBatchNo.SelectedValue
                        End If
                        dr.Item("BatchNo") = CmbBatchNo.SelectedValue
                        dr.Item("UnitID") = CmbUnitName.SelectedValue
                        dr.Item("Quantity") = Math.Round(Val(TxtQty.Text), 4)
                        Tb.Rows.Add(dr)
                        DGVINVOICE.DataSource = Tb
                        ClearText()
                        CmbItemNo.Focus()
                        ' The argument is not used. MoveRow always selects the grid's last row.
                        MoveRow(1)
                    Else
                        EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbBatchNo.SelectedValue))
                    End If
                End If
                CmbItemNo.Focus()
                ' The new or edited row needs its unit display filled.
                FillData()
                DeleteROW = ""
                CmbItemNo.Text = ""
                CmbItemName.Text = ""
                LblBatchNo.Visible = False
                CmbBatchNo.Visible = False
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Makes the first cell of the last grid row current, which scrolls to it. Errors are ignored.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim RW As Integer
                RW = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE(0, RW)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Renumbers the S column from 1 across all data rows each time rows are added. Example: adding
    ''' a third row sets S to 1, 2 and 3.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim Irow As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    row.Cells("S").Value = Irow : Irow += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    '******************************************************************************************************
    Sub BTNFINDRECORD()
        ' Opens the join items report as a child of the same MDI parent and hides this form, which
        ' stays loaded.
        Dim X As New Inventory_Stocks.FrmReportJoinItems
        X.MdiParent = Me.MdiParent
        X.Show()
        Me.Hide()
    End Sub
    '****************************************************************************************************************************

    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnExport.Click
        ImportItems()
    End Sub
    ''' <summary>
    ''' Opens the data search dialog in mode "4". When a number comes back, it loads that item's
    ''' join list for the current main unit into the grid. Saving then stores those rows under the
    ''' current main item.
    ''' </summary>
    Sub ImportItems()
        Dim fSearch As New FrmSearchData()
        fSearch.Frm = "4"
        fSearch.ShowDialog()
        If fSearch.NOR <> "" Then FillGridSearchUnitImport(fSearch.NOR, CmbUnitMain.SelectedValue)
    End Sub
    ''' <summary>
    ''' Same query as FillGridAdju, but for the item chosen in the search dialog. The group combo is
    ''' left unchanged.
    ''' </summary>
    Private Sub FillGridSearchUnitImport(ItemNoR As String, UnitNoR As String)
        Try
            Dim ItemNameGrid As String = ""
            If currentLanguage = "ar-Sa" Then
                ItemNameGrid = "Case When  BatchNo ='' then ItemName  else ItemName +' # '+ BatchNo end"
            ElseIf currentLanguage = "en-Us" Then
                ItemNameGrid = "Case When  BatchNo ='' then ItemNameEng  else ItemNameEng +' # '+ BatchNo end"
            End If
            Ad = New SqlClient.SqlDataAdapter("Select ID,ItemID,(select " & ItemNameGrid & " from items where items.ItemID =ItemsJoin.ItemID) as CmbItemNameD,UnitID,Quantity,BatchNo,HidePriceJoin,HidePriceMain from ItemsJoin where JoinItem =@JoinItem and JoinUnitID=@JoinUnitID ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@JoinItem", ItemNoR)
            Ad.SelectCommand.Parameters.AddWithValue("@JoinUnitID", UnitNoR)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb)
            DGVINVOICE.DataSource = Tb
            If Tb.Rows.Count > 0 Then ChJoinItem.Checked = Tb.Rows(0)("HidePriceJoin").ToString
            FillData()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Item codes are typed with the English keyboard layout.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the typed code in three steps. First it is tried as an item ID. If no name comes
    ''' back and GetUnitBarcode returns 1, it is tried as a unit barcode. Otherwise it is tried as a
    ''' batch number. If nothing matches, an error is shown and the inputs are cleared.
    ''' </summary>
    Private Sub CmbItemNo_Leave(sender As Object, e As EventArgs) Handles CmbItemNo.Leave
        Try
            If CmbItemNo.Text.Trim <> "" Then
                Dim xpr As String = ""
                If currentLanguage = "ar-Sa" Then
                    xpr = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    xpr = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If
                If xpr = "" Then
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        ' The result is ignored here, so a barcode that finds no row leaves the
                        ' inputs unchanged without a message.
                        GetBarcodeUnitItems("0")
                    ElseIf GetBarcodeUnitItems("1") = True Then
                    Else
                        MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
                        CmbItemNo.Text = ""
                        CmbItemName.Text = ""
                        CmbItemNo.Focus()
                    End If
                Else
                    ' A direct ID match fills the name, loads this item's units for the current
                    ' branch, and loads the batch list.
                    CmbItemName.Text = xpr
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID",
                                                  BranchID, "Qty", CmbUnitName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID",
                                                  BranchID, "Qty", CmbUnitName)
                    End If
                    Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbBatchNo)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Looks up ViewIndexOfItems for the current branch by unit barcode (Ty "0") or by batch number
    ''' (any other Ty). Only the first row is used. The unit list must be filled before its
    ''' SelectedValue is set, and the batch list before the batch is selected. Returns True only
    ''' when a row was found.
    ''' </summary>
    Function GetBarcodeUnitItems(Ty As String) As Boolean
        Try
            GetBarcodeUnitItems = False
            Dim cn As New SqlClient.SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = cn
            cn.Open()
            If Ty = "0" Then : cmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=@BranchID"
            Else
                cmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=@BranchID"
            End If
            cmd.Parameters.AddWithValue("@Code", CmbItemNo.Text)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Dim RdIt As SqlClient.SqlDataReader = cmd.ExecuteReader
            If RdIt.Read Then
                CmbItemNo.Text = RdIt.Item("ItemID").ToString
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = RdIt.Item("ItemName").ToString
                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = RdIt.Item("ItemNameEng").ToString
                End If
                If currentLanguage = "ar-Sa" Then
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID",
                                              BranchID, "Qty", CmbUnitName)
                ElseIf currentLanguage = "en-Us" Then
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID",
                                              BranchID, "Qty", CmbUnitName)
                End If
                CmbUnitName.SelectedValue = RdIt.Item("UnitID").ToString
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbBatchNo)
                CmbBatchNo.SelectedValue = RdIt.Item("BatchNo").ToString
                GetBarcodeUnitItems = True
            End If
            RdIt.Close()
            cn.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Name entry switches the keyboard layout to match the UI language.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then : Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then : Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
    ''' <summary>
    ''' Reverse lookup: finds the item ID for the typed name in the current language. It then fills
    ''' units and batches as the number lookup does, or shows an error and clears both inputs.
    ''' </summary>
    Private Sub CmbItemName_Leave(sender As Object, e As EventArgs) Handles CmbItemName.Leave
        Try
            If CmbItemName.Text.Trim <> "" Then
                Dim xpr As String = ""
                If currentLanguage = "ar-Sa" Then
                    xpr = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    xpr = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If
                If xpr = "" Then
                    MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbItemNo.Text = ""
                    CmbItemName.Text = ""
                    CmbItemName.Focus()
                Else
                    CmbItemNo.Text = xpr
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID",
                                                  BranchID, "Qty", CmbUnitName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID",
                                                  BranchID, "Qty", CmbUnitName)
                    End If
                    Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbBatchNo)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Enter moves to the unit combo once a name is present. Ctrl opens the item search, prefilled
    ''' with the name. A chosen result fills the number, name, WareID and batch. On Error Resume
    ''' Next lets each step continue after a failure.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemName.Text.Trim = "" Then
                    CmbItemName.Focus()
                Else
                    CmbUnitName.Focus()
                End If
            Case Keys.ControlKey
                If CmbItemName.Text.Trim <> "" Then
                    Dim fSearch As New FrmSearchItemsAll()
                    fSearch.GETITEMSNO(CmbItemName.Text, "")
                    fSearch.ShowDialog()
                    If fSearch.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                    Else
                        CmbItemNo.Text = fSearch.ItemSearchNo
                        CmbItemName.Text = fSearch.ItemSearchName
                        WareID = fSearch.WareSearchNo
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = fSearch.BacthSearchNo
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Enter with a quantity above zero goes straight to Add when the batch list has exactly one
    ''' entry. Otherwise it shows the batch selector so a batch can be picked. Ctrl toggles the
    ''' selector's visibility.
    ''' </summary>
    Private Sub TxtQty_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                Else
                    If CmbBatchNo.Items.Count = 1 Then
                        LblBatchNo.Visible = False
                        CmbBatchNo.Visible = False
                        BtnAddItem.Focus()
                    Else
                        LblBatchNo.Visible = True
                        CmbBatchNo.Visible = True
                        CmbBatchNo.Focus()
                    End If
                End If
            Case Keys.ControlKey
                If LblBatchNo.Visible = True Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Enter moves to the unit combo unless the code is empty. Ctrl opens the item search,
    ''' prefilled with the typed code.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()
                Else
                    If CmbItemNo.Text.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbUnitName.Focus()
                    End If
                End If
            Case Keys.ControlKey
                If CmbItemNo.Text.Trim <> "" Then
                    Dim fSearch As New FrmSearchItemsAll()
                    fSearch.GETITEMSNO("", CmbItemNo.Text)
                    fSearch.ShowDialog()
                    If fSearch.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbItemNo.Text = fSearch.ItemSearchNo
                        CmbItemName.Text = fSearch.ItemSearchName
                        WareID = fSearch.WareSearchNo
                        CmbUnitName.Focus()
                        CmbBatchNo.SelectedValue = fSearch.BacthSearchNo
                    End If
                End If
        End Select
    End Sub

    Private Sub CmbUnitName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Ctrl opens the data search in mode "4", copies the returned number into the main item
    ''' selector, and runs the selection handler to load names, units and the grid.
    ''' </summary>
    Private Sub CmbItemsMainNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemsMainNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemMainName.Focus()
            Case Keys.ControlKey
                Dim fSearch As New FrmSearchData()
                fSearch.Frm = "4"
                fSearch.ShowDialog()
                CmbItemsMainNo.Text = fSearch.NOR
                CmbItemsMainNo_SelectionChangeCommitted(sender, e)
        End Select
    End Sub

    Private Sub CmbItemMainName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemMainName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
            Case Keys.ControlKey
                Dim fSearch As New FrmSearchData()
                fSearch.Frm = "4"
                fSearch.ShowDialog()
                CmbItemsMainNo.Text = fSearch.NOR
                CmbItemsMainNo_SelectionChangeCommitted(sender, e)
        End Select
    End Sub
    ''' <summary>
    ''' Keeps the name selector in step with the number, then refills the main units before
    ''' reloading the grid. FillGridAdju reads the unit selector, so it must run after
    ''' FillMainUnits.
    ''' </summary>
    Private Sub CmbItemsMainNo_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbItemsMainNo.SelectionChangeCommitted
        If CmbItemsMainNo.SelectedValue = "0" Then
            CmbItemMainName.SelectedValue = 0
        Else
            If currentLanguage = "ar-Sa" Then
                CmbItemMainName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemsMainNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                CmbItemMainName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemsMainNo.Text)
            End If
        End If
        FillMainUnits()
        FillGridAdju()
    End Sub
    ''' <summary>
    ''' Loads the units of the selected main item into CmbUnitMain, using the name column for the
    ''' current language.
    ''' </summary>
    Sub FillMainUnits()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("ViewUnits", "MName", "UnitID", "ItemID", CmbItemsMainNo.Text, CmbUnitMain)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemsMainNo.Text, CmbUnitMain)
        End If
    End Sub
    ''' <summary>
    ''' Reverse of the number handler: finds the item ID for the chosen name, then refreshes the
    ''' main units and the grid.
    ''' </summary>
    Private Sub CmbItemMainName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbItemMainName.SelectionChangeCommitted
        If CmbItemMainName.SelectedValue = "0" Then
            CmbItemsMainNo.SelectedValue = 0
        Else
            If currentLanguage = "ar-Sa" Then
                CmbItemsMainNo.Text = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemMainName.Text)
            ElseIf currentLanguage = "en-Us" Then
                CmbItemsMainNo.Text = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemMainName.Text)
            End If
        End If
        FillMainUnits()
        FillGridAdju()
    End Sub

    Private Sub CmbBatchNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBatchNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Join rows belong to one main unit, so picking another unit loads that unit's list.
    ''' </summary>
    Private Sub CmbUnitMain_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbUnitMain.SelectionChangeCommitted
        FillGridAdju()
    End Sub
End Class
