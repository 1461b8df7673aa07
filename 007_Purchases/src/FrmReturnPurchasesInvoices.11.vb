' Partial form code for a purchase-return invoice screen: it computes the figures of the item
' being entered, spreads an invoice-level discount over the grid rows, and handles Enter-key focus
' movement and the lookup dialogs. BtnSave.Enabled works as the edit-mode flag throughout. When it
' is true, dialog results are written back into the form; otherwise dialogs only show data or
' locate a grid row. CmbTypeReturn.SelectedIndex picks the return mode: at 1 the item discount is
' zeroed and provider details can be rewritten, and at 0 the item discount is derived from
' ClsReturn.ItemReturnDiscount. Item figures are recomputed on every change to the entry fields,
' and TxtNetItems_Leave works backwards from a typed net amount.
Imports System.Data.SqlClient
Imports BasicData
Imports Classes
Partial Public Class FrmReturnPurchasesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Spreads TxtDiscountAmount over the grid rows in proportion to each row's TotalDetails, then
    ''' rebuilds each row's tax and net. Example: discount 10 against a total of 200 gives a row of
    ''' 50 a discount of 2.5; at 15% tax that row's tax is 47.5 × 0.15 = 7.125 and its net is
    ''' 54.625. Any exception is swallowed.
    ''' </summary>
    Private Sub GetDiscountAmount()
        Try
            Dim DisItem As String = "0", DisTax As String = "0"
            ' Only in edit mode is a discount larger than the invoice total rejected; both
            ' discount boxes are reset to 0 before the rows are recomputed.
            If BtnSave.Enabled Then
                If Val(TxtDiscountAmount.Text) > Val(Clsmain.GetDisNo(TxtTotals.Text)) Then
                    MessageBox.Show(Clsmain.GetMsg("MaxDiscN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDiscountAmount.Text = 0
                    TxtDiscountPer.Text = 0
                End If
            End If

            For Each DRw As DataGridViewRow In DGVINVOICE.Rows
                DRw.Cells("DiscountDetails").Value = Math.Round(Val(TxtDiscountAmount.Text) / Val(Clsmain.GetDisNo(TxtTotals.Text)) * Val(DRw.Cells("TotalDetails").Value), 4)
                ' Tax is charged on the row total after its share of the discount, so this line
                ' must follow the discount line.
                DRw.Cells("TaxDetails").Value = Math.Round((Val(DRw.Cells("TotalDetails").Value) - Val(DRw.Cells("DiscountDetails").Value)) * Val(DRw.Cells("TaxPerItem").Value) * 0.01, 4)

                DRw.Cells("NetDetails").Value = Math.Round(Val(DRw.Cells("TotalDetails").Value) - Val(DRw.Cells("DiscountDetails").Value) + Val(DRw.Cells("TaxDetails").Value), 4)
            Next
            ' Invoice totals are refreshed only after every row has been updated.
            SUMTotal()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Enter moves focus along the form's entry order; On Error Resume Next ignores any error
    ''' raised by the focus change.
    ''' </summary>
    Private Sub TxtNote_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtNote.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtDiscountAmount.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Only outside edit mode, and only with permission 22, does a double-click open the item card
    ''' for the current row's ItemID.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If Not BtnSave.Enabled Then
            If ClsPer.HasPermission(PermissionString, 22) Then
                Dim frm As New FrmItems
                frm.MdiParent = MdiParent
                frm.GetItemNo(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
                frm.Show()
            End If
        End If
    End Sub
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
            ' Ctrl opens the search dialog in mode "1"; a result of "0" means nothing was picked,
            ' so the current cost center is kept.
            Case Keys.ControlKey
                Dim FrmSearch As New FrmSearchData
                FrmSearch.Frm = "1"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = FrmSearch.NOR
                End If
        End Select
    End Sub
    Private Sub BtnBrows_Click(sender As Object, e As EventArgs) Handles BtnBrows.Click
        ShowProvider()
    End Sub
    ''' <summary>
    ''' Invoice type 1 opens the stored provider card; any other type opens a free-entry details
    ''' dialog seeded from the form's own text boxes.
    ''' </summary>
    Sub ShowProvider()
        If CmbTypeInvoice.SelectedIndex = 1 Then
            Dim NameCust As String = ""
            Dim FrmProv As New FrmProviders
            FrmProv.GetC(CmbNameProvider.SelectedValue)
            ' The typed name is saved before the dialog so it can be restored after the list is
            ' reloaded.
            NameCust = CmbNameProvider.Text
            FrmProv.ShowDialog()
            If BtnSave.Enabled Then
                If CmbTypeReturn.SelectedIndex = 1 Then
                    If currentLanguage = "ar-Sa" Then
                        ' The provider list is refilled in the UI language so that edits made in
                        ' the card appear in it.
                        Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCName", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 1, CmbNameProvider)

                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 1, CmbNameProvider)

                    End If
                    CmbNameProvider.Text = NameCust
                    CmbNameProvider.Focus()
                End If
            End If
        Else
            Dim FrmProv As New FrmDetailProvider
            FrmProv.TxtCustomerName.Text = CmbNameProvider.Text
            FrmProv.TxtCardNo.Text = TxtCardNo.Text
            FrmProv.TxtMobileNo.Text = TxtMobielNo.Text
            FrmProv.TxtTaxNo.Text = TxtTaxNo.Text
            FrmProv.TxtAddressCus.Text = TxtAddress.Text
            ' The details dialog gets TSave as the inverse of edit mode.
            If BtnSave.Enabled Then
                FrmProv.TSave = False
            Else
                FrmProv.TSave = True
            End If
            FrmProv.ShowDialog()
            ' Only in edit mode with return type 1 are the dialog's details copied back.
            ' SelectedValue is set to 0 before the free-typed name is written in.
            If BtnSave.Enabled Then
                If CmbTypeReturn.SelectedIndex = 1 Then
                    CmbNameProvider.SelectedValue = 0
                    CmbNameProvider.Text = FrmProv.TxtCustomerName.Text
                    TxtCardNo.Text = FrmProv.TxtCardNo.Text
                    TxtMobielNo.Text = FrmProv.TxtMobileNo.Text
                    TxtTaxNo.Text = FrmProv.TxtTaxNo.Text
                    TxtAddress.Text = FrmProv.TxtAddressCus.Text
                    CmbNameProvider.Focus()
                End If
            End If
        End If
    End Sub
    Private Sub TxtNetItems_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtNetItems.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
            Case Keys.ControlKey
        End Select
    End Sub
    Private Sub TxtTaxTotal_TextChanged(sender As Object, e As EventArgs) Handles TxtTaxTotal.TextChanged

    End Sub
    Private Sub TxtDiscountPer_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtDiscountPer.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub
    Private Sub CmbNameProvider_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbNameProvider.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Switches the keyboard layout to match the UI language while a provider name is typed.
    ''' </summary>
    Private Sub CmbNameProvider_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameProvider.GotFocus

        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
    Private Sub BtnBrowseGaid_Click(sender As Object, e As EventArgs) Handles BtnBrowseGaid.Click
        ' The browse button reuses the label's click handling.
        LblGaidNo_Click(sender, e)
    End Sub
    Private Sub Label7_MouseHover(sender As Object, e As EventArgs) Handles Label7.MouseHover
        ' The tooltip shows the amounts with and without tax, each rounded to 2 decimals.
        ToolTip1.Show(Clsmain.GetMsg("WithTax") & Clsmain.GetDis(Math.Round(Val(TxtVat1.Text), 2)) & vbNewLine & Clsmain.GetMsg("NotWithTax") & Clsmain.GetDis(Math.Round(Val(TxtVat0.Text), 2)), Label7)
    End Sub

    Private Sub Label20_MouseHover(sender As Object, e As EventArgs) Handles Label20.MouseHover
        ToolTip1.Show(Clsmain.GetMsg("WithTax") & Clsmain.GetDis(Math.Round(Val(T1), 2)) & vbNewLine & Clsmain.GetMsg("NotWithTax") & Clsmain.GetDis(Math.Round(Val(T0), 2)), Label20)
    End Sub
    ''' <summary>
    ''' Returns the row index, as a string, of the first grid row whose ItemID equals It, or "" when
    ''' no row matches.
    ''' </summary>
    Function IsValis(It As String) As String
        Try
            IsValis = ""
            For Each dgv As DataGridViewRow In DGVINVOICE.Rows
                If dgv.Cells("ItemID").Value = It Then
                    IsValis = dgv.Cells("ItemID").RowIndex.ToString
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Moves the grid's current cell to the row of the item in CmbItemNo. When no row matches,
    ''' CInt("") throws and the Try block leaves the selection unchanged. Nothing happens while
    ''' DeleteROW is non-empty.
    ''' </summary>
    Sub SearchAutoItem()
        Try

            If DeleteROW = "" Then
                If CmbItemNo.Text.Trim <> "" Then
                    If Not DGVINVOICE.Rows.Count = 0 Then
                        DGVINVOICE.CurrentCell = DGVINVOICE(1, CInt(IsValis(CmbItemNo.Text)))
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Opens the item search. In edit mode each returned row is pushed through the item fields and
    ''' added, so several items can be added at once. Outside edit mode the chosen item is only
    ''' located in the grid.
    ''' </summary>
    Private Sub PBS_Click(sender As Object, e As EventArgs) Handles PBS.Click
        Try

            Dim Frm As New FrmSearchItemsAll
            Frm.GETITEMSNO("", CmbItemNo.Text)
            Frm.BInAddOnly.Enabled = BtnSave.Enabled
            Frm.ShowDialog()
            If BtnSave.Enabled Then
                If Frm.TbI.Tables("T").Rows.Count > 0 Then
                    For i As Integer = 0 To Frm.TbI.Tables("T").Rows.Count - 1
                        CmbItemNo.Text = Frm.TbI.Tables("T").Rows(i).Item("ItemIDI").ToString
                        ' The leave handling for the item number runs before the unit, warehouse
                        ' and batch are set, so the dialog's values are applied after it.
                        CmbItemNo_Leave(sender, e)
                        CmbUnitName.SelectedValue = Frm.TbI.Tables("T").Rows(i).Item("UnitIDI").ToString
                        CmbWarehoseName.SelectedValue = Frm.TbI.Tables("T").Rows(i).Item("WarehouseIDI").ToString

                        CmbBatchNo.Text = Frm.TbI.Tables("T").Rows(i).Item("BatchNoI").ToString
                        TxtQty.Text = Val(Frm.TbI.Tables("T").Rows(i).Item("QtyI").ToString)
                        If CmbTypeReturn.SelectedIndex = 1 Then
                            ' For return type 1 only, the item tax rate is AmountVanI multiplied
                            ' by ProTax.
                            TxtTaxPerItem.Text = Val(Frm.TbI.Tables("T").Rows(i).Item("AmountVanI").ToString) * Val(ProTax)
                        End If
                        ' Each row is added before the next row overwrites the entry fields.
                        BtnAddItem_Click(sender, e)
                    Next
                Else
                    If Frm.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbItemNo.Text = Frm.ItemSearchNo
                        CmbItemName.Text = Frm.ItemSearchName
                        CmbItemNo.Focus()
                        ' Moving focus off CmbItemNo fires its Leave event, so the picked item is
                        ' loaded before the warehouse and batch are set.
                        CmbUnitName.Focus()
                        CmbWarehoseName.SelectedValue = Frm.WareSearchNo
                        CmbBatchNo.SelectedValue = Frm.BacthSearchNo
                    End If
                End If

            Else
                CmbItemNo.Text = Frm.ItemSearchNo
                SearchAutoItem()
                ' The item box is cleared again because it was only used to locate the row.
                CmbItemNo.Text = ""
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' In edit mode the contract dialog is blocked for return type 0. Only edit mode writes the
    ''' dialog's text back.
    ''' </summary>
    Private Sub BtnAddContract_Click(sender As Object, e As EventArgs) Handles BtnAddContract.Click
        If BtnSave.Enabled Then
            If CmbTypeReturn.SelectedIndex = 0 Then Exit Sub
        End If

        Dim frm As New FrmInvoiceContract
        frm.TypeSave = BtnSave.Enabled
        frm.ContAll = TxtContractDetail.Text
        frm.ShowDialog()
        If BtnSave.Enabled Then
            TxtContractDetail.Text = frm.ContAll
            CmbItemNo.Focus()
        End If
    End Sub
    Private Sub TxtContractNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtContractNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()

        End Select
    End Sub
    Private Sub TxtRefNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtRefNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' When the cost center is enabled, Enter switches to the first tab so that the
                ' combo can receive focus.
                If Not CmbCostCenter.Enabled Then
                    CmbItemNo.Focus()
                Else
                    TabControl2.SelectedIndex = 0
                    CmbCostCenter.Focus()
                End If

        End Select
    End Sub
    Private Sub CmbWhyRet_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWhyRet.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtRefNo.Focus()

        End Select
    End Sub
    Private Sub TxtBounsQty_Leave(sender As Object, e As EventArgs) Handles TxtBounsQty.Leave
        TxtBounsQty.Text = Math.Round(Val(TxtBounsQty.Text), 6)
    End Sub
    ''' <summary>
    ''' This handler also runs on TxtPrice's Leave event. For return type 0 the discount is
    ''' ItemReturnDiscount percent of quantity × price: 5, 2 and 100 give 5 × 200 × 0.01 = 10.
    ''' </summary>
    Private Sub TxtQty_Leave(sender As Object, e As EventArgs) Handles TxtQty.Leave, TxtPrice.Leave
        TxtQty.Text = Math.Round(Val(TxtQty.Text), 6)
        If CmbTypeReturn.SelectedIndex = 1 Then
            TxtDiscountItems.Text = 0
        Else
            TxtDiscountItems.Text = Math.Round(Val(ClsReturn.ItemReturnDiscount) * ((Val(TxtQty.Text) * Val(TxtPrice.Text) * 0.01)), 4)
        End If
    End Sub
    Private Sub TxtPrice_Leave(sender As Object, e As EventArgs) Handles TxtPrice.Leave
        TxtPrice.Text = Math.Round(Val(TxtPrice.Text), 4)
    End Sub
    Private Sub TxtDiscountItems_Leave(sender As Object, e As EventArgs) Handles TxtDiscountItems.Leave
        ShowAmountPercent(TxtDiscountItems.Text)
    End Sub
    ''' <summary>
    ''' Recomputes the item's tax and net whenever any of the six entry fields changes.
    ''' </summary>
    Private Sub TxtQty_TextChanged(sender As Object, e As EventArgs) Handles TxtQty.TextChanged, TxtPrice.TextChanged, TxtDiscountItems.TextChanged, TxtTaxItem.TextChanged, TxtTaxPerItem.TextChanged, TxtBounsQty.TextChanged

        Try
            ' A tax rate above 100 is reset to 0. Changing that text fires this handler again with
            ' the corrected value.
            If Val(TxtTaxPerItem.Text) > 100 Then
                TxtTaxPerItem.Text = "0"
                TxtTaxPerItem.Focus()
            End If

            Dim InTJnout As String = Val(TxtPrice.Text) * Val(TxtQty.Text)
            Dim DisItem As String = TxtDiscountItems.Text
            ' A discount typed as a percentage becomes an amount. Example: "10%" with quantity 3
            ' and price 20 gives a gross of 60 and a discount of 6; tax at 15% on 54 is 8.1, and
            ' the net is 62.1.
            If DisItem.Contains("%") Then
                Dim _n As String = DisItem.Replace("%", "").Trim()
                DisItem = Val(InTJnout) * (Val(_n) * 0.01)
            End If
            TxtTaxItem.Text = Math.Round((Val(InTJnout) - Val(DisItem)) * (Val(TxtTaxPerItem.Text) * 0.01), 4)
            TxtNetItems.Text = Math.Round((Val(InTJnout) - Val(DisItem) + Val(TxtTaxItem.Text)), 4)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Back-solves the price and discount from a tax-inclusive net typed by the user. T2 is the tax
    ''' part of the net, and P1 is (net + discount − tax) / quantity. Example: net 115, tax 15%,
    ''' quantity 1 gives T2 = 15 and a price of 100.
    ''' </summary>
    Private Sub TxtNetItems_Leave(sender As Object, e As EventArgs) Handles TxtNetItems.Leave
        If Not TxtNetItems.ReadOnly Then
            If Val(TxtQty.Text) > 0 Then
                ShowAmountPercent(TxtDiscountItems.Text)
                Dim T1 As String = Math.Round(Val(TxtNetItems.Text), 4)
                Dim T2 As String = Math.Round(Val(T1) - Val(T1) / ((Val(TxtTaxPerItem.Text) * 0.01) + 1), 4)
                Dim T3 As String = Math.Round(Val(TxtDiscountItems.Text), 4)
                Dim P1 As String = Math.Round(((Val(T1) + Val(T3) - Val(T2)) / Val(TxtQty.Text)), 4)
                Dim N1 As String = "0"
                Dim N2 As String = "0"
                ' When rounding stops price × quantity from reproducing the net, the discount is
                ' dropped and the price is raised in steps of 0.0001 until it overshoots; the
                ' excess becomes the discount. Example: net 100, quantity 3, no tax: 33.3333 gives
                ' −0.0001, so the price becomes 33.3334 and the discount 0.0002.
                If Not Val(T1) = Math.Round(((Val(P1) * Val(TxtQty.Text)) - Val(T3) + Val(T2)), 4) Then
                    T3 = 0
                    P1 = Math.Round(((Val(T1) + Val(T3) - Val(T2)) / Val(TxtQty.Text)), 4)
                    Do
                        N1 = Math.Round(((Val(P1) * Val(TxtQty.Text)) - Val(T1) + Val(T2)), 4)
                        If Val(N1) > 0 Then
                            TxtPrice.Text = Math.Round(Val(P1), 4)
                            TxtDiscountItems.Text = Math.Round(Val(N1), 4)
                            Exit Do
                        Else
                            P1 = Math.Round(Val(P1) + 0.0001, 4)
                        End If
                    Loop
                Else
                    TxtPrice.Text = Math.Round(Val(P1), 4)
                End If
            Else
                ' A quantity of zero or less gives a price of 0.
                TxtPrice.Text = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Turns a discount typed as "x%" into an amount based on the current price × quantity.
    ''' Otherwise it rounds the existing discount to 4 decimals.
    ''' </summary>
    Public Sub ShowAmountPercent(S As String)
        Try
            Dim DisItem As Boolean = S.Contains("%")

            Dim InTJnout As String = Val(TxtPrice.Text) * Val(TxtQty.Text)

            If DisItem Then
                Dim _n As String = S.Replace("%", "").Trim()
                TxtDiscountItems.Text = Math.Round(Val(InTJnout) * (Val(_n) * 0.01), 4)
            Else
                TxtDiscountItems.Text = Math.Round(Val(TxtDiscountItems.Text), 4)
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
