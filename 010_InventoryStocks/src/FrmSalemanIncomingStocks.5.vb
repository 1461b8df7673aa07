' Handles a salesman incoming-stock document: looking up items by name, editing the line grid
' through its click handlers, keeping running totals, and mapping function keys onto the toolbar
' buttons. Two button-state routines switch the form between browse mode (save and undo disabled,
' inputs disabled, grid filling the form) and edit mode (save and undo enabled, inputs enabled
' subject to permissions). Many handlers read BtnSave.Enabled to tell which mode is active.
' NEWRECORD clears the form, draws the next numbers, enters edit mode and then refreshes the
' posting caption through PostGaid. Saving and deleting each pass a validation or confirmation
' step before the shared record routines run.
Imports BasicData
Imports Classes
Imports System.Windows.Forms
Partial Public Class FrmSalemanIncomingStocks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resolves the typed item name to an item ID, using the Arabic or English name column
    ''' according to currentLanguage. With no match it opens the item search dialog and either adds
    ''' every returned row as an invoice line or copies a single chosen item. With a match it fills
    ''' the unit and warehouse lists for that item and branch, then loads quantity and price.
    ''' </summary>
    Private Sub CmbItemName_Leave(sender As Object, e As EventArgs) Handles CmbItemName.Leave
        Try
            ' A blank name skips all lookups, but SearchAutoItem below still runs.
            If CmbItemName.Text.Trim <> "" Then
                Dim X As String = ""
                ' If currentLanguage is neither value, X stays empty and the search dialog is
                ' opened as if nothing matched.
                If currentLanguage = "ar-Sa" Then
                    X = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    X = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If
                If X = "" Then
                    Dim FItem As New BasicData.FrmSearchItemsAll
                    FItem.GETITEMSNO(CmbItemName.Text, "")
                    FItem.ShowDialog()
                    ' Each row of the dialog's T table becomes one invoice line: the entry fields
                    ' are filled from that row and BtnAddItem_Click is invoked. For example, 3
                    ' rows give a = 0, 1, 2 and three add calls.
                    If FItem.TbI.Tables("T").Rows.Count > 0 Then
                        Dim i As Integer = FItem.TbI.Tables("T").Rows.Count - 1
                        Dim a As Integer = 0
                        Do While a <= i
                            CmbItemNo.Text = FItem.TbI.Tables("T").Rows(a).Item("ItemIDI").ToString
                            ' For each row, the item-number leave handler runs before the unit,
                            ' warehouse, batch and quantity are assigned from the same row.
                            CmbItemNo_Leave(sender, e)
                            CmbUnitName.SelectedValue = FItem.TbI.Tables("T").Rows(a).Item("UnitIDI").ToString
                            CmbWarehoseName.SelectedValue = FItem.TbI.Tables("T").Rows(a).Item("WarehouseIDI").ToString
                            CmbBatchNo.Text = FItem.TbI.Tables("T").Rows(a).Item("BatchNoI").ToString
                            ' Val turns a non-numeric quantity into 0.
                            TxtQty.Text = Val(FItem.TbI.Tables("T").Rows(a).Item("QtyI").ToString)
                            BtnAddItem_Click(sender, e)
                            a = a + 1
                        Loop
                    Else
                        ' An empty search result clears both item fields and returns focus to the
                        ' name box for another try.
                        If FItem.ItemSearchNo.Trim = "" Then
                            CmbItemNo.Text = ""
                            CmbItemName.Text = ""
                            CmbItemName.Focus()
                        Else
                            CmbItemNo.Text = FItem.ItemSearchNo
                            CmbItemName.Text = FItem.ItemSearchName
                            CmbItemNo.Focus()
                            ' Focus ends on the unit list; the warehouse and batch are taken from
                            ' the dialog's selection.
                            CmbUnitName.Focus()
                            CmbWarehoseName.SelectedValue = FItem.WareSearchNo
                            CmbBatchNo.SelectedValue = FItem.BacthSearchNo

                        End If
                    End If
                Else
                    CmbItemNo.Text = X
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If
                    ' A WarehousePosID of "0" means no fixed warehouse. Any other value selects
                    ' that warehouse and locks the list.
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    End If

                    ' Setting SelectedValue in code does not raise SelectionChangeCommitted, so
                    ' both handlers are called directly to load the fill quantity and the price.
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                End If
            End If
            SearchAutoItem()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens the item card for the clicked line only in browse mode (save disabled) and only with
    ''' permission 22. The card opens as a child of the same MDI parent.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick

        If Not BtnSave.Enabled Then
            If ClsPer.HasPermission(PermissionString, 22) Then
                Dim New_Form As BasicData.FrmItems = New BasicData.FrmItems
                New_Form.MdiParent = Me.MdiParent
                New_Form.GetItemNo(DGVINVOICE.CurrentRow.Cells.Item("ItemID").Value)
                New_Form.Show()
            End If
        End If
    End Sub

    Private Sub CmbUnitName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        ' The unit's pack quantity comes from UnitsItems for this item, unit and branch. Val
        ' yields 0 when no row is found.
        TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
        ' The price is taken from the price list whose index is selected in CmbPrice and rounded
        ' to 4 decimals, so 12.345678 becomes 12.3457.
        TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, CmbPrice.SelectedIndex)), 4)
    End Sub

    ''' <summary>
    ''' In edit mode, a click in the Delete column asks for confirmation, removes the row and
    ''' recalculates. A click in any other column loads that line into the entry fields for editing.
    ''' A click in the BrSer column, in either mode, opens the serial-number dialog.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            If Me.BtnSave.Enabled = True Then
                DeleteROW = ""
                DeleteROW = e.RowIndex.ToString
                If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                    Dim M As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
                    If M = vbYes Then
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        ' After the removal, totals and dependent data are rebuilt and the entry
                        ' fields are reset before focus returns to the item number.
                        SUMTotal()
                        FillData()
                        DeleteROW = ""
                        ClearText()
                        CmbItemNo.Focus()
                    End If
                Else
                    TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells.Item("ID").Value.ToString
                    CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells.Item("ItemID").Value.ToString
                    CmbItemNo_Leave(sender, e)
                    CmbUnitName.SelectedValue = DGVINVOICE.CurrentRow.Cells.Item("UnitID").Value.ToString
                    ' The unit handler overwrites TxtPrice with the list price, so the row's
                    ' stored price is assigned after it and takes precedence.
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName.SelectedValue = DGVINVOICE.CurrentRow.Cells.Item("WarehouseID").Value.ToString
                    ' The batch list is refilled for this item, branch and warehouse before the
                    ' row's batch is selected in it.
                    Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                    CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells.Item("BatchNo").Value.ToString
                    TxtQty.Text = DGVINVOICE.CurrentRow.Cells.Item("Quantity").Value.ToString
                    TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells.Item("Price").Value.ToString), 4)
                    SerialNoR = DGVINVOICE.CurrentRow.Cells.Item("SerialNo").Value.ToString
                    NotesItemR = DGVINVOICE.CurrentRow.Cells.Item("NotesItem").Value.ToString

                    TxtQty.Focus()
                End If
            End If
            ' Serial numbers and notes pass through SerialNoR and NotesItemR: the values are
            ' loaded from the row before the dialog opens and written back to the row after it
            ' closes. The dialog is editable only while the form is in edit mode.
            If e.ColumnIndex = DGVINVOICE.Columns("BrSer").Index Then
                SerialNoR = DGVINVOICE.CurrentRow.Cells.Item("SerialNo").Value.ToString
                NotesItemR = DGVINVOICE.CurrentRow.Cells.Item("NotesItem").Value.ToString
                Dim View As New FrmInvoiceSerialNo
                If Me.BtnSave.Enabled = True Then
                    View.DGVINVOICE.ReadOnly = False
                    View.TxtNote.ReadOnly = False
                    View.BtnSave.Enabled = True
                    View.DGVINVOICE.AllowUserToAddRows = True
                Else
                    View.DGVINVOICE.ReadOnly = True
                    View.TxtNote.ReadOnly = True
                    View.BtnSave.Enabled = False
                    View.DGVINVOICE.AllowUserToAddRows = False
                End If
                View.ShowDialog()
                DGVINVOICE.CurrentRow.Cells.Item("SerialNo").Value = SerialNoR
                DGVINVOICE.CurrentRow.Cells.Item("NotesItem").Value = NotesItemR
                ' In edit mode, the other-column branch above has already loaded this row into the
                ' entry fields; ClearText empties them again.
                ClearText()
                CmbItemNo.Focus()
                DeleteROW = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handling DataError stops the grid from showing its default error dialog for cell format or
    ''' commit failures.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' Maps keys to toolbar actions: F2 new, F3 edit, F4 print, F5 save, F6 undo, F7 find, F8
    ''' delete, Escape close. Each key acts only when its button is enabled, so shortcuts follow the
    ''' current mode. There is no Return, so the function yields False and the key is still
    ''' processed normally.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETERECORDmESSGE()
            Else
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                NEWRECORD()
            Else
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
            End If
        End If
        If keyData = Keys.F7 Then
            If BtnFind.Enabled = True Then
                BTNFINDRECORD()
            Else
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNEDITRECORD()
            Else
            End If
        End If

        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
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
    ''' Browse mode: only save and undo are disabled, the grid fills the form with headers shown,
    ''' and inputs are disabled. SetThisFormPermissions runs after the buttons are set, so it can
    ''' still restrict them.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnFind.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        BtnInventoryDevice.Visible = False
        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True

        EnableFalseTextBox(Me)
        BTNCONTRALTRUE()
        SetThisFormPermissions()
        TxtTime.Enabled = False
        DeleteROW = ""

        TxtInvoiceNo.ReadOnly = True
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
    End Sub

    ''' <summary>
    ''' Edit mode: the button states of browse mode are inverted, the grid docks to the bottom
    ''' without headers, and inputs are re-enabled. Permissions then re-restrict the invoice number,
    ''' the price and the date.
    ''' </summary>
    Private Sub BtnEnableFalse()

        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnFind.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        BtnInventoryDevice.Visible = True
        DGVINVOICE.Dock = DockStyle.Bottom
        DGVINVOICE.ColumnHeadersVisible = False
        EnableTrueTextBox(Me)
        BTNCONTRALFALSE()
        If ClsPer.HasPermission(PermissionString, 729) = "False" Then TxtInvoiceNo.ReadOnly = True

        ' Without permission 690, both the price list and the price box are locked, so prices come
        ' only from the unit handler.
        If Not ClsPer.HasPermission(PermissionString, 690) Then
            CmbPrice.Enabled = False
            TxtPrice.ReadOnly = True
        Else
            TxtPrice.ReadOnly = False
        End If
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 730)
        TxtTime.Enabled = False
        ' A nonzero CostCenterPosID locks the cost center. The default value is applied only while
        ' X is False, which NEWRECORD sets before calling this routine.
        If CostCenterPosID <> "0" Then
            If Not X Then
                CmbCostCenter.SelectedValue = CostCenterPosID
            End If
            CmbCostCenter.Enabled = False
            BtnBrowse.Enabled = False
        Else
            If Not X Then
                CmbCostCenter.SelectedValue = 0
            End If

        End If
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
        ClearText()
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first and disables every TextBox and ComboBox at any nesting
    ''' depth. The four named controls at the end are set once for each container visited.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = False
            End If
        Next
        CmbPrice.Enabled = False
        GroupBox4.Enabled = False
        BtnBrowseAcc.Enabled = False
        BtnBrowse.Enabled = False
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox. CmbPrice is re-enabled here only through the generic ComboBox
    ''' rule, and BtnEnableFalse may disable it again.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableTrueTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = True
            End If
        Next
        GroupBox4.Enabled = True
        BtnBrowseAcc.Enabled = True
        BtnBrowse.Enabled = True
    End Sub
    ''' <summary>
    ''' Shows whether the document is posted. DocmentPost returns a posting number: nonzero puts
    ''' that number in the caption and enables BtnBrowseGaid, while 0 shows the not-posted caption
    ''' and disables it. An empty invoice number leaves the caption and labels unchanged.
    ''' </summary>
    Public Sub PostGaid(ByVal UserIDR As String)
        Try

            If TxtInvoiceNo.Text <> "" Then
                Dim X As String = Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 4)
                If X <> 0 Then
                    Me.Text = Clsmain.GetMsg("IncomingStock") & " | " & Clsmain.GetMsg("PostInvoice") & " : " & X & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = True
                Else
                    Me.Text = Clsmain.GetMsg("IncomingStock") & " | " & Clsmain.GetMsg("NotPostInvoice") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = False
                End If
                LblGaidNo.Text = X
                LblUserNo.Text = UserIDR
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub

    Private Sub NEWRECORD()
        Try
            ' X is reset before BtnEnableFalse so that the default cost center is applied to the
            ' new document.
            X = False

            CLEARDATA()
            Tb.Clear()
            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            ' The next invoice number is counted within FrmValue 4, the current branch and the
            ' current financial period.
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 4, "BranchID", BranchID, "FinancialID", FinancialID)
            TxtInvoiceNo.ReadOnly = False
            ' Time and date are written as text in HH:mm and yyyy/MM/dd formats.
            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")

            BtnEnableFalse()
            TxtInvoiceNo.Focus()
            RbSalesman.Checked = True
            TypeCostCenter()
            PostGaid(UserLoginID)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CLEARDATA()
        ' This loop reaches only the form's direct children, not controls inside containers, so
        ' the item fields and labels below are reset by name.
        For Each C As Control In Controls
            If TypeOf C Is TextBox Or TypeOf C Is ComboBox Then
                C.Text = ""
            End If
        Next
        CmbItemNo.Text = "" : CmbItemName.Text = ""
        LblQtyUnit.Text = ""
        LblCustomerBalance.Text = 0
        LblID.Text = 0
        LblCountNo.Text = 0 : LbLItemQty.Text = 0
        LblCopyNo.Text = 0
        LblProfit.Text = 0
    End Sub
    ''' <summary>
    ''' Recomputes the line count, total, item quantity and profit from the grid. For example, rows
    ''' (qty 2, price 5, cost 3) and (qty 1, price 10, cost 8) give a total of 20, a cost of 14, a
    ''' profit of 6 and a quantity of 3.
    ''' </summary>
    Private Sub SUMTotal()

        Me.LblCountNo.Text = DGVINVOICE.Rows.Count

        LblProfit.Text = "0"
        LbLItemQty.Text = "0"
        TxtTotal.Text = "0"
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            ' Each running sum is kept as text and reparsed with Val on every pass.
            TxtTotal.Text = (Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value)) + (Val(TxtTotal.Text))
            LblProfit.Text = (Val(row.Cells("CostPrice").Value) * Val(row.Cells("Quantity").Value)) + (Val(LblProfit.Text))
            LbLItemQty.Text = Val(row.Cells("Quantity").Value) + Val(LbLItemQty.Text)
        Next

        LbLItemQty.Text = Clsmain.GetDis(Math.Round((Val(LbLItemQty.Text)), 2))
        LblProfit.Text = Clsmain.GetDis(Math.Round(Val(TxtTotal.Text) - Val(LblProfit.Text), 2))
        TxtTotal.Text = Math.Round((Val(TxtTotal.Text)), 2)
        ' Without permission 337, the computed profit is masked as ****.
        If Not ClsPer.HasPermission(PermissionString, 337) Then
            LblProfit.Text = "****"
        End If

        FillGridUnit()

    End Sub
    ''' <summary>
    ''' Returns the sum of the grid's NetDetails column rounded to 4 decimals. Unlike SUMTotal, it
    ''' uses the stored net value of each line rather than quantity times price.
    ''' </summary>
    Public Function SUMTotalSave()
        SUMTotalSave = 0

        For Each row As DataGridViewRow In DGVINVOICE.Rows
            SUMTotalSave = (Val(Val(row.Cells("NetDetails").Value))) + Val(SUMTotalSave)
        Next
        SUMTotalSave = Math.Round(Val(SUMTotalSave), 4)

    End Function


    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()
        ' Saving requires Validations to pass and at least one grid row. Otherwise the enter-items
        ' message is shown.
        If Validations() Then
            If DGVINVOICE.Rows.Count > 0 Then
                SaveRecord()
            Else
                MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletion needs a loaded document (TxtID not empty) and a Yes answer. Users without
    ''' permission 581 must also pass the PIN dialog; a result of 0 from that dialog cancels the
    ''' delete.
    ''' </summary>
    Private Sub DELETERECORDmESSGE()
        If TxtID.Text <> "" Then
            Dim M As String = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If M = vbYes Then
                If Not ClsPer.HasPermission(PermissionString, 581) Then
                    Dim F As New Classes.FrmConfimPasswordPIN
                    F.ShowDialog()
                    If F.P = 0 Then
                        Exit Sub
                    End If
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
End Class
