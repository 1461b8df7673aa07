' Part of the purchase-return invoice form: it loads an invoice's detail lines into the grid,
' moves between invoices listed in LisNo, and switches the form between browsing and editing. It
' also handles function-key shortcuts, recomputes the invoice totals from the grid rows, and
' starts the save. The grid is bound to TbD, which FillGridAdju fills through Ad. DeleteROW,
' SerialNoR and NotesItemR carry state between grid clicks and the serial-number dialog. After any
' change to the grid rows, call SUMTotal so the total boxes match the lines.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Accounting
Imports Inventory_Stocks

Partial Public Class FrmReturnPurchasesInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the detail lines of the invoice whose code is in TxtID for the current branch. The
    ''' item-name column follows the UI language, and a batch number is appended when one is
    ''' present. For example, name "Pen" with batch "B7" shows as "Pen # B7", and an empty batch
    ''' shows just "Pen".
    ''' </summary>
    Private Sub FillGridAdju()
        Dim ItemCoas As String = ""
        If currentLanguage = "ar-Sa" Then
            ItemCoas = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            ItemCoas = "ItemNameEng"
        End If
        Ad = New SqlClient.SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then " & ItemCoas & " else " & ItemCoas & " +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,TaxPerItem,TaxCode,AmountVan,ItemTaxCode from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceCode And BranchID=@BranchID Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        ' Attaching a SqlCommandBuilder lets Ad generate insert, update and delete commands from
        ' this select, so later edits to TbD can be written back through the same adapter.
        cmd = New SqlClient.SqlCommandBuilder(Ad)
        ' Clearing TbD before the fill keeps lines from a previously shown invoice from piling up
        ' in the bound grid.
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = TbD
    End Sub
    Private Sub BtnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()
    End Sub
    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        BTNNEXTRECORD()
    End Sub
    Private Sub BtnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()
    End Sub
    Private Sub BtnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub
    ''' <summary>
    ''' Each navigation step only moves the LisNo selection and then relies on GetInvoiceShow to
    ''' load whatever invoice is now selected.
    ''' </summary>
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        GetInvoiceShow()
    End Sub
    ''' <summary>
    ''' RecordCount turns off Previous and First at index 0, so this decrement is normally reached
    ''' only from an index of 1 or more.
    ''' </summary>
    Private Sub BTNPREVIETRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNLASTRECORD()
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetInvoiceShow()
    End Sub
    ''' <summary>
    ''' Updates the position label and the four navigation buttons from LisNo. With 3 items at index
    ''' 0, the label reads 1 of 3, First and Previous are disabled, and Next and Last are enabled.
    ''' With an empty list, SelectedIndex is -1, so all four buttons are disabled and the form data
    ''' is cleared.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim TotalRecords As Integer
            Dim CurrentIndex As Integer
            Dim bEnableFirst As Boolean = False
            Dim bEnableLast As Boolean = False
            TotalRecords = LisNo.Items.Count
            CurrentIndex = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & CurrentIndex.ToString() & Clsmain.GetMsg("ToN") & TotalRecords.ToString()
            If LisNo.SelectedIndex > 0 Then
                bEnableFirst = True
            End If
            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then
                bEnableLast = True
            End If
            BtnFirst.Enabled = bEnableFirst
            BtnPrevious.Enabled = bEnableFirst
            BtnNext.Enabled = bEnableLast
            BtnLast.Enabled = bEnableLast
            If TotalRecords = 0 Then
                CLEARDATA()
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub BTNCONTRALFALSE()
        BtnNext.Enabled = False
        BtnLast.Enabled = False
        BtnPrevious.Enabled = False
        BtnFirst.Enabled = False
    End Sub
    Private Sub BTNCONTRALTRUE()
        BtnNext.Enabled = True
        BtnLast.Enabled = True
        BtnPrevious.Enabled = True
        BtnFirst.Enabled = True
    End Sub
    ''' <summary>
    ''' Lets through only the digits 0–9 (codes 48–57), the decimal point (46) and Backspace (8).
    ''' Marking any other key as handled stops it from reaching the numeric boxes, so typing "a" or
    ''' "-" has no effect.
    ''' </summary>
    Private Sub TxtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtQty.KeyPress, TxtPrice.KeyPress, TxtNetItems.KeyPress, TxtTaxItem.KeyPress, TxtTaxPerItem.KeyPress, TxtBounsQty.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Loads unit-dependent values for the chosen item and unit. The tax percent is the item's rate
    ''' multiplied by ProTax, which NEWRECORD sets to "1", so by default the rate passes through
    ''' unchanged.
    ''' </summary>
    Private Sub CmbUnitName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        ClsItem.GetItemsUintPrice(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, CStr(1), "5")
        TxtQtyFill.Text = Val(ClsItem.ItemQtyFill)
        TxtPrice.Text = Math.Round(Val(ClsItem.ItemSalesPrics), 4)
        TxtCostPrice.Text = Math.Round(Val(ClsItem.ItemCostPrice), 4)
        TxtTaxCode.Text = ClsItem.ItemTaxCode
        TaxPerOld = Val(ClsItem.ItemTaxPer)
        TxtTaxPerItem.Text = Val(ClsItem.ItemTaxPer) * Val(ProTax)
        ' Return type index 1 keeps the catalogue prices and zeroes the discount. Any other type
        ' overrides price, tax rate and discount with the values recorded on the sales invoice
        ' number in TxtInvoiceSalesNo.
        If CmbTypeReturn.SelectedIndex = 1 Then
            TxtDiscountItems.Text = CStr(0)
        Else
            ClsReturn.GetInvoiceReturnWithWarehouseItems(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, BranchID, TxtInvoiceSalesNo.Text, "12")
            TxtPrice.Text = Math.Round(Val(ClsReturn.ItemReturnSales), 4)
            TxtTaxPerItem.Text = Math.Round(Val(ClsReturn.ItemReturnTaxPer), 4)
            ' The stored discount is treated as a percentage of quantity times price. A 5%
            ' discount with quantity 2 at price 10 gives 5 × 20 × 0.01 = 1. This uses whatever
            ' quantity is in TxtQty at the moment.
            TxtDiscountItems.Text = Math.Round((Val(ClsReturn.ItemReturnDiscount) * (Val(TxtQty.Text) * Val(TxtPrice.Text) * Val(0.01))), 4)
            TaxPerOld = Math.Round(Val(ClsReturn.ItemReturnTaxPer), 4)
        End If
    End Sub
    ''' <summary>
    ''' Grid clicks act only in edit mode (Save enabled), apart from the serial column, which opens
    ''' in both modes. Any exception raised while reading cells is caught and ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            If BtnSave.Enabled Then
                DeleteROW = ""
                DeleteROW = e.RowIndex.ToString

                If e.ColumnIndex = DGVINVOICE.Columns.Item("Delete").Index Then
                    Dim result As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
                    If result = vbYes Then
                        ' Removing the row is followed by the total recalculation and the refresh
                        ' steps, so the summary boxes match the remaining lines.
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        SUMTotal()
                        FillData()
                        SumUnitItems()
                        DeleteROW = ""
                        ClearText()
                        CmbItemNo.Focus()
                    End If
                Else
                    TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells.Item("ID").Value.ToString()
                    ' The order matters here. The item is set and its Leave logic runs before the
                    ' unit is chosen. The unit change runs before the price and discount are
                    ' overwritten, so the values saved on the row replace the defaults that the
                    ' unit lookup loads.
                    CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells.Item("ItemID").Value.ToString()
                    CmbItemNo_Leave(sender, e)
                    CmbUnitName.SelectedValue = DGVINVOICE.CurrentRow.Cells.Item("UnitID").Value.ToString()
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName.SelectedValue = DGVINVOICE.CurrentRow.Cells.Item("WarehouseID").Value.ToString()
                    ' The batch list must be filled for this item and warehouse before a batch can
                    ' be selected by value.
                    Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                    CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells.Item("BatchNo").Value.ToString()
                    TxtQty.Text = DGVINVOICE.CurrentRow.Cells.Item("Quantity").Value.ToString()
                    TxtBounsQty.Text = DGVINVOICE.CurrentRow.Cells.Item("QuantityBouns").Value.ToString()
                    TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells.Item("Price").Value.ToString()), 4)
                    TxtDiscountItems.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells.Item("DiscountDetails").Value.ToString()), 4)
                    TxtTaxItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells.Item("TaxDetails").Value.ToString()), 4)
                    TxtTaxPerItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells.Item("TaxPerItem").Value.ToString()), 2)
                    TxtCostPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells.Item("CostPrice").Value.ToString()), 4)
                    TxtTaxCode.Text = DGVINVOICE.CurrentRow.Cells.Item("TaxCode").Value.ToString()
                    SerialNoR = DGVINVOICE.CurrentRow.Cells.Item("SerialNo").Value.ToString()
                    NotesItemR = DGVINVOICE.CurrentRow.Cells.Item("NotesItem").Value.ToString()
                    TxtQty.Focus()
                End If
            End If
            ' Opens the serial and notes dialog for the clicked row. The dialog is editable only
            ' when the invoice is being edited. SerialNoR and NotesItemR are the values exchanged
            ' with it, and after it closes they are copied back into the row.
            If e.ColumnIndex = DGVINVOICE.Columns.Item("BrSer").Index Then
                SerialNoR = DGVINVOICE.CurrentRow.Cells.Item("SerialNo").Value.ToString()
                NotesItemR = DGVINVOICE.CurrentRow.Cells.Item("NotesItem").Value.ToString()
                Dim FrmInvoiceSerialNo As New FrmInvoiceSerialNo
                If BtnSave.Enabled Then
                    FrmInvoiceSerialNo.DGVINVOICE.ReadOnly = False
                    FrmInvoiceSerialNo.TxtNote.ReadOnly = False
                    FrmInvoiceSerialNo.BtnSave.Enabled = True
                    FrmInvoiceSerialNo.DGVINVOICE.AllowUserToAddRows = True
                Else
                    FrmInvoiceSerialNo.DGVINVOICE.ReadOnly = True
                    FrmInvoiceSerialNo.TxtNote.ReadOnly = True
                    FrmInvoiceSerialNo.BtnSave.Enabled = False
                    FrmInvoiceSerialNo.DGVINVOICE.AllowUserToAddRows = False
                End If
                FrmInvoiceSerialNo.ShowDialog()
                DGVINVOICE.CurrentRow.Cells.Item("SerialNo").Value = SerialNoR
                DGVINVOICE.CurrentRow.Cells.Item("NotesItem").Value = NotesItemR
                ClearText()
                CmbItemNo.Focus()
                DeleteROW = ""
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Having a DataError handler stops the DataGridView from showing its default error dialog when
    ''' a cell value cannot be displayed or parsed.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            Dim err As String
            err = ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Each shortcut runs only if its toolbar button is enabled, so the keys obey the same mode and
    ''' permission rules as the buttons. F1 opens the provider lookup, F2 starts a new invoice, F3
    ''' edits, F4 prints, F5 saves, F6 undoes, F7 finds, F8 deletes and Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' PK switches between 0 and 1 on every call. Keys are handled only in calls made while it
        ' is 0.
        If PK = 0 Then
            If keyData = Keys.F1 Then
                ShowProvider()
            End If

            If keyData = Keys.F8 Then
                If BtnDelete.Enabled = True Then
                    DELETERECORDmESSGE()
                Else

                End If
            End If
            If keyData = Keys.F2 Then
                If BtnNew.Enabled = True Then
                    NEWRECORD()
                Else

                End If
            End If
            If keyData = Keys.F6 Then
                If BtnUndo.Enabled = True Then
                    BTNUNDORECORD()
                Else

                End If
            End If
            If keyData = Keys.F7 Then
                If BtnFind.Enabled = True Then
                    BTNFINDRECORD()
                Else

                End If
            End If
            If keyData = Keys.F3 Then
                If BtnEdit.Enabled = True Then
                    BTNEDITRECORD()
                Else

                End If
            End If
            If keyData = Keys.F4 Then
                If BtnPrint.Enabled = True Then
                    BTNPRINTED()
                Else

                End If

            End If

            If keyData = Keys.F5 Then
                If BtnSave.Enabled = True Then
                    BTNSAVEANDUPDATERECORD()
                Else

                End If
            End If


            If keyData = Keys.Escape Then
                If BtnExit.Enabled = True Then
                    Me.Close()
                Else

                End If
            End If
            PK = 1
        Else
            PK = 0
        End If
    End Function
    ''' <summary>
    ''' Puts the form in browse mode. Save and Undo are turned off, the other toolbar actions and
    ''' navigation are enabled, inputs are disabled, and the grid fills the form with its headers
    ''' showing. Permissions are reapplied after the blanket enabling so they can turn buttons back
    ''' off.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnFind.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True

        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True
        BTNCONTRALTRUE()
        EnableFalseTextBox(Me)
        SetThisFormPermissions()
        TxtTime.Enabled = False
        DeleteROW = ""

        TxtInvoiceNo.ReadOnly = True
        TxtTaxPerItem.Visible = False
        LblPerTax.Visible = False
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
        LblQtyBouns.Visible = False
        TxtBounsQty.Visible = False
    End Sub
    ''' <summary>
    ''' Puts the form in edit mode, the reverse of BTNENABLEDTRUE. Only Save and Undo stay active,
    ''' navigation is locked, inputs are enabled, and the grid docks at the bottom without headers.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnFind.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        DGVINVOICE.Dock = DockStyle.Bottom
        DGVINVOICE.ColumnHeadersVisible = False
        BTNCONTRALFALSE()
        EnableTrueTextBox(Me)
        TxtInvoiceNo.ReadOnly = True


        ' Permission codes decide which fields may be edited: 596 for the item tax percent, 718
        ' for the invoice date and 660 for the bonus quantity.
        If ClsPer.HasPermission(PermissionString, 596) Then
            TxtTaxPerItem.ReadOnly = False
        Else
            TxtTaxPerItem.ReadOnly = True
        End If
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 718)
        TxtBounsQty.Enabled = ClsPer.HasPermission(PermissionString, 660)
        TxtTime.Enabled = False
        ' A cost center or cashier value other than "0" is preselected (only when X is False) and
        ' its combo is locked, so the user cannot choose a different one. With "0" the combo stays
        ' free and is reset to its first or zero entry.
        If CostCenterPosID <> "0" Then
            If X = False Then
                CmbCostCenter.SelectedValue = CostCenterPosID
            End If

            CmbCostCenter.Enabled = False
        Else
            If X = False Then
                CmbCostCenter.SelectedValue = 0
            End If


        End If
        If CashierPosID <> "0" Then
            If X = False Then
                CmbFund.SelectedValue = CashierPosID
            End If

            CmbFund.Enabled = False
        Else
            If X = False Then
                CmbFund.SelectedIndex = 0
            End If

        End If
        ClearText()
        typeReturn()
        TxtTaxPerItem.Visible = False
        LblPerTax.Visible = False
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
        LblQtyBouns.Visible = False
        TxtBounsQty.Visible = False
    End Sub
    ''' <summary>
    ''' Works through the whole control tree depth first, because text boxes and combos nested in
    ''' panels and group boxes are not in the form's top-level Controls list. CmbTypeInvoice is set
    ''' again at every level of the recursion and always ends up disabled.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each c As Control In root.Controls
            EnableFalseTextBox(c)
            If TypeOf c Is TextBox Then CType(c, TextBox).Enabled = False
            If TypeOf c Is ComboBox Then CType(c, ComboBox).Enabled = False
        Next

        CmbTypeInvoice.Enabled = False
    End Sub
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each c As Control In root.Controls

            EnableTrueTextBox(c)
            If TypeOf c Is TextBox Then CType(c, TextBox).Enabled = True
            If TypeOf c Is ComboBox Then CType(c, ComboBox).Enabled = True
        Next
    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub
    ''' <summary>
    ''' Starts a new invoice. It clears the screen and the detail table, then takes the next invoice
    ''' code and a per-branch, per-financial-period invoice number for FrmValue 13. The combos are
    ''' set before BtnEnableFalse switches to edit mode, and ProTax is reset only after that call.
    ''' </summary>
    Private Sub NEWRECORD()
        Try

            X = False
            CLEARDATA()
            TbD.Clear()
            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 13, "BranchID", BranchID, "FinancialID", FinancialID)
            CmbTypeInvoice.SelectedIndex = 0
            CmbTypeReturn.SelectedIndex = 0
            CmbWhyRet.SelectedValue = 0
            CmbNameProvider.SelectedValue = 0
            TxtInvoiceSalesNo.ReadOnly = False
            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            BtnEnableFalse()
            ProTax = "1"
            TxtInvoiceNo.Focus()
            TxtInvoiceNo.SelectAll()
            PostGaid(UserLoginID)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Blanks only the text boxes and combos that sit directly on the form. The labels and the
    ''' named controls below are reset one by one, whatever container they sit in.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each a As Control In (Me.Controls)
            If TypeOf a Is TextBox Or TypeOf a Is ComboBox Then
                a.Text = ""
            End If
        Next
        LblProviderBalance.Text = 0
        LblID.Text = 0
        LblCountNo.Text = 0
        LbLItemQty.Text = 0
        LblCopyNo.Text = 0
        LblSalesInNo.Text = 0
        LblQtyUnit.Text = ""
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        TxtContractNo.Text = ""
    End Sub
    ''' <summary>
    ''' Rebuilds every summary box from the grid rows. The totals sum quantity × price, and the
    ''' discount, tax and net sum their row columns. Rows with a zero tax rate add to T0 and
    ''' TxtVat0, and all other rows add to T1 and TxtVat1. T0 and T1 hold amounts after discount,
    ''' while the Vat boxes hold amounts before discount.
    ''' </summary>
    Private Sub SUMTotal()
        LblCountNo.Text = DGVINVOICE.Rows.Count
        TxtTotals.Text = "0"
        TxtDiscountAmount.Text = "0"
        TxtTaxTotal.Text = "0"
        TxtBefNet.Text = "0"
        TxtNet.Text = "0"
        LbLItemQty.Text = "0"
        TxtVat0.Text = "0"
        TxtVat1.Text = "0"
        T0 = "0"
        T1 = "0"
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            TxtTotals.Text = Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value) + Val(TxtTotals.Text)
            TxtDiscountAmount.Text = Val(row.Cells("DiscountDetails").Value) + Val(TxtDiscountAmount.Text)
            TxtTaxTotal.Text = Val(row.Cells("TaxDetails").Value) + Val(TxtTaxTotal.Text)
            TxtNet.Text = Val(row.Cells("NetDetails").Value) + Val(TxtNet.Text)
            LbLItemQty.Text = Val(row.Cells("Quantity").Value) + Val(row.Cells("QuantityBouns").Value) + Val(LbLItemQty.Text)
            If Val(row.Cells("TaxPerItem").Value) = 0 Then
                T0 = Val(T0) + Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value) - Val(row.Cells("DiscountDetails").Value)
                TxtVat0.Text = Val(TxtVat0.Text) + Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value)
            Else
                T1 = Val(T1) + Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value) - Val(row.Cells("DiscountDetails").Value)
                TxtVat1.Text = Val(TxtVat1.Text) + Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value)
            End If
        Next
        ' The discount percent is measured against the gross total. A discount of 10 on a total of
        ' 200 gives 5, and a zero total gives 0 instead of dividing by zero.
        If Val(TxtTotals.Text) = 0 Then
            TxtDiscountPer.Text = 0
        Else
            TxtDiscountPer.Text = Math.Round((Val(TxtDiscountAmount.Text) * 100) / Val(TxtTotals.Text), 2)
        End If
        If Val(T1) = 0 Then
            TxtTaxPer.Text = 0
        Else
            ' The tax percent is measured only against the taxable amount after discount. Tax of
            ' 15 on a T1 of 100 gives 15.0.
            TxtTaxPer.Text = Math.Round((Val(TxtTaxTotal.Text) * 100) / Val(T1), 1)
        End If
        LbLItemQty.Text = Clsmain.GetDis(Math.Round(Val(LbLItemQty.Text), 2))
        ' The before-net value is computed while TxtTotals and TxtDiscountAmount still hold raw
        ' numbers, before the lines below format them through GetDis.
        TxtBefNet.Text = Clsmain.GetDis(Math.Round(Val(TxtTotals.Text) - Val(TxtDiscountAmount.Text), 2))
        TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(TxtTotals.Text), 2))
        TxtDiscountAmount.Text = Math.Round(Val(TxtDiscountAmount.Text), 2)
        TxtTaxTotal.Text = Clsmain.GetDis(Math.Round(Val(TxtTaxTotal.Text), 2))
        TxtNet.Text = Clsmain.GetDis(Math.Round(Val(TxtNet.Text), 2))
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Saving requires Validations to pass and the grid to hold at least one line. If the grid is
    ''' empty, the user gets a message asking them to enter items.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            If DGVINVOICE.Rows.Count > 0 Then
                SaveRecord()
            Else
                MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub
End Class
