' Handles item lookup, the invoice being returned against, and bonus-quantity checks on the
' purchase-return form. Leaving the item code or name field resolves the entry in stages: a direct
' lookup through Clsmain.GetEnter4, then a unit barcode or batch number through
' GetBarcodeUnitItems, and finally the FrmSearchItemsAll dialog, whose picked rows are each added
' through BtnAddItem_Click. When the return type is index 0, leaving the source invoice number
' calls LoadDispayInvoicesReturn, which copies that invoice's header and lines into the form, and
' CheckQtyBouns limits the bonus quantity. Several handlers act only while BtnSave is enabled.
' Shared values such as BranchID, FinancialID, ProTax, WarehousePosID and CashierPosID steer the
' queries and the field locks.
Imports System.Data.SqlClient
Imports Classes
Imports BasicData
Partial Public Class FrmReturnPurchasesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when it had to lower TxtBounsQty; for return types other than 0 it always
    ''' returns False. The remaining bonus is GetQuantityReturnBouns for form value 12, minus
    ''' GetQuantityReturnBounsR for form value 13 (which also takes TxtID), minus SumQtyBouns for
    ''' the same item, warehouse, batch and unit. This is divided by TxtQtyFill and rounded to 2
    ''' places. For example, 30 remaining with a fill of 12 gives 2.5, so a typed bonus of 4 is
    ''' reset to 2.5.
    ''' </summary>
    Public Function CheckQtyBouns() As Boolean
        Try
            Dim QtyItemInInvoice As String = ""
            Dim SUMQtyInInvoice As String = ""
            Dim Qty As String = "0"
            CheckQtyBouns = False
            If CmbTypeReturn.SelectedIndex = 0 Then
                ' QtyItemInInvoice is a String that holds the numeric difference, so the Val calls
                ' below turn it back into a number.
                QtyItemInInvoice = Clsmain.GetQuantityReturnBouns(Me.CmbItemNo.Text, Me.CmbUnitName.SelectedValue, Me.CmbWarehoseName.SelectedValue, BranchID, Me.TxtInvoiceSalesNo.Text, FinancialID, 12, Me.CmbBatchNo.SelectedValue) - Clsmain.GetQuantityReturnBounsR(Me.CmbItemNo.Text, Me.CmbUnitName.SelectedValue, Me.CmbWarehoseName.SelectedValue, BranchID, Me.TxtInvoiceSalesNo.Text, FinancialID, 13, Me.CmbBatchNo.SelectedValue, Me.TxtID.Text) - Val(SumQtyBouns(Me.CmbItemNo.Text, Me.CmbWarehoseName.SelectedValue, Me.CmbBatchNo.SelectedValue, Me.CmbUnitName.SelectedValue))
                Try
                    ' When TxtQtyFill is 0 the division is skipped and Qty stays "0", so any
                    ' positive bonus is reset to 0.
                    If Val(Me.TxtQtyFill.Text) = "0" Then
                    Else
                        Qty = Math.Round(Val(QtyItemInInvoice) / Val(Me.TxtQtyFill.Text), 2)
                    End If
                    If Val(Me.TxtBounsQty.Text) > Val(Qty) Then
                        MessageBox.Show(Clsmain.GetMsg("QrtChekBounsPurch") & vbCrLf & Clsmain.GetMsg("AtualQtyN") & Qty, Clsmain.GetMsg("HeaderRepN"))
                        Me.TxtBounsQty.Text = Qty
                        CheckQtyBouns = True
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Lets only digits, Enter (13), NUL (0) and Backspace (8) through. Any other key is marked
    ''' Handled so it never reaches the invoice number boxes.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress, TxtInvoiceSalesNo.KeyPress
        If Not (Asc(e.KeyChar) = 13) AndAlso Not (Asc(e.KeyChar) = 0) AndAlso Not (Asc(e.KeyChar) = 8) Then
            If Not IsNumeric(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Looks up CmbItemNo's text in ViewIndexOfItems for the current branch. With Ty "0" it matches
    ''' UnitBarcode, and with any other value it matches BatchNo. On the first matching row it swaps
    ''' the typed code for the ItemID, fills and selects the unit, warehouse and batch lists, and
    ''' returns True. It returns False when no row matches or when any step throws.
    ''' </summary>
    Public Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        Try
            GetBarcodeUnitItems = False

            Dim con As New SqlClient.SqlConnection()
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlClient.SqlCommand()
            cmd.Connection = con
            con.Open()
            If Ty = "0" Then
                cmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=@BranchID"
            Else
                cmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=@BranchID"
            End If
            cmd.Parameters.AddWithValue("@Code", Me.CmbItemNo.Text)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Dim reader As SqlClient.SqlDataReader = cmd.ExecuteReader()
            If (reader.Read) Then
                ' The code must be replaced by the ItemID first, because the fill calls below
                ' filter by CmbItemNo.Text.
                Me.CmbItemNo.Text = reader("ItemID").ToString
                ' Only "ar-Sa" and "en-Us" are handled; any other language leaves the name and the
                ' lists as they were.
                If currentLanguage = "ar-Sa" Then
                    Me.CmbItemName.Text = reader("ItemName").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, "Qty", Me.CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, Me.CmbWarehoseName)
                ElseIf currentLanguage = "en-Us" Then
                    Me.CmbItemName.Text = reader("ItemNameEng").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, "Qty", Me.CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, Me.CmbWarehoseName)
                End If
                ' Tax per item is AmountVan times ProTax, for example 15 × 1 = 15.
                ' LoadDispayInvoicesReturn sets ProTax to "1" for a provider without an account.
                Me.TxtTaxPerItem.Text = Val(reader("AmountVan").ToString) * Val(ProTax)
                Me.CmbUnitName.SelectedValue = reader("UnitID").ToString
                ' A WarehousePosID other than "0" fixes the warehouse and locks its combo, so the
                ' user cannot pick another one.
                If Not WarehousePosID = "0" Then
                    Me.CmbWarehoseName.Enabled = False
                    Me.CmbWarehoseName.SelectedValue = WarehousePosID
                End If

                ' The batch list depends on the selected warehouse, so it is loaded only after the
                ' warehouse is set, and only then is the row's batch selected.
                Clsmain.GetBatchNo(Me.CmbItemNo.Text, BranchID, Me.CmbWarehoseName.SelectedValue, Me.CmbBatchNo)
                Me.CmbBatchNo.SelectedValue = reader("BatchNo").ToString
                GetBarcodeUnitItems = True
            End If
            reader.Close()
            con.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Item codes are typed in Latin characters, so the keyboard layout is switched to English.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Resolves a typed item name to its ItemID through the Items table, using the name column for
    ''' the current language. If nothing matches, FrmSearchItemsAll opens, filtered by the name.
    ''' </summary>
    Private Sub CmbItemName_Leave(sender As Object, e As EventArgs) Handles CmbItemName.Leave
        Try
            If Not Me.CmbItemName.Text = "" Then
                Dim vItem As String = ""
                If currentLanguage = "ar-Sa" Then
                    vItem = Clsmain.GetEnter4("Items", "ItemID", "ItemName", Me.CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    vItem = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", Me.CmbItemName.Text)
                End If
                If vItem = "" Then
                    Dim ItemsSearch As New FrmSearchItemsAll
                    ItemsSearch.GETITEMSNO(Me.CmbItemName.Text, "")
                    ItemsSearch.ShowDialog()
                    ' Each row returned in TbI table "T" becomes a line of its own.
                    ' CmbItemNo_Leave runs first because it refills the unit and warehouse lists.
                    ' The row's unit, warehouse, batch and quantity are set after that so the
                    ' refill does not overwrite them, and then BtnAddItem_Click adds the line.
                    If ItemsSearch.TbI.Tables("T").Rows.Count > 0 Then
                        For i As Integer = 0 To ItemsSearch.TbI.Tables("T").Rows.Count - 1
                            Me.CmbItemNo.Text = ItemsSearch.TbI.Tables("T").Rows(i)("ItemIDI").ToString
                            CmbItemNo_Leave(sender, e)
                            Me.CmbUnitName.SelectedValue = ItemsSearch.TbI.Tables("T").Rows(i)("UnitIDI").ToString
                            Me.CmbWarehoseName.SelectedValue = ItemsSearch.TbI.Tables("T").Rows(i)("WarehouseIDI").ToString
                            Me.CmbBatchNo.Text = ItemsSearch.TbI.Tables("T").Rows(i)("BatchNoI").ToString
                            Me.TxtQty.Text = Val(ItemsSearch.TbI.Tables("T").Rows(i)("QtyI").ToString)
                            BtnAddItem_Click(sender, e)
                        Next
                    Else
                        ' With no rows and no single pick, focus returns to the name field so the
                        ' user can type again.
                        If ItemsSearch.ItemSearchNo.Trim = "" Then
                            Me.CmbItemName.Focus()
                        Else
                            Me.CmbItemNo.Text = ItemsSearch.ItemSearchNo
                            Me.CmbItemName.Text = ItemsSearch.ItemSearchName
                            ' Moving focus from CmbItemNo to CmbUnitName raises CmbItemNo's Leave
                            ' event. That refills the lists for the picked item before its
                            ' warehouse and batch are selected.
                            Me.CmbItemNo.Focus()
                            Me.CmbUnitName.Focus()
                            Me.CmbWarehoseName.SelectedValue = ItemsSearch.WareSearchNo
                            Me.CmbBatchNo.SelectedValue = ItemsSearch.BacthSearchNo
                        End If
                    End If
                Else
                    Me.CmbItemNo.Text = vItem
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, "Qty", Me.CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, Me.CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, "Qty", Me.CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, Me.CmbWarehoseName)
                    End If
                    If Not WarehousePosID = "0" Then
                        Me.CmbWarehoseName.Enabled = False
                        Me.CmbWarehoseName.SelectedValue = WarehousePosID
                    End If
                    ' Setting SelectedValue in code does not raise SelectionChangeCommitted, so
                    ' both commit handlers are called here to apply the new unit and warehouse.
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If
            End If
            ' Runs after every leave, including when the name field is empty.
            SearchAutoItem()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Resolves the item code in this order: as an ItemID; as a unit barcode when GetUnitBarcode
    ''' returns 1; as a batch number; and finally through the search dialog filtered by the code.
    ''' </summary>
    Private Sub CmbItemNo_Leave(sender As Object, e As EventArgs) Handles CmbItemNo.Leave
        Try
            If Not Me.CmbItemNo.Text.Trim = "" Then
                Dim vItem As String = ""
                If currentLanguage = "ar-Sa" Then
                    vItem = Clsmain.GetEnter4("Items", "ItemName", "ItemID", Me.CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    vItem = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", Me.CmbItemNo.Text)
                End If
                If vItem = "" Then
                    If Clsmain.GetUnitBarcode(Me.CmbItemNo.Text) = 1 Then
                        ' The result of the barcode lookup is not checked, so the unit commit
                        ' handler runs even when no barcode row matched.
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else
                        ' Batch lookup is tried only when the code is not a unit barcode. The
                        ' dialog opens only when the batch lookup also fails.
                        If GetBarcodeUnitItems("1") Then
                            CmbUnitName_SelectionChangeCommitted(sender, e)
                        Else
                            Dim ItemsSearch As New FrmSearchItemsAll
                            ItemsSearch.GETITEMSNO("", Me.CmbItemNo.Text)
                            ItemsSearch.ShowDialog()
                            If ItemsSearch.TbI.Tables("T").Rows.Count > 0 Then
                                For i As Integer = 0 To ItemsSearch.TbI.Tables("T").Rows.Count - 1
                                    Me.CmbItemNo.Text = ItemsSearch.TbI.Tables("T").Rows(i)("ItemIDI").ToString
                                    ' The nested call gets a real ItemID from the dialog, so it
                                    ' normally takes the direct lookup branch and fills the lists
                                    ' before this row's values are applied.
                                    CmbItemNo_Leave(sender, e)
                                    Me.CmbUnitName.SelectedValue = ItemsSearch.TbI.Tables("T").Rows(i)("UnitIDI").ToString
                                    Me.CmbWarehoseName.SelectedValue = ItemsSearch.TbI.Tables("T").Rows(i)("WarehouseIDI").ToString
                                    Me.CmbBatchNo.Text = ItemsSearch.TbI.Tables("T").Rows(i)("BatchNoI").ToString
                                    Me.TxtQty.Text = Val(ItemsSearch.TbI.Tables("T").Rows(i)("QtyI").ToString)
                                    BtnAddItem_Click(sender, e)
                                Next
                            Else
                                If ItemsSearch.ItemSearchNo.Trim = "" Then
                                    Me.CmbItemNo.Focus()
                                Else
                                    Me.CmbItemNo.Text = ItemsSearch.ItemSearchNo
                                    Me.CmbItemName.Text = ItemsSearch.ItemSearchName
                                    Me.CmbItemNo.Focus()
                                    Me.CmbUnitName.Focus()
                                    Me.CmbWarehoseName.SelectedValue = ItemsSearch.WareSearchNo
                                    Me.CmbBatchNo.SelectedValue = ItemsSearch.BacthSearchNo
                                End If
                            End If
                        End If
                    End If
                Else
                    ' A direct ItemID match shows the name in the current language, then refills
                    ' the unit and warehouse lists for that item.
                    Me.CmbItemName.Text = vItem
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, "Qty", Me.CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, Me.CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, "Qty", Me.CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", Me.CmbItemNo.Text, "BranchID", BranchID, Me.CmbWarehoseName)
                    End If
                    If Not WarehousePosID = "0" Then
                        Me.CmbWarehoseName.Enabled = False
                        Me.CmbWarehoseName.SelectedValue = WarehousePosID
                    End If
                    ' These handlers are called by hand because values set in code do not raise
                    ' SelectionChangeCommitted.
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If
            End If
            SearchAutoItem()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Item names may be typed in either language, so the keyboard layout follows the UI language.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
    ''' <summary>
    ''' Has effect only while saving is allowed. For index 0 with a fixed CashierPosID, the fund is
    ''' locked and set to that cashier when X is False or the fund is blank. With CashierPosID "0"
    ''' the fund stays editable. Any other index disables the fund.
    ''' </summary>
    Private Sub CmbTypeInvoice_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTypeInvoice.SelectedIndexChanged
        Try
            If Me.BtnSave.Enabled = True Then
                If Me.CmbTypeInvoice.SelectedIndex = 0 Then
                    If Not CashierPosID = "0" Then
                        If X = False Or Me.CmbFund.Text = "" Then
                            Me.CmbFund.SelectedValue = CashierPosID
                        End If
                        Me.CmbFund.Enabled = False
                    Else
                        Me.CmbFund.Enabled = True
                    End If
                Else
                    Me.CmbFund.Enabled = False
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CmbTypeReturn_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbTypeReturn.KeyUp
        ' Errors from the focus changes are ignored, so Enter never raises an error here.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Return type 0 needs a source invoice, so Enter moves to its number; other types
                ' skip ahead to the invoice type.
                If CmbTypeReturn.SelectedIndex = 0 Then
                    Me.TxtInvoiceSalesNo.Focus()
                Else
                    Me.CmbTypeInvoice.Focus()
                End If
        End Select
    End Sub
    Private Sub CmbTypeReturn_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTypeReturn.SelectedIndexChanged
        typeReturn()
    End Sub
    ''' <summary>
    ''' Has effect only while saving is allowed. Index 1 is a return without a source invoice: the
    ''' invoice number is cleared and locked, and the provider, contract, reference, discount and
    ''' tax-per-item fields are opened for input. Any other index, including -1, reverses those
    ''' locks, because LoadDispayInvoicesReturn fills these fields from the source invoice; the
    ''' invoice number is not cleared in that case.
    ''' </summary>
    Sub typeReturn()
        If Me.BtnSave.Enabled = True Then
            If Me.CmbTypeReturn.SelectedIndex = 1 Then
                Me.CmbNameProvider.Enabled = True
                Me.TxtInvoiceSalesNo.ReadOnly = True
                Me.TxtInvoiceSalesNo.Text = ""
                Me.TxtContractNo.Enabled = True
                Me.TxtRefNo.Enabled = True
                Me.TxtDiscountAmount.ReadOnly = False
                Me.TxtDiscountPer.ReadOnly = False
                Me.TxtTaxPerItem.Enabled = True
            Else
                Me.CmbNameProvider.Enabled = False
                Me.TxtInvoiceSalesNo.ReadOnly = False
                Me.TxtContractNo.Enabled = False
                Me.TxtRefNo.Enabled = False
                Me.TxtDiscountAmount.ReadOnly = True
                Me.TxtDiscountPer.ReadOnly = True
                Me.TxtTaxPerItem.Enabled = False
            End If
            ' Focus goes back to the item code only if one has already been entered.
            If Not Me.CmbItemNo.Text = "" Then
                Me.CmbItemNo.Focus()
            End If
        End If
    End Sub
    Private Sub TxtInvoiceSalesNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtInvoiceSalesNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' For type 0, Enter stays on the field while it is blank and moves to CmbWhyRet
                ' once a number is present. Other types go straight to the item code.
                If CmbTypeReturn.SelectedIndex = 0 Then
                    If (TxtInvoiceSalesNo.Text.Trim = "") Then
                        Me.TxtInvoiceSalesNo.Focus()
                    Else
                        Me.CmbWhyRet.Focus()
                    End If
                Else
                    Me.CmbItemNo.Focus()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Loads the source invoice only when saving is allowed, the number is not blank and the return
    ''' type is 0. The load repeats on every leave, even if the number has not changed.
    ''' </summary>
    Private Sub TxtInvoiceSalesNo_Leave(sender As Object, e As EventArgs) Handles TxtInvoiceSalesNo.Leave
        Try
            If Me.BtnSave.Enabled = True Then
                If Not TxtInvoiceSalesNo.Text = "" Then
                    If CmbTypeReturn.SelectedIndex = 0 Then
                        LoadDispayInvoicesReturn()
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reads the invoice from AllInvoices matching the number, FinancialID, BranchID and FrmValue
    ''' 12. On a match it copies the header fields and loads the lines with FillGridAdjuReturn using
    ''' the invoice's InvoiceCode. On a miss it shows a message, clears and refocuses the number,
    ''' and clears TbD.
    ''' </summary>
    Private Sub LoadDispayInvoicesReturn()
        Try
            Dim con As New SqlClient.SqlConnection()
            con.ConnectionString = SqlConstring
            Dim cmd As New SqlClient.SqlCommand()
            cmd.Connection = con
            con.Open()
            cmd.CommandText = "Select * from AllInvoices where InvoiceID=@InvoiceID And FinancialID=@FinancialID And BranchID=@BranchID and FrmValue=12"
            cmd.Parameters.AddWithValue("@InvoiceID", Me.TxtInvoiceSalesNo.Text)
            cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Dim reader As SqlClient.SqlDataReader = cmd.ExecuteReader()
            If (reader.Read) Then
                ' PayType is assigned as a SelectedIndex. When the index changes,
                ' CmbTypeInvoice_SelectedIndexChanged reapplies the fund locking rules.
                Me.CmbTypeInvoice.SelectedIndex = reader("PayType").ToString
                ' The fund and cost center are copied from the invoice only when no fixed POS
                ' value is configured for them.
                If CashierPosID = "0" Then
                    Me.CmbFund.SelectedValue = reader("CashierID").ToString
                End If
                If CostCenterPosID = "0" Then
                    Me.CmbCostCenter.SelectedValue = reader("CostCenterID").ToString
                End If
                Me.CmbNameProvider.SelectedValue = reader("PrCuID").ToString
                ' A PrCuID other than 0 is looked up with ClsCust.GetAccountsTree, which supplies
                ' the name, the tax factor stored in ProTax, and the balance. For PrCuID 0 the
                ' name comes from the invoice's CustomerName, the balance shows 0 and ProTax is
                ' "1".
                If Not reader("PrCuID").ToString = 0 Then
                    ClsCust.GetAccountsTree(reader("PrCuID").ToString, "1", BranchID)
                    Me.CmbNameProvider.Text = ClsCust.CustomerName
                    ProTax = ClsCust.CustomerTypeTax
                    Me.LblProviderBalance.Text = Val(ClsCust.CustomerBal)
                    ' The balance label is white when GetBalanceAcc returns True for the
                    ' provider's account and navy otherwise.
                    If Clsmain.GetBalanceAcc(ClsCust.CustomerAccID, PermissionStringAcc) = True Then
                        Me.LblProviderBalance.ForeColor = Color.White
                    Else
                        Me.LblProviderBalance.ForeColor = Color.Navy
                    End If
                Else
                    Me.CmbNameProvider.SelectedValue = 0
                    Me.CmbNameProvider.Text = reader("CustomerName").ToString
                    Me.LblProviderBalance.Text = 0
                    ProTax = "1"
                End If
                Me.TxtMobielNo.Text = reader("MobileCustomer").ToString
                Me.TxtAddress.Text = reader("AddressCustomer").ToString
                Me.TxtCardNo.Text = reader("CardNoCustomer").ToString
                Me.TxtTaxNo.Text = reader("PCTaxNo").ToString
                Me.TxtRefNo.Text = reader("ReferenceNo").ToString
                Me.TxtContractNo.Text = reader("ContractNo").ToString
                Me.TxtContractDetail.Text = reader("ContractDetails").ToString
                FillGridAdjuReturn(reader("InvoiceCode").ToString)
            Else
                MessageBox.Show(Clsmain.GetMsg("ReturnInveNotFN") & Me.TxtInvoiceSalesNo.Text, Clsmain.GetMsg("HeaderRepN"))
                Me.TxtInvoiceSalesNo.Text = ""
                Me.TxtInvoiceSalesNo.Focus()
                TbD.Clear()
            End If
            reader.Close()
            cmd.Dispose()
            con.Close()
            ' Totals are recomputed on both paths, so they also follow TbD after it is cleared on
            ' a miss.
            SUMTotal()
            FillData()
            SumUnitItems()
        Catch ex As Exception
        End Try
    End Sub

End Class
