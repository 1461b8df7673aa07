' Handles the item lines of a purchase invoice: the entry controls for one item either become a
' new row in the TbD table bound to DGVINVOICE or update an existing grid row. BtnAddItem_Click is
' the entry point. It uses DeleteROW, a form-level value that is empty or holds the index of the
' row being edited, to choose between replacing that row through EditInvoice, merging into a
' matching row, or appending a new one. After any of these it recomputes totals and resets the
' entry area, and the RowsAdded handler renumbers the serial column. Exceptions in these paths are
' caught and ignored, so a failing step silently skips the rest of its method.
Imports Inventory_Stocks
Partial Public Class FrmPurchaseInvoices
    Inherits System.Windows.Forms.Form

#Region "Invoice"

    ''' <summary>
    ''' Writes the entry controls into grid row ROW and recomputes its amounts. When DeleteROW is
    ''' set, quantity, bonus, discount and tax replace the old values. Otherwise the controls are
    ''' merged into a matching line: quantity, bonus and discount are added to what the row holds,
    ''' and tax is recalculated from the per-item percentage. ClearText runs only if every earlier
    ''' step succeeds, because an exception jumps past it.
    ''' </summary>
    Function EditInvoice(ByVal ROW As Integer)
        Try
            DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
            ' With a batch selected the shown name gets the batch appended, e.g. name Soap and
            ' batch B7 give "Soap # B7".
            If CmbBatchNo.SelectedValue = "" Then
                DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
            Else
                DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
            End If
            DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
            DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
            DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue
            ' Price and cost price keep 4 decimals and the tax percentage keeps 2.
            DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 4)
            DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 2)
            DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
            DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(TxtCostPrice.Text), 4)
            DGVINVOICE.Rows(ROW).Cells("TaxCode").Value = TxtTaxCode.Text
            DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
            DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR

            If DeleteROW <> "" Then
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value = Val(TxtBounsQty.Text)
                ' Total is read back from the cells just written, so it uses the rounded price.
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(TxtDiscountItems.Text), 4)
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round(Val(TxtTaxItem.Text), 4)
                ' Net is total minus discount plus tax, e.g. quantity 4 at 2.5 with discount 1 and
                ' tax 1.35 gives total 10 and net 10.35.
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 4)
            Else
                ' Merge branch: quantities are added to the existing line instead of replacing it.
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = DGVINVOICE.Rows(ROW).Cells("Quantity").Value + Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value = DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value + Val(TxtBounsQty.Text)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(TxtDiscountItems.Text), 4)
                If ChkBons.Checked = "False" Then
                    ' Without the bonus option tax is a percentage of total minus discount, e.g.
                    ' merged quantity 5 at 10, discount 1.5 and 15 percent gives (50 - 1.5) * 0.15
                    ' = 7.275 and net 55.775.
                    DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round(((Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)) * Val(TxtTaxPerItem.Text)) * 0.01, 4)
                Else
                    ' With the bonus option the bonus quantity is taxed too, e.g. price 10,
                    ' quantity 5, bonus 2 and discount 1.5 at 15 percent gives (70 - 1.5) * 0.15 =
                    ' 10.275.
                    DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round((((Val(DGVINVOICE.Rows(ROW).Cells("Price").Value) * (Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) + Val(DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value))) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)) * Val(TxtTaxPerItem.Text)) * 0.01, 4)
                End If
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 4)
            End If
            Call ClearText()

        Catch ex As Exception

        End Try
    End Function

    Private Sub TxtDiscountItems_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
      Handles TxtDiscountItems.KeyPress, TxtDiscountPer.KeyPress, TxtDiscountAmount.KeyPress
        ' Accepts digits, the decimal point, backspace (8) and the percent sign in the discount
        ' boxes. Any other key is marked handled so it never reaches the text.
        Select Case Asc(e.KeyChar)
            'الاعداد 0-9
            Case 48 To 57
            Case Asc("."), 8
            Case Asc("%")
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub BtnAddItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
       Handles BtnAddItem.Click
        ' Without an item number nothing can be added, so focus returns to that box.
        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
            Exit Sub
        End If
        Try
            ' Items whose serial-number flag reads "True" open the serial dialog modally, and the
            ' rest of the click waits until it closes.
            If Clsmain.GetEnter4("Items", "StatusSerialNo", "ItemID", CmbItemNo.Text) = "True" Then
                Dim ProSerial As FrmInvoiceSerialNo = New FrmInvoiceSerialNo()
                ProSerial.ShowDialog()
            End If

            If ValidationsData() = True Then

                ' DeleteROW holds a row index as text and is converted to Integer when it is
                ' passed to EditInvoice.
                If DeleteROW <> "" Then EditInvoice(DeleteROW)
                If DeleteROW = "" Then

                    ' An empty result means no existing line matches this item, unit, warehouse,
                    ' batch and price. A non-empty result is used below as the index of the
                    ' matching row.
                    If IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)) = "" Then


                        Dim NewRowFirst As DataRow = Me.TbD.NewRow()
                        NewRowFirst("ItemID") = CmbItemNo.Text

                        If CmbBatchNo.SelectedValue = "" Then
                            NewRowFirst("CmbItemNameD") = CmbItemName.Text
                        Else
                            NewRowFirst("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                        End If
                        NewRowFirst("UnitID") = CmbUnitName.SelectedValue
                        NewRowFirst("WarehouseID") = CmbWarehoseName.SelectedValue
                        NewRowFirst("QuantityBouns") = Val(TxtBounsQty.Text)
                        NewRowFirst("Quantity") = Val(TxtQty.Text)
                        NewRowFirst("Price") = Math.Round(Val(TxtPrice.Text), 4)
                        ' Total uses the unrounded text values, so with price 1.23456 and quantity
                        ' 10 it stores 12.3456 while the price cell holds 1.2346.
                        NewRowFirst("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 4)
                        NewRowFirst("DiscountDetails") = Math.Round(Val(TxtDiscountItems.Text), 4)
                        ' Net is taken as already shown in TxtNetItems, not recomputed from the
                        ' other cells here.
                        NewRowFirst("NetDetails") = Math.Round(Val(TxtNetItems.Text), 4)
                        NewRowFirst("QuantityFull") = Val(TxtQtyFill.Text)
                        NewRowFirst("CostPrice") = Math.Round(Val(TxtCostPrice.Text), 4)
                        NewRowFirst("PriceF") = Val(TxtPriceCurr.Text)
                        NewRowFirst("OfferItem") = 0
                        NewRowFirst("ProductItem") = 0
                        NewRowFirst("SerialNo") = SerialNoR
                        NewRowFirst("NotesItem") = NotesItemR
                        NewRowFirst("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 3)
                        NewRowFirst("TaxPerItem") = Math.Round(Val(TxtTaxPerItem.Text), 3)
                        NewRowFirst("BatchNo") = CmbBatchNo.SelectedValue
                        NewRowFirst("TaxCode") = TxtTaxCode.Text
                        NewRowFirst("AmountVan") = Val(TaxPerOld)
                        NewRowFirst("ItemTaxCode") = TxtTaxCode.Text
                        Me.TbD.Rows.Add(NewRowFirst)

                        ' The table is rebound to the grid after each add.
                        Me.DGVINVOICE.DataSource = TbD

                        Call ClearText()
                        ' Selects the appended row, which is the last grid row.
                        MoveRow()
                    Else
                        ' A matching line exists: Yes adds a separate line, and No merges the
                        ' entry into the existing one.
                        Dim Mass = MessageBox.Show(Clsmain.GetMsg("ItemRepetN") & vbNewLine & Clsmain.GetMsg("AddItemsN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If Mass = Windows.Forms.DialogResult.Yes Then
                            Dim NewRowFirst As DataRow = Me.TbD.NewRow()
                            NewRowFirst("ItemID") = CmbItemNo.Text

                            If CmbBatchNo.SelectedValue = "" Then
                                NewRowFirst("CmbItemNameD") = CmbItemName.Text
                            Else
                                NewRowFirst("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                            End If

                            NewRowFirst("UnitID") = CmbUnitName.SelectedValue
                            NewRowFirst("WarehouseID") = CmbWarehoseName.SelectedValue
                            NewRowFirst("QuantityBouns") = Val(TxtBounsQty.Text)
                            NewRowFirst("Quantity") = Val(TxtQty.Text)
                            NewRowFirst("Price") = Math.Round(Val(TxtPrice.Text), 4)
                            NewRowFirst("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 4)
                            NewRowFirst("DiscountDetails") = Math.Round(Val(TxtDiscountItems.Text), 4)
                            NewRowFirst("NetDetails") = Math.Round(Val(TxtNetItems.Text), 4)
                            NewRowFirst("QuantityFull") = Val(TxtQtyFill.Text)
                            NewRowFirst("CostPrice") = Math.Round(Val(TxtCostPrice.Text), 4)
                            NewRowFirst("PriceF") = Math.Round(Val(TxtPriceCurr.Text), 4)
                            NewRowFirst("OfferItem") = 0
                            NewRowFirst("ProductItem") = 0
                            NewRowFirst("SerialNo") = SerialNoR
                            NewRowFirst("NotesItem") = NotesItemR
                            NewRowFirst("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 4)
                            NewRowFirst("TaxPerItem") = Math.Round(Val(TxtTaxPerItem.Text), 2)
                            NewRowFirst("BatchNo") = CmbBatchNo.SelectedValue
                            NewRowFirst("TaxCode") = TxtTaxCode.Text
                            NewRowFirst("AmountVan") = Val(TaxPerOld)
                            NewRowFirst("ItemTaxCode") = TxtTaxCode.Text
                            Me.TbD.Rows.Add(NewRowFirst)

                            Me.DGVINVOICE.DataSource = TbD

                            Call ClearText()
                            MoveRow()
                        Else
                            ' DeleteROW is empty on this path, so EditInvoice takes its merge
                            ' branch and adds to the matched row.
                            Call EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)))
                        End If
                    End If
                End If
                ' Totals and unit summaries are refreshed after whichever path changed the grid.
                Call SUMTotal()
                Call FillData()
                Call SumUnitItems()
                ' DeleteROW is cleared only after the edit above has used it. The next click then
                ' appends or merges instead of overwriting the row again.
                DeleteROW = ""
                ' Hides the tax percentage, bonus and batch inputs again for the next item.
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
    ''' Puts the current cell on the first column of the last grid row. The count check avoids
    ''' indexing an empty grid.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim lngLast As Integer
                lngLast = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE(0, lngLast)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Renumbers every real row from 1 on each add, skipping the new-row placeholder. Numbers
    ''' therefore stay consecutive.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer
            i = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    If Val(row.Cells("TaxPerItem").Value) = 0 Then
                        ' Rows with a zero tax percentage are marked with "!" and the others with
                        ' "/", e.g. tax 0 then 15 gives "!1" and "/2".
                        row.Cells("S").Value = "!" & i
                    Else
                        row.Cells("S").Value = "/" & i
                    End If
                    i = i + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the purchase invoice report form in the same MDI parent, with search type 1 passed
    ''' through GetTypeAddjR.
    ''' </summary>
    Sub BTNFINDRECORD()
        Dim Frm As New FrmReportOfPurchasesInvoices()
        Dim SearcWord = 1
        Frm.GetTypeAddjR(SearcWord)
        Frm.MdiParent = Me.MdiParent
        Frm.Show()
        ' This form is hidden rather than closed, so its entered data stays in memory.
        Me.Hide()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        Call BTNFINDRECORD()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub
#End Region

End Class
