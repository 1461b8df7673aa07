' Covers part of the purchase invoice form: keyboard navigation, currency and price arithmetic,
' updating item cost prices from an invoice, and opening related forms. In the key handlers, Enter
' (key code 13) moves focus to the next input and Ctrl (17) reloads a list, opens a search or
' toggles a field. Much of the behaviour depends on whether BtnSave is enabled: pre-filling and
' copy-back happen only then, and viewing actions such as opening the item card happen only when
' it is disabled. TxtPriceTransfer holds the exchange rate. Both the foreign-price to local-price
' conversion and the net to foreign-net conversion read it, so it must be filled before either one
' recalculates.
Imports PointOfSales.ClsPointSales
Imports System.Data.SqlClient
Imports BasicData
Imports BasicData.clsInventry
Imports Accounting.ClsAccount
Imports Accounting.FrmMovementsEntry
Imports Inventory_Stocks
Imports BasicData.ClsPaymentCheck
Imports PointOfSales
Imports Inventory_Stocks.FrmSalemanIncomingStocks
Imports BasicData.FrmOpenPeriod
Imports Accounting
Imports CrystalDecisions.CrystalReports.Engine
Imports Reports.ClsReports
Imports Inventory_Stocks.FrmTransferBranches

Partial Public Class FrmPurchaseInvoices
    Inherits Form

    ''' <summary>
    ''' Enter goes to the cost center when that combo is enabled, otherwise straight to the
    ''' reference number. Ctrl reloads the fund list for the current branch. On Error Resume Next
    ''' makes any failure here skip silently to the next statement.
    ''' </summary>
    Private Sub CmbFund_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbFund.KeyUp
        On Error Resume Next

        Select Case e.KeyCode

            Case 13
                If Not CmbCostCenter.Enabled Then
                    TxtRefNo.Focus()
                Else
                    CmbCostCenter.Focus()

                End If
            Case 17
                ' The current fund is kept before the reload so the same entry can be selected
                ' again once the list is rebuilt.
                Dim CuID As Integer
                CuID = CmbFund.SelectedValue

                ' Only "ar-Sa" and "en-Us" reload the list. Any other language value leaves the
                ' combo as it was, apart from reassigning the saved selection.
                If currentLanguage = "ar-Sa" Then
                    Clsmain.FILLCOMBOBOX8("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
                ElseIf currentLanguage = "en-Us" Then
                    Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
                End If
                CmbFund.SelectedValue = CuID
        End Select
    End Sub

    ''' <summary>
    ''' Opens the item card for the clicked row only while saving is disabled and permission 22 is
    ''' granted. The form joins the same MDI parent so it does not block this one.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If BtnSave.Enabled = False Then
            If ClsPer.HasPermission(PermissionString, 22) Then
                Dim F As New FrmItems : F.MdiParent = Me.MdiParent : F.GetItemNo(DGVINVOICE.CurrentRow.Cells("ItemID").Value) : F.Show()
            End If
        End If
    End Sub

    Private Sub TxtID_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtID.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 13
                TxtInvoiceNo.Focus()
        End Select
    End Sub

    Private Sub BtnNew_MouseClick(sender As Object, e As MouseEventArgs) Handles BtnNew.MouseClick
        TxtInvoiceNo.Focus()
    End Sub
    ''' <summary>
    ''' Reads the first Currency row with LocalOrForiegn=0. It selects that currency, loads its
    ''' general transfer rate and builds the price caption from its code. Any exception is
    ''' swallowed, so a failed lookup leaves the previous values in place.
    ''' </summary>
    Sub GetCurrencyDefult()
        Try

            Dim cnn As New SqlConnection
            cnn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = cnn
            cnn.Open()
            cmd.CommandText = "Select * from Currency  where  LocalOrForiegn=0"
            Dim DTR As SqlDataReader
            DTR = cmd.ExecuteReader
            If DTR.Read Then
                CmbCurr.SelectedValue = DTR("CurrencyID").ToString

                ' The rate is rounded to 4 decimals, for example 3.75126 becomes 3.7513.
                TxtPriceTransfer.Text = Math.Round(Val(DTR("TransferRateGeneral").ToString), 4)

                Label9.Text = Clsmain.GetMsg("Price") & DTR("CurrencyCode").ToString
                DGVINVOICE.Columns("Price").HeaderText = Label9.Text
            End If
            DTR.Close()
            cnn.Close()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub CmbPayments_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbPayments.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case 13
                CmbNameProvider.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Payment type rules are applied only while the invoice is editable. Browsing stored invoices
    ''' keeps the check fields as they were loaded.
    ''' </summary>
    Private Sub CmbPayments_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbPayments.SelectedIndexChanged
        If BtnSave.Enabled Then
            TypePayment()
        End If
    End Sub
    ''' <summary>
    ''' Payment index 0 disables the check number and check date. Every other payment type enables
    ''' both.
    ''' </summary>
    Sub TypePayment()
        If BtnSave.Enabled Then
            If CmbPayments.SelectedIndex = 0 Then
                TxtCheckNo.Enabled = False
                DtCheck.Enabled = False
            Else
                TxtCheckNo.Enabled = True
                DtCheck.Enabled = True
            End If
        End If
    End Sub

    Private Sub TxtCheckNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtCheckNo.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case 13
                DtCheck.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Invoice type index 1 opens the full provider card for the selected provider. Any other type
    ''' opens a detail dialog for a provider entered by hand. In both cases the combo is refilled or
    ''' updated only while saving is enabled.
    ''' </summary>
    Sub ShowProvider()
        If CmbTypeInvoice.SelectedIndex = 1 Then
            Dim Oldvalue As String = ""
            Dim FrmCus As New FrmProviders
            FrmCus.GetC(CmbNameProvider.SelectedValue)
            Oldvalue = CmbNameProvider.Text
            FrmCus.ShowDialog()
            If BtnSave.Enabled Then
                If currentLanguage = "ar-Sa" Then
                    Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCName", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 1, CmbNameProvider)
                ElseIf currentLanguage = "en-Us" Then
                    Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 1, CmbNameProvider)
                End If
                ' The reload may change the displayed text, so the name that was showing before
                ' the dialog is put back.
                CmbNameProvider.Text = Oldvalue
                If CmbPayments.SelectedIndex = 0 Then
                    TxtProvNo.Focus()
                Else
                    TxtCheckNo.Focus()
                End If
                CmbNameProvider.Focus()
            End If
        Else
            Dim F As New FrmDetailProvider
            F.TxtCustomerName.Text = CmbNameProvider.Text
            F.TxtCardNo.Text = TxtCardNo.Text
            F.TxtMobileNo.Text = TxtMobielNo.Text
            F.TxtTaxNo.Text = TxtTaxNo.Text
            F.txtAddressCus.Text = TxtAddress.Text
            ' TSave receives the opposite of BtnSave.Enabled.
            If BtnSave.Enabled = True Then
                F.TSave = False
            Else
                F.TSave = True
            End If
            F.ShowDialog()
            If BtnSave.Enabled = True Then
                ' Clearing the list selection to 0 leaves the name, card, mobile, tax number and
                ' address from the dialog as typed values, not as a stored provider.
                CmbNameProvider.SelectedValue = 0
                CmbNameProvider.Text = F.TxtCustomerName.Text
                Me.TxtCardNo.Text = F.TxtCardNo.Text
                Me.TxtMobielNo.Text = F.TxtMobileNo.Text
                Me.TxtTaxNo.Text = F.TxtTaxNo.Text
                Me.TxtAddress.Text = F.txtAddressCus.Text
                CmbNameProvider.Focus()
            End If
        End If
    End Sub

    Private Sub BtnBrows_Click(sender As Object, e As EventArgs) Handles BtnBrows.Click
        ShowProvider()
    End Sub


    ''' <summary>
    ''' Only index 0 of the update-price choice enables the edit-price button.
    ''' </summary>
    Sub UpdatePrice()
        If CmbUpdatePrice.SelectedIndex = 0 Then
            BtnEditPrice.Enabled = True
        Else
            BtnEditPrice.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Ctrl opens the search form in mode "1". A returned NOR of "0" means nothing was picked, so
    ''' the current cost center is kept.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case 13
                TxtRefNo.Focus()
            Case 17
                Dim frm As New FrmSearchData
                frm.Frm = "1"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = frm.NOR
                End If

        End Select
    End Sub
    Private Sub BtnEditPrice_Click(sender As Object, e As EventArgs) Handles BtnEditPrice.Click
        UpdatePriceItems()
    End Sub
    ''' <summary>
    ''' Runs only for an invoice that already has an ID and when price update is set to index 0. If
    ''' the UpdatePr setting equals "True" the update runs without asking; otherwise the user must
    ''' answer Yes.
    ''' </summary>
    Sub UpdatePriceItems()
        If TxtID.Text <> "" Then
        If CmbUpdatePrice.SelectedIndex = 0 Then
            If UpdatePr = "True" Then
                UpdateCostPriceItems()
                Exit Sub
            End If
            Dim Result As String = MessageBox.Show(Clsmain.GetMsg("UpdatePriceItems"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If Result = DialogResult.Yes Then
                UpdateCostPriceItems()
                Exit Sub
            End If
        End If
        End If
    End Sub
    ''' <summary>
    ''' Spreads invoice expenses over item costs. The ratio is expenses divided by the net before
    ''' tax. For example, expenses 50, net 1150 and tax 150 give 50 / (1150 - 150) = 0.05. The same
    ''' ratio goes to the three item price updates before the invoice prices are updated.
    ''' LoadDisplayExp("1") and LoadDisplayExp("0") bracket the whole run.
    ''' </summary>
    Sub UpdateCostPriceItems()
        Call LoadDisplayExp("1")
        Dim TaxCost As Double = Val(Clsmain.GetDisNo(TxtExAmount.Text) / (Clsmain.GetDisNo(TxtNet.Text) - Clsmain.GetDisNo(TxtTaxTotal.Text)))
        UpdateAllPrice(TaxCost)
        UpdatePriceAverAge(TaxCost)
        UpdatePriceCostOnly(TaxCost)
        UpdatePriceInvoice()
        ' Disabling the button and switching the choice to index 1 stops the same update from
        ' being applied twice to this invoice.
        BtnEditPrice.Enabled = False
        CmbUpdatePrice.SelectedIndex = 1
        ' One log entry (code 63) is written per item row. The grid's placeholder new row is
        ' skipped because it has no ItemID.
        For Each Dr As DataGridViewRow In DGVINVOICE.Rows
            If Not Dr.IsNewRow Then
                Clsmain.SaveAllTransfer("تحديث أسعار الاصناف / فاتورة مشتريات", 63, 1, Dr.Cells("ItemID").Value.ToString, BranchID)
            End If
        Next
        Call LoadDisplayExp("0")
    End Sub

    Private Sub TxtPriceTransfer_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtPriceTransfer.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 13
                CmbItemNo.Focus()
        End Select
    End Sub

    Private Sub CmbCurr_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCurr.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 13
                TxtPriceTransfer.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Captions always follow the selected currency text. While editing, the transfer rate is
    ''' looked up from the Currency table. Currency ID 1 hides the foreign price input and the
    ''' PriceF column and narrows the grid to vertical scrolling; any other currency shows them. If
    ''' anything fails, the rate falls back to 1.
    ''' </summary>
    Private Sub CmbCurr_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCurr.SelectedIndexChanged
        Try
            Label26.Text = Clsmain.GetMsg("Price") & CmbCurr.Text
            Label8.Text = Clsmain.GetMsg("Net") & CmbCurr.Text
            DGVINVOICE.Columns("PriceF").HeaderText = Label26.Text
                If BtnSave.Enabled Then
                    TxtPriceTransfer.Text = Math.Round(Val(Clsmain.GetEnter4("Currency", "TransferRateGeneral", "CurrencyID", CmbCurr.SelectedValue)), 4)

                    If CmbCurr.SelectedValue = 1 Then
                        Label26.Visible = False
                        TxtPriceCurr.Visible = False
                    Else
                        Label26.Visible = True
                        TxtPriceCurr.Visible = True
                    End If
                End If
            If CmbCurr.SelectedValue = 1 Then
                DGVINVOICE.Columns("PriceF").Visible = False
                DGVINVOICE.ScrollBars = ScrollBars.Vertical
            Else
                DGVINVOICE.Columns("PriceF").Visible = True
                DGVINVOICE.ScrollBars = ScrollBars.Both
            End If
        Catch ex As Exception
            TxtPriceTransfer.Text = 1
        End Try
    End Sub

    Private Sub TxtPriceCurr_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtPriceCurr.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 13
                TxtPrice.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Also runs on currency change. Local price = rate × foreign price, rounded to 4 places; for
    ''' example 3.75 × 20 gives 75. Non-numeric text makes the multiplication throw, and the price
    ''' becomes 0.
    ''' </summary>
    Private Sub TxtPriceCurr_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CmbCurr.SelectedIndexChanged, TxtPriceCurr.TextChanged
        Try

            TxtPrice.Text = Math.Round(Val(TxtPriceTransfer.Text * TxtPriceCurr.Text), 4)

        Catch ex As Exception
            TxtPrice.Text = 0
        End Try
    End Sub

    ''' <summary>
    ''' Foreign net = local net / rate, rounded to 2 places and formatted by GetDis. For example 375
    ''' / 3.75 gives 100. A zero rate gives 0 instead of dividing.
    ''' </summary>
    Private Sub TxtNet_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtNet.TextChanged
        Try
            If Val(TxtPriceTransfer.Text) = 0 Then
                TxtNetCurr.Text = 0
            Else
                TxtNetCurr.Text = Clsmain.GetDis(Math.Round(Val(TxtNet.Text / TxtPriceTransfer.Text), 2))

            End If
        Catch ex As Exception
            TxtNetCurr.Text = 0
        End Try

    End Sub

    ''' <summary>
    ''' The foreign-price label is visible only for a non-local currency. In that case focus goes to
    ''' the foreign price; otherwise it goes to the local price.
    ''' </summary>
    Private Sub TxtBounsQty_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtBounsQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 13
                If Label26.Visible Then
                    TxtPriceCurr.Focus()
                Else
                    TxtPrice.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter moves through the optional per-item tax percent, then the editable line net, then the
    ''' add button. While editing, Ctrl toggles the tax percent box and its label together.
    ''' </summary>
    Private Sub TxtTax_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtTaxItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 13
                If TxtTaxPerItem.Visible Then
                    TxtTaxPerItem.Focus()
                Else
                    If Not TxtNetItems.ReadOnly Then
                        TxtNetItems.Focus()
                    Else
                        BtnAddItem.Focus()
                    End If
                End If

            Case 17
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

    Private Sub TxtTaxPerItem_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtTaxPerItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 13
                If Not TxtNetItems.ReadOnly Then
                    TxtNetItems.Focus()
                Else
                    BtnAddItem.Focus()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Opens the document scanner for this invoice number in mode 5, and only when a number is
    ''' present.
    ''' </summary>
    Sub BTNARCHIVERECORED()
        If Not TxtInvoiceNo.Text = "" Then
            Dim F As New FrmScanerDoc
            F.DocNoR = TxtInvoiceNo.Text
            F.FrmR = 5
            F.ShowDialog()
        End If
    End Sub

    Private Sub TxtNetItems_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtNetItems.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 13
                BtnAddItem.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Works backwards from a tax-inclusive line net to a unit price. Tax = Net - Net / (1 +
    ''' percent/100), and Price = (Net + Discount - Tax) / Qty, both rounded to 4 places. A quantity
    ''' of zero or less sets the price to 0.
    ''' </summary>
    Private Sub TxtNetItems_Leave(sender As Object, e As EventArgs) Handles TxtNetItems.Leave
        If Not TxtNetItems.ReadOnly Then

            If Val(TxtQty.Text) > 0 Then

                ShowAmountPercent(TxtDiscountItems.Text)
                Dim NetItem As String = Math.Round(Val(TxtNetItems.Text), 4)
                Dim TaxItem As String = Math.Round(Val(NetItem) - Val(NetItem) / (Val(TxtTaxPerItem.Text) * 0.01 + 1), 4)
                Dim DisItem As String = Math.Round(Val(TxtDiscountItems.Text), 4)
                Dim PurPrice As String = Math.Round((Val(NetItem) + Val(DisItem) - Val(TaxItem)) / Val(TxtQty.Text), 4)
                Dim PurVariance As String = "0"
                Dim DisVariance As String = "0"
                ' If rounding keeps Price × Qty - Discount + Tax from matching the net, the
                ' discount is reset to 0. The price is then raised in 0.0001 steps until Price ×
                ' Qty exceeds Net - Tax, and that excess becomes the discount. Example: net 100 at
                ' 15%, quantity 7 gives tax 13.0435 and price 12.4224. Since 12.4224 × 7 + 13.0435
                ' = 100.0003, the price stays 12.4224 and the discount becomes 0.0003.
                If Not Val(NetItem) = Math.Round(Val(PurPrice) * Val(TxtQty.Text) - Val(DisItem) + Val(TaxItem), 4) Then
                    DisItem = 0
                    PurPrice = Math.Round((Val(NetItem) + Val(DisItem) - Val(TaxItem)) / Val(TxtQty.Text), 4)
                    While True
                        PurVariance = Math.Round(Val(PurPrice) * Val(TxtQty.Text) - Val(NetItem) + Val(TaxItem), 4)
                        If Val(PurVariance) > 0 Then
                            TxtPrice.Text = Math.Round(Val(PurPrice), 4)
                            TxtDiscountItems.Text = Math.Round(Val(PurVariance), 4)
                            Exit While
                        End If
                        PurPrice = Math.Round(Val(PurPrice) + 0.0001, 4)
                    End While
                Else
                    TxtPrice.Text = Math.Round(Val(PurPrice), 4)
                End If
            Else
                TxtPrice.Text = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens a quotation form for this invoice ID in the same MDI parent. A stored width is applied
    ''' unless it is "0". Errors are swallowed.
    ''' </summary>
    Function TrasferToQuotation()
        Try
            If Not TxtID.Text = "" Then
                Dim F As New FrmQuotations
                If Not Clsmain.GetSizeWForm("Quot") = "0" Then F.Width = Clsmain.GetSizeWForm("Quot")
                F.MdiParent = Me.MdiParent
                F.GetOrderID(TxtID.Text)
                F.Show()
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Same pattern as the quotation transfer, opening a sales invoice built from this invoice ID.
    ''' </summary>
    Function TrasferToSales()
        Try
            If Not TxtID.Text = "" Then
                Dim F As New FrmSalesInvoices
                If Not Clsmain.GetSizeWForm("Sales") = "0" Then F.Width = Clsmain.GetSizeWForm("Sales")
                F.MdiParent = Me.MdiParent
                F.GetOrderID(TxtID.Text)
                F.Show()
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Before opening the branch transfer, AllInvoices is checked in this branch for a record of
    ''' TypeReturn 4 and FrmValue 5 whose DeliveryID is this invoice number. If one is found, its
    ''' number is shown and nothing opens.
    ''' </summary>
    Function TrasferToBranch()
        Try
            Dim tin As String
            If Not TxtID.Text = "" Then
                If Not TxtID.Text = "" Then
                    tin = Val(Clsmain.GetEnter10("AllInvoices", "InvoiceID", "BranchID", BranchID, "TypeReturn", 4, "FrmValue", 5, "DeliveryID", TxtInvoiceNo.Text))
                    If tin <> "0" Then
                        MessageBox.Show(Clsmain.GetMsg("PurchaseInvoiceNoAlreadyTransfer") & tin, Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button3)
                        Exit Function
                    End If
                    Dim F As New FrmTransferBranches
                    If Not Clsmain.GetSizeWForm("TrRe") = "0" Then F.Width = Clsmain.GetSizeWForm("TrRe")
                    F.MdiParent = Me.MdiParent
                    F.GetOrderID(TxtID.Text)
                    F.Show()
                End If
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Opens the salesman incoming stock form for this invoice ID, sized with the same "TrRe" width
    ''' as the branch transfer.
    ''' </summary>
    Function TrasferToOutStock()
        Try
            If Not TxtID.Text = "" Then
                Dim F As New FrmSalemanIncomingStocks
                If Not Clsmain.GetSizeWForm("TrRe") = "0" Then F.Width = Clsmain.GetSizeWForm("TrRe")
                F.MdiParent = Me.MdiParent
                F.GetOrderID(TxtID.Text)
                F.Show()
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Opens the item price editing form for this invoice ID. Nothing opens if no invoice is
    ''' loaded.
    ''' </summary>
    Function EditPriceItems()
        Try
            If Not TxtID.Text = "" Then
                Dim F As New FrmEditPriceItems
                F.MdiParent = Me.MdiParent
                F.InvoiceNo = TxtID.Text
                F.Show()
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' "0" means no journal entry is linked. Otherwise the entry opens, provided permission 44 is
    ''' granted.
    ''' </summary>
    Private Sub LblGaidNo_Click(sender As Object, e As EventArgs) Handles LblGaidNo.Click
        If Not LblGaidNo.Text = "0" Then
            If ClsPer.HasPermission(PermissionString, 44) Then
                Dim CF As New FrmMovementsEntry
                CF.DocNoR = LblGaidNo.Text
                CF.MdiParent = Me.MdiParent
                CF.Show()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Opens the user transaction report for this invoice number as type 18, provided permission
    ''' 477 is granted.
    ''' </summary>
    Private Sub LblUserNo_Click(sender As Object, e As EventArgs) Handles LblUserNo.Click
        If Not LblUserNo.Text = "0" Then
            If ClsPer.HasPermission(PermissionString, 477) Then
                Dim CF As New FrmReportOfAllTransUser
                CF.FrmTypeID = 18
                CF.FrmInINo = TxtInvoiceNo.Text
                CF.MdiParent = Me.MdiParent
                CF.Show()
            End If

        End If
    End Sub

    ''' <summary>
    ''' GetReturnNo runs first so the label holds the current return number before it is tested
    ''' against "0".
    ''' </summary>
    Private Sub LblReturnInNo_Click(sender As Object, e As EventArgs) Handles LblReturnInNo.Click
        GetReturnNo()
        If Not LblReturnInNo.Text = "0" Then
            If ClsPer.HasPermission(PermissionString, 40) Then
                Dim CF As New FrmReturnPurchasesInvoices
                If Not Clsmain.GetSizeWForm("RPurch") = "0" Then CF.Width = Clsmain.GetSizeWForm("RPurch")
                CF.GetTypeAddj(0, LblReturnInNo.Text)
                CF.MdiParent = Me.MdiParent
                CF.Show()
            End If

        End If
    End Sub

    Private Sub CmbFund_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbFund.SelectionChangeCommitted
    End Sub

    ''' <summary>
    ''' Requires an invoice number before NEWRECORD1 runs, and shows a message otherwise.
    ''' </summary>
    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        If TxtInvoiceNo.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectInvoiceReN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        NEWRECORD1()
    End Sub

    ''' <summary>
    ''' The expense dialog is modal, so LoadDisplayExp("0") refreshes the expense display only after
    ''' the dialog closes.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        If Not TxtInvoiceNo.Text = "" Then
            Dim F As New FrmExpPurchases_Sales
            F.InExp = TxtInvoiceNo.Text
            F.ShowDialog()
            LoadDisplayExp("0")
        End If
    End Sub

End Class
