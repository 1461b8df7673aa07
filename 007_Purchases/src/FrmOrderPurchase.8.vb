' Handles item entry, row listing and printing for a purchase order form. An item code typed into
' CmbItemNo is resolved on leaving the box: first as an item ID, then as a unit barcode or batch
' number, then through a search dialog, and finally by offering to create a new item. The code
' fills the unit, warehouse and batch combos for the resolved item. BtnAddItem_Click then turns
' the entry fields into a row of the shared TbD table bound to DGVINVOICE and recomputes totals.
' The numbering handler labels every grid row, and BTNPRINTED prints the saved order through a
' language-specific report file.
Imports Inventory_Stocks
Imports System.Data.SqlClient
Partial Public Class FrmOrderPurchase
    Inherits Form

    Private Sub BtnAddItem_Click(sender As Object, e As EventArgs) Handles BtnAddItem.Click

        ' An empty item code stops the add at once and returns the cursor to the code box.
        If CmbItemNo.Text.Trim = "" Then CmbItemNo.Focus() : Exit Sub
        Try
            ' Items whose StatusSerialNo is "True" open the serial-number dialog modally before
            ' validation. SerialNoR, which is written into the row further down, is set outside
            ' this method.
            If Clsmain.GetEnter4("Items", "StatusSerialNo", "ItemID", CmbItemNo.Text) = "True" Then
                Dim F As New FrmInvoiceSerialNo
                F.ShowDialog()
            End If

            If ValidationsData() Then
            ' A non-empty DeleteROW marks a grid row that is being edited, so EditInvoice updates
            ' that row rather than adding a new one.
            If DeleteROW <> "" Then EditInvoice(DeleteROW)
            If DeleteROW = "" Then


                ' An empty result from IsValis leads to a new row. A non-empty result is treated
                ' as an existing matching row, and is passed to EditInvoice if the user declines
                ' to add a second line.
                If IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)) = "" Then

                    Dim R As DataRow = TbD.NewRow
                    R("ItemID") = CmbItemNo.Text
                    ' When a batch is chosen, it is appended to the display name, so item "Milk"
                    ' with batch "B12" shows as "Milk # B12".
                    If CmbBatchNo.SelectedValue = "" Then
                        R("CmbItemNameD") = CmbItemName.Text
                    Else
                        R("CmbItemNameD") = CmbItemName.Text + " # " & CmbBatchNo.SelectedValue
                    End If

                    R("UnitID") = CmbUnitName.SelectedValue
                    R("WarehouseID") = CmbWarehoseName.SelectedValue
                    R("QuantityBouns") = Val(TxtBounsQty.Text)
                    R("Quantity") = Val(TxtQty.Text)
                    ' Money fields are rounded to 4 decimals, so a price of 1.23456 is stored as
                    ' 1.2346. TaxPerItem is rounded to 2.
                    R("Price") = Math.Round(Val(TxtPrice.Text), 4)
                    ' The line total is recomputed from quantity times price rather than read from
                    ' a text box: quantity 4 at price 2.5 gives 10.
                    R("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 4)
                    R("DiscountDetails") = Math.Round(Val(TxtDiscountItems.Text), 4)
                    R("NetDetails") = Math.Round(Val(TxtNetItems.Text), 4)
                    R("QuantityFull") = Val(TxtQtyFill.Text)
                    R("CostPrice") = Math.Round(Val(TxtCostPrice.Text), 4)
                    R("OfferItem") = 0
                    R("ProductItem") = 0
                    R("SerialNo") = SerialNoR
                    R("NotesItem") = NotesItemR
                    R("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 4)
                    R("TaxPerItem") = Math.Round(Val(TxtTaxPerItem.Text), 2)
                    R("BatchNo") = CmbBatchNo.SelectedValue
                    R("TaxCode") = TxtTaxCode.Text

                    R("AmountVan") = Val(TaxPerOld)
                    R("ItemTaxCode") = TxtTaxCode.Text

                    TbD.Rows.Add(R)
                    ' The grid is rebound to TbD after each add so the new row shows.
                    DGVINVOICE.DataSource = TbD

                    ' The inputs are cleared and the last row is selected, ready for the next
                    ' item.
                    ClearText()
                    MoveRow()
                Else

                    ' A matching line already exists. Answering Yes adds a separate duplicate line
                    ' with the same values. Answering No merges the entry into the existing line
                    ' through EditInvoice.
                    Dim Reply As String = MessageBox.Show(Clsmain.GetMsg("ItemRepetN") & vbCrLf & Clsmain.GetMsg("AddItemsN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If Reply = vbYes Then
                        Dim R As DataRow = TbD.NewRow
                        R("ItemID") = CmbItemNo.Text
                        If CmbBatchNo.SelectedValue = "" Then
                            R("CmbItemNameD") = CmbItemName.Text
                        Else
                            R("CmbItemNameD") = CmbItemName.Text + " # " & CmbBatchNo.SelectedValue
                        End If

                        R("UnitID") = CmbUnitName.SelectedValue
                        R("WarehouseID") = CmbWarehoseName.SelectedValue
                        R("QuantityBouns") = Val(TxtBounsQty.Text)
                        R("Quantity") = Val(TxtQty.Text)
                        R("Price") = Math.Round(Val(TxtPrice.Text), 4)
                        R("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 4)
                        R("DiscountDetails") = Math.Round(Val(TxtDiscountItems.Text), 4)
                        R("NetDetails") = Math.Round(Val(TxtNetItems.Text), 4)
                        R("QuantityFull") = Val(TxtQtyFill.Text)
                        R("CostPrice") = Math.Round(Val(TxtCostPrice.Text), 4)
                        R("OfferItem") = 0
                        R("ProductItem") = 0
                        R("SerialNo") = SerialNoR
                        R("NotesItem") = NotesItemR
                        R("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 4)
                        R("TaxPerItem") = Math.Round(Val(TxtTaxPerItem.Text), 2)
                        R("BatchNo") = CmbBatchNo.SelectedValue
                        R("TaxCode") = TxtTaxCode.Text

                        R("AmountVan") = Val(TaxPerOld)
                        R("ItemTaxCode") = TxtTaxCode.Text

                        TbD.Rows.Add(R)
                        DGVINVOICE.DataSource = TbD

                        ClearText()
                        MoveRow()
                    Else
                        EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)))

                    End If


                End If

            End If
            ' These steps run after any add, edit or merge: totals are summed again and DeleteROW
            ' is reset so the next add starts a new line. The per-item tax, bonus quantity and
            ' batch fields are hidden until the next item shows them again.
            SUMTotal()
                Call FillData()
                DeleteROW = ""
                SumUnitItems()
                TxtTaxPerItem.Visible = False
                LblPerTax.Visible = False

                LblQtyBouns.Visible = False
                TxtBounsQty.Visible = False
                LblBatchNo.Visible = False
                CmbBatchNo.Visible = False
                CmbItemNo.Focus()
            End If


        Catch ex As Exception


        End Try


    End Sub

    ''' <summary>
    ''' Puts the current cell in the first column of the last grid row, which scrolls the grid to
    ''' the newest line. An empty grid is left unchanged.
    ''' </summary>
    Private Sub MoveRow()


        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim RowN As Integer = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE(0, RowN)
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Renumbers every row each time rows are added, counting only data rows and skipping the
    ''' grid's new-row placeholder. Rows with no per-item tax get a "!" prefix and taxed rows a "/"
    ''' prefix, so tax values 0, 5, 0 give "!1", "/2", "!3".
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim iCount As Integer = 1


            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    If Val(row.Cells("TaxPerItem").Value) = 0 Then
                        row.Cells("S").Value = "!" & iCount
                    Else
                        row.Cells("S").Value = "/" & iCount
                    End If

                    iCount += 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the purchase order report form with type 1 under the same MDI parent. It hides this
    ''' form instead of closing it, so the entered data stays in memory.
    ''' </summary>
    Public Sub BTNFINDRECORD()
        Dim F As New FrmReportOfPurchaseOrder
        F.GetTypeAddjR(1)

        F.MdiParent = MdiParent
        F.Show()
        Me.Hide()
    End Sub
    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    Public Function BTNPRINTED()
        Try

            Dim SQLSTR As String = ""
            Dim ZDataSet As New Reports.DSReport()
            Dim status As String = ""
            Dim InvoiceCode As Long
            ' A TxtID that is not a whole number ends printing without any output.
            If Not Long.TryParse(TxtID.Text.Trim, InvoiceCode) Then Exit Function
            ' The code is formatted with the invariant culture so that no group separators enter
            ' the query.
            SQLSTR = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & InvoiceCode.ToString(Globalization.CultureInfo.InvariantCulture) & " and BranchID='" & BranchID & "' " & "Order By ID "
            Dim Path As String = ""
            ' Only "ar-Sa" and "en-Us" pick a report file, so any other language leaves Path
            ' empty.
            If currentLanguage = "ar-Sa" Then Path = Application.StartupPath & "\PurchasesOrder.rpt" Else If currentLanguage = "en-Us" Then Path = Application.StartupPath & "\PurchasesOrderEng.rpt"
            Dim APP As New Reports.ClsReport
            APP.SetvaluesForReport(SQLSTR, ZDataSet, Path, "ViewAllInvoice_InvoiceDetails")
            Dim F As New Reports.FrmMainReport
            ' The saved ChprintOrderPurchases setting selects the first value passed to GetValue:
            ' "2" when it is "True", otherwise "14".
            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChprintOrderPurchases") = "True" Then
                status = "2"
            Else
                status = "14"
            End If

            If currentLanguage = "ar-Sa" Then
                ' The net total is turned into words in Arabic or English, using the currency name
                ' and sub-unit name.
                F.GetValue(status, Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), "", "", "")
            ElseIf currentLanguage = "en-Us" Then
                F.GetValue(status, Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), "", "", "")
            End If
            F.Show()
            ' After the report window opens, UpdateCopayInNo is called for this invoice number and
            ' branch with code "11".
            Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, "11")
        Catch ex As Exception

        End Try
    End Function
    Private Sub TxtAdjuNo_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress
        ' Only digits, Enter (13), Backspace (8) and character 0 reach the invoice number box.
        ' Every other key is swallowed.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Looks up the text in CmbItemNo within the current branch. A Ty of "0" matches it as a unit
    ''' barcode and any other value matches it as a batch number. On a hit, the first row found
    ''' replaces the code with the real ItemID and fills the name, unit, warehouse and batch combos.
    ''' The function returns True only when a row was found.
    ''' </summary>
    Public Function GetBarcodeUnitItems(Ty As String) As Boolean

        Try
            GetBarcodeUnitItems = False
            Dim CN As New SqlConnection
            CN.ConnectionString = SqlConstring
            Dim cm As New SqlCommand()
            cm.Connection = CN
            CN.Open()
            If Ty = "0" Then
                cm.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=@BranchID"

            Else
                cm.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=@BranchID"

            End If
            cm.Parameters.AddWithValue("@Code", CmbItemNo.Text)
            cm.Parameters.AddWithValue("@BranchID", BranchID)

            Dim dr As SqlDataReader = cm.ExecuteReader

            If dr.Read Then
                CmbItemNo.Text = dr.Item("ItemID").ToString
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = dr.Item("ItemName").ToString
                    ' Units are loaded before UnitID is selected below, because the selection
                    ' needs the list to be filled first.
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = dr.Item("ItemNameEng").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                End If
                ' The per-item tax is AmountVan times ProTax; for example, an AmountVan of 15 with
                ' a ProTax of 2 gives 30.
                TxtTaxPerItem.Text = (Val(dr.Item("AmountVan").ToString) * (Val(ProTax)))

                CmbUnitName.SelectedValue = dr.Item("UnitID").ToString
                ' A fixed point-of-sale warehouse (any WarehousePosID other than "0") locks the
                ' warehouse combo to that warehouse.
                If WarehousePosID <> "0" Then CmbWarehoseName.Enabled = False : CmbWarehoseName.SelectedValue = WarehousePosID
                ' The batch list depends on the selected warehouse, so it is filled only after the
                ' warehouse is set.
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                CmbBatchNo.SelectedValue = dr.Item("BatchNo").ToString
                GetBarcodeUnitItems = True
            End If
            dr.Close() : CN.Close()

        Catch ex As Exception


        End Try
    End Function


    ''' <summary>
    ''' The item code is entered in Latin characters, so the keyboard is switched to English
    ''' whenever the box gets focus.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")

        Catch ex As Exception

        End Try
    End Sub
    Public Sub GetPerPro()
        ' A customer percentage of 5 becomes the text "5%" in the item discount box. A value of
        ' zero sets the discount to 0.
        If Val(TxtPerCu.Text) <> 0 Then TxtDiscountItems.Text = Val(TxtPerCu.Text) & "%" Else TxtDiscountItems.Text = 0
    End Sub
    Private Sub CmbItemNo_Leave(sender As Object, e As EventArgs) Handles CmbItemNo.Leave
        Try

            If CmbItemNo.Text.Trim <> "" Then
                GetPerPro()
                Dim ItemName As String = ""
                ' An empty name means the text is not a known ItemID, which triggers the fallback
                ' chain of barcode, batch, search and new item.
                If currentLanguage = "ar-Sa" Then ItemName = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text) Else If currentLanguage = "en-Us" Then ItemName = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                If ItemName = "" Then
                    ' In the unit-barcode branch the lookup result is not checked. The unit
                    ' handler runs either way.
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)

                    Else
                        If GetBarcodeUnitItems("1") = True Then
                            CmbUnitName_SelectionChangeCommitted(sender, e)
                        Else
                            Dim Frm As New BasicData.FrmSearchItemsAll
                            Frm.GETITEMSNO("", CmbItemNo.Text)
                            Frm.ShowDialog()
                            ' Every row picked in the search dialog's table T is loaded by
                            ' re-entering this handler for its item code. The row's unit,
                            ' warehouse, batch and quantity are then set and the row is added, so
                            ' a multi-selection adds several lines in one pass.
                            If Frm.TbI.Tables("T").Rows.Count > 0 Then
                                For I As Integer = 0 To Frm.TbI.Tables("T").Rows.Count - 1
                                    CmbItemNo.Text = Frm.TbI.Tables("T").Rows(I).Item("ItemIDI").ToString
                                    CmbItemNo_Leave(sender, e)
                                    CmbUnitName.SelectedValue = Frm.TbI.Tables("T").Rows(I).Item("UnitIDI").ToString
                                    CmbWarehoseName.SelectedValue = Frm.TbI.Tables("T").Rows(I).Item("WarehouseIDI").ToString
                                    CmbBatchNo.Text = Frm.TbI.Tables("T").Rows(I).Item("BatchNoI").ToString
                                    TxtQty.Text = Val(Frm.TbI.Tables("T").Rows(I).Item("QtyI").ToString)
                                    BtnAddItem_Click(sender, e)

                                Next
                            Else

                                ' When no rows were returned, a single item chosen in the dialog
                                ' fills the fields. Otherwise the cursor goes back to the code
                                ' box.
                                If Frm.ItemSearchNo.Trim = "" Then
                                    CmbItemNo.Focus()

                                Else
                                    CmbItemNo.Text = Frm.ItemSearchNo
                                    CmbItemName.Text = Frm.ItemSearchName
                                    CmbItemNo.Focus()
                                    CmbUnitName.Focus()
                                    CmbWarehoseName.SelectedValue = Frm.WareSearchNo
                                    CmbBatchNo.SelectedValue = Frm.BacthSearchNo
                                End If
                            End If
                            ' When nothing was chosen and the user holds permission 125, the code
                            ' offers to create the item under the typed code. Declining clears
                            ' both item boxes.
                            If Frm.ItemSearchNo = "" Then
                                If ClsPer.HasPermission(PermissionString, 125) = True Then
                                    If MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN") & vbCrLf & Clsmain.GetMsg("AddItemsNewN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                                        ItemsNo = CmbItemNo.Text
                                        Dim F As New FrmNewItems
                                        F.ItemAddNo = ItemsNo
                                        F.ShowDialog()
                                        ' The item combos are reloaded only when the new-item form
                                        ' returns a code. The lines after this still take whatever
                                        ' code it returned.
                                        If F.ItemAddNo <> "" Then
                                            Clsmain.FillDataSetItems(CmbItemName, Nothing, "0")
                                            Clsmain.FillDataSetItems(CmbItemNo, Nothing, "1")
                                        End If


                                        CmbItemNo.Text = F.ItemAddNo
                                        If currentLanguage = "ar-Sa" Then
                                            CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                                            Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                                        ElseIf currentLanguage = "en-Us" Then
                                            CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                                            Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                                        End If
                                        CmbUnitName_SelectionChangeCommitted(sender, e)
                                        If WarehousePosID <> "0" Then CmbWarehoseName.Enabled = False : CmbWarehoseName.SelectedValue = WarehousePosID
                                        CmbWarehoseName_SelectionChangeCommitted(sender, e)
                                    Else
                                        CmbItemNo.Text = ""
                                        CmbItemName.Text = ""
                                        CmbItemNo.Focus()
                                    End If
                                End If

                            End If
                        End If
                    End If

                Else
                    ' A known ItemID fills the name and units directly and then runs the unit and
                    ' warehouse handlers, the same as a barcode hit.
                    CmbItemName.Text = ItemName
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    End If
                    If WarehousePosID <> "0" Then CmbWarehoseName.Enabled = False : CmbWarehoseName.SelectedValue = WarehousePosID
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If
            End If

            ' SearchAutoItem runs at the end of every pass, including when the code box is empty.
            SearchAutoItem()

        Catch ex As Exception

        End Try
    End Sub



    ''' <summary>
    ''' The keyboard layout follows the interface language when the item name box gets focus,
    ''' because names are typed in that language.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then Clsmain.SetKeyboardLanguage("AR") Else If currentLanguage = "en-Us" Then Clsmain.SetKeyboardLanguage("EN")
    End Sub

End Class
