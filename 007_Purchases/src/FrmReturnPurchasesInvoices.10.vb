' Manages a purchase-return invoice form: it loads the lines of an original invoice still open for
' return, keeps each grid row's total, discount, tax and net in step, and handles keyboard
' navigation and search dialogs for data entry. FillGridAdjuReturn fills the shared table TbD
' through the shared adapter Ad, and the grid shows TbD. Leaving the provider box calls
' GetProviderData, which sets ProTax, and then TaxTypeAmount, which reads ProTax for every row and
' ends with SUMTotal. The KeyUp handlers move focus on Enter, and on Ctrl they show or hide
' optional fields or open the provider and item search forms.
Imports System.Data.SqlClient
Imports BasicData.ClsMain
Imports Reports.DsReports
Imports Inventory_Stocks.ClsStocks
Imports Classes.ClsMain
Imports Accounting.ClsAcc
Imports BasicData
Imports System.ComponentModel

Partial Public Class FrmReturnPurchasesInvoices
    Inherits Form

    ''' <summary>
    ''' Loads the lines of original invoice ID for return, or an empty layout, depending on the
    ''' user's answer. On Yes, lines are grouped by item, unit, warehouse and batch. Quantities
    ''' already returned by other return invoices are subtracted, and groups with nothing left are
    ''' dropped.
    ''' </summary>
    Private Sub FillGridAdjuReturn(ByVal ID As String)
        Dim FldNameD As String = ""
        ' The name column follows the UI language. It is also part of the GROUP BY, so the Case
        ' expression that builds CmbItemNameD stays valid.
        If currentLanguage = "ar-Sa" Then
            FldNameD = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            FldNameD = "ItemNameEng"
        End If
        Dim MyDr As String
        MyDr = MessageBox.Show(Clsmain.GetMsg("ReturnAllItems"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If MyDr = vbYes Then
            ' Correlated subquery that sums quantities already returned for the same item, unit,
            ' warehouse, batch and branch against this original invoice. It excludes the current
            ' return's own code so that reopening a saved return does not subtract itself. isnull
            ' turns "no earlier returns" into 0. Example: 10 bought and 3 returned elsewhere
            ' leaves 7.
            Dim FldReturnCountD As String = "isnull((select  sum(Quantity) from  ViewAllInvoice_InvoiceDetails As Av where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID  and WarehouseID=ViewAllInvoice_InvoiceDetails.WarehouseID and BatchNo=ViewAllInvoice_InvoiceDetails.BatchNo and BranchID=" & BranchID & " and ReturnInvoiceID=@ReturnInvoiceID and FrmValue=13 and InvoiceCode<>@CurrentInvoiceCode),0)"
            ' The same subtraction, applied to bonus quantities.
            Dim FldReturnCountBonusD As String = "isnull((select sum(QuantityBouns) from  ViewAllInvoice_InvoiceDetails As AV where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and UnitID=ViewAllInvoice_InvoiceDetails.UnitID  and WarehouseID=ViewAllInvoice_InvoiceDetails.WarehouseID and BatchNo=ViewAllInvoice_InvoiceDetails.BatchNo and BranchID=" & BranchID & " and ReturnInvoiceID=@ReturnInvoiceID and FrmValue=13 and InvoiceCode<>@CurrentInvoiceCode),0)"
            ' Price is the group's total divided by its quantity. PerDis is the group's discount
            ' as a percentage of its total, and NULLIF avoids dividing by a zero total. Example:
            ' totals 100 and 50 over quantities 10 and 5 give price 10. Discounts 5 and 2.5 give
            ' PerDis 7.5*100/150 = 5. ID is 0, and the money columns start at 0 until the loop
            ' below fills them.
            Ad = New SqlDataAdapter("Select 0 as ID,InvoiceCode,ItemID,Case When  BatchNo ='' then " & FldNameD & " else " & FldNameD & " +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Sum(Quantity)-" & FldReturnCountD & " as Quantity, sum(QuantityBouns)-" & FldReturnCountBonusD & " as QuantityBouns, min(QuantityFull) as QuantityFull,Round(ISNULL(Sum(TotalDetails)/Sum(Quantity),0),4) as Price,0 as TotalDetails,Round(ISNULL((Sum(DiscountDetails)*100)/NULLIF(Sum(TotalDetails),0),0),5) as PerDis,0 as DiscountDetails,0 as TaxDetails, 0 as NetDetails, min(CostPrice) as CostPrice,0 as OtherPrice,0 as OfferItem,0 as ProductItem,'' as SerialNo,'' as NotesItem,Min(TaxPerItem) as TaxPerItem,Min(TaxCode) as TaxCode,Min(AmountVan) as AmountVan,Min(ItemTaxCode) as ItemTaxCode from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceCode And BranchID=" & BranchID & "  GROUP BY InvoiceCode, ItemID, UnitID ,WarehouseID,BatchNo," & FldNameD & " Order By Min(ID)", SqlConstring)
            ' The original invoice number is compared against ReturnInvoiceID. TxtID's code is the
            ' return being edited, which the subqueries exclude.
            Ad.SelectCommand.Parameters.AddWithValue("@ReturnInvoiceID", TxtInvoiceSalesNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@CurrentInvoiceCode", TxtID.Text)
            ' A Nothing ID becomes an empty string, so the parameter always has a value.
            Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", If(ID, ""))
            ' The builder derives insert, update and delete commands for Ad from its select
            ' statement.
            cmd = New SqlCommandBuilder(Ad)
            TbD.Clear()
            Ad.Fill(TbD)
            ' Fill leaves rows Unchanged, so Delete only marks them and the indexes stay valid
            ' while the loop runs.
            For I_rowD As Integer = 0 To TbD.Rows.Count - 1
                If TbD.Rows(I_rowD)("Quantity") > 0 Then
                    ' Example: quantity 7 at price 10 gives total 70. At PerDis 5 the discount is
                    ' 3.5. At TaxPerItem 15 the tax is (70 - 3.5) * 0.15 = 9.975, and the net is
                    ' 70 - 3.5 + 9.975 = 76.475.
                    TbD.Rows(I_rowD)("TotalDetails") = Math.Round(Val(TbD.Rows(I_rowD)("Quantity")) * Val(TbD.Rows(I_rowD)("Price")), 4)
                    TbD.Rows(I_rowD)("DiscountDetails") = Math.Round(Val(TbD.Rows(I_rowD)("PerDis")) * (Val(TbD.Rows(I_rowD)("TotalDetails")) * 0.01), 4)
                    TbD.Rows(I_rowD)("TaxDetails") = Math.Round(((Val(TbD.Rows(I_rowD)("TotalDetails"))) - Val(TbD.Rows(I_rowD)("DiscountDetails"))) * Val(TbD.Rows(I_rowD)("TaxPerItem")) * Val(0.01), 4)
                    TbD.Rows(I_rowD)("NetDetails") = Math.Round(Val(TbD.Rows(I_rowD)("TotalDetails")) - Val(TbD.Rows(I_rowD)("DiscountDetails")) + Val(TbD.Rows(I_rowD)("TaxDetails")), 4)
                Else
                    ' Groups with zero or negative remaining quantity have already been fully
                    ' returned, so they are dropped.
                    TbD.Rows(I_rowD).BeginEdit() : TbD.Rows(I_rowD).Delete()
                End If
            Next
            ' Removes the rows marked deleted, so the grid and Rows.Count reflect only returnable
            ' lines.
            TbD.AcceptChanges()
            DGVINVOICE.DataSource = TbD
            ' An empty result means every item has already been returned. The original number is
            ' cleared so the user can enter another.
            If TbD.Rows.Count = 0 Then
                MessageBox.Show(Clsmain.GetMsg("ReturnAllItemsDone"), Clsmain.GetMsg("HeaderRepN")) : TxtInvoiceSalesNo.Text = "" : TxtInvoiceSalesNo.Focus() : TbD.Clear()
            End If
        Else
            ' Filters on invoice code 0 so the grid gets the full column set for entering items by
            ' hand instead of the original invoice's lines.
            Ad = New SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then " & FldNameD & " else " & FldNameD & " +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,TaxPerItem,TaxCode,AmountVan,ItemTaxCode from ViewAllInvoice_InvoiceDetails where InvoiceCode ='" & 0 & "' And BranchID=" & BranchID & "  Order By ID", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            TbD.Clear() : Ad.Fill(TbD) : DGVINVOICE.DataSource = TbD
        End If
    End Sub
    ''' <summary>
    ''' The order matters here: GetProviderData sets ProTax before TaxTypeAmount applies it to the
    ''' rows.
    ''' </summary>
    Private Sub CmbNameProvider_Leave(sender As Object, e As EventArgs) Handles CmbNameProvider.Leave
        Call GetProviderData() : Call TaxTypeAmount()
    End Sub
    ''' <summary>
    ''' Refreshes the provider balance label and ProTax from the selected provider. Whenever no
    ''' provider applies or the provider is inactive, it falls back to balance 0 and ProTax "1".
    ''' </summary>
    Public Sub GetProviderData()
        Try
            If CmbNameProvider.Text.Trim <> "" Then
                ' With invoice type index 1, a typed name that matches no list entry is rejected
                ' and the box is cleared.
                If CmbTypeInvoice.SelectedIndex = 1 Then
                    If CmbNameProvider.SelectedValue Is Nothing Then
                        MessageBox.Show(Clsmain.GetMsg("ProviderFoundN"), Clsmain.GetMsg("HeaderRepN")) : CmbNameProvider.Text = "" : CmbNameProvider.Focus()
                    End If
                End If
                If CmbNameProvider.SelectedValue IsNot Nothing Then
                    ' Loads the account data into ClsCust. The CustomerStats, CustomerBal,
                    ' CustomerTypeTax and CustomerAccID values read below come from this call.
                    ClsCust.GetAccountsTree(CmbNameProvider.SelectedValue, "1", BranchID)
                    If ClsCust.CustomerStats Then
                        LblProviderBalance.Text = Val(ClsCust.CustomerBal)
                        ProTax = ClsCust.CustomerTypeTax
                        ' The balance label's colour depends on the result of GetBalanceAcc for
                        ' the provider's account.
                        If Clsmain.GetBalanceAcc(ClsCust.CustomerAccID, PermissionStringAcc) Then
                            LblProviderBalance.ForeColor = Color.White
                        Else
                            LblProviderBalance.ForeColor = Color.Navy
                        End If
                    Else
                        MessageBox.Show(Clsmain.GetMsg("ProviderNotActive"), Clsmain.GetMsg("HeaderRepN")) : CmbNameProvider.Focus() : LblProviderBalance.Text = 0 : ProTax = "1"
                    End If
                Else
                    LblProviderBalance.Text = 0 : ProTax = "1"
                End If
            Else
                LblProviderBalance.Text = 0
                ProTax = "1"
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Only runs while the invoice is editable (BtnSave enabled). Each row's tax code, rate, tax
    ''' and net are reset from ProTax, and the totals are then refreshed in every case.
    ''' </summary>
    Public Sub TaxTypeAmount()
        If BtnSave.Enabled = True Then
            For Each R1 As DataGridViewRow In DGVINVOICE.Rows
                ' ProTax holds text, so it is converted for this comparison. "0" takes the
                ' zero-tax branch.
                If ProTax = 0 Then
                    R1.Cells("TaxDetails").Value = 0
                    R1.Cells("TaxPerItem").Value = 0
                    R1.Cells("TaxCode").Value = "Z"
                Else
                    ' The item's own tax code and rate are restored from ItemTaxCode and
                    ' AmountVan. Example: quantity 2 at price 50 with discount 10 and rate 15
                    ' gives tax (100 - 10) * 0.15 = 13.5.
                    R1.Cells("TaxCode").Value = R1.Cells("ItemTaxCode").Value
                    R1.Cells("TaxPerItem").Value = R1.Cells("AmountVan").Value
                    R1.Cells("TaxDetails").Value = Math.Round((Val(R1.Cells("Quantity").Value) * Val(R1.Cells("Price").Value) - Val(R1.Cells("DiscountDetails").Value)) * Val(R1.Cells("TaxPerItem").Value) * 0.01, 4)
                End If
                R1.Cells("NetDetails").Value = Math.Round(Val(R1.Cells("TotalDetails").Value) - Val(R1.Cells("DiscountDetails").Value) + Val(R1.Cells("TaxDetails").Value), 4)
            Next
        End If
        Call SUMTotal()
    End Sub
    Private Sub TxtInvoiceNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        ' Enter moves to the date picker when it is enabled, otherwise to the invoice type. On
        ' Error Resume Next keeps focus failures silent.
        If DTInvoice.Enabled = False Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter : CmbTypeInvoice.Focus()
            End Select
            Exit Sub
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter : DTInvoice.Focus()
            End Select
            Exit Sub
        End If
    End Sub
    Private Sub CmbWarehoseName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' When the batch list has a single entry, the batch box is hidden and input skips
                ' straight to quantity. Ctrl toggles the box by hand.
                If CmbBatchNo.Items.Count = 1 Then
                    LblBatchNo.Visible = False : CmbBatchNo.Visible = False : TxtQty.Focus()
                Else
                    LblBatchNo.Visible = True : CmbBatchNo.Visible = True : CmbBatchNo.Focus()
                End If
            Case Keys.ControlKey
                If LblBatchNo.Visible = True Then
                    LblBatchNo.Visible = False : CmbBatchNo.Visible = False
                Else
                    LblBatchNo.Visible = True : CmbBatchNo.Visible = True : CmbBatchNo.Focus()
                End If
            Case Else
        End Select
    End Sub
    Private Sub CmbBatchNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBatchNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter : TxtQty.Focus()
        End Select
    End Sub
    Private Sub CmbWarehoseName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted
        ' Reloads the batch list for the current item, branch and chosen warehouse. This is the
        ' list whose count the Enter handler above checks.
        Call Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
    End Sub
    Private Sub BtnAddItem_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnAddItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter : CmbItemNo.Focus()
        End Select
    End Sub
    Private Sub BtnNew_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter : TxtInvoiceNo.Focus()
        End Select
    End Sub
    Private Sub CmbFund_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbFund.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter : CmbWhyRet.Focus()
            Case Keys.ControlKey
                ' Ctrl reloads the fund list in the current language. The selected value is saved
                ' first and restored afterwards, so the refresh does not lose the user's choice.
                Dim TyMDC As Integer = CmbFund.SelectedValue
                If currentLanguage = "ar-Sa" Then
                    Clsmain.FILLCOMBOBOX8("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
                ElseIf currentLanguage = "en-Us" Then
                    Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
                End If
                CmbFund.SelectedValue = TyMDC
            Case Else
        End Select
    End Sub
    Private Sub CmbNameCustomers_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameProvider.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter skips the fund box when it is disabled.
                If CmbFund.Enabled = False Then
                    CmbWhyRet.Focus()
                Else
                    CmbFund.Focus()
                End If
            Case Keys.ControlKey
                ' The search form is told the current invoice type index. If a provider is picked,
                ' its name, tax number, address, card and mobile are copied from the form's
                ' selected row.
                Dim FrmSearchProviderD As New FrmSearchProviderAll
                FrmSearchProviderD.TypeCus = CmbTypeInvoice.SelectedIndex
                FrmSearchProviderD.ShowDialog()
                If FrmSearchProviderD.CustSearchNo.Trim <> "" Then
                    CmbNameProvider.SelectedValue = FrmSearchProviderD.CustSearchNo
                    CmbNameProvider.Text = FrmSearchProviderD.DGVINVOICE.SelectedRows(0).Cells("PCName").Value.ToString
                    TxtTaxNo.Text = FrmSearchProviderD.DGVINVOICE.SelectedRows(0).Cells("TaxNo").Value.ToString
                    TxtAddress.Text = FrmSearchProviderD.DGVINVOICE.SelectedRows(0).Cells("PCAddress").Value.ToString
                    TxtCardNo.Text = FrmSearchProviderD.DGVINVOICE.SelectedRows(0).Cells("CardNo").Value.ToString
                    TxtMobielNo.Text = FrmSearchProviderD.DGVINVOICE.SelectedRows(0).Cells("Mobile").Value.ToString
                End If
                CmbNameProvider.Focus()
            Case Else
        End Select
    End Sub
    Private Sub CmbTypeInvoice_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbTypeInvoice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter : CmbNameProvider.Focus()
        End Select
    End Sub
    Private Sub TxtDiscountItems_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtDiscountItems.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter : TxtTaxItem.Focus()
        End Select
    End Sub
    Private Sub TxtPrice_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter : TxtDiscountItems.Focus()
        End Select
    End Sub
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
                If CmbItemName.Text.Trim = "" Then
                    Exit Sub
                End If
                ' Ctrl with text opens the item search. If several rows come back in table T, each
                ' one is added in turn: the item number is set, CmbItemNo_Leave runs, and the
                ' unit, warehouse, batch and quantity are filled before BtnAddItem_Click.
                Dim SearchItemD As New FrmSearchItemsAll
                SearchItemD.GETITEMSNO(CmbItemName.Text, "")
                SearchItemD.ShowDialog()
                If SearchItemD.TbI.Tables("T").Rows.Count > 0 Then
                    For Row As Integer = 0 To SearchItemD.TbI.Tables("T").Rows.Count - 1
                        CmbItemNo.Text = SearchItemD.TbI.Tables("T").Rows(Row)("ItemIDI").ToString
                        CmbItemNo_Leave(sender, e)
                        CmbUnitName.SelectedValue = SearchItemD.TbI.Tables("T").Rows(Row)("UnitIDI").ToString
                        CmbWarehoseName.SelectedValue = SearchItemD.TbI.Tables("T").Rows(Row)("WarehouseIDI").ToString
                        CmbBatchNo.Text = SearchItemD.TbI.Tables("T").Rows(Row)("BatchNoI").ToString
                        TxtQty.Text = Val(SearchItemD.TbI.Tables("T").Rows(Row)("QtyI").ToString)
                        ' Multiplying the item's rate by ProTax gives 0 for a provider whose
                        ' ProTax is 0 and keeps the rate unchanged when ProTax is 1.
                        TxtTaxPerItem.Text = Val(SearchItemD.TbI.Tables("T").Rows(Row)("AmountVanI").ToString) * Val(ProTax)
                        BtnAddItem_Click(sender, e)
                    Next
                Else
                    ' With no multi-row result, a single pick is copied into the entry fields. An
                    ' empty pick returns focus to the item name.
                    If SearchItemD.ItemSearchNo.Trim = "" Then
                        CmbItemName.Focus()
                    Else
                        CmbItemNo.Text = SearchItemD.ItemSearchNo
                        CmbItemName.Text = SearchItemD.ItemSearchName
                        CmbUnitName.Focus()
                        CmbWarehoseName.SelectedValue = SearchItemD.WareSearchNo
                        CmbBatchNo.SelectedValue = SearchItemD.BacthSearchNo
                    End If
                End If
            Case Else
        End Select
    End Sub
    Private Sub TxtTax_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtTaxItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter goes to the first field still in use: the tax rate if visible, then the
                ' net if editable, otherwise the add button.
                If TxtTaxPerItem.Visible = True Then
                    TxtTaxPerItem.Focus()
                Else
                    If TxtNetItems.ReadOnly = False Then
                        TxtNetItems.Focus()
                    Else
                        BtnAddItem.Focus()
                    End If
                End If
            Case Keys.ControlKey
                ' Ctrl toggles the tax-rate field, but only while the invoice is editable.
                If BtnSave.Enabled = True Then
                    If TxtTaxPerItem.Visible = True Then
                        LblPerTax.Visible = False
                        TxtTaxPerItem.Visible = False
                    Else
                        LblPerTax.Visible = True
                        TxtTaxPerItem.Visible = True
                    End If
                Else
                    Exit Sub
                End If
            Case Else
        End Select
    End Sub
    Private Sub TxtTaxPerItem_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtTaxPerItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If TxtNetItems.ReadOnly = False Then
                    TxtNetItems.Focus()
                Else
                    BtnAddItem.Focus()
                End If
        End Select
    End Sub
    Private Sub TxtBounsQty_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtBounsQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter : TxtPrice.Focus()
        End Select
    End Sub
    Private Sub TxtQty_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            ' Quantity must be positive before moving on to price.
            Case Keys.Enter : If Val(TxtQty.Text) <= 0 Then TxtQty.Focus() Else TxtPrice.Focus()
            ' In this single-line If, every statement before Else belongs to the Then part. Ctrl
            ' hides the bonus field when it is visible, and otherwise shows and focuses it.
            Case Keys.ControlKey : If TxtBounsQty.Visible = True Then LblQtyBouns.Visible = False : TxtBounsQty.Visible = False Else LblQtyBouns.Visible = True : TxtBounsQty.Visible = True : TxtBounsQty.Focus()
            Case Else
        End Select
    End Sub
    Private Sub CmbItemNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' When GetUnitBarcode returns 1, focus moves to the unit box even if the text is
                ' empty. Otherwise an empty item number keeps focus here.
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
                If CmbItemNo.Text.Trim = "" Then
                    Exit Sub
                Else
                    Dim SearchItemD As New FrmSearchItemsAll
                    ' The same multi-row search as the item-name box, but searching by number. No
                    ' tax rate is set per added row here.
                    SearchItemD.GETITEMSNO("", CmbItemNo.Text)
                    SearchItemD.ShowDialog()
                    If SearchItemD.TbI.Tables("T").Rows.Count > 0 Then
                        For Row As Integer = 0 To SearchItemD.TbI.Tables("T").Rows.Count - 1
                            CmbItemNo.Text = SearchItemD.TbI.Tables("T").Rows(Row)("ItemIDI").ToString
                            CmbItemNo_Leave(sender, e)
                            CmbUnitName.SelectedValue = SearchItemD.TbI.Tables("T").Rows(Row)("UnitIDI").ToString
                            CmbWarehoseName.SelectedValue = SearchItemD.TbI.Tables("T").Rows(Row)("WarehouseIDI").ToString
                            CmbBatchNo.Text = SearchItemD.TbI.Tables("T").Rows(Row)("BatchNoI").ToString
                            TxtQty.Text = Val(SearchItemD.TbI.Tables("T").Rows(Row)("QtyI").ToString)
                            BtnAddItem_Click(sender, e)
                        Next
                    Else
                        If SearchItemD.ItemSearchNo.Trim = "" Then
                            CmbItemNo.Focus()
                        Else
                            CmbItemNo.Text = SearchItemD.ItemSearchNo
                            CmbItemName.Text = SearchItemD.ItemSearchName
                            CmbUnitName.Focus()
                            CmbWarehoseName.SelectedValue = SearchItemD.WareSearchNo
                            CmbBatchNo.SelectedValue = SearchItemD.BacthSearchNo
                        End If
                    End If
                End If
            Case Else
        End Select
    End Sub
    Private Sub CmbUnitName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter skips the warehouse box when it is disabled.
                If CmbWarehoseName.Enabled = False Then
                    TxtQty.Focus()
                Else
                    CmbWarehoseName.Focus()
                End If
            Case Else
        End Select
    End Sub
    Private Sub TxtDiscountAmount_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtDiscountAmount.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter : BtnSave.Focus()
        End Select
    End Sub
    Private Sub TxtDiscountPer_Leave(sender As Object, e As EventArgs) Handles TxtDiscountPer.Leave
        ' Converts the percentage into an amount using the value GetDisNo returns for the totals
        ' text, rounded to 4 places. Example: 200 at 5 percent gives 10. GetDiscountAmount then
        ' runs on the new amount.
        TxtDiscountAmount.Text = Math.Round(Val(Clsmain.GetDisNo(TxtTotals.Text)) * Val(TxtDiscountPer.Text) * 0.01, 4)
        Call GetDiscountAmount()
    End Sub
    Private Sub TxtDiscountAmount_Leave(sender As Object, e As EventArgs) Handles TxtDiscountAmount.Leave
        ' Typing the amount directly leaves the percentage as entered and only reruns
        ' GetDiscountAmount.
        Call GetDiscountAmount()
    End Sub
End Class
