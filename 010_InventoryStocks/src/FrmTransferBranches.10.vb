' Event handlers and loaders for a branch transfer form: Enter-key handlers move focus through the
' header fields, and three FillGridAdju routines load the detail lines of a source document into
' the shared table TbD through the shared adapter Ad. Each loader picks the item-name column by UI
' language and the price column by CmbPrice, then prices every line. Unless the user holds
' permission 283, each loader caps quantities at the stock available in the warehouse. After
' binding TbD to DGVINVOICE, each loader calls SUMTotal and then FillData. GetQuantity applies the
' same stock check to a single line entered by hand and returns a flag for the caller.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Printing

Imports System.Windows.Forms
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports BasicData

Partial Public Class FrmTransferBranches
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Enter moves focus on from the invoice number. When the date picker is disabled, focus goes
    ''' to the first enabled control among CmbType, CmbCostCenter and CmbBranchTo, in that order.
    ''' When the date picker is enabled, focus goes to the date picker.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        If DTInvoice.Enabled = False Then
            On Error Resume Next

            Select Case e.KeyCode
                Case Keys.Enter
                    If CmbType.Enabled = True Then
                        CmbType.Focus()
                    Else
                        If CmbCostCenter.Enabled = True Then
                            CmbCostCenter.Focus()
                        Else
                            CmbBranchTo.Focus()
                        End If
                    End If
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
    ''' Enter moves focus to CmbType. The Ctrl key opens the search dialog in mode "25" and copies
    ''' the chosen key into the combo.
    ''' </summary>
    Private Sub CmbWarehouseTo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouseTo.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                CmbType.Focus()
            Case Keys.ControlKey
                Dim FrmSearch As New FrmSearchData
                FrmSearch.Frm = "25"
                FrmSearch.ShowDialog()
                ' NOR is "0" when the dialog closed without a choice, so the current selection is
                ' left as it is.
                If FrmSearch.NOR <> "0" Then
                    CmbWarehouseTo.SelectedValue = FrmSearch.NOR
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Enter moves focus from the price type to the cost centre.
    ''' </summary>
    Private Sub CmbPrice_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbPrice.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter
                CmbCostCenter.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Enter on the add button returns focus to the item name combo so the next line can be
    ''' entered.
    ''' </summary>
    Private Sub BtnAddItem_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnAddItem.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.Enter

                CmbItemName.Focus()

        End Select
    End Sub

    ''' <summary>
    ''' Leaving the combo runs the same handler as a committed selection, so typing a branch without
    ''' picking it from the list still applies it. Any error raised there is discarded.
    ''' </summary>
    Private Sub CmbBranchTo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBranchTo.Leave
        Try
            CmbBranchTo_SelectionChangeCommitted(sender, e)

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The item card opens only when BtnSave is disabled and the user holds permission 22. It opens
    ''' as a child of the same MDI parent, loaded with the ItemID of the current row.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick

        If BtnSave.Enabled = False Then
            If ClsPer.HasPermission(PermissionString, 22) = True Then
                Dim FrmItem As New FrmItems
                FrmItem.MdiParent = Me.MdiParent
                FrmItem.GetItemNo(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
                FrmItem.Show()
            End If
        End If
    End Sub

    Function GetReturnNo()
        Dim No = ""

        ' Single quotes in the invoice number are doubled so it stays inside the SQL literal. The
        ' MaxAccount result goes to LblReturnInNo; the function itself returns the empty No.
        LblReturnInNo.Text = Clsmain.MaxAccount("Select InvoiceID from AllInvoices where QutationID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=6 and ReturnInvoiceID='" & TxtInvoiceNo.Text.Replace("'", "''") & "'")

        Return No

    End Function

    ''' <summary>
    ''' Changing the price type reapplies prices through PriceType.
    ''' </summary>
    Private Sub CmbPrice_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbPrice.SelectedIndexChanged
        PriceType()
    End Sub

    ''' <summary>
    ''' When TxtPrice masks its text with "*", the Price and NetDetails cells are also shown as
    ''' asterisks. Only the displayed text changes; the bound values are left as they are.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try

            If TxtPrice.PasswordChar = "*" Then


                If DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Price") _
               Or DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("NetDetails") Then

                    If e.Value IsNot Nothing Then

                        ' The mask keeps the length of the text, so a value of 12.5 is shown as
                        ' "****".
                        e.Value = New String("*", e.Value.ToString.Length())
                    End If
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Loads the lines of document ID, minus what was already received against the same order, into
    ''' TbD. Lines with nothing left or with no warehouse are dropped.
    ''' </summary>
    Private Sub FillGridAdjuInvoice(ByVal ID As String)

        Dim Price As String = "", PriceName As String = ""
        ' Only "ar-Sa" and "en-Us" set a name column; any other language leaves PriceName empty.
        If currentLanguage = "ar-Sa" Then
            PriceName = "ItemName"
        Else
            If currentLanguage = "en-Us" Then
                PriceName = "ItemNameEng"
            End If
        End If

        ' Indexes 0 to 4 of CmbPrice choose the UnitsItems price column. Any other index leaves
        ' Price empty.
        If CmbPrice.SelectedIndex = 0 Then
            Price = "UnitSalesPrice"
        ElseIf CmbPrice.SelectedIndex = 1 Then
            Price = "UnitPriceCost"


        ElseIf CmbPrice.SelectedIndex = 2 Then
            Price = "UnitPriceAverage"
        ElseIf CmbPrice.SelectedIndex = 3 Then
            Price = "UnitMinSalesPrice"
        ElseIf CmbPrice.SelectedIndex = 4 Then
            Price = "UnitWholePrice"

        End If
        ' The price comes from the current branch's unit prices, rounded to 4 decimals. The cost
        ' uses the average unit price.
        Dim PriceCol As String = "(Select Round(" & Price & ",4) from UnitsItems where ItemID=AllInvoicesDetails.ItemID and UnitID=AllInvoicesDetails.UnitID and BranchID=" & BranchID & ")"
        Dim PriceCostCol As String = "(Select Round(UnitPriceAverage,4) from UnitsItems where ItemID=AllInvoicesDetails.ItemID and UnitID=AllInvoicesDetails.UnitID and BranchID=" & BranchID & ")"

        Dim IDOrder As String = TxtTypeOrderNo.Text
        Dim GetQuantityReturn As String

        ' Sums the quantities of other documents (FrmValue=5, TypeReturn=3) that point to the same
        ' order number and the same item, unit and batch. The current document, @CurrentID, is
        ' left out so editing it does not count its own lines twice.
        GetQuantityReturn = "isnull((select sum(Quantity) from ViewAllInvoice_InvoiceDetails where ItemID=AllInvoicesDetails.ItemID and UnitID=AllInvoicesDetails.UnitID  and BatchNo=AllInvoicesDetails.BatchNo and BranchID=" & BranchID & " and OrderPurchase=@OrderNo and FrmValue=5 and TypeReturn=3 and InvoiceCode<>@CurrentID),0)"
        Dim WarehouseName As String
        ' With no POS warehouse set, each line takes the lowest warehouse ID holding that item and
        ' batch in the branch, or 0 if none holds it. Otherwise every line uses WarehousePosID.
        If WarehousePosID = "0" Then
            '**************  حساب الكميات

            WarehouseName = "(Select sum(QuantityAv) from Quantity where ItemID=AllInvoicesDetails.ItemID and WarehouseID=AllInvoicesDetails.WarehouseID and  BatchNo=AllInvoicesDetails.BatchNo and BranchID=" & BranchID & ")"
            Ad = New SqlDataAdapter("Select  ID,InvoiceCode,ItemID,Case When  BatchNo ='' then (Select " & PriceName & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) else (select " & PriceName & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) +' # '+ BatchNo end  as CmbItemNameD,UnitID,isnull((Select Min(WarehouseID) from Quantity where ItemID=AllInvoicesDetails.ItemID and BatchNo=AllInvoicesDetails.BatchNo and BranchID=" & BranchID & "),0) as WarehouseID,BatchNo,(Quantity)-" & GetQuantityReturn & " as Quantity,0 as QuantityBouns,QuantityFull," & PriceCol & " as Price,0 as TotalDetails,0 as DiscountDetails,0 as TaxDetails,0 as NetDetails," & PriceCostCol & " as CostPrice,0 as OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem," & WarehouseName & " as QtyAv from AllInvoicesDetails where InvoiceCode=@InvoiceCode", SqlConstring)

        Else ' على حسب المخزن
            Dim QtyAvName As String
            QtyAvName = "(Select sum(QuantityAv) from Quantity where ItemID=AllInvoicesDetails.ItemID and WarehouseID=" & WarehousePosID & " and  BatchNo=AllInvoicesDetails.BatchNo and BranchID=" & BranchID & ")"
            ' Same query as above, but the warehouse column and the QtyAv stock both come from
            ' WarehousePosID, and rows are ordered by ID.
            Ad = New SqlDataAdapter("Select  ID,InvoiceCode,ItemID,Case When  BatchNo ='' then (Select " & PriceName & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) else (select " & PriceName & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) +' # '+ BatchNo end  as CmbItemNameD,UnitID," & WarehousePosID & " as WarehouseID,BatchNo,(Quantity)-" & GetQuantityReturn & " as Quantity,0 as QuantityBouns,QuantityFull," & PriceCol & " as Price,0 as TotalDetails,0 as DiscountDetails,0 as TaxDetails,0 as NetDetails," & PriceCostCol & " as CostPrice,0 as OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem," & QtyAvName & " as QtyAv from AllInvoicesDetails where InvoiceCode=@InvoiceCode Order By ID", SqlConstring)
        End If
        ' A null text becomes "" so the parameter always has a value.
        Ad.SelectCommand.Parameters.AddWithValue("@OrderNo", If(IDOrder, ""))
        Ad.SelectCommand.Parameters.AddWithValue("@CurrentID", If(TxtID.Text, ""))
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", If(ID, ""))

        ' Builds insert, update and delete commands on Ad from this select, so TbD changes can be
        ' written back through the same adapter.
        cmd = New SqlCommandBuilder(Ad)
        ' Clearing first keeps lines from a previously loaded document out of TbD.
        TbD.Clear()

        Ad.Fill(TbD)

        ' Quantity here is already net of earlier receipts. Kept lines get Total = Quantity ×
        ' Price rounded to 3 decimals, and Net equals Total.
        For I = 0 To TbD.Rows.Count - 1
            If TbD.Rows(I)("Quantity") > 0 And Val(TbD.Rows(I)("WareHouseID")) > 0 Then
                TbD.Rows(I)("TotalDetails") = Math.Round(Val(TbD.Rows(I)("Quantity")) * Val(TbD.Rows(I)("Price")), 3)
                TbD.Rows(I)("NetDetails") = Math.Round(Val(TbD.Rows(I)("TotalDetails")), 3)
            Else
                TbD.Rows(I).BeginEdit()
                ' Delete only marks the row, so the indexes of later rows do not move during the
                ' loop. AcceptChanges then removes the marked rows.
                TbD.Rows(I).Delete()
            End If
        Next
        TbD.AcceptChanges()

        ' Every line was either fully received already or had no warehouse, so the order number is
        ' cleared and the form totals are refreshed with an empty grid.
        If TbD.Rows.Count = 0 Then
            MessageBox.Show(Clsmain.GetMsg("ReturnAllItemsTransfered"), Clsmain.GetMsg("HeaderRepN"))
            TxtTypeOrderNo.Text = ""
            TxtTypeOrderNo.Focus()
            TbD.Clear()
            SUMTotal()
            FillData()
        Else
            ' Without permission 283, quantities may not exceed the stock in the warehouse. Stock
            ' is held in base units, so it is divided by QuantityFull to get invoice units.
            If Not ClsPer.HasPermission(PermissionString, 283) Then

                For I = 0 To TbD.Rows.Count - 1
                    ' Example: QtyAv 25 and QuantityFull 12 give 2.08. A line of 2 is kept as is,
                    ' with its total recomputed at 4 decimals.
                    If Val(TbD.Rows(I)("Quantity")) <= Math.Round(Val(TbD.Rows(I)("QtyAv")) / Val(TbD.Rows(I)("QuantityFull")), 2) Then
                        TbD.Rows(I)("TotalDetails") = Math.Round(Val(TbD.Rows(I)("Quantity")) * Val(TbD.Rows(I)("Price")), 4)
                        TbD.Rows(I)("NetDetails") = Math.Round(Val(TbD.Rows(I)("TotalDetails")), 4)
                    Else
                        If Val(TbD.Rows(I)("QtyAv")) > 0 Then
                            ' A line of 3 against 2.08 available is cut to 2.08 and repriced. A
                            ' line with no stock is deleted instead.
                            TbD.Rows(I)("Quantity") = Math.Round(Val(TbD.Rows(I)("QtyAv")) / Val(TbD.Rows(I)("QuantityFull")), 2)
                            TbD.Rows(I)("TotalDetails") = Math.Round(Val(TbD.Rows(I)("Quantity")) * Val(TbD.Rows(I)("Price")), 4)
                            TbD.Rows(I)("NetDetails") = Math.Round(Val(TbD.Rows(I)("TotalDetails")), 4)
                        Else
                            TbD.Rows(I).BeginEdit()
                            TbD.Rows(I).Delete()
                        End If
                    End If
                Next
                TbD.AcceptChanges()
            End If

            DGVINVOICE.DataSource = TbD
            ' Lines existed but none had stock left, so the user is told and the order number is
            ' cleared.
            If TbD.Rows.Count = 0 Then
                MessageBox.Show(Clsmain.GetMsg("ReciveTransferQty"), Clsmain.GetMsg("HeaderRepN"))
                TxtTypeOrderNo.Text = ""
                TxtTypeOrderNo.Focus()
                TbD.Clear()
            End If
            SUMTotal()
            FillData()
        End If

    End Sub

    ''' <summary>
    ''' Loads a branch return request's lines with their own warehouse and stock. No earlier
    ''' receipts are subtracted and no line is removed for a zero quantity.
    ''' </summary>
    Private Sub FillGridAdjuReturnRequstBranch(ByVal ID As String)

        Dim Price As String = "", PriceName As String = ""
        If currentLanguage = "ar-Sa" Then
            PriceName = "ItemName"
        Else
            If currentLanguage = "en-Us" Then
                PriceName = "ItemNameEng"
            End If
        End If

        If CmbPrice.SelectedIndex = 0 Then
            Price = "UnitSalesPrice"
        ElseIf CmbPrice.SelectedIndex = 1 Then
            Price = "UnitPriceCost"


        ElseIf CmbPrice.SelectedIndex = 2 Then
            Price = "UnitPriceAverage"
        ElseIf CmbPrice.SelectedIndex = 3 Then
            Price = "UnitMinSalesPrice"
        ElseIf CmbPrice.SelectedIndex = 4 Then
            Price = "UnitWholePrice"

        End If
        Dim PriceCol As String = "(Select Round(" & Price & ",4) from UnitsItems where ItemID=AllInvoicesDetails.ItemID and UnitID=AllInvoicesDetails.UnitID and BranchID=" & BranchID & ")"
        Dim PriceCostCol As String = "(Select Round(UnitPriceAverage,4) from UnitsItems where ItemID=AllInvoicesDetails.ItemID and UnitID=AllInvoicesDetails.UnitID and BranchID=" & BranchID & ")"

        Dim WarehouseName As String = "(Select sum(QuantityAv) from Quantity where ItemID=AllInvoicesDetails.ItemID and WarehouseID=AllInvoicesDetails.WarehouseID and  BatchNo=AllInvoicesDetails.BatchNo and BranchID=" & BranchID & ")"
        ' QtyAv is the branch stock for the line's own warehouse and batch.
        Ad = New SqlDataAdapter("Select  ID,InvoiceCode,ItemID,Case When  BatchNo ='' then (Select " & PriceName & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) else (select " & PriceName & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,0 as QuantityBouns,QuantityFull," & PriceCol & " as Price,0 as TotalDetails,0 as DiscountDetails,0 as TaxDetails,0 as NetDetails," & PriceCostCol & " as CostPrice,0 as OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem," & WarehouseName & " QtyAv from AllInvoicesDetails where InvoiceCode=@InvoiceCode Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", If(ID, ""))

        cmd = New SqlCommandBuilder(Ad)
        TbD.Clear()

        Ad.Fill(TbD)

        ' With permission 283, every line is priced at its requested quantity and nothing is
        ' removed. Without it, the same cap-or-delete rule as the invoice loader applies.
        If ClsPer.HasPermission(PermissionString, 283) Then
            For I = 0 To TbD.Rows.Count - 1
                TbD.Rows(I)("TotalDetails") = Math.Round(Val(TbD.Rows(I)("Quantity")) * Val(TbD.Rows(I)("Price")), 4)
                TbD.Rows(I)("NetDetails") = Math.Round(Val(TbD.Rows(I)("TotalDetails")), 4)
            Next
        Else
            For I = 0 To TbD.Rows.Count - 1
                If Val(TbD.Rows(I)("Quantity")) <= Math.Round(Val(TbD.Rows(I)("QtyAv")) / Val(TbD.Rows(I)("QuantityFull")), 2) Then
                    TbD.Rows(I)("TotalDetails") = Math.Round(Val(TbD.Rows(I)("Quantity")) * Val(TbD.Rows(I)("Price")), 4)
                    TbD.Rows(I)("NetDetails") = Math.Round(Val(TbD.Rows(I)("TotalDetails")), 4)
                Else
                    If Val(TbD.Rows(I)("QtyAv")) > 0 Then
                        TbD.Rows(I)("Quantity") = Math.Round(Val(TbD.Rows(I)("QtyAv")) / Val(TbD.Rows(I)("QuantityFull")), 2)
                        TbD.Rows(I)("TotalDetails") = Math.Round(Val(TbD.Rows(I)("Quantity")) * Val(TbD.Rows(I)("Price")), 4)
                        TbD.Rows(I)("NetDetails") = Math.Round(Val(TbD.Rows(I)("TotalDetails")), 4)
                    Else
                        TbD.Rows(I).BeginEdit()
                        TbD.Rows(I).Delete()
                    End If
                End If
            Next
            TbD.AcceptChanges()
        End If

        DGVINVOICE.DataSource = TbD
        SUMTotal()
        FillData()
    End Sub

    ''' <summary>
    ''' Like the return-request loader, but it takes only lines whose ProductItem is '0'.
    ''' </summary>
    Private Sub FillGridAdjuReturnBooking(ByVal ID As String)

        Dim Price As String = "", PriceName As String = ""
        If currentLanguage = "ar-Sa" Then
            PriceName = "ItemName"
        Else
            If currentLanguage = "en-Us" Then
                PriceName = "ItemNameEng"
            End If
        End If

        If CmbPrice.SelectedIndex = 0 Then
            Price = "UnitSalesPrice"
        ElseIf CmbPrice.SelectedIndex = 1 Then
            Price = "UnitPriceCost"


        ElseIf CmbPrice.SelectedIndex = 2 Then
            Price = "UnitPriceAverage"
        ElseIf CmbPrice.SelectedIndex = 3 Then
            Price = "UnitMinSalesPrice"
        ElseIf CmbPrice.SelectedIndex = 4 Then
            Price = "UnitWholePrice"

        End If
        Dim PriceCol As String = "(Select Round(" & Price & ",4) from UnitsItems where ItemID=AllInvoicesDetails.ItemID and UnitID=AllInvoicesDetails.UnitID and BranchID=" & BranchID & ")"
        Dim PriceCostCol As String = "(Select Round(UnitPriceAverage,4) from UnitsItems where ItemID=AllInvoicesDetails.ItemID and UnitID=AllInvoicesDetails.UnitID and BranchID=" & BranchID & ")"

        Dim WarehouseName As String = "(Select sum(QuantityAv) from Quantity where ItemID=AllInvoicesDetails.ItemID and WarehouseID=AllInvoicesDetails.WarehouseID and  BatchNo=AllInvoicesDetails.BatchNo and BranchID=" & BranchID & ")"
        ' The ProductItem='0' filter is the only difference from the return-request query.
        Ad = New SqlDataAdapter("Select  ID,InvoiceCode,ItemID,Case When  BatchNo ='' then (Select " & PriceName & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) else (select " & PriceName & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,0 as QuantityBouns,QuantityFull," & PriceCol & " as Price,0 as TotalDetails,0 as DiscountDetails,0 as TaxDetails,0 as NetDetails," & PriceCostCol & " as CostPrice,0 as OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem," & WarehouseName & " QtyAv from AllInvoicesDetails where InvoiceCode=@InvoiceCode and ProductItem='0' Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", If(ID, ""))

        cmd = New SqlCommandBuilder(Ad)
        TbD.Clear()

        Ad.Fill(TbD)

        If ClsPer.HasPermission(PermissionString, 283) Then
            For I = 0 To TbD.Rows.Count - 1
                TbD.Rows(I)("TotalDetails") = Math.Round(Val(TbD.Rows(I)("Quantity")) * Val(TbD.Rows(I)("Price")), 4)
                TbD.Rows(I)("NetDetails") = Math.Round(Val(TbD.Rows(I)("TotalDetails")), 4)
            Next
        Else

            For I = 0 To TbD.Rows.Count - 1
                If Val(TbD.Rows(I)("Quantity")) <= Math.Round(Val(TbD.Rows(I)("QtyAv")) / Val(TbD.Rows(I)("QuantityFull")), 2) Then
                    TbD.Rows(I)("TotalDetails") = Math.Round(Val(TbD.Rows(I)("Quantity")) * Val(TbD.Rows(I)("Price")), 4)
                    TbD.Rows(I)("NetDetails") = Math.Round(Val(TbD.Rows(I)("TotalDetails")), 4)
                Else
                    If Val(TbD.Rows(I)("QtyAv")) > 0 Then
                        TbD.Rows(I)("Quantity") = Math.Round(Val(TbD.Rows(I)("QtyAv")) / Val(TbD.Rows(I)("QuantityFull")), 2)
                        TbD.Rows(I)("TotalDetails") = Math.Round(Val(TbD.Rows(I)("Quantity")) * Val(TbD.Rows(I)("Price")), 4)
                        TbD.Rows(I)("NetDetails") = Math.Round(Val(TbD.Rows(I)("TotalDetails")), 4)
                    Else
                        TbD.Rows(I).BeginEdit()
                        TbD.Rows(I).Delete()
                    End If
                End If
            Next
            TbD.AcceptChanges()
        End If

        DGVINVOICE.DataSource = TbD
        SUMTotal()
        FillData()
    End Sub


    ''' <summary>
    ''' Checks the quantity typed for the current line against available stock. It returns True when
    ''' the quantity exceeds stock and either the user lacks permission 283 or answers No. It
    ''' returns False when the quantity fits or a permitted user answers Yes.
    ''' </summary>
    Function GetQuantity() As Boolean
        Dim QtyOk As Boolean = False
        Dim QtyAv As String = ""
        Dim QtyAll As String = ""
        Dim QtyFinal As String = "0"
        ' Available stock is the warehouse and batch quantity minus what SumQty reports for the
        ' same item, warehouse and batch. When X is True, the quantity already stored for invoice
        ' TxtID is added back.
        If X = False Then
            QtyAv = Clsmain.GetQuantity(CmbItemNo.Text, CmbWarehoseName.SelectedValue, BranchID, CmbBatchNo.SelectedValue) - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue))
        ElseIf X = True Then
            QtyAv = Clsmain.GetQuantity(CmbItemNo.Text, CmbWarehoseName.SelectedValue, BranchID, CmbBatchNo.SelectedValue) - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue)) + Clsmain.GetQuantityCurrentInvoice(CmbItemNo.Text, CmbWarehoseName.SelectedValue, TxtID.Text, CmbBatchNo.SelectedValue)
        End If
        Try

            ' With a fill factor of 0, QtyFinal stays "0", so any positive quantity counts as
            ' exceeding stock.
            If Val(TxtQtyFill.Text) = "0" Then
            Else
                ' Example: 30 base units with a fill of 12 give 2.5 units available.
                QtyFinal = Math.Round(Val(Val(QtyAv) / Val(TxtQtyFill.Text)), 2)
            End If

            ' Entering 3 against 2.5 triggers the warning, and the message shows 2.5 as the actual
            ' quantity.
            If Val(TxtQty.Text) > Val(QtyFinal) Then
                Dim Pr As New Classes.ClsPermissions
                If Pr.HasPermission(PermissionString, 283) = True Then
                    Dim R As String = MessageBox.Show(Clsmain.GetMsg("NotQtyINWarN") & vbCrLf & Clsmain.GetMsg("AtualQtyN") & QtyFinal, Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    ' 6 is the numeric value of DialogResult.Yes. Answering Yes lets a permitted
                    ' user go past stock, so the result stays False.
                    If R = 6 Then
                        QtyOk = False
                    Else
                        QtyOk = True
                    End If
                Else
                    ' Users without permission 283 only get a notice, and the result is True.
                    QtyOk = True
                    MessageBox.Show(Clsmain.GetMsg("NotQtyINWarN") & vbCrLf & Clsmain.GetMsg("AtualQtyN") & QtyFinal, Clsmain.GetMsg("HeaderRepN"))
                End If
            End If
        Catch ex As Exception
        End Try
        ' An error inside the Try block leaves QtyOk at False.
        Return QtyOk
    End Function


End Class
