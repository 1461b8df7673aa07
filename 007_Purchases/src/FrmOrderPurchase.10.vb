' Backs the line-entry side of a purchase order form: provider lookup, Enter-key navigation
' between fields, bulk item loading from a device text file or a search dialog, contract text, and
' the per-line price, discount and tax arithmetic. BtnSave.Enabled acts as the edit-mode flag;
' dialogs opened while it is off are viewed only, and their results are copied back only when it
' is on. Each bulk loader fills CmbItemNo, runs CmbItemNo_Leave, sets the warehouse, quantity and
' other fields, then calls BtnAddItem_Click to append the line. TxtQty_TextChanged works forward
' from price to net, while TxtNetItems_Leave works back from a typed net to a price and discount.
Imports System.Data.OleDb
Imports Classes
Imports System.IO
Imports BasicData
Imports PointOfSales
Imports Accounting
Imports Inventory_Stocks
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FrmOrderPurchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With invoice type index 1, opens the stored-provider form for the selected provider;
    ''' otherwise it passes the typed name, card, mobile, tax number and address to
    ''' FrmDetailProvider and copies them back after the dialog, so the provider need not exist in
    ''' the list.
    ''' </summary>
    Sub ShowProvider()
        If CmbTypeInvoice.SelectedIndex = 1 Then
            Dim CName As String = ""
            Dim Frm As New FrmProviders
            Frm.GetC(CmbNameProvider.SelectedValue)
            CName = CmbNameProvider.Text
            Frm.ShowDialog()
            If BtnSave.Enabled = True Then
                If currentLanguage = "ar-Sa" Then
                    ' The combo is reloaded after the dialog so that edits made there appear; the
                    ' Arabic name column is used for ar-Sa and the English one for en-Us.
                    Call Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCName", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 1, CmbNameProvider)
                ElseIf currentLanguage = "en-Us" Then
                    Call Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 1, CmbNameProvider)
                End If
                ' The name captured before the dialog is put back, because refilling the combo
                ' resets its text.
                CmbNameProvider.Text = CName
                CmbNameProvider.Focus()
            End If
        Else
            Dim FRMDDS As New FrmDetailProvider
            FRMDDS.TxtCustomerName.Text = CmbNameProvider.Text
            FRMDDS.TxtCardNo.Text = TxtCardNo.Text
            FRMDDS.TxtMobileNo.Text = TxtMobielNo.Text
            FRMDDS.TxtTaxNo.Text = TxtTaxNo.Text
            FRMDDS.TxtAddressCus.Text = TxtAddress.Text
            If BtnSave.Enabled = False Then
                ' TSave is set to the inverse of BtnSave.Enabled.
                FRMDDS.TSave = True
            Else
                FRMDDS.TSave = False
            End If
            FRMDDS.ShowDialog()
            If BtnSave.Enabled = True Then
                ' The selected value is reset to 0 before the typed name is written, so no listed
                ' provider stays selected.
                CmbNameProvider.SelectedValue = 0
                CmbNameProvider.Text = FRMDDS.TxtCustomerName.Text
                TxtCardNo.Text = FRMDDS.TxtCardNo.Text
                TxtMobielNo.Text = FRMDDS.TxtMobileNo.Text
                TxtTaxNo.Text = FRMDDS.TxtTaxNo.Text
                TxtAddress.Text = FRMDDS.TxtAddressCus.Text
                CmbNameProvider.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter goes to the net field when it can be edited and straight to the add button when it
    ''' cannot.
    ''' </summary>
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
    Private Sub TxtNetItems_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtNetItems.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' objRe from the device dialog holds the file path at index 0, the warehouse at 1 and the
    ''' field separator at 2; an empty path means nothing was chosen.
    ''' </summary>
    Private Sub BtnInventoryDevice_Click(sender As Object, e As EventArgs) Handles BtnInventoryDevice.Click
        Dim FrmS As New FrmDeviceInventory
        FrmS.ShowDialog()
        If FrmS.objRe(0) <> "" Then
            Dim strarr() As String
            Dim objReader As StreamReader = File.OpenText(FrmS.objRe(0))
            Dim ders As Integer = 1
            Dim sLine As String
            ' ReadLine returns Nothing at end of file, which ends the loop; each line has its own
            ' Try, so a bad line is skipped and the import goes on.
            Do
                sLine = objReader.ReadLine
                Try
                    If Not IsNothing(sLine) Then
                        strarr = sLine.Split("" & FrmS.objRe(2) & "")
                        ' A line with no separator is taken as a note, and a later such line
                        ' overwrites an earlier one.
                        If strarr.Length = 1 Then
                            TxtNote.Text = strarr(0)
                        Else
                            ' With separator ",", the line "1001,5,12.5" gives item 1001, quantity
                            ' 5 and price 12.5; a two-field line keeps whatever price the item
                            ' lookup set.
                            CmbItemNo.Text = strarr(0)
                            CmbItemNo_Leave(sender, e)
                            CmbWarehoseName.SelectedValue = FrmS.objRe(1)
                            TxtQty.Text = Math.Round(Val(strarr(1)), 3)
                            If strarr.Length = 3 Then TxtPrice.Text = Math.Round(Val(strarr(2)), 4)
                            BtnAddItem_Click(sender, e)
                        End If
                    End If
                Catch ex As Exception

                End Try
            Loop Until sLine Is Nothing
            objReader.Close()
        End If
    End Sub
    ''' <summary>
    ''' Tooltip showing the with-tax and without-tax totals, each rounded to 2 places.
    ''' </summary>
    Private Sub Label7_MouseHover(sender As Object, e As EventArgs) Handles Label7.MouseHover
        ToolTip1.Show(Clsmain.GetMsg("WithTax") & Clsmain.GetDis(Math.Round(Val(TxtVat1.Text), 2)) & vbCrLf &
                      Clsmain.GetMsg("NotWithTax") & Clsmain.GetDis(Math.Round(Val(TxtVat0.Text), 2)), Label7)
    End Sub
    Private Sub Label23_MouseHover(sender As Object, e As EventArgs) Handles Label23.MouseHover
        ToolTip1.Show(Clsmain.GetMsg("WithTax") & Clsmain.GetDis(Math.Round(Val(T1), 2)) & vbCrLf &
                      Clsmain.GetMsg("NotWithTax") & Clsmain.GetDis(Math.Round(Val(T0), 2)), Label23)
    End Sub
    ''' <summary>
    ''' Any error from the search dialog or while adding lines is swallowed.
    ''' </summary>
    Private Sub PBS_Click(sender As Object, e As EventArgs) Handles PBS.Click
        Try
            Dim FRM As New FrmSearchItemsAll
            Call FRM.GETITEMSNO("", CmbItemNo.Text)
            FRM.BInAddOnly.Enabled = BtnSave.Enabled
            FRM.ShowDialog()
            If BtnSave.Enabled = True Then
                ' In edit mode, every row returned in table "T" becomes one invoice line through
                ' BtnAddItem_Click; if none was returned, the single chosen item is loaded into
                ' the entry fields without being added.
                If FRM.TbI.Tables("T").Rows.Count > 0 Then
                    For DG = 0 To FRM.TbI.Tables("T").Rows.Count - 1
                        CmbItemNo.Text = FRM.TbI.Tables("T").Rows(DG)("ItemIDI").ToString
                        CmbItemNo_Leave(sender, e)
                        CmbUnitName.SelectedValue = FRM.TbI.Tables("T").Rows(DG)("UnitIDI").ToString
                        CmbWarehoseName.SelectedValue = FRM.TbI.Tables("T").Rows(DG)("WarehouseIDI").ToString
                        CmbBatchNo.Text = FRM.TbI.Tables("T").Rows(DG)("BatchNoI").ToString
                        TxtQty.Text = Val(FRM.TbI.Tables("T").Rows(DG)("QtyI").ToString)
                        Call BtnAddItem_Click(sender, e)
                    Next
                Else
                    If FRM.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbItemNo.Text = FRM.ItemSearchNo
                        CmbItemName.Text = FRM.ItemSearchName
                        CmbItemNo.Focus()
                        CmbUnitName.Focus()
                        CmbWarehoseName.SelectedValue = FRM.WareSearchNo
                        CmbBatchNo.SelectedValue = FRM.BacthSearchNo
                    End If
                End If
            Else
                ' Outside edit mode, the chosen number goes through SearchAutoItem and the field
                ' is then cleared.
                CmbItemNo.Text = FRM.ItemSearchNo
                Call SearchAutoItem()
                CmbItemNo.Text = ""
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TxtRefNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtRefNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TabControl2.SelectedIndex = 0
                CmbCostCenter.Focus()
        End Select
    End Sub
    Private Sub TxtContractNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtContractNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' The contract dialog edits TxtContractDetail, and its text is kept only in edit mode.
    ''' </summary>
    Private Sub BtnAddContract_Click(sender As Object, e As EventArgs) Handles BtnAddContract.Click
        Dim Frm As New FrmInvoiceContract
        Frm.TypeSave = BtnSave.Enabled
        Frm.ContAll = TxtContractDetail.Text
        Frm.ShowDialog()
        If BtnSave.Enabled = True Then
            TxtContractDetail.Text = Frm.ContAll
            CmbItemNo.Focus()
        End If
    End Sub
    Private Sub BtnAddContract_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnAddContract.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtRefNo.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' In edit mode, recomputes tax and net on every grid row from ProTax; SUMTotal runs in every
    ''' mode so the totals are refreshed.
    ''' </summary>
    Sub TaxTypeAmount()
        If BtnSave.Enabled = True Then
            For Each row As DataGridViewRow In DGVINVOICE.Rows

                ' A zero ProTax clears the tax and marks each line with code "Z"; otherwise the
                ' line takes its item's tax code and rate from ItemTaxCode and AmountVan.
                If CDbl(ProTax) = 0 Then
                    row.Cells("TaxDetails").Value = 0
                    row.Cells("TaxPerItem").Value = 0
                    row.Cells("TaxCode").Value = "Z"
                Else
                    row.Cells("TaxCode").Value = row.Cells("ItemTaxCode").Value
                    row.Cells("TaxPerItem").Value = row.Cells("AmountVan").Value
                    ' Tax is charged on quantity times price less discount: quantity 2, price 50,
                    ' discount 10, rate 15 gives (100 - 10) * 0.15 = 13.5.
                    row.Cells("TaxDetails").Value = Math.Round(((Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value)) - Val(row.Cells("DiscountDetails").Value)) * Val(row.Cells("TaxPerItem").Value) * 0.01, 4)
                End If
                ' Net is based on the TotalDetails cell rather than on quantity times price, so
                ' both must agree for the line to be consistent.
                row.Cells("NetDetails").Value = Math.Round(Val(row.Cells("TotalDetails").Value) - Val(row.Cells("DiscountDetails").Value) + Val(row.Cells("TaxDetails").Value), 4)
            Next
        End If
        SUMTotal()
    End Sub
    ''' <summary>
    ''' Quantities keep 6 decimals and prices 4, matching the rounding used in the line arithmetic.
    ''' </summary>
    Private Sub TxtBounsQty_Leave(sender As Object, e As EventArgs) Handles TxtBounsQty.Leave
        TxtBounsQty.Text = Math.Round(Val(TxtBounsQty.Text), 6)
    End Sub
    Private Sub TxtQty_Leave(sender As Object, e As EventArgs) Handles TxtQty.Leave
        TxtQty.Text = Math.Round(Val(TxtQty.Text), 6)
    End Sub
    Private Sub TxtPrice_Leave(sender As Object, e As EventArgs) Handles TxtPrice.Leave
        TxtPrice.Text = Math.Round(Val(TxtPrice.Text), 4)
    End Sub
    Private Sub TxtDiscountItems_Leave(sender As Object, e As EventArgs) Handles TxtDiscountItems.Leave
        Call ShowAmountPercent(TxtDiscountItems.Text)
    End Sub
    ''' <summary>
    ''' Shared by six inputs. A rate above 100 is reset to 0. A discount ending in "%" is taken as a
    ''' percentage of price times quantity: price 20, quantity 5, discount "10%" and rate 15 give
    ''' total 100, discount 10, tax 13.5 and net 103.5.
    ''' </summary>
    Private Sub TxtQty_TextChanged(sender As Object, e As EventArgs) Handles TxtQty.TextChanged, TxtPrice.TextChanged, TxtDiscountItems.TextChanged, TxtTaxItem.TextChanged, TxtTaxPerItem.TextChanged, TxtBounsQty.TextChanged
        Try
            If Val(TxtTaxPerItem.Text) > 100 Then
                TxtTaxPerItem.Text = "0"
                TxtTaxPerItem.Focus()
            End If
            Dim TotalDetails As String = Val(TxtPrice.Text) * Val(TxtQty.Text)
            Dim Dis As String = TxtDiscountItems.Text
            Dim Is_statement1 = Dis.Contains("%")
            If Is_statement1 Then
                Dim V = Dis.Replace("%", "").Trim
                Dis = Val(TotalDetails) * (Val(V) * 0.01)
            End If
            TxtTaxItem.Text = Math.Round((Val(TotalDetails) - Val(Dis)) * (Val(TxtTaxPerItem.Text) * 0.01), 4)
            TxtNetItems.Text = Math.Round(Val(TotalDetails) - Val(Dis) + Val(TxtTaxItem.Text), 4)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Works back from a typed net. TPL is the tax inside the net, NP - NP / (1 + rate): net 115 at
    ''' 15% gives TPL 15. With discount 10 and quantity 4, the price is (115 + 10 - 15) / 4 = 27.5,
    ''' and the check gives 27.5 * 4 - 10 + 15 = 115.
    ''' </summary>
    Private Sub TxtNetItems_Leave(sender As Object, e As EventArgs) Handles TxtNetItems.Leave
        If TxtNetItems.ReadOnly = False Then
            If Val(TxtQty.Text) > 0 Then
                Call ShowAmountPercent(TxtDiscountItems.Text)
                Dim NP As String = Math.Round(Val(TxtNetItems.Text), 4)
                Dim TPL As String = Math.Round(Val(NP) - (Val(NP) / ((Val(TxtTaxPerItem.Text) * 0.01) + 1)), 4)
                Dim DS As String = Math.Round(Val(TxtDiscountItems.Text), 4)
                Dim PR As String = Math.Round(((Val(NP) + Val(DS) - Val(TPL)) / Val(TxtQty.Text)), 4)
                Dim DSI As String = "0"
                Dim NEG As String = "0"
                If Val(NP) = Math.Round((Val(PR) * Val(TxtQty.Text)) - Val(DS) + Val(TPL), 4) Then
                    TxtPrice.Text = Math.Round(Val(PR), 4)
                Else
                    ' When 4-decimal rounding breaks the check, the discount is dropped and the
                    ' price is raised by 0.0001 until price times quantity exceeds the pre-tax
                    ' net; the excess becomes the discount. Net 100, rate 0, quantity 3: 33.3333
                    ' gives -0.0001, so 33.3334 is used with discount 0.0002.
                    DS = 0
                    PR = Math.Round(((Val(NP) + Val(DS) - Val(TPL)) / Val(TxtQty.Text)), 4)

                    Do
                        DSI = Math.Round((Val(PR) * Val(TxtQty.Text)) - Val(NP) + Val(TPL), 4)
                        If Val(DSI) > 0 Then
                            TxtPrice.Text = Math.Round(Val(PR), 4)
                            TxtDiscountItems.Text = Math.Round(Val(DSI), 4)
                            Exit Do
                        End If
                        PR = Math.Round(Val(PR) + 0.0001, 4)
                    Loop

                End If
            Else
                ' With no positive quantity there is nothing to divide by, so the price is set to
                ' 0.
                TxtPrice.Text = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Turns a "%" discount into an amount using the current price and quantity, so later
    ''' arithmetic can read it with Val; otherwise the current discount text is rounded to 4 places.
    ''' </summary>
    Sub ShowAmountPercent(ByVal S As String)
        Try
            Dim Is_statement1 = S.Contains("%")
            Dim TotalDetails As String = Val(TxtPrice.Text) * Val(TxtQty.Text)
            If Is_statement1 Then
                Dim V = S.Replace("%", "").Trim
                TxtDiscountItems.Text = Math.Round(Val(TotalDetails) * (Val(V) * 0.01), 4)
            Else
                TxtDiscountItems.Text = Math.Round(Val(TxtDiscountItems.Text), 4)
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
