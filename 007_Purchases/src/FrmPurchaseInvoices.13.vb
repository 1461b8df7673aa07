' Event handlers for the purchase invoice form. Menu items pass the current item, provider or
' invoice to other forms, or call this form's transfer, archive and price-edit routines. The item
' search dialog fills the line-entry controls and adds each returned row through BtnAddItem_Click.
' Line-entry fields are rounded when they lose focus, and line tax and net total are recalculated
' on every edit. Whether BtnSave is enabled decides several branches: when it is enabled, results
' go into the entry controls; when it is not, the grid or a lookup is used instead.
Imports System.Data.SqlClient

Partial Public Class FrmPurchaseInvoices
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripMenuItem9_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem9.Click
        Dim FRM As New FrmPricePurchaseItems
        ' The selected provider is stored in the module-level ModPurchasesvb.ProID before
        ' FRM.GetItems runs, so it is already set during that call.
        ModPurchasesvb.ProID = CStr(CmbNameProvider.SelectedValue)
        FRM.GetItems(CmbItemNo.Text)
        FRM.MdiParent = Me.MdiParent
        FRM.Show()
    End Sub

    Private Sub ToolStripMenuItem10_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem10.Click
        ' The typed item number is placed in the module-level ModPurchasesvb.ItemsNo before the
        ' sales price form is created and shown.
        ModPurchasesvb.ItemsNo = CmbItemNo.Text
        Dim FRM As New PointOfSales.FrmPriceSalesItems
        FRM.MdiParent = Me.MdiParent
        FRM.Show()
    End Sub

    Private Sub ToolStripMenuItem11_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem11.Click
        ' An empty registry value for the barcode printer stops the handler with a message, and
        ' the barcode form is not opened.
        If CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printbarcode")) = "" Then
            MessageBox.Show("الرجاء تحديد طابعة الباركود في خيارات النظام - please select print barcode", "")
            Exit Sub
        End If
        Dim frm As New BasicData.FrmBarCode
        frm.GetAllNo(TxtID.Text, "Pu", "2")
        frm.MdiParent = Me.MdiParent
        frm.Show()
    End Sub

    Private Sub ToolStripMenuItem12_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem12.Click
        ' While saving is enabled, the image form uses the typed item number, and an empty number
        ' opens nothing. Otherwise it uses the ItemID of the current grid row.
        If BtnSave.Enabled Then
            If CmbItemNo.Text.Trim = "" Then Exit Sub
            Dim Frm As New BasicData.FrmImageItems
            Frm.GETITEMSNO(CmbItemNo.Text)
            Frm.Show()
        Else
            If DGVINVOICE.Rows.Count > 0 Then
                Dim Frm As New BasicData.FrmImageItems
                Frm.GETITEMSNO(DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString)
                Frm.Show()
            End If
        End If

    End Sub
    Private Sub ToolStripMenuItem13_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem13.Click
        BTNARCHIVERECORED()
    End Sub

    Private Sub ToolStripMenuItem14_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem14.Click
        TrasferToQuotation()
    End Sub

    Private Sub ToolStripMenuItem15_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem15.Click
        TrasferToSales()
    End Sub
    Private Sub ToolStripMenuItem16_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem16.Click
        TrasferToOutStock()
    End Sub
    Private Sub ToolStripMenuItem17_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem17.Click
        TrasferToBranch()
    End Sub
    Private Sub ToolStripMenuItem18_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem18.Click
        EditPriceItems()
    End Sub

    Private Sub BtnBrowseGaid_Click(sender As System.Object, e As System.EventArgs) Handles BtnBrowseGaid.Click
        ' The button uses the same handler as the journal-number label, so both behave
        ' identically.
        LblGaidNo_Click(sender, e)
    End Sub

    Private Sub Label7_MouseHover(sender As Object, e As EventArgs) Handles Label7.MouseHover
        ' Val reads only the leading numeric part of the text, so non-numeric text shows as 0.
        ' Both amounts are rounded to 2 places.
        ToolTip1.Show(Clsmain.GetMsg("WithTax") & Clsmain.GetDis(Math.Round(Val(TxtVat1.Text), 2)) & vbNewLine & Clsmain.GetMsg("NotWithTax") & Clsmain.GetDis(Math.Round(Val(TxtVat0.Text), 2)), Label7)
    End Sub

    Private Sub Label15_MouseHover(sender As Object, e As EventArgs) Handles Label15.MouseHover
        ToolTip1.Show(Clsmain.GetMsg("WithTax") & Clsmain.GetDis(Math.Round(Val(T1), 2)) & vbNewLine & Clsmain.GetMsg("NotWithTax") & Clsmain.GetDis(Math.Round(Val(T0), 2)), Label15)
    End Sub

    Private Sub PBS_Click(sender As System.Object, e As System.EventArgs) Handles PBS.Click
        Try
            Dim Frm As New BasicData.FrmSearchItemsAll
            Frm.GETITEMSNO("", CmbItemNo.Text)
            Frm.BInAddOnly.Enabled = BtnSave.Enabled
            Frm.ShowDialog()
            ' In entry mode, each row in table "T" of the dialog is replayed through the entry
            ' controls and then added with BtnAddItem_Click. CmbItemNo_Leave runs before unit,
            ' warehouse and batch are set, so those values are applied after the leave handler
            ' finishes.
            If BtnSave.Enabled Then
                If Frm.TbI.Tables("T").Rows.Count > 0 Then
                    For I = 0 To Frm.TbI.Tables("T").Rows.Count - 1
                        CmbItemNo.Text = Frm.TbI.Tables("T").Rows(I)("ItemIDI").ToString
                        CmbItemNo_Leave(sender, e)
                        CmbUnitName.SelectedValue = Frm.TbI.Tables("T").Rows(I)("UnitIDI").ToString
                        CmbWarehoseName.SelectedValue = Frm.TbI.Tables("T").Rows(I)("WarehouseIDI").ToString
                        CmbBatchNo.Text = Frm.TbI.Tables("T").Rows(I)("BatchNoI").ToString
                        TxtQty.Text = Val(Frm.TbI.Tables("T").Rows(I)("QtyI").ToString)
                        BtnAddItem_Click(sender, e)
                    Next
                Else
                    ' If no rows were returned, the single item chosen in the dialog is used, or
                    ' focus simply returns to the item field when nothing was chosen.
                    If Frm.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbItemNo.Text = Frm.ItemSearchNo
                        CmbItemName.Text = Frm.ItemSearchName
                        CmbItemNo.Focus()
                        ' Moving focus from CmbItemNo to CmbUnitName raises CmbItemNo's Leave
                        ' event for the item number just entered.
                        CmbUnitName.Focus()
                        CmbWarehoseName.SelectedValue = Frm.WareSearchNo
                        CmbBatchNo.SelectedValue = Frm.BacthSearchNo
                    End If
                End If
            Else
                ' In view mode, the chosen number is put in CmbItemNo only while SearchAutoItem
                ' runs, and is then cleared.
                CmbItemNo.Text = Frm.ItemSearchNo
                SearchAutoItem()
                CmbItemNo.Text = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtRefNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtRefNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Return
                ' Enter goes straight to item entry when the check number field is disabled.
                ' Otherwise it switches to the first tab so the check field can take focus.
                If TxtCheckNo.Enabled = False Then
                    CmbItemNo.Focus()
                Else
                    TabControl2.SelectedIndex = 0
                    TxtCheckNo.Focus()
                End If
        End Select
    End Sub
    Private Sub TxtContractNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtContractNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Return
                CmbItemNo.Focus()
        End Select
    End Sub

    Private Sub TxtPriceTransfer_TextChanged(sender As Object, e As EventArgs) Handles TxtPriceTransfer.TextChanged

    End Sub

    Private Sub BtnAddContract_Click(sender As System.Object, e As System.EventArgs) Handles BtnAddContract.Click
        Dim FrmC As New FrmInvoiceContract
        ' TypeSave receives BtnSave.Enabled as the string "True" or "False". The edited contract
        ' text is copied back only in entry mode.
        FrmC.TypeSave = CStr(BtnSave.Enabled)
        FrmC.ContAll = TxtContractDetail.Text
        FrmC.ShowDialog()
        If BtnSave.Enabled Then
            TxtContractDetail.Text = FrmC.ContAll
            CmbItemNo.Focus()
        End If
    End Sub

    Private Sub DTInvoice_Leave(sender As Object, e As EventArgs) Handles DTInvoice.Leave
        DueDataProvider()
    End Sub

    Private Sub TxtBounsQty_Leave(sender As Object, e As EventArgs) Handles TxtBounsQty.Leave
        ' Quantities are kept to 6 decimal places, for example "2.1234567" becomes 2.123457.
        TxtBounsQty.Text = Math.Round(Val(TxtBounsQty.Text), 6)
    End Sub

    Private Sub TxtQty_Leave(sender As Object, e As EventArgs) Handles TxtQty.Leave
        TxtQty.Text = Math.Round(Val(TxtQty.Text), 6)
    End Sub

    Private Sub TxtPrice_Leave(sender As Object, e As EventArgs) Handles TxtPrice.Leave
        ' Prices are kept to 4 decimal places.
        TxtPrice.Text = Math.Round(Val(TxtPrice.Text), 4)
    End Sub

    Private Sub TxtDiscountItems_Leave(sender As Object, e As EventArgs) Handles TxtDiscountItems.Leave
        ' A percentage discount is replaced by its amount when the field loses focus.
        ShowAmountPercent(TxtDiscountItems.Text)
    End Sub
    Private Sub TxtQty_TextChanged(sender As Object, e As EventArgs) Handles _
                                                                     TxtQty.TextChanged,
                                                                     TxtPrice.TextChanged,
                                                                     TxtDiscountItems.TextChanged,
                                                                     TxtBounsQty.TextChanged,
                                                                     TxtTaxPerItem.TextChanged,
                                                                     TxtTaxItem.TextChanged
        Try
            ' Tax rates above 100 are reset to 0. That assignment raises this handler again, and
            ' the recalculation then uses the 0 rate.
            If Val(TxtTaxPerItem.Text) > 100 Then
                TxtTaxPerItem.Text = "0"
                TxtTaxPerItem.Focus()
            End If
            ' Despite its name, VAT holds the gross line amount, price times quantity.
            Dim VAT As String = Val(TxtPrice.Text) * Val(TxtQty.Text)
            Dim DIS As String = TxtDiscountItems.Text
            Dim Ischar = DIS.Contains("%")
            ' A discount containing "%" is taken as a percentage of the gross. For example, price
            ' 10 and quantity 3 give 30, and "10%" gives a discount of 3.
            If Ischar Then
                Dim st As String = DIS.Replace("%", "").Trim
                DIS = Val(VAT) * (Val(st) * 0.01)
            End If
            ' Tax is charged on gross minus discount: with a 15 rate, (30 − 3) × 0.15 = 4.05, and
            ' the net is 27 + 4.05 = 31.05. Setting TxtTaxItem raises this handler once more, but
            ' it recomputes the same value, so the text does not change again.
            TxtTaxItem.Text = Math.Round((Val(VAT) - Val(DIS)) * (Val(TxtTaxPerItem.Text) * 0.01), 4)
            TxtNetItems.Text = Math.Round(Val(VAT) - Val(DIS) + Val(TxtTaxItem.Text), 4)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The text is converted to a fixed amount so the field no longer holds a percentage. For
    ''' example, "5%" on a gross of 200 becomes 10. Text without "%" is rounded to 4 places, reading
    ''' TxtDiscountItems directly rather than S. Each change to the text retriggers the line total
    ''' calculation.
    ''' </summary>
    Sub ShowAmountPercent(ByVal S As String)
        Try
            Dim Ischar = S.Contains("%")
            Dim VAT As String = Val(TxtPrice.Text) * Val(TxtQty.Text)
            If Ischar Then
                Dim st As String = S.Replace("%", "").Trim
                TxtDiscountItems.Text = Math.Round(Val(VAT) * (Val(st) * 0.01), 4)
            Else
                TxtDiscountItems.Text = Math.Round(Val(TxtDiscountItems.Text), 4)
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
