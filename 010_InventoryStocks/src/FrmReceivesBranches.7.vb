' Drives the edit, undo and line-entry steps of a form that receives stock sent from another
' branch, working on the DGVINVOICE grid and shared ModInventory settings. BTNEDITRECORD checks
' permission, sets X to True and stores the document's date, total and row count in ModInventory
' before changes begin; BTNUNDORECORD reverses this after confirmation. Validations checks the
' whole document before saving and calls ValtionItemUnitFound for every grid row. ValidationsData
' checks one entry line; IsValis, SumQty and EditInvoice then find, total and write grid rows.
' DeleteROW decides whether EditInvoice replaces or adds to a row's quantity.
Partial Public Class FrmReceivesBranches
    Inherits System.Windows.Forms.Form

    Private Sub BTNEDITRECORD()
        ' A document must already be loaded into TxtInvoiceNo before editing can start.
        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        ' Users without permission 581 must pass the PIN dialog, and editing stops if its P value
        ' comes back 0.
        If Not ClsPer.HasPermission(ModInventory.PermissionString, 581) Then
            Dim frmPassword As New Classes.FrmConfimPasswordPIN
            frmPassword.ShowDialog()
            If frmPassword.P = 0 Then Exit Sub
        End If

        X = True
        BtnEnableFalse()
        ' The date, total and row count are taken before any change so ModInventory keeps the
        ' document's values from before the edit.
        ModInventory.DateBefer = DTInvoice.Text
        ModInventory.AmountBefer = TxtTotal.Text
        ModInventory.RecordBefer = DGVINVOICE.Rows.Count
    End Sub
    Private Sub CmbUpdatePrice_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbUpdatePrice.SelectedIndexChanged
        ' Only the first entry in CmbUpdatePrice turns on BtnEditPrice; every other choice turns
        ' it off.
        If CmbUpdatePrice.SelectedIndex = 0 Then
            BtnEditPrice.Enabled = True
        Else
            BtnEditPrice.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Queries UnitsItems once per grid row for the row's item and unit in the current branch and
    ''' collects every row whose pair is missing, so one message lists them all. The Boolean result
    ''' is stored as the String "True" or "False", which Validations turns back into a Boolean with
    ''' CBool.
    ''' </summary>
    Public Function ValtionItemUnitFound() As String
        Try
            ValtionItemUnitFound = True
            Dim T As String = ""
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If Clsmain.MaxAccount("Select  Count(*) from UnitsItems where ItemID=N'" & Replace(Convert.ToString(r.Cells("ItemID").Value), "'", "''") & "' and UnitID=" & r.Cells("UnitID").Value & " and BranchID=" & ModInventory.BranchID & "") = "0" Then
                    ValtionItemUnitFound = False
                    ' Each missing pair adds a new line of the form ItemID:name to the message
                    ' text.
                    T = T & vbCr & r.Cells("ItemID").Value.ToString() & ":" & r.Cells("CmbItemNameD").Value.ToString()
                End If
            Next
            If T <> "" Then
                MessageBox.Show(Clsmain.GetMsg("NotRceivQty") & vbCr & T, Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Runs the checks in order and stops at the first failure, usually moving focus to the field
    ''' at fault. It returns True only if every check passes, because the result is set to True at
    ''' the start.
    ''' </summary>
    Public Function Validations() As Boolean
        Validations = True

        If Not IsNumeric(TxtInvoiceNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            Return False
        End If
        If Val(TxtTransferNo.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoTN"), Clsmain.GetMsg("HeaderRepN"))
            TxtTransferNo.Focus()
            Return False
        End If

        If CmbBranchFrom.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("BranchFromN"), Clsmain.GetMsg("HeaderRepN"))
            CmbBranchFrom.Focus()
            Return False
        End If

        ' Both posting account 10 and the source branch's BWAccID have to be set; a "0" from
        ' either lookup blocks the save.
        If Clsmain.GetAccountPost(10) = "0" Or Clsmain.GetEnter6("BranchsAndWarehouse", "BWAccID", "BWCode", CmbBranchFrom.SelectedValue, "BWType", 0) = "0" Then
            Validations = False
            MessageBox.Show(Clsmain.GetMsg("InventoryAccInOutN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Function
        End If

        If Not IsDate(DTInvoice.Text) Then
            DTInvoice.Focus()
            Return False
        End If

        ' The per-row unit check runs before the date checks, so a missing unit is reported even
        ' when the date is also wrong.
        If Not CBool(ValtionItemUnitFound()) Then
            Return False
        End If

        ' The date has to fall between the start and end dates of the current financial year.
        If DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", ModInventory.FinancialID) Or DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", ModInventory.FinancialID) Then
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
            DTInvoice.Focus()
            Return False
        End If
        ' An editable number means a new document, so the number must not already exist for form
        ' type 6 in this branch and financial year.
        If TxtInvoiceNo.ReadOnly = False Then
            If Clsmain.GetCount9("AllInvoices", "FrmValue", 6, "BranchID", ModInventory.BranchID, "FinancialID", ModInventory.FinancialID, "InvoiceID", TxtInvoiceNo.Text) <> "0" Then
                MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceNo.Focus()
                Return False
            End If
        End If

        If Val(TxtTransferNo.Text) > 0 Then
            ' Looks for another form-6 document in this year and branch that already received the
            ' same transfer number from the same source branch (stored in QutationID). The current
            ' document's own InvoiceID is excluded, so saving it again does not clash with itself.
            ' Any result other than "0" is shown as the clashing document number.
            Dim I As String = Clsmain.MaxAccount("Select InvoiceID from AllInvoices where ReturnInvoiceID='" & Replace(TxtTransferNo.Text, "'", "''") & "' And FinancialID=" & ModInventory.FinancialID & " And QutationID=" & CmbBranchFrom.SelectedValue & " And BranchID=" & ModInventory.BranchID & " and  FrmValue=6 and InvoiceID<>" & Val(TxtInvoiceNo.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "")
            If I <> "0" Then
                MessageBox.Show(Clsmain.GetMsg("TransferFoundNoN") & I, Clsmain.GetMsg("HeaderRepN"))
                Return False
            End If
        End If

        ' A cost center is required only when the SelectCostCenterID setting is the string "True".
        If ModInventory.SelectCostCenterID = "True" And CmbCostCenter.SelectedValue = "0" Then
            MessageBox.Show(Clsmain.GetMsg("SelectCostCenter"), Clsmain.GetMsg("HeaderRepN"))
            CmbCostCenter.Focus()
            Return False
        End If

    End Function
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub
    Private Sub BTNUNDORECORD()
        ' The user confirms first; on Yes, X is set back to False, the buttons are re-enabled, the
        ' fields are cleared, the document list is reloaded and the last record is shown.
        Dim strMsg As String = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If strMsg = vbYes Then
            X = False
            BTNENABLEDTRUE()
            CLEARDATA()
            LoadDispayInvoices()
            BTNLASTRECORD()
        End If
    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Sub ClearText()
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        TxtQty.Text = ""
        TxtPrice.Text = ""
        TxtNetItems.Text = ""
        ' The serial and note values are cleared as well, so the next line entered does not pick
        ' up the previous line's serial number or notes.
        ModInventory.SerialNoR = ""
        ModInventory.NotesItemR = ""
    End Sub
    Private Sub FillData()
        ' The ID columns are copied into the combo columns so those cells show the stored unit and
        ' warehouse; the new-row placeholder is skipped because it holds no values.
        For Each r As DataGridViewRow In DGVINVOICE.Rows
            If Not r.IsNewRow Then
                r.Cells("CmbUnitD").Value = r.Cells("UnitID").Value
                r.Cells("CmbWare").Value = r.Cells("WarehouseID").Value
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns the row index, as a string, of the first row matching item, unit, warehouse and
    ''' batch, or an empty string when no row matches.
    ''' </summary>
    Public Function IsValis(i As String, i1 As String, i2 As String, i3 As String) As String
        Try
            IsValis = ""
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If r.Cells("ItemID").Value = i And r.Cells("UnitID").Value = i1 And r.Cells("WareHouseID").Value = i2 And r.Cells("BatchNo").Value = i3 Then
                    IsValis = r.Cells("ItemID").RowIndex.ToString
                    Exit Function
                End If
            Next
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Adds up base quantities (Quantity × QuantityFull) for one item, warehouse and batch across
    ''' every unit. The row whose index equals DeleteROW is left out, so the line being edited is
    ''' not counted twice. Example: rows 2×12 and 1×1 give 25.
    ''' </summary>
    Public Function SumQty(i As String, i1 As String, i2 As String)
        Try
            SumQty = 0
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If DeleteROW <> r.Cells("ItemID").RowIndex.ToString Then
                    If r.Cells("ItemID").Value = i And r.Cells("WareHouseID").Value = i1 And r.Cells("BatchNo").Value = i2 Then
                        SumQty = Val(r.Cells("Quantity").Value) * Val(r.Cells("QuantityFull").Value) + Val(SumQty)
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Function
    Public Function ValidationsData() As Boolean
        ValidationsData = True
        ' The item number has to exist in Items before anything else is checked.
        If Clsmain.GetEnter4("Items", "ItemID", "ItemID", Me.CmbItemNo.Text) = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            Return False
        End If

        ' Items for which GetCountTypeItems returns a count above zero cannot be added to this
        ' document.
        If Clsmain.GetCountTypeItems(CmbItemNo.Text) > 0 Then
            MessageBox.Show(Clsmain.GetMsg("NotAddItemsGood"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            Return False
        End If
        If Len(Me.CmbItemName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            Me.CmbItemName.Focus()
            Return False
        End If

        If Len(Me.CmbUnitName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN"))
            Me.CmbUnitName.Focus()
            Return False
        End If

        If Len(Me.CmbWarehoseName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN"))
            Me.CmbWarehoseName.Focus()
            Return False
        End If

        ' A result of "1" blocks the item for this warehouse, branch and batch.
        If Clsmain.GetActiveItemsW(Me.CmbItemNo.Text, CmbWarehoseName.SelectedValue, ModInventory.BranchID, CmbBatchNo.SelectedValue) = "1" Then
            MessageBox.Show(Clsmain.GetMsg("ItemStop"), Clsmain.GetMsg("HeaderRepN"))
            Me.CmbItemNo.Focus()
            Return False
        End If

        ' Quantity must be positive and the conversion factor nonzero; a price of zero is
        ' accepted, but a negative price is not.
        If Val(TxtQty.Text) <= 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN"))
            Me.CmbWarehoseName.Focus()
            Return False
        End If
        If Val(TxtPrice.Text) < 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterPriceItemN"), Clsmain.GetMsg("HeaderRepN"))
            Me.TxtQty.Focus()
            Return False
        End If
        If Val(TxtQtyFill.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("NotAddQuelZeroN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQtyFill.Focus()
            Return False
        End If

    End Function
    ''' <summary>
    ''' Writes the entry fields into grid row ROW and then clears the fields. When DeleteROW is set,
    ''' the row's quantity is replaced; otherwise the entered quantity is added to what the row
    ''' already holds.
    ''' </summary>
    Public Function EditInvoice(ROW As Integer)
        Try
            If DeleteROW <> "" Then
                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text

                If CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
                Else
                    ' When a batch is chosen, it is added to the shown name after " # ".
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                End If
                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 4)
                ' TotalDetails and NetDetails both get Quantity × Price, rounded to 4 places;
                ' nothing is deducted to make them differ.
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                ' The cost price comes from PricsItems using option 2 for the item, unit and
                ' branch, rounded to 4 places.
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, ModInventory.BranchID, 2)), 4)
                DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = ModInventory.SerialNoR
                DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = ModInventory.NotesItemR

            Else

                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                If CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
                Else
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text & " # " & (CmbBatchNo.SelectedValue)
                End If
                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue
                ' The quantity is added, not replaced. Example: a row holding 3 with 2 entered
                ' becomes 5, and at a price of 1.5 the total is 7.5.
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = DGVINVOICE.Rows(ROW).Cells("Quantity").Value + Val(TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 4)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, ModInventory.BranchID, 2)), 4)
                DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = ModInventory.SerialNoR
                DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = ModInventory.NotesItemR
            End If
            ' Clearing the fields and ModInventory's serial and note values after writing stops
            ' them from being applied to the next row.
            ClearText()
        Catch ex As Exception

        End Try
    End Function

End Class
