' Manages a stock-issue document whose lines sit in the DGVINVOICE grid, bound to the table Tb,
' and go either to a salesman or to an operating account, chosen by RbSalesman. Header checks live
' in Validations and line checks in ValidationsData, which ends with the GetQuantity stock check
' before BtnAddItem_Click appends or merges a line. The shared flag X is True only between
' BTNEDITRECORD and a confirmed undo, and GetQuantity reads it to count stock the saved document
' already holds. DeleteROW, SerialNoR and NotesItemR carry line state between the entry controls
' and EditInvoice.
Imports Classes.clsMain

Partial Public Class FrmSalemanOutStocks
    Inherits Form

    ''' <summary>
    ''' Puts the current document into edit mode; it needs a document number, and without permission
    ''' 581 it also needs the PIN dialog to end with a nonzero P.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If ClsPer.HasPermission(PermissionString, 581) = False Then
            Dim F As New Classes.FrmConfimPasswordPIN
            F.ShowDialog()
            If F.P = 0 Then
                Exit Sub
            End If
        End If
        ' X = True makes GetQuantity add back the quantities this saved document already holds, so
        ' its own lines are not counted twice against stock.
        X = True
        BtnEnableFalse()
        If RbSalesman.Checked Then
            TypeSalesman()
        Else
            TypeCostCenter()
        End If
        ' The salesman stays locked while editing, because the lines already entered were checked
        ' against this salesman's stock.
        CmbNameSalesman.Enabled = False
        CmbItemNo.Focus()
        ' Snapshots of the date, total and row count taken before any change, kept in the form's
        ' Befer fields.
        DateBefer = DTInvoice.Text
        AmountBefer = TxtTotal.Text
        RecordBefer = DGVINVOICE.Rows.Count
    End Sub

    ''' <summary>
    ''' Checks the document header and returns False at the first failed rule, after focusing the
    ''' offending control; the final cost-center rule only sets Result and lets the function return
    ''' it.
    ''' </summary>
    Public Function Validations() As Boolean
        Dim Result As Boolean = True
        If IsNumeric(TxtInvoiceNo.Text) = False Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            Result = False
            ' Exit Function returns the implicit Validations value, which is still False here, so
            ' every early exit reports failure.
            Exit Function
        End If
        If IsDate(DTInvoice.Text) = False Then
            DTInvoice.Focus()
            Result = False
            Exit Function
        End If
        If RbSalesman.Checked = True Then
            If CmbNameSalesman.SelectedValue = "0" Then
                MessageBox.Show(Clsmain.GetMsg("SelectSalesmanN"), Clsmain.GetMsg("HeaderRepN"))
                CmbNameSalesman.Focus()
                Result = False
                Exit Function
            End If
            ' In salesman mode the salesman must have a nonzero GetSalesmanHisGoods value for this
            ' branch, and both posting account 11 and the salesman's AccID in SalesManInfo must be
            ' set, where "0" means none.
            If Clsmain.GetSalesmanHisGoods(CmbNameSalesman.SelectedValue, BranchID) = 0 Then
                MessageBox.Show(Clsmain.GetMsg("SelectTypeSalesmanN"), Clsmain.GetMsg("HeaderRepN"))
                Result = False
                Exit Function
            End If
            If Clsmain.GetAccountPost(11) = "0" Or Clsmain.GetEnter6("SalesManInfo", "AccID", "SalesManCode", CmbNameSalesman.SelectedValue, "BranchID", BranchID) = "0" Then
                Result = False
                MessageBox.Show(Clsmain.GetMsg("SelectAccInventoryN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Function
            End If
        Else
            If CmbAccountName.SelectedValue = "0" Then
                MessageBox.Show(Clsmain.GetMsg("SelectAccOperating"), Clsmain.GetMsg("HeaderRepN"))
                CmbAccountName.Focus()
                Result = False
                Exit Function
            End If
            If Clsmain.GetAccountPost(11) = "0" Then
                Result = False
                MessageBox.Show(Clsmain.GetMsg("SelectAccInventoryN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Function
            End If

        End If
        ' The date must fall between the BeginingFYGr and EndingFYGr values of the current
        ' FinancialID; a date on either bound passes.
        If DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
            DTInvoice.Focus()
            Result = False
            Exit Function
        End If
        ' An editable number marks a new document, so any existing AllInvoices row with FrmValue 3
        ' and the same branch, year and number rejects it; when editing, the number is read-only
        ' and this check is skipped.
        If TxtInvoiceNo.ReadOnly = False Then
            If Clsmain.GetCount9("AllInvoices", "FrmValue", 3, "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) <> "0" Then
                MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceNo.Focus()
                Result = False
                Exit Function
            End If
        End If

        If SelectCostCenterID = "True" And CmbCostCenter.SelectedValue = "0" Then
            MessageBox.Show(Clsmain.GetMsg("SelectCostCenter"), Clsmain.GetMsg("HeaderRepN"))
            CmbCostCenter.Focus()
            Result = False
        End If
        Return Result
    End Function

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then leaves edit mode by clearing X, restoring the buttons and
    ''' reloading the last record; answering No changes nothing.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim ASK As String = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If ASK = vbYes Then
            X = False
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets the line-entry controls and the serial and note values captured for the pending line,
    ''' so the next line does not inherit them.
    ''' </summary>
    Public Sub ClearText()
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        TxtQty.Text = ""
        TxtPrice.Text = ""
        TxtNetItems.Text = ""
        SerialNoR = ""
        NotesItemR = ""
    End Sub

    ''' <summary>
    ''' Copies each real row's UnitID and WarehouseID into the combo columns CmbUnitD and CmbWare,
    ''' so the grid shows names for the stored IDs.
    ''' </summary>
    Private Sub FillData()

        For Each i1 As DataGridViewRow In DGVINVOICE.Rows
            If i1.IsNewRow = False Then
                i1.Cells("CmbUnitD").Value = i1.Cells("UnitID").Value
                i1.Cells("CmbWare").Value = i1.Cells("WarehouseID").Value
            End If
        Next
        ' While the document is open for saving in salesman mode, the salesman can be changed only
        ' when the grid has no rows.
        If BtnSave.Enabled = True Then
            If RbSalesman.Checked = True Then
                If DGVINVOICE.Rows.Count > 0 Then
                    CmbNameSalesman.Enabled = False
                Else
                    CmbNameSalesman.Enabled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the index, as text, of the first grid row whose item, unit, warehouse and batch all
    ''' equal the arguments, or "" when none match or an error occurs.
    ''' </summary>
    Public Function IsValis(i As String, i1 As String, i2 As String, i3 As String) As String
        Try
            IsValis = ""
            For Each Irow As DataGridViewRow In DGVINVOICE.Rows
                If Irow.Cells("ItemID").Value = i And Irow.Cells("UnitID").Value = i1 And Irow.Cells("WareHouseID").Value = i2 And Irow.Cells("BatchNo").Value = i3 Then
                    IsValis = Irow.Cells("ItemID").RowIndex.ToString
                    Exit Function
                End If
            Next
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Checks the pending line in a fixed order and stops at the first failure; it returns True
    ''' only when every check passes, including the GetQuantity stock check at the end.
    ''' </summary>
    Public Function ValidationsData() As Boolean
        ValidationsData = True
        If Clsmain.GetEnter4("Items", "ItemID", "ItemID", CmbItemNo.Text) = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            ValidationsData = False
            Exit Function
        End If
        ' Items with a positive GetCountTypeItems count are refused on this document.
        If Clsmain.GetCountTypeItems(CmbItemNo.Text) > 0 Then
            MessageBox.Show(Clsmain.GetMsg("NotAddItemsGood"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            ValidationsData = False
            Exit Function
        End If

        If CmbNameSalesman.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectSalesmanN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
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
        ' A GetActiveItemsW result of "1" for this item, warehouse, branch and batch means it is
        ' stopped there.
        If Clsmain.GetActiveItemsW(CmbItemNo.Text, CmbWarehoseName.SelectedValue, BranchID, CmbBatchNo.SelectedValue) = "1" Then
            MessageBox.Show(Clsmain.GetMsg("ItemStop"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            ValidationsData = False
            Exit Function
        End If
        If Val(TxtQty.Text) <= 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehoseName.Focus()
            ValidationsData = False
            Exit Function
        End If


        If Val(TxtPrice.Text) < 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterPriceItemN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQty.Focus()
            ValidationsData = False
            Exit Function
        End If

        ' A zero QuantityFull is rejected here, so GetQuantity never divides by it when called
        ' below.
        If Val(TxtQtyFill.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("NotAddQuelZeroN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQtyFill.Focus()
            ValidationsData = False
            Exit Function
        End If


        ' GetQuantity returns True when the requested quantity exceeds what is available, so True
        ' here means the line fails.
        If GetQuantity() = True Then
            ValidationsData = False
            TxtQty.Focus()
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Runs only in salesman mode; it returns True, after showing the available amount, when TxtQty
    ''' exceeds that amount, and returns False otherwise or on any error.
    ''' </summary>
    Public Function GetQuantity()
        GetQuantity = False
        If RbSalesman.Checked = True Then
            Dim AutalyR As String = ""
            Dim QtySalesman = ""
            Dim OneRowSalesman As String = "0"
            If X = False Then
                ' Available is the salesman's holding from TestQuantitySalesman minus SumQty for
                ' this item and warehouse.
                AutalyR = Clsmain.TestQuantitySalesman(CmbItemNo.Text, BranchID, CmbNameSalesman.SelectedValue) - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue))
            ElseIf X = True Then
                ' In edit mode the document's own saved quantity for this item, warehouse and
                ' batch is added back.
                AutalyR = (Clsmain.TestQuantitySalesman(CmbItemNo.Text, BranchID, CmbNameSalesman.SelectedValue) - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue))) + Clsmain.GetQuantityCurrentInvoice(CmbItemNo.Text, CmbWarehoseName.SelectedValue, TxtID.Text, CmbBatchNo.SelectedValue)
            End If

            Try
                If Val(TxtQtyFill.Text) = 0 Then
                Else
                    ' Converts to the entered unit by dividing by QuantityFull and rounding to 2
                    ' places; for example (100 − 20) / 12 = 6.67, so a quantity of 7 is refused
                    ' and 6 is accepted.
                    OneRowSalesman = Math.Round(Val(Val(AutalyR) / Val(TxtQtyFill.Text)), 2)
                End If
                If Val(TxtQty.Text) > Val(OneRowSalesman) Then
                    MessageBox.Show(Clsmain.GetMsg("NotQtyINWarSalesmanN") & vbCrLf & Clsmain.GetMsg("AtualQtyN") & OneRowSalesman, Clsmain.GetMsg("HeaderRepN"))
                    Return True
                End If
            Catch ex As Exception
            End Try
        End If

    End Function

    ''' <summary>
    ''' Writes the entry controls into grid row ROW and then clears them; any error is swallowed and
    ''' the row may be left partly updated.
    ''' </summary>
    Public Function EditInvoice(ROW As Integer)
        Try
            ' With DeleteROW set, the user is correcting a chosen row, so Quantity is replaced;
            ' otherwise the call merges a matching line and Quantity is added below.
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
                ' TotalDetails and NetDetails are both Quantity × Price rounded to 4 places; no
                ' discount is applied on this path.
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 4)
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
                ' Merge case: for example, an existing quantity of 3 plus an entered 2 at price
                ' 1.5 gives Quantity 5 and Total 7.5.
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = DGVINVOICE.Rows(ROW).Cells("Quantity").Value + Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 4)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 4)
                DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR
            End If


            ClearText()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Adds or updates one line from the entry controls, then refreshes totals and the combo
    ''' columns and resets the row-edit state.
    ''' </summary>
    Private Sub BtnAddItem_Click(sender As Object, e As EventArgs) Handles BtnAddItem.Click

        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
            Exit Sub
        End If
        Dim ROW As Integer = 0
        Try

            ' Items flagged with StatusSerialNo open the serial-number dialog before validation.
            If Clsmain.GetEnter4("Items", "StatusSerialNo", "ItemID", CmbItemNo.Text) = "True" Then
                Dim F As New FrmInvoiceSerialNo
                F.ShowDialog()
            End If

            If ValidationsData() = True Then
                ' A pending row edit overwrites that row; DeleteROW stays non-empty, so the
                ' merge-or-append branch below is skipped for this click.
                If DeleteROW <> "" Then
                    EditInvoice(DeleteROW)
                End If

                If DeleteROW = "" Then
                    ' When no row has the same item, unit, warehouse and batch, a new DataRow is
                    ' appended with bonus, discount, offer and product fields set to 0.
                    If IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue) = "" Then
                        Dim DR As DataRow = Tb.NewRow
                        DR("ItemID") = CmbItemNo.Text
                        If CmbBatchNo.SelectedValue = "" Then
                            DR("CmbItemNameD") = CmbItemName.Text
                        Else

                            DR("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                        End If
                        DR("UnitID") = CmbUnitName.SelectedValue
                        DR("WarehouseID") = CmbWarehoseName.SelectedValue
                        DR("QuantityBouns") = 0
                        DR("Quantity") = Val(TxtQty.Text)
                        DR("Price") = Math.Round(Val(TxtPrice.Text), 4)
                        DR("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 4)
                        DR("DiscountDetails") = 0
                        DR("NetDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 4)
                        DR("QuantityFull") = Val(TxtQtyFill.Text)
                        DR("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 4)
                        DR("OfferItem") = 0
                        DR("ProductItem") = 0
                        DR("SerialNo") = SerialNoR
                        DR("NotesItem") = NotesItemR
                        DR("BatchNo") = CmbBatchNo.SelectedValue
                        Tb.Rows.Add(DR)
                        ' Rebinds the grid to Tb and moves the current cell to the new last row.
                        DGVINVOICE.DataSource = Tb
                        ClearText()
                        CmbItemNo.Focus()
                        Call MoveRow()
                    Else
                        ' An identical line already exists, so its quantity is increased instead
                        ' of adding a duplicate row.
                        EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue))
                    End If
                End If
                CmbItemNo.Focus()
                SUMTotal()
                FillData()
                ' Clearing DeleteROW ends row editing, so the next add goes through the
                ' merge-or-append path again.
                DeleteROW = ""
                LblBatchNo.Visible = False
                CmbBatchNo.Visible = False
            End If


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Selects the first cell of the last grid row, if there is one; any error is ignored.
    ''' </summary>
    Private Sub MoveRow()
        Dim rowIndex As Integer
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                rowIndex = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE(0, rowIndex)
            End If

        Catch ex As Exception
        End Try
    End Sub

End Class
