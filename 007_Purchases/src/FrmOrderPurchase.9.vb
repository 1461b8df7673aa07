' Drives item and supplier entry on a purchase order form. Typed item names or numbers are
' resolved to items, directly or through an item search dialog, and each pick fills the unit,
' warehouse, batch and quantity fields before the add-item handler puts it in the grid. Enter-key
' handlers move focus field by field, and Ctrl toggles optional fields or opens a search. Leaving
' the supplier sets the shared ProTax and the customer discount percent, and an order-level
' discount is spread over the grid rows. Transfer sets the shared OrderNo and opens the purchase
' invoice form.
Imports BasicData
Imports Classes.ClsMain
Imports Classes.ClsReports
Imports BasicData.ClsMain.ClsOthers
Imports BasicData.ModFunction
Imports BasicData.ClsMain
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FrmOrderPurchase
    Inherits Form

    ''' <summary>
    ''' Looks up the item ID by name, using ItemName for "ar-Sa" and ItemNameEng for "en-Us". A
    ''' language value other than these two leaves itemNoStr empty, so the search dialog opens. Any
    ''' exception is swallowed, so a failed lookup leaves the fields as they were.
    ''' </summary>
    Private Sub CmbItemName_Leave(sender As Object, e As EventArgs) Handles CmbItemName.Leave
        Try
            If CmbItemName.Text <> "" Then
                GetPerPro()

                Dim itemNoStr As String = ""
                If currentLanguage = "ar-Sa" Then
                    itemNoStr = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    itemNoStr = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)

                End If

                ' No matching name, so FrmSearchItemsAll opens modally with the typed text as the
                ' name filter. Its table "T" can return several picked lines at once.
                If itemNoStr = "" Then
                    Dim Frm As New FrmSearchItemsAll
                    Frm.GETITEMSNO(CmbItemName.Text, "")
                    Frm.ShowDialog()
                    If Frm.TbI.Tables("T").Rows.Count > 0 Then
                        ' Each returned row becomes its own grid line. The item number and
                        ' CmbItemNo_Leave come first, then unit, warehouse, batch and quantity,
                        ' and BtnAddItem_Click runs last. Two rows in T therefore call the add
                        ' handler twice.
                        For I As Integer = 0 To Frm.TbI.Tables("T").Rows.Count - 1
                            CmbItemNo.Text = Frm.TbI.Tables("T").Rows(I)("ItemIDI").ToString
                            Call CmbItemNo_Leave(sender, e)
                            CmbUnitName.SelectedValue = Frm.TbI.Tables("T").Rows(I)("UnitIDI").ToString
                            CmbWarehoseName.SelectedValue = Frm.TbI.Tables("T").Rows(I)("WarehouseIDI").ToString
                            CmbBatchNo.Text = Frm.TbI.Tables("T").Rows(I)("BatchNoI").ToString
                            ' Val turns a non-numeric or empty quantity into 0.
                            TxtQty.Text = Val(Frm.TbI.Tables("T").Rows(I)("QtyI").ToString)
                            Call BtnAddItem_Click(sender, e)
                        Next
                    Else
                        ' With no rows in T, the dialog's single-choice fields are used instead.
                        ' An empty ItemSearchNo sends focus back to the name box.
                        If Frm.ItemSearchNo.Trim = "" Then
                            CmbItemName.Focus()
                        Else
                            CmbItemNo.Text = Frm.ItemSearchNo
                            CmbItemName.Text = Frm.ItemSearchName
                            CmbItemNo.Focus()
                            CmbUnitName.Focus()
                            CmbWarehoseName.SelectedValue = Frm.WareSearchNo
                            CmbBatchNo.SelectedValue = Frm.BacthSearchNo
                        End If
                    End If
                Else
                    ' The name matched, so the unit list is filled from ViewUnits for this item
                    ' and branch. The display column depends on the language, the same way as the
                    ' lookup above.
                    CmbItemNo.Text = itemNoStr
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)

                    End If
                    ' A WarehousePosID other than "0" fixes the warehouse. The combo is locked to
                    ' it, and CmbUnitName_KeyUp then skips the warehouse step.
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    End If
                    ' SelectionChangeCommitted is not raised when values are set in code, so both
                    ' handlers are called directly. The warehouse handler reloads the batch list
                    ' for the new item.
                    Call CmbUnitName_SelectionChangeCommitted(sender, e)
                    Call CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If
            End If

            ' Runs on every leave, even with an empty name, to move the grid cursor to an existing
            ' line for the current item number.
            Call SearchAutoItem()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Selects column 1 of the grid row whose ItemID equals CmbItemNo, and only when DeleteROW is
    ''' empty. If no row matches, IsValis returns "", CInt throws, and the catch leaves the current
    ''' cell unchanged.
    ''' </summary>
    Sub SearchAutoItem()
        Try
            If DeleteROW = "" Then
                If CmbItemNo.Text.Trim <> "" Then
                    If DGVINVOICE.Rows.Count > 0 Then
                        DGVINVOICE.CurrentCell = DGVINVOICE.Item(1, CInt(IsValis(CmbItemNo.Text)))
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Scans the grid rows in order and returns the index, as a string, of the first row whose
    ''' ItemID cell equals It, or "" when none does. For example, if the item is in the third row,
    ''' the result is "2".
    ''' </summary>
    Function IsValis(ByVal It As String) As String
        Try

            IsValis = ""
            For Each rM As DataGridViewRow In DGVINVOICE.Rows
                If (rM.Cells("ItemID").Value = It) Then
                    IsValis = (rM.Cells("ItemID").RowIndex).ToString
                    Exit For
                End If
            Next

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' GetProviderData runs first so that ProTax is already set when TaxTypeAmount uses it.
    ''' </summary>
    Private Sub CmbNameProvider_Leave(sender As Object, e As EventArgs) Handles CmbNameProvider.Leave
        GetProviderData()
        TaxTypeAmount()
    End Sub
    ''' <summary>
    ''' Sets ProTax and TxtPerCu from the selected supplier. An empty name, a name not in the list,
    ''' or an inactive supplier falls back to 0 percent and ProTax "1".
    ''' </summary>
    Public Sub GetProviderData()
        Try
            If CmbNameProvider.Text.Trim <> "" Then
                ' With invoice type index 1, text that matches no list entry is rejected and
                ' cleared. SelectedValue stays Nothing, so the defaults below are applied.
                If CmbTypeInvoice.SelectedIndex = 1 Then
                    If CmbNameProvider.SelectedValue Is Nothing Then
                        MessageBox.Show(Clsmain.GetMsg("ProviderFoundN"), Clsmain.GetMsg("HeaderRepN"))
                        CmbNameProvider.Text = ""
                        CmbNameProvider.Focus()
                    End If
                End If
                If CmbNameProvider.SelectedValue IsNot Nothing Then
                    ' Loads the account record for the supplier ID, with "1" and the branch, into
                    ' ClsCust. CustomerStats then tells whether the supplier is active.
                    ClsCust.GetAccountsTree(CmbNameProvider.SelectedValue, "1", BranchID)

                    If ClsCust.CustomerStats Then
                        ProTax = ClsCust.CustomerTypeTax
                        TxtPerCu.Text = ClsCust.CustomerPerDis

                    Else
                        MessageBox.Show(Clsmain.GetMsg("ProviderNotActive"), Clsmain.GetMsg("HeaderRepN"))
                        CmbNameProvider.Focus()

                        TxtPerCu.Text = 0
                        ProTax = "1"
                    End If
                Else
                    TxtPerCu.Text = 0
                    ProTax = "1"
                End If
            Else
                TxtPerCu.Text = 0
                ProTax = "1"
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Enter goes to the date picker when it is enabled and skips straight to the invoice type when
    ''' it is not.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        If DTInvoice.Enabled = False Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Windows.Forms.Keys.Enter
                    CmbTypeInvoice.Focus()

            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Windows.Forms.Keys.Enter
                    DTInvoice.Focus()

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Enter shows the batch combo only when it holds more than one entry. With exactly one entry,
    ''' focus goes straight to quantity. Ctrl toggles the batch label and combo by hand.
    ''' </summary>
    Private Sub CmbWarehoseName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                If CmbBatchNo.Items.Count = 1 Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                    TxtQty.Focus()
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If
            Case Windows.Forms.Keys.ControlKey
                If LblBatchNo.Visible Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If
        End Select
    End Sub

    Private Sub CmbBatchNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBatchNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub


    ''' <summary>
    ''' Reloads the batch list for the current item number, branch and chosen warehouse. Change the
    ''' warehouse only after the item number is set.
    ''' </summary>
    Private Sub CmbWarehoseName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted
        Call Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
    End Sub

    Private Sub BtnAddItem_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnAddItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter

        End Select
    End Sub

    ''' <summary>
    ''' The header Enter chain runs ID, invoice number, date or type, supplier, then reference
    ''' number. BtnNew starts it at TxtID by Enter and at TxtInvoiceNo by mouse.
    ''' </summary>
    Private Sub BtnNew_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                TxtID.Focus()
        End Select
    End Sub

    Private Sub CmbTypeInvoice_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbTypeInvoice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                CmbNameProvider.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' The item line Enter chain runs name, unit, warehouse or quantity, batch, quantity, price,
    ''' discount, then tax.
    ''' </summary>
    Private Sub TxtDiscountItems_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtDiscountItems.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                TxtTaxItem.Focus()
        End Select
    End Sub

    Private Sub TxtPrice_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                TxtDiscountItems.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter moves on only when a name is typed. Ctrl opens the item search filtered by name and
    ''' applies the results exactly as CmbItemName_Leave does.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                If CmbItemName.Text.Trim = "" Then
                    CmbItemName.Focus()
                Else
                    CmbUnitName.Focus()

                End If
            Case Windows.Forms.Keys.ControlKey

                If CmbItemName.Text.Trim <> "" Then

                    Dim Frm2 As New FrmSearchItemsAll
                    Frm2.GETITEMSNO(CmbItemName.Text, "")
                    Frm2.ShowDialog()
                    If Frm2.TbI.Tables("T").Rows.Count > 0 Then
                        For I As Integer = 0 To Frm2.TbI.Tables("T").Rows.Count - 1
                            CmbItemNo.Text = Frm2.TbI.Tables("T").Rows(I)("ItemIDI").ToString
                            Call CmbItemNo_Leave(sender, e)

                            CmbUnitName.SelectedValue = Frm2.TbI.Tables("T").Rows(I)("UnitIDI").ToString
                            CmbWarehoseName.SelectedValue = Frm2.TbI.Tables("T").Rows(I)("WarehouseIDI").ToString
                            CmbBatchNo.Text = Frm2.TbI.Tables("T").Rows(I)("BatchNoI").ToString
                            TxtQty.Text = Val(Frm2.TbI.Tables("T").Rows(I)("QtyI").ToString)
                            Call BtnAddItem_Click(sender, e)
                        Next
                    Else
                        If Frm2.ItemSearchNo.Trim = "" Then
                            CmbItemName.Focus()
                        Else
                            CmbItemNo.Text = Frm2.ItemSearchNo
                            CmbItemName.Text = Frm2.ItemSearchName

                            CmbUnitName.Focus()
                            CmbWarehoseName.SelectedValue = Frm2.WareSearchNo
                            CmbBatchNo.SelectedValue = Frm2.BacthSearchNo

                        End If

                    End If
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Enter stays on quantity until Val gives a value above zero, so 0, negatives and text never
    ''' reach the price. Ctrl toggles the bonus quantity label and box.
    ''' </summary>
    Private Sub TxtQty_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                Else
                    TxtPrice.Focus()
                End If

            Case Windows.Forms.Keys.ControlKey
                If TxtBounsQty.Visible Then
                    LblQtyBouns.Visible = False
                    TxtBounsQty.Visible = False
                Else
                    LblQtyBouns.Visible = True
                    TxtBounsQty.Visible = True
                    TxtBounsQty.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter goes to the per-item tax percent if it is shown. Otherwise it goes to the net field
    ''' when that is editable, and to the add button when not. Ctrl toggles the per-item tax field
    ''' only while BtnSave is enabled.
    ''' </summary>
    Private Sub TxtTaxItem_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtTaxItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                If TxtTaxPerItem.Visible Then
                    TxtTaxPerItem.Focus()
                Else
                    If Not TxtNetItems.ReadOnly Then
                        TxtNetItems.Focus()
                    Else
                        BtnAddItem.Focus()
                    End If
                End If
            Case Windows.Forms.Keys.ControlKey
                If BtnSave.Enabled Then
                    If TxtTaxPerItem.Visible Then
                        LblPerTax.Visible = False
                        TxtTaxPerItem.Visible = False

                    Else
                        LblPerTax.Visible = True
                        TxtTaxPerItem.Visible = True

                    End If

                End If
        End Select
    End Sub

    Private Sub TxtBounsQty_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtBounsQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter

                TxtPrice.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter goes to the unit when GetUnitBarcode returns 1, and otherwise only when the number is
    ''' not blank. Ctrl opens the item search with the text as the number filter, in the second
    ''' argument, and applies the results like the name search.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter

                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()
                Else
                    If CmbItemNo.Text.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbUnitName.Focus()
                    End If
                End If


            Case Windows.Forms.Keys.ControlKey

                If CmbItemNo.Text.Trim <> "" Then

                    Dim Frm2 As New FrmSearchItemsAll
                    Frm2.GETITEMSNO("", CmbItemNo.Text)
                    Frm2.ShowDialog()
                    If Frm2.TbI.Tables("T").Rows.Count > 0 Then
                        For I As Integer = 0 To Frm2.TbI.Tables("T").Rows.Count - 1
                            CmbItemNo.Text = Frm2.TbI.Tables("T").Rows(I)("ItemIDI").ToString
                            Call CmbItemNo_Leave(sender, e)

                            CmbUnitName.SelectedValue = Frm2.TbI.Tables("T").Rows(I)("UnitIDI").ToString
                            CmbWarehoseName.SelectedValue = Frm2.TbI.Tables("T").Rows(I)("WarehouseIDI").ToString
                            CmbBatchNo.Text = Frm2.TbI.Tables("T").Rows(I)("BatchNoI").ToString
                            TxtQty.Text = Val(Frm2.TbI.Tables("T").Rows(I)("QtyI").ToString)
                            Call BtnAddItem_Click(sender, e)
                        Next
                    Else
                        If Frm2.ItemSearchNo.Trim = "" Then
                            CmbItemNo.Focus()
                        Else
                            CmbItemNo.Text = Frm2.ItemSearchNo
                            CmbItemName.Text = Frm2.ItemSearchName

                            CmbUnitName.Focus()
                            CmbWarehoseName.SelectedValue = Frm2.WareSearchNo
                            CmbBatchNo.SelectedValue = Frm2.BacthSearchNo

                        End If
                    End If

                End If

        End Select
    End Sub

    Private Sub CmbUnitName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                If Not CmbWarehoseName.Enabled Then
                    TxtQty.Focus()
                Else
                    CmbWarehoseName.Focus()

                End If
        End Select
    End Sub

    ''' <summary>
    ''' Ctrl opens the supplier search with the invoice type index as TypeCus. When a supplier is
    ''' chosen, ID, name, tax number, address, card and mobile are copied from the dialog grid's
    ''' first selected row. Focus returns to the supplier combo in both cases.
    ''' </summary>
    Private Sub CmbNameProvider_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameProvider.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                TxtRefNo.Focus()
            Case Windows.Forms.Keys.ControlKey

                Dim Frm As New FrmSearchProviderAll
                Frm.TypeCus = CmbTypeInvoice.SelectedIndex
                Frm.ShowDialog()
                If Frm.CustSearchNo.Trim <> "" Then
                    CmbNameProvider.SelectedValue = Frm.CustSearchNo
                    CmbNameProvider.Text = Frm.DGVINVOICE.SelectedRows(0).Cells("PCName").Value.ToString
                    TxtTaxNo.Text = Frm.DGVINVOICE.SelectedRows(0).Cells("TaxNo").Value.ToString
                    TxtAddress.Text = Frm.DGVINVOICE.SelectedRows(0).Cells("PCAddress").Value.ToString
                    TxtCardNo.Text = Frm.DGVINVOICE.SelectedRows(0).Cells("CardNo").Value.ToString
                    TxtMobielNo.Text = Frm.DGVINVOICE.SelectedRows(0).Cells("Mobile").Value.ToString

                End If
                CmbNameProvider.Focus()
        End Select
    End Sub

    Private Sub TxtDiscountAmount_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtDiscountAmount.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub

    Private Sub TxtDiscountPer_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtDiscountPer.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Turns the percentage into an amount of the totals, rounded to 4 places. For example, totals
    ''' of 1250 at 8 percent give 1250 × 8 × 0.01 = 100. The amount is then checked and spread by
    ''' GetDiscountAmount.
    ''' </summary>
    Private Sub TxtDiscountPer_Leave(sender As Object, e As EventArgs) Handles TxtDiscountPer.Leave
        TxtDiscountAmount.Text = Math.Round(Val(Clsmain.GetDisNo(TxtTotals.Text)) * Val(TxtDiscountPer.Text) * 0.01, 4)
        GetDiscountAmount()
    End Sub

    Private Sub TxtDiscountAmount_Leave(sender As Object, e As EventArgs) Handles TxtDiscountAmount.Leave
        GetDiscountAmount()

    End Sub
    ''' <summary>
    ''' Caps the discount at the order total while editing, then splits it across the lines in
    ''' proportion to each line total. Each line's tax is recomputed on the discounted amount. For
    ''' example, a discount of 100 on totals of 1000, with a line total of 400 at 15 percent, gives
    ''' discount 40, tax (400 − 40) × 0.15 = 54 and net 414. SUMTotal then recomputes the form
    ''' totals from the updated rows.
    ''' </summary>
    Private Sub GetDiscountAmount()
        Try
            If BtnSave.Enabled = True Then
                ' Only while BtnSave is enabled. A discount larger than the totals resets both the
                ' amount and the percent to 0 before the split.
                If Val(TxtDiscountAmount.Text) > Val(Clsmain.GetDisNo(TxtTotals.Text)) Then
                    MessageBox.Show(Clsmain.GetMsg("MaxDiscN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDiscountAmount.Text = 0
                    TxtDiscountPer.Text = 0
                End If
            End If

            'لتوزيع الخصم على اصناف الفاتورة 
            For Each ROW2 As DataGridViewRow In DGVINVOICE.Rows
                ROW2.Cells("DiscountDetails").Value = Math.Round(Val(TxtDiscountAmount.Text) / Val(Clsmain.GetDisNo(TxtTotals.Text)) * Val(ROW2.Cells("TotalDetails").Value), 4)
                ROW2.Cells("TaxDetails").Value = Math.Round((Val(ROW2.Cells("TotalDetails").Value) - Val(ROW2.Cells("DiscountDetails").Value)) * Val(ROW2.Cells("TaxPerItem").Value) * 0.01, 4)
                ROW2.Cells("NetDetails").Value = Math.Round(Val(ROW2.Cells("TotalDetails").Value) - Val(ROW2.Cells("DiscountDetails").Value) + Val(ROW2.Cells("TaxDetails").Value), 4)
            Next

            SUMTotal()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Works only when BtnSave is disabled and permission 22 is held. It opens the item card for
    ''' the clicked row's item as a sibling MDI child.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If BtnSave.Enabled = False Then
            If ClsPer.HasPermission(PermissionString, 22) Then
                Dim frmSales As New BasicData.FrmItems
                frmSales.MdiParent = Me.MdiParent
                frmSales.GetItemNo(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
                frmSales.Show()
            End If

        End If
    End Sub

    Private Sub TxtID_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtID.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Enter
                TxtInvoiceNo.Focus()
        End Select
    End Sub

    Private Sub BtnNew_MouseClick(sender As Object, e As MouseEventArgs) Handles BtnNew.MouseClick
        TxtInvoiceNo.Focus()
    End Sub

    Private Sub BtnTransfer_Click(sender As Object, e As EventArgs) Handles BtnTransfer.Click
        TrasferToInvoice()

    End Sub
    ''' <summary>
    ''' Hands the current order to a new purchase invoice form through the shared OrderNo. This
    ''' happens only when the order has an ID, has not been invoiced yet, and its end date has not
    ''' passed.
    ''' </summary>
    Function TrasferToInvoice()
        Try
            If TxtID.Text <> "" Then
                ' Searches AllInvoices for an invoice in this branch and financial period with
                ' FrmValue "12" whose OrderPurchase matches this order number. Val turns an empty
                ' result into "0", which means none was found.
                Dim InvoiceNo As String = Val(Clsmain.GetEnter10("AllInvoices", "InvoiceID", "BranchID", BranchID, "FinancialID", FinancialID, "FrmValue", "12",
                                                 "OrderPurchase", TxtInvoiceNo.Text))
                If InvoiceNo <> "0" Then
                    MessageBox.Show(Clsmain.GetMsg("OrderTrnsfer") & InvoiceNo, Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.OK, MessageBoxIcon.Information,
                                    MessageBoxDefaultButton.Button3)
                    Exit Function
                End If
                ' Compares the dates as text, so the check is chronological only while DTEndDate
                ' shows the same "yyyy/MM/dd" layout. For example, "2024/03/05" > "2024/02/28"
                ' holds, so that order counts as expired.
                If Format(Now, "yyyy/MM/dd") > DTEndDate.Text Then
                    MessageBox.Show(Clsmain.GetMsg("NotOrderTrnsfer"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.OK, MessageBoxIcon.Information,
                                    MessageBoxDefaultButton.Button3)
                    Exit Function
                End If
                ' OrderNo is set before the invoice form is created and shown, so the new form can
                ' find it.
                OrderNo = TxtID.Text
                Dim Frm As New FrmPurchaseInvoices
                ' A saved width of "0" for "Purch" keeps the form's designed width.
                If Clsmain.GetSizeWForm("Purch") <> "0" Then
                    Frm.Width = Clsmain.GetSizeWForm("Purch")
                End If
                Frm.MdiParent = Me.MdiParent
                Frm.Show()
            End If


        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' The browse button delegates entirely to ShowProvider.
    ''' </summary>
    Private Sub BtnBrows_Click(sender As Object, e As EventArgs) Handles BtnBrows.Click
        ShowProvider()
    End Sub
End Class
