' Holds the editing side of a form that records stock lines issued to either a salesman or a
' cost-center account: entering edit mode, validating the document header before it is saved,
' undoing edits, and checking and writing individual item lines into the DGVINVOICE grid. The
' form-level X flag is set to True by BTNEDITRECORD and reset by BTNUNDORECORD, and BTNEDITRECORD
' snapshots the date, total and row count into DateBefer, AmountBefer and RecordBefer. Line entry
' runs ValidationsData, which loads item data into ClsItem for its later checks, and then
' EditInvoice. EditInvoice reads DeleteROW to choose between replacing a row's quantity and adding
' to it; SumQty reads DeleteROW to skip the row being edited.
Partial Public Class FrmSalemanIncomingStocks
    Inherits System.Windows.Forms.Form

#Region "Editing RecordsData"
    ''' <summary>
    ''' Edit mode needs a loaded document number. Users without permission 581 must pass the PIN
    ''' dialog, and a P of 0 from that dialog aborts before any state changes.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        Else

            If ClsPer.HasPermission(PermissionString, 581) = False Then
                Dim Per As New Classes.FrmConfimPasswordPIN()
                Per.ShowDialog()
                If Per.P = 0 Then Exit Sub
            End If
            ' X is set before the buttons are disabled and the salesman or cost-center fields are
            ' configured, and BTNUNDORECORD sets it back to False.
            X = True
            BtnEnableFalse()
            If RbSalesman.Checked = True Then
                TypeSalesman()
            Else
                TypeCostCenter()
            End If
            Me.CmbItemNo.Focus()
            ' These values are captured after edit mode is entered, so they hold the document as
            ' it was loaded, before the user changes anything.
            DateBefer = DTInvoice.Text
            AmountBefer = TxtTotal.Text
            RecordBefer = Me.DGVINVOICE.Rows.Count
        End If
    End Sub
    ''' <summary>
    ''' Validates the header. It returns False at the first failing check, after showing a message
    ''' and usually focusing the offending control, so the checks only report one problem at a time.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True
        If Not IsNumeric(TxtInvoiceNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            Return False
        End If
        If IsDate(DTInvoice.Text) = False Then
            DTInvoice.Focus()
            Return False
        End If
        ' The salesman branch needs a selected salesman (a SelectedValue of "0" means none), a
        ' nonzero GetSalesmanHisGoods result for the branch, and a nonzero account from both
        ' GetAccountPost(11) and the salesman's AccID.
        If Me.RbSalesman.Checked = True Then
            If Me.CmbNameSalesman.SelectedValue = "0" Then
                MessageBox.Show(Clsmain.GetMsg("SelectSalesmanN"), Clsmain.GetMsg("HeaderRepN"))
                Me.CmbNameSalesman.Focus()
                Return False
            End If
            If Clsmain.GetSalesmanHisGoods(Me.CmbNameSalesman.SelectedValue, BranchID) = 0 Then
                MessageBox.Show(Clsmain.GetMsg("SelectTypeSalesmanN"), Clsmain.GetMsg("HeaderRepN"))
                Return False
            End If

            If Clsmain.GetAccountPost(11) = "0" Or Clsmain.GetEnter6("SalesManInfo", "AccID", "SalesManCode", Me.CmbNameSalesman.SelectedValue, "BranchID", BranchID) = "0" Then
                Validations = False
                MessageBox.Show(Clsmain.GetMsg("SelectAccInventoryN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Function
            End If

        Else
            ' The account branch needs only the chosen account and the GetAccountPost(11) account.
            If Me.CmbAccountName.SelectedValue = "0" Then
                MessageBox.Show(Clsmain.GetMsg("SelectAccOperating"), Clsmain.GetMsg("HeaderRepN"))
                CmbAccountName.Focus()
                Return False
            End If

            If Clsmain.GetAccountPost(11) = "0" Then
                Validations = False
                MessageBox.Show(Clsmain.GetMsg("SelectAccInventoryN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Function
            End If


        End If
        'Chick On Date  With Year
        If Me.DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or Me.DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
            DTInvoice.Focus()
            Return False

        End If
        ' For type 1, the query looks for another type-return document of FrmValue 4 in this
        ' branch whose DateGr or DateEnd falls between the document date and TxtDtTo. Any ID it
        ' finds (a result other than "0") is shown in the message and blocks the save. Single
        ' quotes in TxtDtTo are doubled before being inserted into the SQL text.
        If Val(Me.TxtType.Text) = 1 Then
            Dim C As String
            C = Clsmain.MaxAccount("Select InvoiceID from AllInvoices Where FrmValue=4 And BranchID=" & BranchID & " And TypeReturn=1 And InvoiceID<>" & TxtInvoiceNo.Text & " and (DateGr BETWEEN '" & DTInvoice.Text & "' And '" & Replace(TxtDtTo.Text, "'", "''") & "' Or DateEnd BETWEEN '" & DTInvoice.Text & "' And '" & Replace(TxtDtTo.Text, "'", "''") & "') ")
            If C <> "0" Then
                MessageBox.Show(Clsmain.GetMsg("TransferCollectingItems") & vbNewLine & C, Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceNo.Focus()
                Return False
            End If
        End If
        ' An editable number is being typed for a new document, so a count other than "0" for that
        ' number in this branch and financial year rejects it.
        If Me.TxtInvoiceNo.ReadOnly = False Then
            If Clsmain.GetCount9("AllInvoices", "FrmValue", 4, "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) = "0" Then

            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceNo.Focus()
                Return False
            End If
        End If

        ' The cost center is mandatory only when the SelectCostCenterID setting is the string
        ' "True".
        If SelectCostCenterID = "True" And Me.CmbCostCenter.SelectedValue = "0" Then
            MessageBox.Show(Clsmain.GetMsg("SelectCostCenter"), Clsmain.GetMsg("HeaderRepN"))
            Me.CmbCostCenter.Focus()
            Return False
        Else

        End If
    End Function
#End Region

#Region "Undo RecordsData"
    Private Sub BTNUNDORECORD()
        Dim MSG As String
        ' The answer is compared with vbYes. Only Yes sets X back to False and passes control to
        ' BTNENABLEDTRUE and BTNLASTRECORD; No leaves the form in edit mode.
        MSG = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If MSG = vbYes Then
            'Change Value After Refresh Form
            X = False
            BTNENABLEDTRUE()
            BTNLASTRECORD()

        End If
    End Sub
#End Region

#Region "ButtonsTools"
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
#End Region
    ''' <summary>
    ''' Also clears the per-line serial and note buffers, so the next line entered does not inherit
    ''' the previous line's SerialNoR or NotesItemR.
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
    ''' Copies the stored UnitID and WarehouseID into the combo-box columns so each row shows its
    ''' unit and warehouse. The grid's new-row placeholder is skipped.
    ''' </summary>
    Private Sub FillData()
        For Each Rowsi As DataGridViewRow In DGVINVOICE.Rows
            If Not Rowsi.IsNewRow Then
                Rowsi.Cells("CmbUnitD").Value = Rowsi.Cells("UnitID").Value
                Rowsi.Cells("CmbWare").Value = Rowsi.Cells("WarehouseID").Value
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns, as a string, the row index of the first row matching item, unit, warehouse and
    ''' batch, or "" if none matches. An exception during the scan leaves the result as it was at
    ''' that point.
    ''' </summary>
    Function IsValis(ByVal i As String, ByVal i1 As String, ByVal i2 As String, ByVal i3 As String) As String
        Try
            IsValis = ""
            For Each Rows1 As DataGridViewRow In DGVINVOICE.Rows
                If Rows1.Cells("ItemID").Value = i And Rows1.Cells("UnitID").Value = i1 And Rows1.Cells("WareHouseID").Value = i2 And Rows1.Cells("BatchNo").Value = i3 Then
                    IsValis = Rows1.Cells("ItemID").RowIndex.ToString
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' The item lookup must run first, because every later check reads fields it fills in ClsItem.
    ''' The typed item code is then replaced by the resolved ItemCodeID, and an empty ID means the
    ''' item was not found.
    ''' </summary>
    Function ValidationsData() As Boolean
        ClsItem.GetItemsUintPrice(Me.CmbItemNo.Text, Me.CmbUnitName.SelectedValue, BranchID, 0, "3")
        Me.CmbItemNo.Text = ClsItem.ItemCodeID
        ValidationsData = True
        If ClsItem.ItemCodeID = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            Return False
        End If

        If ClsItem.ItemStats = "1" Then
            MessageBox.Show(Clsmain.GetMsg("NotAddItemsGood"), Clsmain.GetMsg("HeaderRepN"))
            Me.CmbItemNo.Focus()
            Return False
        End If

        ' The salesman name text is checked here whichever of the salesman or cost-center options
        ' is chosen.
        If Me.CmbNameSalesman.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectSalesmanN"), Clsmain.GetMsg("HeaderRepN"))
            Me.TxtInvoiceNo.Focus()
            Return False
        End If
        If Len(Me.CmbItemName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            Return False
        End If

        If Len(Me.CmbUnitName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN"))
            CmbUnitName.Focus()
            Return False
        End If

        If Len(Me.CmbWarehoseName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehoseName.Focus()
            Return False
        End If

        If Clsmain.GetActiveItemsW(Me.CmbItemNo.Text, Me.CmbWarehoseName.SelectedValue, BranchID, Me.CmbBatchNo.SelectedValue) = "1" Then
            MessageBox.Show(Clsmain.GetMsg("ItemStop"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            Return False
        End If
        ' Quantity must be above zero, which also keeps the division in the cost check below from
        ' dividing by zero. A price of zero is allowed, but a negative price is not.
        If Val(Me.TxtQty.Text) <= 0 Then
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
            Me.TxtQtyFill.Focus()
            Return False
        End If

        ' The unit net (net total divided by quantity, rounded to 2 places) is compared with the
        ' item cost rounded to 2 places. For example, net 20 for 4 units gives 5.00; against a
        ' cost of 5.50 it is below cost. Permission 287 allows a Yes/No override, and without it
        ' the line is rejected.
        If Math.Round(Val(Me.TxtNetItems.Text) / Val(TxtQty.Text), 2) < Math.Round(Val(ClsItem.ItemCostPrice), 2) Then
            If ClsPer.HasPermission(PermissionString, 287) = True Then
                Dim Msg1 As String
                Msg1 = MessageBox.Show(Clsmain.GetMsg("EnterCostN") & vbNewLine & Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If Msg1 = vbYes Then
                Else
                    Return False
                End If
            Else
                MessageBox.Show(Clsmain.GetMsg("EnterCostN"), Clsmain.GetMsg("HeaderRepN"))
                TxtPrice.Focus()
                Return False

            End If
        End If

        ' A price below the salesman minimum can be confirmed only with permission 632. Answering
        ' No resets the price to the minimum, rounded to 4 places, and still rejects the line so
        ' the user can re-submit.
        If Math.Round(Val(TxtPrice.Text), 2) < Math.Round(Val(ClsItem.ItemSalesmanPrice), 2) Then
            If ClsPer.HasPermission(PermissionString, 632) = True Then
                Dim Msg1 As String
                Msg1 = MessageBox.Show(Clsmain.GetMsg("MinPrice") & vbNewLine & Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If Msg1 = vbYes Then
                Else
                    TxtPrice.Text = Math.Round(Val(ClsItem.ItemSalesmanPrice), 4)
                    Return False
                End If
            Else
                MessageBox.Show(Clsmain.GetMsg("MinPrice"), Clsmain.GetMsg("HeaderRepN"))
                TxtPrice.Focus()
                Return False

            End If
        End If


        ' Items of type 1 or 6 skip the stock check. For other types, a True result from
        ' GetQuantity rejects the line.
        If ClsItem.ItemType <> 1 And ClsItem.ItemType <> 6 Then
            If GetQuantity() = True Then
                ValidationsData = False
                Me.TxtQty.Focus()
                Exit Function
            End If
        Else

        End If

        Exit Function
    End Function

    ''' <summary>
    ''' Totals base quantities (Quantity times QuantityFull) over rows with the same item, warehouse
    ''' and batch, skipping the row whose index equals DeleteROW. Unit is not compared. For example,
    ''' rows of 2 × 12 and 1 × 12 give 36.
    ''' </summary>
    Function SumQty(ByVal i As String, ByVal i1 As String, ByVal i2 As String)
        Try

            SumQty = 0
            For Each Rows1 As DataGridViewRow In DGVINVOICE.Rows
                If DeleteROW <> Rows1.Cells("ItemID").RowIndex.ToString Then

                    If Rows1.Cells("ItemID").Value = i And Rows1.Cells("WareHouseID").Value = i1 And Rows1.Cells("BatchNo").Value = i2 Then
                        SumQty = (Val(Rows1.Cells("Quantity").Value) * Val(Rows1.Cells("QuantityFull").Value)) + Val(SumQty)
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' When DeleteROW is set, the row being edited gets the entry quantity in place of its old one.
    ''' Otherwise the entry quantity is added to the row's existing quantity, so 5 plus an entry of
    ''' 3 becomes 8.
    ''' </summary>
    Function EditInvoice(ByVal ROW As Integer)
        Try
            If DeleteROW <> "" Then
                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = Me.CmbItemNo.Text
                If Me.CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = Me.CmbItemName.Text
                Else
                    ' The batch is appended to the displayed name with " # " only when a batch is
                    ' selected.
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = Me.CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                End If
                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = Me.CmbUnitName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = Me.CmbWarehoseName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = Me.CmbBatchNo.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Val(Me.TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 4)
                ' Total and net are both quantity times price, rounded to 4 places, with no
                ' discount step. For example, 8 × 2.5 gives 20 in each.
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                ' The cost price is looked up again with type code 2 rather than taken from
                ' ClsItem.
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 4)
                DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR
            Else
                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = Me.CmbItemNo.Text
                If Me.CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = Me.CmbItemName.Text
                Else
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = Me.CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                End If
                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = Me.CmbUnitName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = Me.CmbWarehoseName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = Me.CmbBatchNo.SelectedValue
                ' This sum uses the raw cell value plus Val of the entry text. Price and the
                ' QuantityFull factor are overwritten with the entry values, not combined.
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = DGVINVOICE.Rows(ROW).Cells("Quantity").Value + Val(Me.TxtQty.Text)
                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 4)
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 4)
                DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR
            End If
            ' ClearText runs only after the row has been written successfully. An exception skips
            ' it, so the entry fields keep their values.
            ClearText()
        Catch ex As Exception

        End Try
    End Function
End Class
