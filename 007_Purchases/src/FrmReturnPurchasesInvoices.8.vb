' Handles entry and editing of lines on a purchase-return invoice form. Lines are built from the
' item entry controls into the TbD table bound to DGVINVOICE, either as a new row or merged into a
' matching one, and totals are then refreshed. Shared form state links the calls: DeleteROW picks
' edit mode over insert mode and is reset after each add, and SerialNoR and NotesItemR are copied
' into every line written. Other routines lock editing by posting age and permission, print the
' return through a report form, and cap the return quantity at what is still available.
Imports Inventory_Stocks
Imports System.Data.SqlClient
Imports System.Math
Imports System.Resources
Imports Reports

Partial Public Class FrmReturnPurchasesInvoices
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Filters keystrokes for both discount boxes: digits, the decimal point, backspace and '%'
    ''' pass through, and any other key is swallowed by setting Handled.
    ''' </summary>
    Private Sub TxtDiscountItems_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDiscountAmount.KeyPress, TxtDiscountItems.KeyPress

        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then '0-9
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then  'point ,backspace
        ElseIf Asc(e.KeyChar) = 37 Then  '%
        Else : e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Writes the entry controls into an existing grid row. When DeleteROW is set, the row is being
    ''' edited, so quantities, discount and tax are replaced from the boxes. Otherwise the entry is
    ''' merged into a duplicate line: quantity, bonus and discount are added to the row's values and
    ''' tax is recomputed from the new total. Example merge: row qty 2, price 10, discount 1; entry
    ''' qty 3, discount 0.5, tax 15% gives qty 5, total 50, discount 1.5, tax 48.5*15*0.01=7.275,
    ''' net 55.775. Errors are swallowed and no value is returned.
    ''' </summary>
    Public Function EditInvoice(ROW As Integer)
        Try

            DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text

            If CmbBatchNo.SelectedValue = "" Then

                DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
            Else
                DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
            End If
            DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
            DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
            DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue
            ' Price is written before either branch because TotalDetails is computed from the
            ' cell, not from TxtPrice.
            DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 4)
            DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 2)
            DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
            DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(TxtCostPrice.Text), 4)
            DGVINVOICE.Rows(ROW).Cells("TaxCode").Value = TxtTaxCode.Text
            DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
            DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR

            If DeleteROW <> "" Then 'Delete
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value = Val(TxtBounsQty.Text)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(TxtDiscountItems.Text), 4)
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round(Val(TxtTaxItem.Text), 4)

                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 4)
            Else
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = DGVINVOICE.Rows(ROW).Cells("Quantity").Value + Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value = DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value + Val(TxtBounsQty.Text)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(TxtDiscountItems.Text), 4)
                ' Unlike the edit branch, tax here is recomputed as (total - discount) times the
                ' per-item percentage, so it follows the merged amounts.
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round((Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)) * Val(TxtTaxPerItem.Text) * 0.01, 4)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 4)
            End If

            ' Clearing runs only after every cell has been read from the boxes, since later steps
            ' depend on those texts.
            ClearText()

        Catch ex As Exception
        End Try
    End Function


    ''' <summary>
    ''' Adds the entry as a grid line, merges it into an existing line, or applies an edit, then
    ''' recalculates totals and resets the entry area.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
            Return
        End If
        Try
            ' For items flagged with StatusSerialNo, the serial-number dialog is shown modally
            ' before validation, so it finishes before SerialNoR is copied into the line.
            If Clsmain.GetEnter4("Items", "StatusSerialNo", "ItemID", CmbItemNo.Text) = "True" Then
                Dim frmInvoiceSerialNo As New FrmInvoiceSerialNo
                frmInvoiceSerialNo.ShowDialog()
            End If

            If ValidationsData() = True Then
                ' An empty DeleteROW means insert mode; otherwise it holds the index of the row
                ' chosen for editing.
                If DeleteROW = "" Then
                    'Insert
                    If (IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text))) = "" Then
                        ' IsValis returned "" for this item, unit, warehouse, batch and price, so
                        ' no matching line exists and a fresh row is appended.
                        Dim Row As DataRow = TbD.NewRow

                        Row("ItemID") = CmbItemNo.Text
                        If CmbBatchNo.SelectedValue = "" Then

                            Row("CmbItemNameD") = CmbItemName.Text
                        Else
                            Row("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                        End If
                        Row("UnitID") = CmbUnitName.SelectedValue
                        Row("WarehouseID") = CmbWarehoseName.SelectedValue
                        Row("QuantityBouns") = Val(TxtBounsQty.Text)
                        Row("Quantity") = Val(TxtQty.Text)
                        Row("Price") = Math.Round(Val(TxtPrice.Text), 4)

                        Row("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 4)
                        Row("DiscountDetails") = Math.Round(Val(TxtDiscountItems.Text), 4)
                        ' For a new row, net and tax come straight from the entry boxes and are
                        ' not recomputed as they are when merging.
                        Row("NetDetails") = Math.Round(Val(TxtNetItems.Text), 4)
                        Row("QuantityFull") = Val(TxtQtyFill.Text)
                        Row("CostPrice") = Math.Round(Val(TxtCostPrice.Text), 4)
                        Row("OfferItem") = 0
                        Row("ProductItem") = 0
                        Row("SerialNo") = SerialNoR
                        Row("NotesItem") = NotesItemR
                        Row("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 4)
                        Row("TaxPerItem") = Math.Round(Val(TxtTaxPerItem.Text), 2)
                        Row("BatchNo") = CmbBatchNo.SelectedValue
                        Row("TaxCode") = TxtTaxCode.Text
                        Row("AmountVan") = Val(TaxPerOld)
                        Row("ItemTaxCode") = TxtTaxCode.Text
                        TbD.Rows.Add(Row)
                        ' Re-assigning the DataSource makes the grid show the row just added to
                        ' TbD.
                        DGVINVOICE.DataSource = TbD

                        ClearText()

                        MoveRow()

                    Else
                        ' A duplicate is found. With no source invoice number the user chooses:
                        ' Yes adds a separate line, No merges into the existing one. With a source
                        ' invoice number the entry is always merged.
                        If Val(TxtInvoiceSalesNo.Text) = 0 Then
                            Dim Result As String = MessageBox.Show(Clsmain.GetMsg("ItemRepetN") & vbNewLine & Clsmain.GetMsg("AddItemsN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                            If Result = DialogResult.Yes Then
                                Dim Row As DataRow = TbD.NewRow
                                Row("ItemID") = CmbItemNo.Text
                                If CmbBatchNo.SelectedValue = "" Then

                                    Row("CmbItemNameD") = CmbItemName.Text
                                Else
                                    Row("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                                End If
                                Row("UnitID") = CmbUnitName.SelectedValue
                                Row("WarehouseID") = CmbWarehoseName.SelectedValue
                                Row("QuantityBouns") = Val(TxtBounsQty.Text)
                                Row("Quantity") = Val(TxtQty.Text)
                                Row("Price") = Math.Round(Val(TxtPrice.Text), 4)

                                Row("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 4)
                                Row("DiscountDetails") = Math.Round(Val(TxtDiscountItems.Text), 4)
                                Row("NetDetails") = Math.Round(Val(TxtNetItems.Text), 4)
                                Row("QuantityFull") = Val(TxtQtyFill.Text)
                                Row("CostPrice") = Math.Round(Val(TxtCostPrice.Text), 4)
                                Row("OfferItem") = 0
                                Row("ProductItem") = 0
                                Row("SerialNo") = SerialNoR
                                Row("NotesItem") = NotesItemR
                                Row("TaxDetails") = Math.Round(Val(TxtTaxItem.Text), 4)
                                Row("TaxPerItem") = Math.Round(Val(TxtTaxPerItem.Text), 2)
                                Row("BatchNo") = CmbBatchNo.SelectedValue
                                Row("TaxCode") = TxtTaxCode.Text
                                Row("AmountVan") = Val(TaxPerOld)
                                Row("ItemTaxCode") = TxtTaxCode.Text
                                TbD.Rows.Add(Row)
                                DGVINVOICE.DataSource = TbD
                                ClearText()
                                MoveRow()

                            Else
                                ' IsValis returns the matching row's index as a string, and it is
                                ' converted to the Integer row EditInvoice expects.
                                EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)))
                            End If

                        Else
                            EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)))
                        End If

                    End If
                Else
                    EditInvoice(DeleteROW)
                End If

                SUMTotal()
                FillData()
                SumUnitItems()
                ' Resetting DeleteROW returns the form to insert mode, and the optional
                ' tax-percent, bonus and batch controls are hidden until an item shows them again.
                DeleteROW = ""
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
    ''' Selects the first cell of the last grid row so the newest line is visible. The count check
    ''' stops indexing row -1 on an empty grid.
    ''' </summary>
    Private Sub MoveRow()
        Try
            Dim RowE As Integer
            If DGVINVOICE.Rows.Count > 0 Then
                RowE = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE.Item(0, RowE)

            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Disables Edit and Delete once the posting window has passed, or when the document is posted
    ''' and the user lacks permission 342, then shows the resulting level in LblSecurityInNo.
    ''' </summary>
    Sub PostDone()
        Dim DateAllowToGive As String
        Dim DateToday As String
        DateToday = Format(Now, "yyyy/MM/dd")
        ' The cut-off is the invoice date plus PostDayNo days. Both dates are formatted year first
        ' so the string comparison matches date order.
        DateAllowToGive = Format(DateAdd(DateInterval.Day, CInt(PostDayNo), CDate(DTInvoice.Text)), "yyy/MM/dd")
        If DateToday > DateAllowToGive Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If


        If Not ClsPer.HasPermission(PermissionString, 342) Then
            If Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 13) <> 0 Then
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
            End If
        End If

        ' Pink with "LewSe" when deletion is still allowed, khaki with "MidSe" when only editing
        ' is, and green-yellow with "HiSe" when both are locked.
        If BtnDelete.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("LewSe")
            LblSecurityInNo.BackColor = Color.Pink
        ElseIf BtnEdit.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("MidSe")
            LblSecurityInNo.BackColor = Color.Khaki
        Else
            LblSecurityInNo.Text = Clsmain.GetMsg("HiSe")
            LblSecurityInNo.BackColor = Color.GreenYellow
        End If
    End Sub


    ''' <summary>
    ''' Renumbers every real row after any addition, so the S column stays sequential. Rows whose
    ''' TaxCode is numerically zero get a "!" prefix and all others get "/", so tax codes 0 and 5
    ''' give "!1" and "/2".
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Dim I As Integer
        Try
            I = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    If (Val(row.Cells("TaxCode").Value)) = 0 Then
                        row.Cells("S").Value = "!" & I
                    Else
                        row.Cells("S").Value = "/" & I
                    End If
                    I = I + 1
                End If
            Next

        Catch ex As Exception
        End Try
    End Sub

#Region "Button Function"

    ''' <summary>
    ''' Opens the return-invoice report form in mode 1 under the same MDI parent and hides this form
    ''' rather than closing it.
    ''' </summary>
    Sub BTNFINDRECORD()
        Dim FrmPor As New FrmReportOfReturnPurchasesInvoices
        FrmPor.GetTypeAddjR(1)
        FrmPor.MdiParent = Me.MdiParent
        FrmPor.Show()
        Me.Hide()

    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub

#End Region
#Region "Buttons Printed"
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Prints the current return. It raises the copy counter and disables Print while the report is
    ''' built from the invoice view for this invoice code and branch.
    ''' </summary>
    Function BTNPRINTED()
        Dim Sql1 As String = ""
        Try
            Dim DsRpt As New DSReport
            Dim NumberCopy As String
            LblCopyNo.Text = Val(LblCopyNo.Text) + 1
            BtnPrint.Enabled = False
            ' Single quotes in BranchID are doubled before it is placed in the SQL literal, and
            ' the invoice code goes through Val so it is always numeric text.
            Sql1 = "Select InvNo as InvoiceID ,RInvNo as ReturnInvoiceID,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & Val(TxtID.Text) & "  and BranchID='" & Replace(BranchID, "'", "''") & "' Order By ID"

            Dim SelectionFormula2 As String = ""
            ' The report file is chosen only for ar-Sa or en-Us. Any other language leaves the
            ' path empty.
            If currentLanguage = "ar-Sa" Then
                SelectionFormula2 = System.Windows.Forms.Application.StartupPath & "\PurchasesReturnInvoices.rpt"
            ElseIf currentLanguage = "en-Us" Then
                SelectionFormula2 = System.Windows.Forms.Application.StartupPath & "\PurchasesReturnInvoicesEng.rpt"
            End If
            Dim obj2 As New ClsReport
            obj2.SetvaluesForReport(Sql1, DsRpt, SelectionFormula2, "ViewAllInvoice_InvoiceDetails")

            Dim ObjFrm2 As New FrmMainReport
            ObjFrm2.CopyNo = Val(LblCopyNo.Text)

            ' The first GetValue argument depends on the ChprintRePurchases registry setting: "2"
            ' when it is "True", otherwise "14".
            If Clsmain.GetRegValue(Clsmain.GetApplicationName, "ChprintRePurchases") = "True" Then
                NumberCopy = "2"
            Else
                NumberCopy = "14"
            End If
            If currentLanguage = "ar-Sa" Then
                ObjFrm2.GetValue(NumberCopy, Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), "", "", "")
            ElseIf currentLanguage = "en-Us" Then
                ObjFrm2.GetValue(NumberCopy, Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), "", "", "")
            End If


            ObjFrm2.Show()
            ' Records the print against the invoice number and branch with document type 13, which
            ' is also the type PostDone checks.
            Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, ModPurchasesvb.BranchID, 13)

            BtnPrint.Enabled = True
            ' Print is re-enabled, then disabled again for users without permission 786 once the
            ' counter is above zero. Because the counter was just incremented, such users normally
            ' get one print per load.
            If Not ClsPer.HasPermission(PermissionString, 786) Then
                If Val(LblCopyNo.Text) > 0 Then
                    BtnPrint.Enabled = False
                End If
            End If

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when the requested quantity was too large and was cut down. It is checked
    ''' only when the first return type is selected.
    ''' </summary>
    Public Function CheckQty() As Boolean
        Try
            Dim ReturnQuantity As String = ""
            Dim QuantityTotalS As String = "0"
            CheckQty = False
            If CmbTypeReturn.SelectedIndex = 0 Then

                ' Available base quantity is the first GetQuantityReturn figure (type 12), less
                ' GetQuantityReturnR (type 13, also given this document's ID), less SumQty for the
                ' same item, warehouse, batch and unit.
                ReturnQuantity = Clsmain.GetQuantityReturn(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, 12, CmbBatchNo.SelectedValue) - Clsmain.GetQuantityReturnR(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, FinancialID, 13, CmbBatchNo.SelectedValue, TxtID.Text) - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, CmbUnitName.SelectedValue))

                Try
                    ' The base quantity is divided by the unit fill factor to get selected-unit
                    ' quantity, e.g. 100 base units at fill 12 gives 8.33. With a zero fill the
                    ' limit stays "0", so any positive entry is capped to 0.
                    If Val(TxtQtyFill.Text) = "0" Then
                    Else
                        QuantityTotalS = Math.Round(Val(Val(ReturnQuantity) / Val(TxtQtyFill.Text)), 2)
                    End If

                    ' When exceeded, the user sees the available figure, TxtQty is overwritten
                    ' with it, and the True result tells the caller the value was adjusted.
                    If Val(TxtQty.Text) > Val(QuantityTotalS) Then
                        MessageBox.Show(Clsmain.GetMsg("QrtChekPurch") & vbNewLine & Clsmain.GetMsg("AtualQtyN") & QuantityTotalS, Clsmain.GetMsg("HeaderRepN"))
                        TxtQty.Text = QuantityTotalS
                        CheckQty = True
                    End If
                Catch ex As Exception
                End Try
            End If

        Catch ex As Exception
        End Try
    End Function


#End Region

End Class
