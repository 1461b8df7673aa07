' Partial form class for editing a stock adjustment document whose lines sit in the DGVINVOICE
' grid. Items are entered through combo and text boxes, then checked by ValidationsData. The add
' handler either appends a new row, merges into a row with the same item, unit, warehouse and
' batch, or overwrites the row chosen for editing. After that it recalculates totals and re-syncs
' the grid's combo columns. Shared fields steer the flow: DeleteROW holds the index of the row
' being edited (empty when adding), adjuR selects one of two document kinds, and SerialNoR and
' NotesItemR carry per-line extras until ClearText resets them.
#Region "Imports"
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports BasicData.Clsmain
Imports Inventory_Stocks.ModInventory
Imports Classes
Imports BasicData
Imports Classes.ClsConfig
Imports Reports
Imports CrystalDecisions.CrystalReports.Engine
Imports Accounting

Imports System.Data
Imports PointOfSales
Imports Purchases
#End Region
Partial Public Class FrmEditAdjustment
    Inherits Form

    ''' <summary>
    ''' Opens the movements entry form for the document number in the label, as a sibling MDI child.
    ''' It skips the "0" placeholder and requires permission 44.
    ''' </summary>
    Private Sub LblGaidNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblGaidNo.Click
        If LblGaidNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 44) Then
                Dim _FrmMovementsEntry As New FrmMovementsEntry
                _FrmMovementsEntry.DocNoR = LblGaidNo.Text
                _FrmMovementsEntry.MdiParent = Me.MdiParent
                _FrmMovementsEntry.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the per-user transaction report for this document when permission 477 is granted. The
    ''' adjustment kind picks the report's form type: adjuR "0" gives "29" and "1" gives "30". Any
    ''' other value leaves FrmTypeID unset.
    ''' </summary>
    Private Sub LblUserNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblUserNo.Click
        If LblUserNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 477) Then
                Dim _FrmReportOfAllTransUser As New FrmReportOfAllTransUser
                If adjuR = "0" Then
                    _FrmReportOfAllTransUser.FrmTypeID = "29"
                ElseIf adjuR = "1" Then
                    _FrmReportOfAllTransUser.FrmTypeID = "30"
                End If

                _FrmReportOfAllTransUser.FrmInINo = TxtInvoiceNo.Text
                _FrmReportOfAllTransUser.MdiParent = Me.MdiParent
                _FrmReportOfAllTransUser.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Switches the form into edit mode for the loaded document. Users without permission 581 must
    ''' pass the PIN confirmation dialog instead.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If

        If ClsPer.HasPermission(PermissionString, 581) Then
        Else
            Dim fr As New FrmConfimPasswordPIN
            fr.ShowDialog()
            If fr.P = 0 Then Exit Sub
        End If
        X = True
        Call BtnEnableFalse()
        Call ClearText()
        CmbItemNo.Focus()
        ' Records the date, total and line count as they stand when editing starts, before any
        ' line is changed.
        DateBefer = DTInvoice.Text
        AmountBefer = TxtTotal.Text
        RecordBefer = DGVINVOICE.Rows.Count
    End Sub
    ''' <summary>
    ''' Checks the document header before saving; the first failing check shows its message, focuses
    ''' the offending control and returns False. Order matters: the number must be numeric before it
    ''' is used in the duplicate lookup.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True
        If Not IsNumeric(TxtInvoiceNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            Validations = False
            Exit Function
        End If
        ' Both account-posting settings 11 and 12 must be configured; either one being "0" blocks
        ' the document.
        If Clsmain.GetAccountPost(11) = "0" Or Clsmain.GetAccountPost(12) = "0" Then
            Validations = False
            MessageBox.Show(Clsmain.GetMsg("FormEditAddSubAccN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Function
        End If
        If Not IsDate(DTInvoice.Text) Then
            DTInvoice.Focus()
            Validations = False
            Exit Function
        End If

        ' The document date must fall between the beginning and ending dates of the current
        ' financial year read from FinancialYear.
        If DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
            DTInvoice.Focus()
            Validations = False
            Exit Function
        End If

        ' The duplicate-number check runs only when the number box is editable, i.e. when a new
        ' number is being typed. A nonzero count in AllInvoices for this branch, financial year
        ' and number rejects it, using FrmValue 1 for adjuR "0" and 2 for adjuR "1".
        If (TxtInvoiceNo.ReadOnly = False) Then
            If adjuR = "0" Then
                If Clsmain.GetCount9("AllInvoices", "FrmValue", 1, "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) <> "0" Then
                    MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtInvoiceNo.Focus()
                    Validations = False
                    Exit Function
                End If
            ElseIf adjuR = "1" Then
                If Clsmain.GetCount9("AllInvoices", "FrmValue", 2, "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) <> "0" Then
                    MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtInvoiceNo.Focus()
                    Validations = False
                    Exit Function
                End If
            End If
        End If

        ' When cost centers are mandatory, the placeholder value "0" counts as no selection.
        If SelectCostCenterID = "True" And CmbCostCenter.SelectedValue = "0" Then
            MessageBox.Show(Clsmain.GetMsg("SelectCostCenter"), Clsmain.GetMsg("HeaderRepN"))
            CmbCostCenter.Focus()
            Validations = False
            Exit Function
        End If

    End Function
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        Call BTNEDITRECORD()
    End Sub

    ''' <summary>
    ''' Asks for confirmation and, on Yes, leaves edit mode, restores the buttons and reloads the
    ''' last record, discarding unsaved line changes.
    ''' </summary>
    Private Sub BTNUNDORECORD()

        Dim result As String
        result = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)

        If result = vbYes Then
            X = False
            Call BTNENABLEDTRUE()
            Call BTNLASTRECORD()
        End If
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        Call BTNUNDORECORD()
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Resets only the per-line entry fields and the serial and notes carried for the next line.
    ''' Unit, warehouse, batch and the fill quantity are kept, so consecutive lines can reuse them.
    ''' </summary>
    Sub ClearText()
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        TxtQty.Text = ""
        TxtPrice.Text = ""
        TxtNetItems.Text = ""
        SerialNoR = ""
        NotesItemR = ""
    End Sub
    ''' <summary>
    ''' Copies the stored UnitID and WarehouseID of every real row into the display combo columns.
    ''' This is needed after the data source is reassigned or rows change, otherwise the combos show
    ''' blank.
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
    ''' Returns the row index, as a string, of the first grid row matching item, unit, warehouse and
    ''' batch, or "" when none matches. The add handler uses "" to decide between appending and
    ''' merging.
    ''' </summary>
    Function IsValis(i As String, i1 As String, i2 As String, i3 As String) As String
        Try
            IsValis = ""
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.Cells("ItemID").Value = i And row.Cells("UnitID").Value = i1 And row.Cells("WareHouseID").Value = i2 And row.Cells("BatchNo").Value = i3 Then
                    IsValis = row.Cells("ItemID").RowIndex.ToString
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Validates the line being entered, in order: item lookup, active status, item type, name,
    ''' unit, warehouse, warehouse stop flag, quantity, fill quantity and stock availability. It
    ''' stops at the first failure.
    ''' </summary>
    Function ValidationsData() As Boolean
        ClsItem.GetItemsUintPrice(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 0, "3")
        ' Replaces whatever was typed with the item code returned by the lookup, so later steps
        ' use the normalised code; an empty code means the item was not found.
        CmbItemNo.Text = ClsItem.ItemCodeID
        ValidationsData = True
        If ClsItem.ItemCodeID = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            ValidationsData = False
            Exit Function
        End If
        If ClsItem.ItemStats = "1" Then
            MessageBox.Show(Clsmain.GetMsg("NotActive"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            ValidationsData = False
            Exit Function
        End If

        ' Item types 1 and 6 are refused on adjustment lines.
        If (ClsItem.ItemType = 1 Or ClsItem.ItemType = 6) Then
            MessageBox.Show(Clsmain.GetMsg("NotAddItemsGood"), Clsmain.GetMsg("HeaderRepN"))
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
        If Clsmain.GetActiveItemsW(CmbItemNo.Text, CmbWarehoseName.SelectedValue, BranchID, CmbBatchNo.SelectedValue) = "1" Then
            MessageBox.Show(Clsmain.GetMsg("ItemStop"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            ValidationsData = False
            Exit Function
        End If
        If Val(TxtQty.Text) <= 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQty.Focus()
            ValidationsData = False
            Exit Function
        End If
        ' The fill quantity multiplies the line quantity in SumQty, so zero is rejected.
        If Val(TxtQtyFill.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("NotAddQuelZeroN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQtyFill.Focus()
            ValidationsData = False
            Exit Function
        End If

        ' GetQuantity returning True means the quantity cannot be accepted; it reports its own
        ' reason.
        If GetQuantity() Then
            ValidationsData = False
            TxtQty.Focus()
            Exit Function
        End If
    End Function
    ''' <summary>
    ''' Totals base quantities for an item in one warehouse and batch, skipping the row currently
    ''' being edited so its old value is not counted twice. Unit is not compared; each row is
    ''' converted through its QuantityFull. Example: rows of 2 at QuantityFull 12 and 5 at
    ''' QuantityFull 1 give 2*12+5 = 29.
    ''' </summary>
    Function SumQty(i As String, i1 As String, i2 As String)
        Try
            SumQty = 0
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If DeleteROW <> row.Cells("ItemID").RowIndex.ToString Then
                    If row.Cells("ItemID").Value = i And row.Cells("WareHouseID").Value = i1 And row.Cells("BatchNo").Value = i2 Then
                        SumQty = Val(row.Cells("Quantity").Value) * Val(row.Cells("QuantityFull").Value) + Val(SumQty)
                    End If
                End If

            Next

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Writes the entry fields into grid row ROW, then clears the entry fields. ROW arrives as a
    ''' string index from DeleteROW or IsValis and is converted implicitly.
    ''' </summary>
    Function EditInvoice(ROW As Integer)

        Try

            ' When a row was selected for editing, its quantity is replaced by the entered one.
            ' Otherwise the row is an existing match, and the entered quantity is added to it.
            If DeleteROW <> "" Then


                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                If CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
                Else
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                End If
                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 4)
                ' Total and net are both quantity times price rounded to four places, since
                ' adjustment lines carry no discount here.
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                ' Cost price is looked up fresh from the item and unit with price kind "2", not
                ' taken from the entered price.
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, "2")), 4)
                DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR

            Else
                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                If CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
                Else
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                End If
                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue

                ' Merge case: an existing quantity of 3 plus an entered 2 gives 5; with price 1.5
                ' the total becomes 7.5. The price itself is overwritten by the newly entered one.
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = DGVINVOICE.Rows(ROW).Cells("Quantity").Value + Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 4)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, "2")), 4)
                DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR
            End If
            Call ClearText()


        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Adds or updates a line: it may open the serial-number dialog first, validates, then edits
    ''' the selected row, merges into a matching row or appends a new one, and finally refreshes
    ''' totals and grid state.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click

        Dim exists As Integer = 0
        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
            Exit Sub
        End If
        Try

            ' Items flagged for serial numbers open the serial dialog before validation, so its
            ' values are available when the row is written.
            If Clsmain.GetEnter4("Items", "StatusSerialNo", "ItemID", CmbItemNo.Text) = "True" Then
                Dim _FrmInvoiceSerialNo As New FrmInvoiceSerialNo
                _FrmInvoiceSerialNo.ShowDialog()
            End If

            If ValidationsData() = True Then
                ' The edit path runs first. DeleteROW stays non-empty until the end, so the
                ' add/merge block below is skipped for edits.
                If DeleteROW <> "" Then
                    Call EditInvoice(DeleteROW)
                End If
                If DeleteROW = "" Then
                    If IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue) = "" Then

                        Dim I As DataRow
                        I = Tb.NewRow
                        I("ItemID") = CmbItemNo.Text
                        If CmbBatchNo.SelectedValue = "" Then
                            I("CmbItemNameD") = CmbItemName.Text
                        Else
                            I("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                        End If
                        I("UnitID") = CmbUnitName.SelectedValue
                        I("WarehouseID") = CmbWarehoseName.SelectedValue
                        I("QuantityBouns") = 0
                        I("Quantity") = Val(TxtQty.Text)
                        I("Price") = Math.Round(Val(TxtPrice.Text), 4)
                        I("TotalDetails") = Math.Round((Val(TxtQty.Text) * Val(TxtPrice.Text)), 4)
                        I("DiscountDetails") = 0
                        ' Net is computed with the discount set to zero just above, so it equals
                        ' the rounded total.
                        I("NetDetails") = Math.Round(Val(Val(TxtQty.Text) * Val(TxtPrice.Text) - Val(I("DiscountDetails"))), 4)
                        I("QuantityFull") = Val(TxtQtyFill.Text)
                        I("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, "2")), 4)
                        I("OfferItem") = 0
                        I("ProductItem") = 0
                        I("SerialNo") = SerialNoR
                        I("NotesItem") = NotesItemR
                        I("BatchNo") = CmbBatchNo.SelectedValue
                        Tb.Rows.Add(I)
                        ' Rebinding the grid makes the new row appear; ClearText and MoveRow then
                        ' prepare for the next entry and bring the new line into view.
                        DGVINVOICE.DataSource = Tb
                        ClearText()
                        CmbItemNo.Focus()
                        MoveRow()
                    Else
                        Call EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue))
                    End If

                End If
                CmbItemNo.Focus()
                ' Totals and combo columns are refreshed on every path: append, merge or edit.
                SUMTotal()
                Call FillData()


                ' Clearing DeleteROW returns the form to add mode, and the batch selector is
                ' hidden until another item needs it.
                DeleteROW = ""
                LblBatchNo.Visible = False
                CmbBatchNo.Visible = False
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Makes the first cell of the last grid row current, so the most recently appended line is
    ''' selected and scrolled into view.
    ''' </summary>
    Private Sub MoveRow()
        Try


            If (DGVINVOICE.Rows.Count > 0) Then
                Dim lastrow As Integer = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE(0, lastrow)
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Renumbers the serial column S from 1 over every real row whenever rows are added. The
    ''' placeholder new-row is skipped, so numbering stays continuous after merges and rebinding.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try

            Dim num As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.IsNewRow = False Then
                    row.Cells("S").Value = num
                    num = num + 1
                End If

            Next
        Catch ex As Exception

        End Try
    End Sub


End Class
