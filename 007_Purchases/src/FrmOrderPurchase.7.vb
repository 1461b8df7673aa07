' Edit, undo and exit actions for a purchase document form, header and item-line validation, and
' the code that writes an item line into the DGVINVOICE grid. BTNEDITRECORD puts the form into
' edit mode through the shared X flag and records the pre-edit state. BTNUNDORECORD clears X and
' shows the last record again. Validations checks the header before saving, and ValidationsData
' checks the item entry controls. IsValis finds a matching grid row, EditInvoice writes the entry
' values into a given row, and ClearText empties the entry controls afterwards.
Imports System.Data.SqlClient
Imports Classes
Partial Public Class FrmOrderPurchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Editing needs a loaded document number. Without permission 581, the PIN dialog must return a
    ''' nonzero P, otherwise editing is abandoned.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If ClsPer.HasPermission(PermissionString, 581) = False Then
            Dim F = New FrmConfimPasswordPIN
            F.ShowDialog()
            If F.P = 0 Then
                Exit Sub
            End If
        End If
        ' X = True marks edit mode; BTNUNDORECORD sets it back to False.
        X = True
        BtnEnableFalse()
        ClearText()
        CmbItemNo.Focus()

        ' Stores the date, net amount and grid row count as they were before editing. Rows.Count
        ' includes the uncommitted new row when the grid allows adding rows.
        DateBefer = DTInvoice.Text
        AmountBefer = TxtNet.Text
        RecordBefer = DGVINVOICE.Rows.Count

    End Sub

    ''' <summary>
    ''' Header checks run in order. The first failure shows a message, focuses the offending control
    ''' and returns False; True comes back only when every check passes.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True

        If Not IsNumeric(TxtInvoiceNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            Validations = False
            Exit Function
        End If

        If CmbNameProvider.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectProviderN"), Clsmain.GetMsg("HeaderRepN"))
            CmbNameProvider.Focus()
            Validations = False
            Exit Function
        End If

        ' For invoice type index 1, typed provider text is not enough: SelectedValue must be set,
        ' so the provider has to come from the list. Or evaluates both operands.
        If CmbTypeInvoice.SelectedIndex = 1 Then
            If CmbNameProvider.SelectedValue Is Nothing Or CmbNameProvider.Text.Trim = "" Then
                MessageBox.Show(Clsmain.GetMsg("ProviderFoundN"), Clsmain.GetMsg("HeaderRepN"))
                CmbNameProvider.Text = ""
                CmbNameProvider.Focus()
                Validations = False
                Exit Function
            End If
        End If
        ' An unparseable date fails with no message, only focus moves to the date control.
        If Not IsDate(DTInvoice.Text) Then
            DTInvoice.Focus()
            Validations = False
            Exit Function
        End If

        ' Loads the start and end dates of the financial year for FinancialID, and the invoice
        ' date is then tested against those bounds.
        CLsYear.GetFinancialYear(FinancialID)
        If DTInvoice.Text > CLsYear.DateEndYear Or DTInvoice.Text < CLsYear.DateStartYear Then
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
            DTInvoice.Focus()
            Validations = False
            Exit Function
        End If

        ' The duplicate-number check runs only while the number is editable. GetCount9 is asked
        ' about AllInvoices with FrmValue 11 and the same branch, year and InvoiceID, and any
        ' result other than "0" rejects the number.
        If TxtInvoiceNo.ReadOnly = False Then
            If Clsmain.GetCount9("AllInvoices", "FrmValue", 11, "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) <> "0" Then
                MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceNo.Focus()
                Validations = False
                Exit Function
            End If
        End If
        ' A cost center is required only when the SelectCostCenterID setting is the string "True";
        ' a SelectedValue of "0" means none is chosen.
        If SelectCostCenterID = "True" And CmbCostCenter.SelectedValue = "0" Then
            MessageBox.Show(Clsmain.GetMsg("SelectCostCenter"), Clsmain.GetMsg("HeaderRepN"))
            CmbCostCenter.Focus()
            Validations = False
            Exit Function
        End If

    End Function
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub
    ''' <summary>
    ''' After the user confirms with Yes, edit mode ends, the buttons are re-enabled and
    ''' BTNLASTRECORD shows the last record again. No answers leave the form in edit mode.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim xtion As String
        xtion = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If xtion = vbYes Then
            X = False
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        End If
    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Resets only the item entry controls and the per-line holders SerialNoR, NotesItemR and
    ''' TaxPerOld, so header fields and grid rows are untouched.
    ''' </summary>
    Sub ClearText()
        TxtQty.Text = ""
        TxtBounsQty.Text = ""
        TxtPrice.Text = ""
        TxtDiscountItems.Text = ""
        TxtNetItems.Text = ""
        TxtTaxItem.Text = ""
        TxtTaxPerItem.Text = ""
        TxtTaxCode.Text = ""
        TxtCostPrice.Text = ""
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        SerialNoR = ""
        NotesItemR = ""
        TaxPerOld = 0
    End Sub
    ''' <summary>
    ''' Copies the stored UnitID and WarehouseID into the combo columns so the grid shows the
    ''' matching names; the placeholder new row is skipped.
    ''' </summary>
    Private Sub FillData()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If row.IsNewRow = False Then
                row.Cells("CmbUnitD").Value = row.Cells("UnitID").Value
                row.Cells("CmbWare").Value = row.Cells("WarehouseID").Value
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the index, as a string, of the first grid row with the same item, unit, warehouse
    ''' and batch and the same numeric price. Because price goes through Val, "5" and "5.00" match.
    ''' The result is "" when nothing matches or when an exception occurs before a match.
    ''' </summary>
    Function IsValis(i As String, i1 As String, i2 As String, i3 As String, Price As String) As String
        Try
            IsValis = ""
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.Cells("ItemID").Value = i And row.Cells("UnitID").Value = i1 And row.Cells("WareHouseID").Value = i2 And row.Cells("BatchNo").Value = i3 And Val(row.Cells("Price").Value) = Val(Price) Then
                    IsValis = row.Cells("ItemID").RowIndex.ToString
                    Exit For
                End If

            Next
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Looks up the item code for the selected unit and branch, then writes the returned ItemCodeID
    ''' back into the code box. An empty code means the item was not found, and an ItemStats of "1"
    ''' blocks an inactive item.
    ''' </summary>
    Public Function ValidationsData() As Boolean
        ClsItem.GetItemsUintPrice(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, "0", "5")
        CmbItemNo.Text = ClsItem.ItemCodeID
        ValidationsData = True
        If ClsItem.ItemCodeID = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            ValidationsData = False
            Exit Function
        End If
        If ClsItem.ItemStats = "1" Then
            MessageBox.Show(Clsmain.GetMsg("NotActive"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            ValidationsData = False
            Exit Function
        End If
        If Len(CmbItemName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            ValidationsData = False
            Exit Function
        End If
        If Len(CmbUnitName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN"))
            CmbUnitName.Focus()
            ValidationsData = False
            Exit Function
        End If

        If Len(CmbWarehoseName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehoseName.Focus()
            ValidationsData = False
            Exit Function
        End If

        ' A result of "1" from GetActiveItemsW blocks an item stopped for this warehouse, branch
        ' and batch.
        If Clsmain.GetActiveItemsW(CmbItemNo.Text, CmbWarehoseName.SelectedValue, BranchID, CmbBatchNo.SelectedValue) = "1" Then
            MessageBox.Show(Clsmain.GetMsg("ItemStop"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            ValidationsData = False
            Exit Function
        End If

        If Val(TxtQty.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehoseName.Focus()
            ValidationsData = False
            Exit Function
        End If
        ' Permission 545 allows a zero price; without it, the price must be positive. For example,
        ' a price of 0 passes with 545 and fails without it, while -1 fails in both cases.
        If ClsPer.HasPermission(PermissionString, 545) = True Then
            If Val(TxtPrice.Text) < 0 Then
                MessageBox.Show(Clsmain.GetMsg("EnterPriceItemN"), Clsmain.GetMsg("HeaderRepN"))
                TxtQty.Focus()
                ValidationsData = False
                Exit Function
            End If
        Else
            If Val(TxtPrice.Text) <= 0 Then
                MessageBox.Show(Clsmain.GetMsg("EnterPriceItemN"), Clsmain.GetMsg("HeaderRepN"))
                TxtQty.Focus()
                ValidationsData = False
                Exit Function
            End If
        End If

        If Val(TxtQtyFill.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("NotAddQuelZeroN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQtyFill.Focus()
            ValidationsData = False
            Exit Function
        End If

        ' A negative line net is rejected. Every check above has passed before the discount is
        ' handed to ShowAmountPercent.
        If Val(TxtNetItems.Text) < 0 Then
            MessageBox.Show(Clsmain.GetMsg("ItemTotalLessThanZero"), Clsmain.GetMsg("HeaderRepN"))
            TxtNetItems.Focus()
            ValidationsData = False
            Exit Function
        End If

        ShowAmountPercent(TxtDiscountItems.Text)
    End Function
    ''' <summary>
    ''' Writes the entry controls into grid row ROW. Item, unit, warehouse, batch, price and cost
    ''' are always overwritten. Quantities and amounts are replaced when DeleteROW is non-empty and
    ''' added to the row's values otherwise.
    ''' </summary>
    Public Function EditInvoice(ROW As Integer)
        Try
            DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text

            ' When a batch is selected, its value is appended to the displayed name after " # ".
            If CmbBatchNo.SelectedValue = "" Then
                DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
            Else
                DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text + " # " & CmbBatchNo.SelectedValue
            End If

            DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
            DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
            DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue
            DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 4)
            DGVINVOICE.Rows(ROW).Cells("TaxPerItem").Value = Math.Round(Val(TxtTaxPerItem.Text), 2)
            DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
            DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(TxtCostPrice.Text), 4)
            DGVINVOICE.Rows(ROW).Cells("TaxCode").Value = TxtTaxCode.Text
            DGVINVOICE.Rows(ROW).Cells("OtherPrice").Value = 0

            DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
            DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR
            If DeleteROW <> "" Then
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value = Val(TxtBounsQty.Text)
                ' Replace path: total is quantity times price, and net is total minus discount
                ' plus the tax taken from TxtTaxItem, all rounded to 4 places.
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(TxtDiscountItems.Text), 4)
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round(Val(TxtTaxItem.Text), 4)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 4)
            Else
                ' Merge path. Take a row with quantity 2, price 10 and discount 1, plus an entry
                ' of quantity 3, discount 0.5 and tax rate 15. The result is quantity 5, total 50
                ' and discount 1.5. Tax is recomputed from the rate as (50 - 1.5) * 15 * 0.01 =
                ' 7.275, giving a net of 55.775.
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = DGVINVOICE.Rows(ROW).Cells("Quantity").Value + Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value = DGVINVOICE.Rows(ROW).Cells("QuantityBouns").Value + Val(TxtBounsQty.Text)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(TxtDiscountItems.Text), 4)
                DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value = Math.Round((Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value)) * Val(TxtTaxPerItem.Text) * 0.01, 4)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value) - Val(DGVINVOICE.Rows(ROW).Cells("DiscountDetails").Value) + Val(DGVINVOICE.Rows(ROW).Cells("TaxDetails").Value), 4)

            End If

            ' The entry controls are cleared only after a successful write; an exception is
            ' swallowed and skips ClearText, leaving the entered values in place.
            ClearText()
        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' Shared by the three discount boxes. Digits, the decimal point, backspace and '%' (code 37)
    ''' pass through, and every other key is suppressed by setting Handled.
    ''' </summary>
    Private Sub TxtDiscountItems_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtDiscountAmount.KeyPress, TxtDiscountPer.KeyPress, TxtDiscountItems.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then

        Else
            If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            ElseIf Asc(e.KeyChar) = 37 Then
            Else
                e.Handled = True
            End If
        End If
    End Sub

End Class
