' Handles item entry and keyboard navigation for a branch order-shortage form, and keeps item
' number, item name, unit, batch and quantity fields consistent before each line is added to the
' DGVINVOICE grid. Leaving the item number or name field looks the item up in the current UI
' language, then falls back to barcode units, then to FrmSearchItemsAll, whose returned rows are
' each replayed through CmbItemNo_Leave and BtnAddItem_Click. Unit and batch lists depend on the
' selected branch and warehouse, so the branch combo refills the warehouse list first. QtyAcual
' compares the typed quantity with stock and colours TxtQtyCur, and SearchAutoItem moves the grid
' cursor to a line that already holds the typed item.
Imports Classes.ClsMain.ClsTypes
Imports Classes
Imports BasicData

Partial Public Class FrmOrderShortagesBranches
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resolves the typed item number; errors anywhere in the chain are swallowed, so a failed
    ''' lookup just leaves the fields as they are.
    ''' </summary>
    Private Sub CmbItemNo_Leave(sender As Object, e As EventArgs) Handles CmbItemNo.Leave
        Try

            ' Blank input skips every lookup, but SearchAutoItem still runs below and does nothing
            ' for blank text.
            If CmbItemNo.Text.Trim = "" Then
            Else

                Dim Name As String = ""

                ' Only "ar-Sa" and "en-Us" are handled; any other language leaves Name empty, and
                ' the code then treats the item as not found.
                If currentLanguage = "ar-Sa" Then
                    Name = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)

                ElseIf currentLanguage = "en-Us" Then
                    Name = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)

                End If

                ' No item matched the number, so it is tried as a barcode. When
                ' Clsmain.GetUnitBarcode returns 1, GetBarcodeUnitItems("0") fills the fields.
                ' Otherwise GetBarcodeUnitItems("1") must return True, and only then is the unit
                ' selection committed.
                If Name = "" Then
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else
                        If GetBarcodeUnitItems("1") = True Then
                            CmbUnitName_SelectionChangeCommitted(sender, e)

                        Else

                            ' Neither lookup matched, so the search dialog is opened pre-filtered
                            ' by the typed number.
                            Dim FrmS As New FrmSearchItemsAll

                            FrmS.GETITEMSNO("", CmbItemNo.Text)
                            FrmS.ShowDialog()

                            ' Each row picked in the dialog is replayed as a full entry. The
                            ' recursive Leave call fills the name, unit list and batch list for
                            ' that ItemID. Only then are its unit, batch and quantity overwritten
                            ' and the line added. Setting the unit before the recursive call would
                            ' be lost when the unit list is refilled.
                            If FrmS.TbI.Tables("T").Rows.Count > 0 Then
                                For i = 0 To FrmS.TbI.Tables("T").Rows.Count - 1
                                    CmbItemNo.Text = FrmS.TbI.Tables("T").Rows(i)("ItemIDI").ToString
                                    Me.CmbItemNo_Leave(sender, e)
                                    CmbUnitName.SelectedValue = FrmS.TbI.Tables("T").Rows(i)("UnitIDI").ToString
                                    CmbBatchNo.Text = FrmS.TbI.Tables("T").Rows(i)("BatchNoI").ToString
                                    TxtQty.Text = Val(FrmS.TbI.Tables("T").Rows(i)("QtyI").ToString)
                                    BtnAddItem_Click(sender, e)
                                Next

                            Else

                                ' With no rows returned, a single item chosen in the dialog is
                                ' copied back. An empty choice returns focus so the user can
                                ' retype.
                                If FrmS.ItemSearchNo.Trim = "" Then
                                    CmbItemNo.Focus()
                                Else
                                    CmbItemNo.Text = FrmS.ItemSearchNo
                                    CmbItemName.Text = FrmS.ItemSearchName
                                    CmbItemNo.Focus()
                                    CmbBatchNo.SelectedValue = FrmS.BacthSearchNo
                                End If
                            End If

                            ' ItemSearchNo is checked here whether or not rows were added above;
                            ' an empty value leads to offering a new item, but only to users
                            ' holding permission 125.
                            If FrmS.ItemSearchNo = "" Then

                                If ClsPer.HasPermission(PermissionString, 125) = True Then
                                    If MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN") + vbNewLine + Clsmain.GetMsg("AddItemsNewN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                                        ' The typed number is stored in ItemsNo and pre-filled as
                                        ' the new item's number in FrmNewItems.
                                        ItemsNo = CmbItemNo.Text
                                        Dim Frma As New FrmNewItems
                                        Frma.ItemAddNo = ItemsNo
                                        Frma.ShowDialog()
                                        ' A non-empty ItemAddNo after the dialog means an item was
                                        ' created, so both item combos are reloaded to include it.
                                        If Frma.ItemAddNo <> "" Then
                                            Clsmain.FillDataSetItems(CmbItemName, Nothing, "0")
                                            Clsmain.FillDataSetItems(CmbItemNo, Nothing, "1")
                                        End If
                                        ' This runs even when nothing was created, in which case
                                        ' it places ItemAddNo in the number field.
                                        CmbItemNo.Text = Frma.ItemAddNo

                                        If currentLanguage = "ar-Sa" Then
                                            CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                                            Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", CmbNameBranch.SelectedValue, "Qty", CmbUnitName)

                                        ElseIf currentLanguage = "en-Us" Then
                                            CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                                            Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", CmbNameBranch.SelectedValue, "Qty", CmbUnitName)

                                        End If

                                        CmbUnitName_SelectionChangeCommitted(sender, e)
                                    Else
                                        ' Declining the prompt clears both item fields and returns
                                        ' focus to the number.
                                        CmbItemNo.Text = ""
                                        CmbItemName.Text = ""
                                        CmbItemNo.Focus()
                                    End If
                                End If
                            End If

                        End If

                    End If
                Else
                    ' Item found directly: the unit list is filtered by item and branch, and the
                    ' batch list by item, branch and warehouse. The unit commit then runs against
                    ' those fresh lists.
                    CmbItemName.Text = Name
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", CmbNameBranch.SelectedValue, "Qty", CmbUnitName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", CmbNameBranch.SelectedValue, "Qty", CmbUnitName)
                    End If
                    Clsmain.GetBatchNo(CmbItemNo.Text, CmbNameBranch.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo)
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                End If
            End If
            ' Runs on every exit path that reaches it, so a duplicate item brings the cursor to
            ' its existing grid line.
            SearchAutoItem()
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Returns the grid row index, as text, of the first line whose ItemID equals It, or "" when
    ''' none matches or the grid throws. For example, a match in the third row gives "2".
    ''' </summary>
    Function IsValis(ByVal It As String) As String
        Try
            IsValis = ""

            ' Cell values are compared with = on Object, so VB late-binds the comparison. The Exit
            ' For keeps the first match when the same item appears twice.
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If r.Cells("ItemID").Value = It Then
                    IsValis = r.Cells("ItemID").RowIndex.ToString
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Moves the grid's current cell to column 1 of the line holding the typed item. This is
    ''' skipped when DeleteROW is not empty, when the number is blank, or when the grid is empty.
    ''' </summary>
    Sub SearchAutoItem()
        Try
            If DeleteROW = "" Then

                If CmbItemNo.Text.Trim <> "" Then
                    If DGVINVOICE.Rows.Count > 0 Then
                        ' When IsValis returns "", CInt throws and the Catch leaves the current
                        ' cell where it was.
                        DGVINVOICE.CurrentCell = DGVINVOICE(1, CInt(IsValis(CmbItemNo.Text)))
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Switches the keyboard layout to match the UI language so item names can be typed in that
    ''' script.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If

    End Sub
    ''' <summary>
    ''' Mirror of CmbItemNo_Leave keyed by name: the name is resolved to an ItemID in the current
    ''' language, otherwise the search dialog is opened filtered by name. There is no barcode or
    ''' new-item branch here.
    ''' </summary>
    Private Sub CmbItemName_Leave(sender As Object, e As EventArgs) Handles CmbItemName.Leave
        Try

            If CmbItemName.Text <> "" Then
                Dim No As String = ""
                If currentLanguage = "ar-Sa" Then
                    No = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)

                ElseIf currentLanguage = "en-Us" Then
                    No = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)

                End If

                ' An empty No means the name matched nothing, so the search dialog takes over.
                If No = "" Then

                    Dim FrmS As New FrmSearchItemsAll

                    FrmS.GETITEMSNO(CmbItemName.Text, "")
                    FrmS.ShowDialog()

                    ' Each returned row goes through CmbItemNo_Leave and BtnAddItem_Click, as in
                    ' the item-number path.
                    If FrmS.TbI.Tables("T").Rows.Count > 0 Then
                        For i = 0 To FrmS.TbI.Tables("T").Rows.Count - 1
                            CmbItemNo.Text = FrmS.TbI.Tables("T").Rows(i)("ItemIDI").ToString
                            Me.CmbItemNo_Leave(sender, e)
                            CmbUnitName.SelectedValue = FrmS.TbI.Tables("T").Rows(i)("UnitIDI").ToString
                            CmbBatchNo.Text = FrmS.TbI.Tables("T").Rows(i)("BatchNoI").ToString
                            TxtQty.Text = Val(FrmS.TbI.Tables("T").Rows(i)("QtyI").ToString)
                            BtnAddItem_Click(sender, e)
                        Next
                    Else

                        If FrmS.ItemSearchNo.Trim = "" Then
                            CmbItemName.Focus()
                        Else
                            CmbItemNo.Text = FrmS.ItemSearchNo
                            CmbItemName.Text = FrmS.ItemSearchName
                            CmbItemNo.Focus()
                            CmbBatchNo.SelectedValue = FrmS.BacthSearchNo
                        End If
                    End If

                Else
                    ' Name matched: the number field is set first because the unit and batch fills
                    ' below read CmbItemNo.Text.
                    CmbItemNo.Text = No
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", CmbNameBranch.SelectedValue, "Qty", CmbUnitName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", CmbNameBranch.SelectedValue, "Qty", CmbUnitName)
                    End If

                    Clsmain.GetBatchNo(CmbItemNo.Text, CmbNameBranch.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo)
                    CmbUnitName_SelectionChangeCommitted(sender, e)

                End If

            End If
            SearchAutoItem()
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' On Enter, focus skips the date picker when it is disabled and goes straight to the branch.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        If DTInvoice.Enabled = False Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    CmbNameBranch.Focus()
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    DTInvoice.Focus()
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Enter moves on to the item number. The Ctrl key opens FrmSearchData in mode "25", and any
    ''' returned NOR other than "0" is selected as the warehouse.
    ''' </summary>
    Private Sub CmbWarehoseName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
            Case Keys.ControlKey
                Dim FrmS As New FrmSearchData
                FrmS.Frm = "25"

                FrmS.ShowDialog()
                If FrmS.NOR <> "0" Then
                    CmbWarehoseName.SelectedValue = FrmS.NOR
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Enter on the add button is caught but does nothing extra.
    ''' </summary>
    Private Sub BtnAddItem_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnAddItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

        End Select
    End Sub
    ''' <summary>
    ''' Enter on the New button starts the header chain at TxtID.
    ''' </summary>
    Private Sub BtnNew_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtID.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter advances to the unit only when a name is present. Ctrl opens the item search by name
    ''' and handles the result as in CmbItemName_Leave.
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

                    Dim FrmS As New FrmSearchItemsAll
                    FrmS.GETITEMSNO(CmbItemName.Text, "")
                    FrmS.ShowDialog()

                    ' Each row is replayed through CmbItemNo_Leave and BtnAddItem_Click, so one
                    ' dialog can add several lines.
                    If FrmS.TbI.Tables("T").Rows.Count > 0 Then
                        For i = 0 To FrmS.TbI.Tables("T").Rows.Count - 1
                            CmbItemNo.Text = FrmS.TbI.Tables("T").Rows(i)("ItemIDI").ToString
                            Me.CmbItemNo_Leave(sender, e)
                            CmbUnitName.SelectedValue = FrmS.TbI.Tables("T").Rows(i)("UnitIDI").ToString
                            CmbBatchNo.Text = FrmS.TbI.Tables("T").Rows(i)("BatchNoI").ToString
                            TxtQty.Text = Val(FrmS.TbI.Tables("T").Rows(i)("QtyI").ToString)
                            BtnAddItem_Click(sender, e)
                        Next
                    Else

                        If FrmS.ItemSearchNo.Trim = "" Then
                            CmbItemName.Focus()
                        Else
                            CmbItemNo.Text = FrmS.ItemSearchNo
                            CmbItemName.Text = FrmS.ItemSearchName
                            CmbItemNo.Focus()
                            CmbBatchNo.SelectedValue = FrmS.BacthSearchNo
                        End If
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Enter only leaves the quantity box for the add button when Val gives a positive number. For
    ''' example, "abc" gives 0 and keeps focus here.
    ''' </summary>
    Private Sub TxtQty_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                Else
                    BtnAddItem.Focus()

                End If

        End Select
    End Sub
    ''' <summary>
    ''' When GetUnitBarcode returns 1, the unit is committed immediately on Enter. Otherwise Enter
    ''' advances to the unit only when text is present.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                Else
                    If CmbItemNo.Text.Trim = "" Then
                        CmbItemNo.Focus()
                    Else

                        CmbUnitName.Focus()

                    End If

                End If

            ' Ctrl opens the item search by number. Its result is applied as in CmbItemNo_Leave.
            Case Keys.ControlKey
                If CmbItemNo.Text.Trim <> "" Then
                    Dim FrmS As New FrmSearchItemsAll

                    FrmS.GETITEMSNO("", CmbItemNo.Text)
                    FrmS.ShowDialog()

                    If FrmS.TbI.Tables("T").Rows.Count > 0 Then
                        For i = 0 To FrmS.TbI.Tables("T").Rows.Count - 1
                            CmbItemNo.Text = FrmS.TbI.Tables("T").Rows(i)("ItemIDI").ToString
                            Me.CmbItemNo_Leave(sender, e)
                            CmbUnitName.SelectedValue = FrmS.TbI.Tables("T").Rows(i)("UnitIDI").ToString
                            CmbBatchNo.Text = FrmS.TbI.Tables("T").Rows(i)("BatchNoI").ToString
                            TxtQty.Text = Val(FrmS.TbI.Tables("T").Rows(i)("QtyI").ToString)
                            BtnAddItem_Click(sender, e)
                        Next

                    Else

                        If FrmS.ItemSearchNo.Trim = "" Then
                            CmbItemNo.Focus()
                        Else
                            CmbItemNo.Text = FrmS.ItemSearchNo
                            CmbItemName.Text = FrmS.ItemSearchName
                            CmbItemNo.Focus()
                            CmbBatchNo.SelectedValue = FrmS.BacthSearchNo
                        End If
                    End If

                End If
        End Select
    End Sub

    ''' <summary>
    ''' Opens the item search from the picture button. The dialog's add-only button is enabled only
    ''' while the form is editable (BtnSave enabled).
    ''' </summary>
    Private Sub PBS_Click(sender As Object, e As EventArgs) Handles PBS.Click
        Try
            Dim FrmS As New FrmSearchItemsAll
            FrmS.GETITEMSNO("", CmbItemNo.Text)
            FrmS.BInAddOnly.Enabled = BtnSave.Enabled
            FrmS.ShowDialog()

            ' In edit mode, the returned rows or single selection are applied exactly as in the
            ' item Leave handlers.
            If BtnSave.Enabled = True Then
                If FrmS.TbI.Tables("T").Rows.Count > 0 Then
                    For i = 0 To FrmS.TbI.Tables("T").Rows.Count - 1
                        CmbItemNo.Text = FrmS.TbI.Tables("T").Rows(i)("ItemIDI").ToString
                        Me.CmbItemNo_Leave(sender, e)
                        CmbUnitName.SelectedValue = FrmS.TbI.Tables("T").Rows(i)("UnitIDI").ToString
                        CmbBatchNo.Text = FrmS.TbI.Tables("T").Rows(i)("BatchNoI").ToString
                        TxtQty.Text = Val(FrmS.TbI.Tables("T").Rows(i)("QtyI").ToString)
                        BtnAddItem_Click(sender, e)
                    Next
                Else
                    If FrmS.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbItemNo.Text = FrmS.ItemSearchNo
                        CmbItemName.Text = FrmS.ItemSearchName
                        CmbItemNo.Focus()
                        CmbBatchNo.SelectedValue = FrmS.BacthSearchNo
                    End If
                End If
            Else
                ' In view mode nothing is added. The chosen number is used only to move the grid
                ' cursor to its line, and the field is then cleared.
                CmbItemNo.Text = FrmS.ItemSearchNo
                Call SearchAutoItem()
                CmbItemNo.Text = ""

            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Enter on the unit moves to the batch, continuing the CmbItemNo → CmbUnitName → CmbBatchNo →
    ''' TxtQty → BtnAddItem chain.
    ''' </summary>
    Private Sub CmbUnitName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbBatchNo.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Double-clicking a line opens that item's card as an MDI child. This happens only in view
    ''' mode (BtnSave disabled) and with permission 22.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If BtnSave.Enabled = False Then
            If ClsPer.HasPermission(PermissionString, 22) = True Then
                Dim FrmItem As New FrmItems
                FrmItem.MdiParent = MdiParent
                FrmItem.GetItemNo(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
                FrmItem.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter on the ID field moves to the invoice number.
    ''' </summary>
    Private Sub TxtID_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtID.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtInvoiceNo.Focus()

        End Select
    End Sub
    ''' <summary>
    ''' A mouse click on New puts focus on the invoice number, unlike Enter, which goes to TxtID.
    ''' </summary>
    Private Sub BtnNew_MouseClick(sender As Object, e As MouseEventArgs) Handles BtnNew.MouseClick

        TxtInvoiceNo.Focus()
    End Sub

    ''' <summary>
    ''' A committed branch change refills the warehouse list, because warehouses are filtered by
    ''' branch.
    ''' </summary>
    Private Sub CmbNameBranch_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbNameBranch.SelectionChangeCommitted
        FillWarehouse()
    End Sub
    ''' <summary>
    ''' Loads CmbWarehoseName from ViewWarwHouseRelted filtered by the selected BranchID. The
    ''' display column follows the UI language, and any other language leaves the list unchanged.
    ''' </summary>
    Sub FillWarehouse()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaName", "WarehouseID", "BranchID", CmbNameBranch.SelectedValue, CmbWarehoseName)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaNameEng", "WarehouseID", "BranchID", CmbNameBranch.SelectedValue, CmbWarehoseName)

        End If

    End Sub

    ''' <summary>
    ''' Enter in the note field moves to the branch.
    ''' </summary>
    Private Sub TxtNote_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtNote.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbNameBranch.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter moves to the warehouse. Ctrl opens FrmSearchData in mode "16", and any returned NOR
    ''' other than "0" becomes the selected branch.
    ''' </summary>
    Private Sub CmbNameBranch_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameBranch.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

                CmbWarehoseName.Focus()

            Case Keys.ControlKey
                Dim FrmS As New FrmSearchData
                FrmS.Frm = "16"

                FrmS.ShowDialog()
                If FrmS.NOR <> "0" Then
                    CmbNameBranch.SelectedValue = FrmS.NOR
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Compares the typed quantity with the stock returned by Clsmain.GetQuantity for the item,
    ''' warehouse, branch and batch, expressed in the current unit. For example, a stock of 100 with
    ''' TxtQtyFill 12 gives 8.33, so a quantity of 9 shows the red "Qty1" message.
    ''' </summary>
    Sub QtyAcual()
        Dim Y As String = Clsmain.GetQuantity(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbNameBranch.SelectedValue, CmbBatchNo.SelectedValue)

        Dim Qty As String = "0"

        ' A zero or non-numeric TxtQtyFill leaves the available quantity at "0", so any positive
        ' quantity is flagged red.
        If Val(TxtQtyFill.Text) = "0" Then
        Else
            Qty = Math.Round(Val(Val(Y) / Val(TxtQtyFill.Text)), 2)
        End If

        If Val(TxtQty.Text) > Val(Qty) Then
            TxtQtyCur.BackColor = Color.Red
            TxtQtyCur.Text = Clsmain.GetMsg("Qty1")
        Else

            TxtQtyCur.BackColor = Color.GreenYellow
            TxtQtyCur.Text = Clsmain.GetMsg("Qty0")
        End If
    End Sub
    ''' <summary>
    ''' Val of the status message is 0 unless it starts with digits, so editing the quantity
    ''' normally blanks the indicator until QtyAcual runs again on leave.
    ''' </summary>
    Private Sub TxtQty_TextChanged(sender As Object, e As EventArgs) Handles TxtQty.TextChanged
        If Val(TxtQtyCur.Text) = 0 Then
            TxtQtyCur.BackColor = Color.White
            TxtQtyCur.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Rounds to six decimals before checking stock. For example, "1.23456789" becomes 1.234568.
    ''' </summary>
    Private Sub TxtQty_Leave(sender As Object, e As EventArgs) Handles TxtQty.Leave
        TxtQty.Text = Math.Round(Val(TxtQty.Text), 6)
        QtyAcual()
    End Sub
    ''' <summary>
    ''' Enter on the batch moves to the quantity.
    ''' </summary>
    Private Sub CmbBatchNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBatchNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()

        End Select
    End Sub

    ''' <summary>
    ''' Does nothing without an invoice number. Otherwise it calls Clsmain.UpdateApproveOrders with
    ''' the invoice number, the BranchID value and the code "36", then reloads the invoice list
    ''' through LoadDispayInvoices.
    ''' </summary>
    Sub BTNDONEECORD()
        If TxtInvoiceNo.Text <> "" Then

            Clsmain.UpdateApproveOrders(TxtInvoiceNo.Text, CInt(BranchID), "36")
            LoadDispayInvoices()
        End If

    End Sub
    ''' <summary>
    ''' Empty handler for clicks on grid cell content.
    ''' </summary>
    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    ''' <summary>
    ''' The item and branch combos act only on Leave, KeyUp and SelectionChangeCommitted; these
    ''' index-change handlers are empty.
    ''' </summary>
    Private Sub CmbItemNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbItemNo.SelectedIndexChanged

    End Sub
    Private Sub CmbItemName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbItemName.SelectedIndexChanged

    End Sub
    Private Sub CmbCostCenter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub
    Private Sub CmbNameBranch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbNameBranch.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Empty handler; warehouse changes are read where needed rather than acted on here.
    ''' </summary>
    Private Sub CmbWarehoseName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbWarehoseName.SelectedIndexChanged

    End Sub

End Class
