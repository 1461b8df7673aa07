' Handles the item, provider, invoice-type, discount and keyboard-navigation behavior of the
' purchase invoice form. Leaving the item name either resolves it to an item number or opens an
' item search. Each row picked there is added as its own invoice line through CmbItemNo_Leave and
' BtnAddItem_Click. Leaving the provider loads its balance, credit period, default discount and
' tax type, and TaxTypeAmount then recomputes every grid row from that tax type. Header discounts
' are spread over the rows by GetDiscountAmount, and both recalculation paths end in SUMTotal; tax
' recalculation and the discount limit check run only while BtnSave is enabled.
Imports Accounting.ClsConstants
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class FrmPurchaseInvoices
    Inherits Form

    ''' <summary>
    ''' Runs when focus leaves the item name box. A name found in the Items table (the Arabic or
    ''' English column, chosen by currentLanguage) fills the item number, its units and the
    ''' warehouse. A name that is not found, or any other language setting, opens the item search
    ''' instead. SearchAutoItem runs on every exit, even when the name is empty.
    ''' </summary>
    Private Sub CmbItemName_Leave(sender As Object, e As EventArgs) Handles CmbItemName.Leave
        Try
            If CmbItemName.Text <> "" Then
                ' Resets the line discount to the provider's default percentage before each new
                ' item is entered.
                GetPerPro()
                Dim ItemID2 As String = ""
                If currentLanguage = "ar-Sa" Then
                    ItemID2 = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    ItemID2 = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If
                ' GetEnter4 yields an empty string when no item matches the name, which sends the
                ' user to the search dialog.
                If ItemID2 = "" Then
                    Dim dlg As New BasicData.FrmSearchItemsAll
                    dlg.GETITEMSNO(CmbItemName.Text, "")
                    dlg.ShowDialog()
                    ' Each row the user picked in the dialog becomes its own invoice line. The
                    ' item number is set and CmbItemNo_Leave is called for that row. Then its
                    ' unit, warehouse, batch and quantity are copied in, and BtnAddItem_Click
                    ' appends it.
                    If dlg.TbI.Tables("T").Rows.Count > 0 Then
                        For C = 0 To dlg.TbI.Tables("T").Rows.Count - 1
                            CmbItemNo.Text = dlg.TbI.Tables("T").Rows(C)("ItemIDI").ToString
                            CmbItemNo_Leave(sender, e)
                            CmbUnitName.SelectedValue = dlg.TbI.Tables("T").Rows(C)("UnitIDI").ToString
                            CmbWarehoseName.SelectedValue = dlg.TbI.Tables("T").Rows(C)("WarehouseIDI").ToString
                            CmbBatchNo.Text = dlg.TbI.Tables("T").Rows(C)("BatchNoI").ToString
                            ' Val turns a blank or non-numeric quantity into 0.
                            TxtQty.Text = Val(dlg.TbI.Tables("T").Rows(C)("QtyI").ToString)
                            BtnAddItem_Click(sender, e)
                        Next
                    Else
                        ' When no rows were picked, an empty ItemSearchNo sends focus back to the
                        ' name box. Otherwise the single chosen item, warehouse and batch are
                        ' copied into the entry boxes without adding a line.
                        If dlg.ItemSearchNo.Trim = "" Then

                            CmbItemName.Focus()
                        Else
                            CmbItemNo.Text = dlg.ItemSearchNo
                            CmbItemName.Text = dlg.ItemSearchName
                            CmbItemNo.Focus()
                            CmbUnitName.Focus()
                            CmbWarehoseName.SelectedValue = dlg.WareSearchNo
                            CmbBatchNo.SelectedValue = dlg.BacthSearchNo
                        End If
                    End If

                Else
                    CmbItemNo.Text = ItemID2

                    If currentLanguage = "ar-Sa" Then
                        ' Fills the unit list from ViewUnits for this item and branch, showing
                        ' MName or MNameEng by language, with UnitID as the value.
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID,
                                          "Qty", CmbUnitName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID,
                                          "Qty", CmbUnitName)
                    End If

                    ' A nonzero WarehousePosID fixes the warehouse to that ID and disables the box
                    ' so no other can be picked; CmbUnitName_KeyUp then skips straight to
                    ' quantity.
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    End If
                    ' The handlers are called directly because setting values in code does not
                    ' raise SelectionChangeCommitted. The warehouse handler reloads the batch list
                    ' for the chosen item and warehouse.
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If


            End If
            SearchAutoItem()
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Recomputes tax and net for every grid row from the provider's tax type in ProTax, but only
    ''' while BtnSave is enabled; SUMTotal runs either way to refresh the totals. A ProTax of 0
    ''' zeroes each row's tax and marks it with code Z. Otherwise each row takes its item's tax code
    ''' and uses its AmountVan value as the tax percentage.
    ''' </summary>
    Sub TaxTypeAmount()
        If BtnSave.Enabled Then
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If ProTax = 0 Then
                    r.Cells("TaxDetails").Value = 0
                    r.Cells("TaxPerItem").Value = 0
                    r.Cells("TaxCode").Value = "Z"
                Else
                    r.Cells("TaxCode").Value = r.Cells("ItemTaxCode").Value
                    r.Cells("TaxPerItem").Value = r.Cells("AmountVan").Value
                    ' Tax is charged on quantity times price less the row discount. For example,
                    ' quantity 2, price 50, discount 10 and a rate of 15 give (100 - 10) * 15 *
                    ' 0.01 = 13.5.
                    r.Cells("TaxDetails").Value = Math.Round((Val(r.Cells("Quantity").Value) *
                                                        Val(r.Cells("Price").Value) -
                                                        Val(r.Cells(
                                                            "DiscountDetails").Value)) *
                                                       Val(r.Cells(
                                                           "TaxPerItem").Value) * 0.01, 4)
                End If
                ' Net is TotalDetails minus DiscountDetails plus TaxDetails, rounded to 4 places;
                ' with a total of 100 and the values above that is 100 - 10 + 13.5 = 103.5.
                r.Cells("NetDetails").Value = Math.Round(Val(r.Cells("TotalDetails").Value) -
                                                    Val(r.Cells("DiscountDetails").Value) +
                                                    Val(r.Cells("TaxDetails").Value), 4)
            Next
        End If
        SUMTotal()
    End Sub
    ''' <summary>
    ''' GetProviderData must run first because it sets ProTax, which TaxTypeAmount then applies to
    ''' every row.
    ''' </summary>
    Private Sub CmbNameProvider_Leave(sender As Object, e As EventArgs) Handles CmbNameProvider.Leave
        GetProviderData()
        TaxTypeAmount()
    End Sub

    ''' <summary>
    ''' Loads the provider's balance, credit period, credit limit, default discount percentage and
    ''' tax type through ClsCust, then recomputes the due date. An empty name, a name not in the
    ''' list, or a provider whose CustomerStats is false resets the fields to 0 and ProTax to "1",
    ''' so TaxTypeAmount takes its item-tax branch. Any exception is swallowed, leaving whatever was
    ''' already set.
    ''' </summary>
    Sub GetProviderData()
        Try
            If CmbNameProvider.Text.Trim <> "" Then
                ' For the invoice type at index 1 (the one that shows a due date instead of a
                ' fund), the provider must come from the list. A typed name with no SelectedValue
                ' is cleared with a message, and the reset branch below then zeroes the fields.
                If CmbTypeInvoice.SelectedIndex = 1 Then
                    If CmbNameProvider.SelectedValue Is Nothing Then
                        MessageBox.Show(Clsmain.GetMsg("ProviderFoundN"), Clsmain.GetMsg("HeaderRepN"))
                        CmbNameProvider.Text = ""
                        CmbNameProvider.Focus()
                    End If
                End If

                If CmbNameProvider.SelectedValue IsNot Nothing Then
                    ClsCust.GetAccountsTree(CmbNameProvider.SelectedValue, "1", BranchID)
                    If ClsCust.CustomerStats Then

                        LblProviderBalance.Text = Val(ClsCust.CustomerBal)
                        TsPeriodProvider.Text = Val(ClsCust.CustomerPeriod)
                        TsMaxCreditProvider.Text = Val(ClsCust.CustomerMaxBal)
                        TxtPerCu.Text = ClsCust.CustomerPerDis
                        ProTax = ClsCust.CustomerTypeTax
                        ' The balance label turns white or navy depending on the Boolean that
                        ' GetBalanceAcc returns for the provider's account and
                        ' PermissionStringAcc.
                        If Clsmain.GetBalanceAcc(ClsCust.CustomerAccID, PermissionStringAcc) Then
                            LblProviderBalance.ForeColor = Color.White

                        Else
                            LblProviderBalance.ForeColor = Color.Navy
                        End If
                    Else

                        MessageBox.Show(Clsmain.GetMsg("ProviderNotActive"), Clsmain.GetMsg("HeaderRepN"))
                        CmbNameProvider.Focus()
                        LblProviderBalance.Text = 0
                        TsPeriodProvider.Text = 0
                        TsMaxCreditProvider.Text = 0
                        TxtPerCu.Text = 0
                        ProTax = "1"
                    End If
                Else
                    LblProviderBalance.Text = 0
                    TsPeriodProvider.Text = 0
                    TsMaxCreditProvider.Text = 0
                    TxtPerCu.Text = 0
                    ProTax = "1"
                End If
            Else
                LblProviderBalance.Text = 0
                TsPeriodProvider.Text = 0
                TsMaxCreditProvider.Text = 0
                TxtPerCu.Text = 0
                ProTax = "1"

            End If

            ' Runs on every path, so the due date follows the period just loaded or reset to 0.
            DueDataProvider()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sets the due date to the invoice date plus the provider period in days, formatted
    ''' yyyy/MM/dd. A period of 30 puts it 30 days after the invoice date, and a period of 0 makes
    ''' the two dates match. A period that CInt cannot convert leaves the due date unchanged.
    ''' </summary>
    Sub DueDataProvider()
        Try
            DTDue.Text = Format(DateAdd("d", CInt(TsPeriodProvider.Text), DTInvoice.Text), "yyyy/MM/dd")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CmbNameProvider_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbNameProvider.SelectedIndexChanged

    End Sub

    Private Sub CmbTypeInvoice_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTypeInvoice.SelectedIndexChanged
        GetDateTypeIn()
    End Sub

    ''' <summary>
    ''' Applies the invoice type chosen in CmbTypeInvoice. While editable, index 0 enables payments
    ''' and the fund box, unless a nonzero CashierPosID locks the fund to that cashier. Any other
    ''' index locks payments at index 0 and recomputes the payment and due date. The label and the
    ''' fund/due-date visibility switch on every call, editable or not.
    ''' </summary>
    Sub GetDateTypeIn()
        Try
            If BtnSave.Enabled Then
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    If CashierPosID <> "0" Then
                        ' The cashier fund is assigned only when X is False or no fund is shown
                        ' yet; otherwise the current fund is kept.
                        If Not X Or CmbFund.Text = "" Then
                            CmbFund.SelectedValue = CashierPosID
                        End If

                        CmbFund.Enabled = False
                    Else
                        CmbFund.Enabled = True
                    End If
                    CmbPayments.Enabled = True
                Else
                    CmbPayments.Enabled = False
                    ' Forces the first payment option before TypePayment runs, so payment settings
                    ' match a non-index-0 invoice.
                    CmbPayments.SelectedIndex = 0
                    TypePayment()
                    DueDataProvider()
                End If
            End If

            If CmbTypeInvoice.SelectedIndex = 0 Then

                LblType.Text = Clsmain.GetMsg("Fund")
                DTDue.Visible = False
                CmbFund.Visible = True
            Else

                LblType.Text = Clsmain.GetMsg("DateDue")
                DTDue.Visible = True
                CmbFund.Visible = False
            End If


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter skips the invoice date when it is disabled and goes straight to the invoice type.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        If Not DTInvoice.Enabled Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    CmbTypeInvoice.Focus()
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
    ''' On Enter, the batch box is hidden and focus goes to quantity when the batch list holds
    ''' exactly one entry; otherwise the box is shown for a choice. Ctrl toggles the batch box by
    ''' hand.
    ''' </summary>
    Private Sub CmbWarehoseName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbBatchNo.Items.Count = 1 Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                    TxtQty.Focus()
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If


            Case Keys.ControlKey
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
            Case Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Reloads the batch list for the current item number, branch and chosen warehouse;
    ''' CmbItemName_Leave also calls it directly after setting the item.
    ''' </summary>
    Private Sub CmbWarehoseName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted
        Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
    End Sub

    Private Sub BtnAddItem_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnAddItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                DtProvdDate.Focus()
        End Select
    End Sub

    Private Sub BtnNew_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtID.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter leads to the payment box for index 0 and to the provider for other invoice types,
    ''' matching the boxes GetDateTypeIn enables.
    ''' </summary>
    Private Sub CmbTypeInvoice_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbTypeInvoice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    CmbPayments.Focus()
                Else
                    CmbNameProvider.Focus()
                End If
        End Select
    End Sub

    Private Sub TxtDiscountItems_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtDiscountItems.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtTaxItem.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Ctrl shows or hides the currency price box, but only while the invoice is editable.
    ''' </summary>
    Private Sub TxtPrice_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtDiscountItems.Focus()
            Case Keys.ControlKey
                If BtnSave.Enabled Then
                    If Label26.Visible Then
                        Label26.Visible = False
                        TxtPriceCurr.Visible = False
                    Else
                        Label26.Visible = True
                        TxtPriceCurr.Visible = True
                        TxtPriceCurr.Focus()
                    End If
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Enter moves on to the unit only when a name is typed. Ctrl opens the item search by name and
    ''' handles its result the same way as CmbItemName_Leave.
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

                    Dim dlg As New BasicData.FrmSearchItemsAll
                    dlg.GETITEMSNO(CmbItemName.Text, "")
                    dlg.ShowDialog()
                    If dlg.TbI.Tables("T").Rows.Count > 0 Then
                        For C = 0 To dlg.TbI.Tables("T").Rows.Count - 1
                            CmbItemNo.Text = dlg.TbI.Tables("T").Rows(C)("ItemIDI").ToString
                            CmbItemNo_Leave(sender, e)
                            CmbUnitName.SelectedValue = dlg.TbI.Tables("T").Rows(C)("UnitIDI").ToString
                            CmbWarehoseName.SelectedValue = dlg.TbI.Tables("T").Rows(C)("WarehouseIDI").ToString
                            CmbBatchNo.Text = dlg.TbI.Tables("T").Rows(C)("BatchNoI").ToString
                            TxtQty.Text = Val(dlg.TbI.Tables("T").Rows(C)("QtyI").ToString)
                            BtnAddItem_Click(sender, e)
                        Next
                    Else
                        If dlg.ItemSearchNo.Trim = "" Then
                            CmbItemName.Focus()
                        Else
                            CmbItemNo.Text = dlg.ItemSearchNo
                            CmbItemName.Text = dlg.ItemSearchName
                            CmbUnitName.Focus()
                            CmbWarehoseName.SelectedValue = dlg.WareSearchNo
                            CmbBatchNo.SelectedValue = dlg.BacthSearchNo
                        End If
                    End If
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Enter will not move to price while the quantity is zero, negative or not numeric (Val gives
    ''' 0). Ctrl toggles the bonus quantity box.
    ''' </summary>
    Private Sub TxtQty_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                Else

                    TxtPrice.Focus()


                End If
            Case Keys.ControlKey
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
    ''' Enter moves to the unit when GetUnitBarcode returns 1 for the text, or otherwise when the
    ''' text is not blank. Ctrl searches by item number, passed as the second GETITEMSNO argument,
    ''' and handles picked rows like CmbItemName_Leave.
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

                    Dim dlg As New BasicData.FrmSearchItemsAll
                    dlg.GETITEMSNO("", CmbItemNo.Text)
                    dlg.ShowDialog()
                    If dlg.TbI.Tables("T").Rows.Count > 0 Then
                        For C = 0 To dlg.TbI.Tables("T").Rows.Count - 1
                            CmbItemNo.Text = dlg.TbI.Tables("T").Rows(C)("ItemIDI").ToString
                            CmbItemNo_Leave(sender, e)
                            CmbUnitName.SelectedValue = dlg.TbI.Tables("T").Rows(C)("UnitIDI").ToString
                            CmbWarehoseName.SelectedValue = dlg.TbI.Tables("T").Rows(C)("WarehouseIDI").ToString
                            CmbBatchNo.Text = dlg.TbI.Tables("T").Rows(C)("BatchNoI").ToString
                            TxtQty.Text = Val(dlg.TbI.Tables("T").Rows(C)("QtyI").ToString)
                            BtnAddItem_Click(sender, e)
                        Next
                    Else
                        If dlg.ItemSearchNo.Trim = "" Then
                            CmbItemNo.Focus()
                        Else
                            CmbItemNo.Text = dlg.ItemSearchNo
                            CmbItemName.Text = dlg.ItemSearchName
                            CmbUnitName.Focus()
                            CmbWarehoseName.SelectedValue = dlg.WareSearchNo
                            CmbBatchNo.SelectedValue = dlg.BacthSearchNo
                        End If
                    End If
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Enter skips the warehouse when it is locked to WarehousePosID.
    ''' </summary>
    Private Sub CmbUnitName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbWarehoseName.Enabled = False Then
                    TxtQty.Focus()
                Else
                    CmbWarehoseName.Focus()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Ctrl opens the provider search, passing the invoice type index as TypeCus. On a choice, it
    ''' sets the provider and copies the name, tax number, address, card number and mobile from the
    ''' dialog's selected row. Focus then returns to the provider box, so leaving it later runs
    ''' GetProviderData.
    ''' </summary>
    Private Sub CmbNameProvider_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameProvider.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtProvNo.Focus()

            Case Keys.ControlKey
                Dim dlg As New FrmSearchProviderAll
                dlg.TypeCus = CmbTypeInvoice.SelectedIndex
                dlg.ShowDialog()
                If dlg.CustSearchNo.Trim <> "" Then
                    CmbNameProvider.SelectedValue = dlg.CustSearchNo
                    CmbNameProvider.Text = dlg.DGVINVOICE.SelectedRows(0).Cells("PCName").Value.ToString
                    TxtTaxNo.Text = dlg.DGVINVOICE.SelectedRows(0).Cells("TaxNo").Value.ToString
                    TxtAddress.Text = dlg.DGVINVOICE.SelectedRows(0).Cells("PCAddress").Value.ToString
                    TxtCardNo.Text = dlg.DGVINVOICE.SelectedRows(0).Cells("CardNo").Value.ToString
                    TxtMobielNo.Text = dlg.DGVINVOICE.SelectedRows(0).Cells("Mobile").Value.ToString

                End If
                CmbNameProvider.Focus()
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Turns the provider's default percentage into line discount text, so 5 becomes "5%"; 0, blank
    ''' or non-numeric gives 0.
    ''' </summary>
    Sub GetPerPro()
        If Val(TxtPerCu.Text) <> 0 Then
            TxtDiscountItems.Text = Val(TxtPerCu.Text) & "%"
        Else
            TxtDiscountItems.Text = 0
        End If
    End Sub


    Private Sub TxtProvNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtProvNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                DtProvdDate.Focus()
        End Select

    End Sub

    Private Sub TxtDiscountAmount_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtDiscountAmount.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub

    Private Sub TxtDiscountPer_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtDiscountPer.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Converts the percentage into an amount of the base GetDisNo returns for TxtTotals (5 on 1000
    ''' gives 50), then spreads that amount over the rows.
    ''' </summary>
    Private Sub TxtDiscountPer_Leave(sender As Object, e As EventArgs) Handles TxtDiscountPer.Leave
        TxtDiscountAmount.Text = Math.Round(Val(Clsmain.GetDisNo(TxtTotals.Text)) * Val(TxtDiscountPer.Text) * 0.01, 4)
        GetDiscountAmount()
    End Sub

    Private Sub TxtDiscountAmount_Leave(sender As Object, e As EventArgs) Handles TxtDiscountAmount.Leave
        GetDiscountAmount()
    End Sub

    ''' <summary>
    ''' Spreads the header discount over the grid rows in proportion to each row's TotalDetails,
    ''' then recomputes each row's tax and net and the totals. While editable, an amount above the
    ''' base from GetDisNo is rejected with a message, and both discount boxes reset to 0. Every
    ''' row's DiscountDetails is overwritten, so any earlier per-row discount is replaced.
    ''' </summary>
    Private Sub GetDiscountAmount()
        Try
            Dim TaxIt As String = "0"
            Dim TaxPercentage As String = "0"

            If BtnSave.Enabled Then
                If Val(TxtDiscountAmount.Text) > Val(Clsmain.GetDisNo(TxtTotals.Text)) Then

                    MessageBox.Show(Clsmain.GetMsg("MaxDiscN"), Clsmain.GetMsg("HeaderRepN"))

                    TxtDiscountAmount.Text = 0
                    TxtDiscountPer.Text = 0

                End If
            End If

            For Each r As DataGridViewRow In DGVINVOICE.Rows
                ' A row's share is amount / base * row total; with 50 off a base of 1000, a row
                ' totalling 200 gets 10.
                r.Cells("DiscountDetails").Value =
                    Math.Round(
                        Val(TxtDiscountAmount.Text) / Val(Clsmain.GetDisNo(TxtTotals.Text)) *
                        Val(r.Cells("TotalDetails").Value), 4)
                ' Tax here is charged on TotalDetails less the share. At a rate of 15 that is (200
                ' - 10) * 15 * 0.01 = 28.5, giving a net of 200 - 10 + 28.5 = 218.5.
                r.Cells("TaxDetails").Value =
                    Math.Round((Val(r.Cells("TotalDetails").Value) - Val(r.Cells("DiscountDetails").Value)) *
                               Val(r.Cells("TaxPerItem").Value) * 0.01, 4)
                r.Cells("NetDetails").Value =
                    Math.Round(Val(r.Cells("TotalDetails").Value) - Val(r.Cells("DiscountDetails").Value) +
                               Val(r.Cells("TaxDetails").Value), 4)
            Next
            ' SUMTotal refreshes the invoice totals from the rewritten rows.
            SUMTotal()
        Catch ex As Exception

        End Try
    End Sub
End Class
