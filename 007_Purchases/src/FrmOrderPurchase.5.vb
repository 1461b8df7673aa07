' Runs the purchase order form's line-item grid and its record lifecycle: loading a grid line back
' into the entry controls, removing lines, recomputing totals, spreading a header discount over
' the lines, keyboard shortcuts, switching between browse and edit modes, starting a new order and
' deleting a stored one. BtnSave.Enabled acts as the edit-mode flag that most handlers check
' before changing data. Form fields carry state between methods: DeleteROW holds the clicked row,
' SerialNoR and NotesItemR pass a line's serials and notes to the serial dialog and back, T0 and
' T1 accumulate untaxed and taxed subtotals, and ProTax scales item tax rates. Every grid change
' ends in SUMTotal, which rebuilds all footer totals from the rows.
Imports Classes
Imports BasicData
Imports Inventory_Stocks
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports Accounting
Partial Public Class FrmOrderPurchase
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' GetItemsUintPrice must run first, because the ClsItem properties read below hold its result
    ''' for this item, unit and branch. The line tax rate is the item rate times ProTax, which
    ''' NEWRECORD sets to "1", so a 15 rate stays 15. TaxPerOld keeps the rate before that
    ''' multiplication.
    ''' </summary>
    Private Sub CmbUnitName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        ClsItem.GetItemsUintPrice(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 1, "5")
        TxtQtyFill.Text = Val(ClsItem.ItemQtyFill)
        TxtPrice.Text = Math.Round(Val(ClsItem.ItemSalesPrics), 4)
        TxtCostPrice.Text = Math.Round(Val(ClsItem.ItemCostPrice), 4)
        TxtTaxCode.Text = ClsItem.ItemTaxCode
        TxtTaxPerItem.Text = Val(ClsItem.ItemTaxPer) * Val(ProTax)
        TaxPerOld = Val(ClsItem.ItemTaxPer)
    End Sub

    ''' <summary>
    ''' Clicks only change data in edit mode. DeleteROW keeps the row index as a string, and
    ''' RemoveAt converts it back. After a removal, totals, unit summaries and the unit grid are
    ''' rebuilt and the entry controls are cleared.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            If BtnSave.Enabled = True Then
                DeleteROW = ""
                DeleteROW = e.RowIndex.ToString()
                If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                    Dim CEInt As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
                    If CEInt = MsgBoxResult.Yes Then
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        SUMTotal()
                        FillData()
                        SumUnitItems()
                        ClearText()
                        DeleteROW = ""
                        FillGridUnit()
                        CmbItemNo.Focus()
                    End If
                Else
                    ' Order matters here. CmbItemNo_Leave loads the item before its unit is
                    ' chosen, and the unit handler fills price, cost and tax from the item master.
                    ' The lines after it then overwrite those fields with the values stored on the
                    ' row, so the saved line wins over current master prices.
                    TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString
                    CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                    CmbItemNo_Leave(sender, e)
                    CmbUnitName.SelectedValue = DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName.SelectedValue = DGVINVOICE.CurrentRow.Cells("WarehouseID").Value.ToString
                    ' The batch list is refilled for this item, branch and warehouse before the
                    ' row's batch is selected, because the value can only be selected once it is
                    ' in the list.
                    Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                    CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString()
                    TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString
                    TxtBounsQty.Text = DGVINVOICE.CurrentRow.Cells("QuantityBouns").Value.ToString
                    TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value.ToString), 4)
                    TxtDiscountItems.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("DiscountDetails").Value.ToString), 4)
                    TxtTaxItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxDetails").Value.ToString), 4)
                    TxtTaxPerItem.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("TaxPerItem").Value.ToString), 2)
                    TxtCostPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("CostPrice").Value.ToString), 4)
                    TxtTaxCode.Text = DGVINVOICE.CurrentRow.Cells("TaxCode").Value.ToString
                    SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                    NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                    TxtQty.Focus()
                End If
            End If
            ' The serial-number column works in both modes, but the dialog is editable only while
            ' the order is in edit mode. SerialNoR and NotesItemR are loaded from the row
            ' beforehand, and whatever they hold after the modal dialog closes is written back to
            ' the row.
            If e.ColumnIndex = DGVINVOICE.Columns("BrSer").Index Then
                SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                Dim InvoiceSerialNo As New FrmInvoiceSerialNo()
                If BtnSave.Enabled = True Then
                    InvoiceSerialNo.DGVINVOICE.ReadOnly = False
                    InvoiceSerialNo.TxtNote.ReadOnly = False
                    InvoiceSerialNo.BtnSave.Enabled = True
                    InvoiceSerialNo.DGVINVOICE.AllowUserToAddRows = True
                Else
                    InvoiceSerialNo.DGVINVOICE.ReadOnly = True
                    InvoiceSerialNo.TxtNote.ReadOnly = True
                    InvoiceSerialNo.BtnSave.Enabled = False
                    InvoiceSerialNo.DGVINVOICE.AllowUserToAddRows = False
                End If

                InvoiceSerialNo.ShowDialog()
                DGVINVOICE.CurrentRow.Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.CurrentRow.Cells("NotesItem").Value = NotesItemR
                ClearText()
                CmbItemNo.Focus()
                DeleteROW = ""
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handling this event at all keeps the grid from showing its default data-error dialog. The
    ''' body itself does nothing.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            Dim Str As String = ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' PK toggles on every call. A call with PK at 0 dispatches the key and sets PK to 1, and the
    ''' next call only resets PK to 0, so a key is acted on every other time. Each shortcut fires
    ''' only when its button is enabled, so keyboard access follows the same mode rules as the
    ''' buttons.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If PK = 0 Then
            If keyData = Keys.F1 Then
                ShowProvider()
            End If
            If keyData = Keys.F8 Then
                If BtnDelete.Enabled Then
                    DELETERECORDmESSGE()
                End If
            End If
            If keyData = Keys.F2 Then
                If BtnNew.Enabled Then
                    NEWRECORD()
                End If
            End If
            If keyData = Keys.F6 Then
                If BtnUndo.Enabled Then
                    BTNUNDORECORD()
                End If
            End If
            If keyData = Keys.F7 Then
                If BtnFind.Enabled Then
                    BTNFINDRECORD()
                End If
            End If
            If keyData = Keys.F3 Then
                If BtnEdit.Enabled Then
                    BTNEDITRECORD()
                End If
            End If
            If keyData = Keys.F4 Then
                If BtnPrint.Enabled Then
                    BTNPRINTED()
                End If
            End If
            If keyData = Keys.F5 Then
                If BtnSave.Enabled Then
                    BTNSAVEANDUPDATERECORD()
                End If
            End If
            If keyData = Keys.Escape Then
                If BtnExit.Enabled Then
                    Me.Close()
                End If
            End If
            PK = 1
        Else

            PK = 0
        End If

    End Function

    ''' <summary>
    ''' Switches to browse mode: save and undo off, navigation on, the grid filling the form with
    ''' headers shown, and input boxes disabled.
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
        BtnTransfer.Enabled = True
        BtnInventoryDevice.Visible = False
        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True
        BTNCONTRALTRUE()
        EnableFalseTextBox(Me)
        ' Runs after the buttons have been enabled, so the form's permission rules have the final
        ' say over them.
        SetThisFormPermissions()
        TxtTime.Enabled = False
        DeleteROW = ""
        TxtInvoiceNo.ReadOnly = True
        TxtTaxPerItem.Visible = False
        LblPerTax.Visible = False
        LblQtyBouns.Visible = False
        TxtBounsQty.Visible = False
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False

    End Sub

    ''' <summary>
    ''' Switches to edit mode, the mirror of BTNENABLEDTRUE: only save and undo stay active, the
    ''' grid docks to the bottom without headers, and input boxes are enabled.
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
            BtnTransfer.Enabled = False
            BtnInventoryDevice.Visible = True
            DGVINVOICE.Dock = DockStyle.Bottom
            DGVINVOICE.ColumnHeadersVisible = False
            BTNCONTRALFALSE()
            EnableTrueTextBox(Me)
            TxtTaxPerItem.ReadOnly = True
        ' NEWRECORD makes the invoice number editable just before calling this, so without
        ' permission 710 it is locked again here. The date and bonus quantity follow permissions
        ' 711 and 660.
        If ClsPer.HasPermission(PermissionString, 710) = "False" Then
            TxtInvoiceNo.ReadOnly = True
        End If
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 711)
        TxtBounsQty.Enabled = ClsPer.HasPermission(PermissionString, 660)
            TxtTime.Enabled = False
            ClearText()
            TxtTaxPerItem.Visible = False
            LblPerTax.Visible = False
            LblQtyBouns.Visible = False
            TxtBounsQty.Visible = False
            LblBatchNo.Visible = False
            CmbBatchNo.Visible = False
            ' A non-"0" CostCenterPosID forces and locks the cost center. NEWRECORD clears X
            ' before calling this, so a new order gets the preset value or 0. While X is True, the
            ' current selection is kept.
            If CostCenterPosID <> "0" Then
                If X = False Then
                    CmbCostCenter.SelectedValue = CostCenterPosID
                End If
                Me.CmbCostCenter.Enabled = False
            Else
                If X = False Then
                    Me.CmbCostCenter.SelectedValue = 0
                End If
            End If
    End Sub

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub

    ''' <summary>
    ''' Puts the name of the user found in UsersData for UserIDR into the form title, only once an
    ''' invoice number exists. Lookup errors are ignored.
    ''' </summary>
    Public Sub PostGaid(ByVal UserIDR As String)
        Try
            If TxtInvoiceNo.Text <> "" Then
                Me.Text = Clsmain.GetMsg("OrderPurchase") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Two numbers are generated. TxtID is the next InvoiceCode across AllInvoices, and
    ''' TxtInvoiceNo is the next InvoiceID among rows with FrmValue 11 for the current branch and
    ''' financial year, so visible numbering restarts per branch and year. Both are set before
    ''' BtnEnableFalse, which may lock the visible number again.
    ''' </summary>
    Private Sub NEWRECORD()
        Try
            X = False
            CLEARDATA()
            TbD.Clear()
            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            CmbTypeInvoice.SelectedIndex = 0
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 11, "BranchID", BranchID, "FinancialID", FinancialID)
            TxtInvoiceNo.ReadOnly = False
            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            BtnEnableFalse()
            TxtInvoiceNo.Focus()
            TxtInvoiceNo.SelectAll()
            ProTax = "1"
            CmbNameProvider.SelectedValue = 0
            PostGaid(UserLoginID)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Me.Controls holds only the form's direct children, so boxes inside containers are not
    ''' reached by the loop. That is why the named controls are also cleared explicitly.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each C As Control In Me.Controls
            If TypeOf C Is TextBox Or TypeOf C Is ComboBox Then
                C.Text = ""
            End If
        Next
        TxtPerCu.Text = 0
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        LblQtyUnit.Text = ""
        TxtContractNo.Text = ""
    End Sub

    ''' <summary>
    ''' Rebuilds every footer total from the grid rows, using the text boxes as running sums through
    ''' Val. Rows with TaxPerItem 0 go to T0 and TxtVat0; the rest go to T1 and TxtVat1. The T
    ''' values are net of discount and the Vat boxes are gross. For example, quantity 2 at price 50
    ''' with discount 10 and tax 15 adds 100 to TxtTotals, 90 to T1 and 100 to TxtVat1.
    ''' </summary>
    Private Sub SUMTotal()
        TxtTotals.Text = "0"
        TxtDiscountAmount.Text = "0"
        TxtTaxTotal.Text = "0"
        TxtBefNet.Text = "0"
        TxtNet.Text = "0"
        TxtVat0.Text = "0"
        TxtVat1.Text = "0"
        T0 = "0"
        T1 = "0"
        For Each RW As DataGridViewRow In DGVINVOICE.Rows
            TxtTotals.Text = (Val(RW.Cells("Quantity").Value) * Val(RW.Cells("Price").Value)) + Val(TxtTotals.Text)
            TxtDiscountAmount.Text = Val(RW.Cells("DiscountDetails").Value) + Val(TxtDiscountAmount.Text)
            TxtTaxTotal.Text = Val(RW.Cells("TaxDetails").Value) + Val(TxtTaxTotal.Text)
            TxtNet.Text = Val(RW.Cells("NetDetails").Value) + Val(TxtNet.Text)
            If Val(RW.Cells("TaxPerItem").Value) = 0 Then
                T0 = Val(T0) + (Val(RW.Cells("Quantity").Value) * Val(RW.Cells("Price").Value)) - Val(RW.Cells("DiscountDetails").Value)
                TxtVat0.Text = Val(TxtVat0.Text) + (Val(RW.Cells("Quantity").Value) * Val(RW.Cells("Price").Value))
            Else
                T1 = Val(T1) + (Val(RW.Cells("Quantity").Value) * Val(RW.Cells("Price").Value)) - Val(RW.Cells("DiscountDetails").Value)
                TxtVat1.Text = Val(TxtVat1.Text) + (Val(RW.Cells("Quantity").Value) * Val(RW.Cells("Price").Value))
            End If
        Next
        ' The discount percent is discount over gross times 100, with a zero gross giving 0 rather
        ' than a division.
        If Val(TxtTotals.Text) = 0 Then
            TxtDiscountPer.Text = 0
        Else
            TxtDiscountPer.Text = Math.Round(Val(TxtDiscountAmount.Text) * 100 / Val(TxtTotals.Text), 2)
        End If
        ' The tax percent is measured against the discounted taxable base T1 only. Tax 13.5 on T1
        ' 90 gives 15.0.
        If Val(T1) = 0 Then
            TxtTaxPer.Text = 0
        Else
            TxtTaxPer.Text = Math.Round(Val(TxtTaxTotal.Text) * 100 / Val(T1), 1)
        End If
        ' BefNet is taken from the raw sums before TxtTotals is passed through GetDis. Later
        ' readers such as GetDiscountPer convert the display form back with GetDisNo.
        TxtBefNet.Text = Clsmain.GetDis(Math.Round(Val(TxtTotals.Text) - Val(TxtDiscountAmount.Text), 2))
        TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(TxtTotals.Text), 2))
        TxtDiscountAmount.Text = Math.Round(Val(TxtDiscountAmount.Text), 2)
        TxtTaxTotal.Text = Clsmain.GetDis(Math.Round(Val(TxtTaxTotal.Text), 2))
        TxtNet.Text = Clsmain.GetDis(Math.Round(Val(TxtNet.Text), 2))
    End Sub

    ''' <summary>
    ''' Turns the header discount percent into an amount and spreads it over the lines in proportion
    ''' to each line's TotalDetails. Each line's tax and net are then recomputed, and the footers
    ''' are rebuilt. For a total of 200 at 10%, the amount is 20; a line of 50 gets 20/200*50 = 5,
    ''' tax at 15 becomes (50-5)*0.15 = 6.75, and net becomes 51.75.
    ''' </summary>
    Sub GetDiscountPer()
        Try
            TxtDiscountAmount.Text = Math.Round(Val(Clsmain.GetDisNo(TxtTotals.Text)) * Val(TxtDiscountPer.Text) * 0.01, 2)
            If BtnSave.Enabled = True Then
                ' In edit mode, a discount larger than the total is rejected and both discount
                ' fields are reset to 0 before being spread.
                If Val(TxtDiscountAmount.Text) > Val(Clsmain.GetDisNo(TxtTotals.Text)) Then
                    MessageBox.Show(Clsmain.GetMsg("MaxDiscN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDiscountAmount.Text = 0 : TxtDiscountPer.Text = 0
                End If
            End If
            For Each R As DataGridViewRow In DGVINVOICE.Rows
                R.Cells("DiscountDetails").Value = Math.Round(Val(TxtDiscountAmount.Text) / Val(Clsmain.GetDisNo(TxtTotals.Text)) * Val(R.Cells("TotalDetails").Value), 4)
                R.Cells("TaxDetails").Value = Math.Round((Val(R.Cells("TotalDetails").Value) - Val(R.Cells("DiscountDetails").Value)) * Val(R.Cells("TaxPerItem").Value) * 0.01, 4)
                R.Cells("NetDetails").Value = Math.Round(Val(R.Cells("TotalDetails").Value) - Val(R.Cells("DiscountDetails").Value) + Val(R.Cells("TaxDetails").Value), 4)
            Next
            SUMTotal()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Saving needs Validations to pass and at least one grid line; otherwise the user is warned
    ''' and nothing is written.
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

    ''' <summary>
    ''' Deleting needs a loaded record and a Yes answer. Users without permission 581 must also pass
    ''' the PIN dialog, and a P of 0 there cancels the delete.
    ''' </summary>
    Private Sub DELETERECORDmESSGE()
        If TxtID.Text <> "" Then
            Dim ContinNo As String = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If ContinNo = MsgBoxResult.Yes Then
                If ClsPer.HasPermission(PermissionString, 581) = False Then
                    Dim ConF As New FrmConfimPasswordPIN
                    ConF.ShowDialog()
                    If ConF.P = 0 Then
                        Exit Sub
                    End If
                End If
                DeleteRecord()
            Else
                Exit Sub
            End If
        Else
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub

    ''' <summary>
    ''' The connection is opened before the Try, so a failed open propagates to the caller. Errors
    ''' inside the Try are swallowed, and the command and connection are still released afterwards.
    ''' </summary>
    Private Sub DeleteRecord()
        '------------------------Procedure Delet Data In Database-------------------
        Dim sqlConnection1 As New SqlConnection
        sqlConnection1.ConnectionString = SqlConstring
        sqlConnection1.Open()
        Dim cmd As New SqlCommand
        Dim result As Integer
        cmd.Connection = sqlConnection1
        cmd.CommandType = CommandType.StoredProcedure
        Try
            cmd.Parameters.Clear()
            cmd.CommandText = "Delete_AllInvioces"
            cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The stored procedure identifies the order by its internal InvoiceCode from TxtID,
            ' not by the visible invoice number.
            cmd.Parameters(0).Value = CInt(Me.TxtID.Text)

            result = cmd.ExecuteNonQuery()

            ' Records a transfer-document entry for the removal, with the visible number, branch,
            ' net amount converted back by GetDisNo, line count and date.
            Clsmain.SaveAllTransferDoc("حذف طلب شراء", 41, 2, Me.TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(Me.TxtNet.Text), 0, Me.DGVINVOICE.Rows.Count, 0, Me.DTInvoice.Text, "")

            ' Reloads the invoice number list LisNo for this branch and FrmValue 11, so the
            ' deleted number disappears. BTNLASTRECORD then shows the last remaining order.
            Clsmain.FillComboboxUser8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "11", LisNo, "", PermissionString)
            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
        End Try
        cmd.Dispose()
        sqlConnection1.Close()
    End Sub

End Class
