' Drives the receive-from-branch voucher form: it loads a stored voucher header and its item lines
' from SQL Server, steps through vouchers in a list, and switches the form between browse and edit
' states. LoadDispayInvoices fills the header and then the detail grid. SUMTotal recomputes totals
' from the grid, and PostDone decides whether the voucher can still be changed. BtnEnableFalse and
' BTNENABLEDTRUE flip the buttons and input controls between edit and browse, with permission
' checks applied on top. Shared form fields such as TbD, DeleteROW, SerialNoR and NotesItemR carry
' state between the grid handlers, the serial-number dialog and the save path.
Imports System.Data.SqlClient
Imports BasicData.cls_clases_basicas_sistema
Imports Inventory_Stocks.ClsPer
Imports PointOfSales.DGVPrinterHelper
Imports PointOfSales.FrmSelectPrinter
Imports BasicData.Clsmain
Imports Accounting
Partial Public Class FrmReceivesBranches
    Inherits Form

    ''' <summary>
    ''' Reads the header row whose InvoiceCode is TxtID and whose BranchID is the current branch, or
    ''' clears the form when no row matches. The source branch is stored in QutationID and the
    ''' source warehouse in PayType. Any exception is swallowed, so a failed load leaves the form
    ''' partly filled and shows no message.
    ''' </summary>
    Private Sub LoadDispayInvoices()
        Try
            Dim CnA As New SqlConnection
            CnA.ConnectionString = SqlConstring
            Dim RecordCMD As SqlCommand
            RecordCMD = New SqlCommand
            RecordCMD.Connection = CnA
            CnA.Open()
            RecordCMD.CommandText = "Select * from AllInvoices where InvoiceCode=@InvoiceCode and BranchID=@BranchID"
            RecordCMD.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            RecordCMD.Parameters.AddWithValue("@BranchID", BranchID)
            Dim RecordReader As SqlDataReader
            RecordReader = RecordCMD.ExecuteReader
            If RecordReader.Read Then
                TxtInvoiceNo.Text = RecordReader("InvoiceID").ToString
                DTInvoice.Text = RecordReader("DateGr").ToString
                TxtNote.Text = RecordReader("Note").ToString
                TxtTotal.Text = Clsmain.GetDis(Math.Round(Val(RecordReader("NetInv").ToString), 2))
                TxtTime.Text = RecordReader("TimeIN").ToString
                CmbPrice.SelectedIndex = RecordReader("PriceID").ToString
                TxtTransferNo.Text = RecordReader("ReturnInvoiceID").ToString
                CmbCostCenter.SelectedValue = RecordReader("CostCenterID").ToString
                CmbCarrirGoods.SelectedValue = RecordReader("CarrierGoodID").ToString
                LblReturnInNo.Text = TxtTransferNo.Text
                CmbUpdatePrice.SelectedIndex = RecordReader("UpdatePrice").ToString
                CmbBranchFrom.SelectedValue = RecordReader("QutationID").ToString
                ' Must run after CmbBranchFrom is set and before CmbWarehouseFrom gets its value,
                ' because it refills the warehouse list filtered by the selected branch.
                ShowWarehouse()
                CmbWarehouseFrom.SelectedValue = RecordReader("PayType").ToString
                LblCopyNo.Text = Val(RecordReader("CopyNo").ToString)
                UserOldNo = RecordReader("UserID").ToString
                PostGaid(RecordReader("UserID").ToString)
                BalanceBranch()
            Else
                CLEARDATA()
                ShowWarehouse()


            End If
            ' The reader and connection are closed here, so any exception raised above leaves them
            ' open until they are collected.
            RecordReader.Close()
            CnA.Close()
            ' Detail lines are loaded before totals are summed and PostDone runs, because PostDone
            ' reads the header number and date filled above.
            FillGridAdju()
            SUMTotal()
            FillData()
            FillGridAdju()
            FillData()
            SetThisFormPermissions()
            PostDone()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Refills CmbWarehouseFrom with the warehouses linked to the selected source branch, using the
    ''' Arabic or English name column to match the UI language. Any other language leaves the list
    ''' unchanged.
    ''' </summary>
    Sub ShowWarehouse()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaName", "WarehouseID", "BranchID", CmbBranchFrom.SelectedValue, CmbWarehouseFrom)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaNameEng", "WarehouseID", "BranchID", CmbBranchFrom.SelectedValue, CmbWarehouseFrom)
        End If
    End Sub
    Private Sub BtnPrevious_Click(sender As Object, e As EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()
    End Sub

    Private Sub BtnNext_Click(sender As Object, e As EventArgs) Handles BtnNext.Click
        BTNNEXTRECORD()
    End Sub

    Private Sub BtnLast_Click(sender As Object, e As EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()
    End Sub

    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        GetInvoiceShow()
    End Sub
    Private Sub BTNPREVIETRECORD()
        ' At index 0 this requests index -1.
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
    ''' Shows the position as "FromN selected ToN count" and enables navigation only where a move is
    ''' possible. For example, 5 items with index 2 selected shows 3 of 5 with all four buttons
    ''' enabled. An empty list gives SelectedIndex -1, so the label shows 0, all buttons are
    ''' disabled and the form is cleared.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim LisCnt As Integer
            Dim LisSel As Integer
            Dim LisFst As Boolean = False
            Dim LisLst As Boolean = False
            LisCnt = LisNo.Items.Count
            LisSel = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & LisSel.ToString & Clsmain.GetMsg("ToN") & LisCnt.ToString
            If LisNo.SelectedIndex > 0 Then LisFst = True
            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then LisLst = True
            BtnFirst.Enabled = LisFst
            BtnPrevious.Enabled = LisFst
            BtnNext.Enabled = LisLst
            BtnLast.Enabled = LisLst
            If LisCnt = 0 Then CLEARDATA()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnFirst_Click(sender As Object, e As EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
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
    ''' Locks Edit and Delete when the voucher date plus PostDayNo days is earlier than today. The
    ''' two dates are compared as formatted strings, which relies on their year-first, zero-padded
    ''' order.
    ''' </summary>
    Public Sub PostDone()
        Dim dateFromPicker As String = Format(Now(), "yyyy/MM/dd")
        Dim newDate As String = Format(DateAdd(DateInterval.Day, CInt(PostDayNo), CDate(DTInvoice.Text)), "yyy/MM/dd")
        If dateFromPicker > newDate Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
        ' Without permission 342, a voucher that DocmentPost reports as posted (a non-zero result
        ' for document type 6) can no longer be edited or deleted.
        If Not ClsPer.HasPermission(PermissionString, 342) Then
            If Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 6) <> 0 Then
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
            End If
        End If
        ' The label reflects the resulting lock level: Delete still allowed gives the low level in
        ' pink, Edit only gives the middle level in khaki, and neither gives the high level in
        ' green.
        If BtnDelete.Enabled Then
            LblSecurityInNo.Text = Clsmain.GetMsg("LewSe")
            LblSecurityInNo.BackColor = Color.Pink
        ElseIf BtnEdit.Enabled Then
            LblSecurityInNo.Text = Clsmain.GetMsg("MidSe")
            LblSecurityInNo.BackColor = Color.Khaki
        Else
            LblSecurityInNo.Text = Clsmain.GetMsg("HiSe")
            LblSecurityInNo.BackColor = Color.GreenYellow
        End If

    End Sub

    Private Sub FillGridAdju()
        ' Loads the detail lines of voucher TxtID. When a line has a batch, the display name
        ' becomes "ItemName # BatchNo", otherwise just the item name.
        Ad = New SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then (Select ItemName from Items where Items.ItemID=AllInvoicesDetails.ItemID) else (select ItemName from Items where Items.ItemID=AllInvoicesDetails.ItemID) +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,NetDetails,CostPrice,OtherPrice,OfferItem,SerialNo,NotesItem,ProductItem,TaxDetails,TaxPerItem from AllInvoicesDetails where InvoiceCode =@InvoiceCode Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        ' The command builder derives insert, update and delete commands from this single-table
        ' select, so the adapter can write grid changes back to AllInvoicesDetails.
        cmd = New SqlCommandBuilder(Ad)
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = TbD
        FillData()
    End Sub

    ''' <summary>
    ''' Loads item lines from the joined view for the given voucher code and shows them in the grid.
    ''' The line's PayType is aliased as WarehouseID so the lines fit the same grid columns, and a
    ''' Nothing ID becomes an empty string.
    ''' </summary>
    Private Sub FillGridAdjuReturn(ID As String)
        Dim COLITEMNAME As String = ""
        If currentLanguage = "ar-Sa" Then
            COLITEMNAME = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            COLITEMNAME = "ItemNameEng"
        End If
        ' Only the fixed column name chosen above is concatenated into the SQL text; the voucher
        ' code itself is passed as a parameter.
        Ad = New SqlDataAdapter("Select [ID], [InvoiceCode], [ItemID],Case When  BatchNo ='' then " & COLITEMNAME & "  else " & COLITEMNAME & "  +' # '+ BatchNo end  as CmbItemNameD, [UnitID], [PayType] as [WarehouseID],[BatchNo], [Quantity], [QuantityBouns], [QuantityFull], [Price], [TotalDetails], [DiscountDetails], [NetDetails], [CostPrice],[OfferItem],[ProductItem],[SerialNo],[NotesItem] from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceCode Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", If(ID, ""))
        cmd = New SqlCommandBuilder(Ad)
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = TbD
        FillData()

    End Sub

    ''' <summary>
    ''' Accepts digits (48–57), the decimal point (46) and backspace (8) in the quantity and price
    ''' boxes, and rejects every other key.
    ''' </summary>
    Private Sub TxtQty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtQty.KeyPress, TxtPrice.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            Return
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Return
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' When a unit is chosen, fills the Qty stored for this item, unit and branch, and the item's
    ''' price level 1 rounded to 4 decimals.
    ''' </summary>
    Private Sub CmbUnitName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
        TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 1)), 4)
    End Sub

    Private Sub DGVINVOICE_CellBorderStyleChanged(sender As Object, e As EventArgs) Handles DGVINVOICE.CellBorderStyleChanged

    End Sub

    Private Sub DGVINVOICE_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            ' Clicks only act on lines while the form is in edit mode, which is when Save is
            ' enabled.
            If BtnSave.Enabled Then
                DeleteROW = ""
                ' The clicked row index is kept as text in the shared DeleteROW field and
                ' converted back when the row is removed.
                DeleteROW = e.RowIndex.ToString
                If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                    Dim Result As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
                    If Result = MsgBoxResult.Yes Then
                        ' Removing a line changes the totals, so they are summed again and the
                        ' entry fields cleared straight after.
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        SUMTotal()
                        FillData()
                        DeleteROW = ""
                        ClearText()
                        BranchWarehouseEnbled()
                        CmbItemNo.Focus()
                    End If
                Else
                    ' Copies the clicked line into the entry fields in dependency order. The
                    ' item-leave handler runs before the unit is set, and the unit handler then
                    ' resets price and factor. The warehouse is set before GetBatchNo fills the
                    ' batch list that the batch value selects from.
                    TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString
                    CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                    CmbItemNo_Leave(sender, e)
                    CmbUnitName.SelectedValue = DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName.SelectedValue = DGVINVOICE.CurrentRow.Cells("WarehouseID").Value.ToString
                    Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                    CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                    TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString
                    ' The line's own price then replaces the list price set by the unit handler
                    ' above.
                    TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value.ToString), 4)
                    SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                    NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                    TxtQty.Focus()
                End If

            End If
            ' The serial-number column also works outside edit mode, where the dialog opens
            ' read-only. In edit mode the branch above has already loaded the line into the entry
            ' fields.
            If e.ColumnIndex = DGVINVOICE.Columns("BrSer").Index Then
                SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                Dim frminvoice As New FrmInvoiceSerialNo
                If BtnSave.Enabled Then
                    frminvoice.DGVINVOICE.ReadOnly = False
                    frminvoice.TxtNote.ReadOnly = False
                    frminvoice.BtnSave.Enabled = True
                    frminvoice.DGVINVOICE.AllowUserToAddRows = True
                Else
                    frminvoice.DGVINVOICE.ReadOnly = True
                    frminvoice.TxtNote.ReadOnly = True
                    frminvoice.BtnSave.Enabled = False
                    frminvoice.DGVINVOICE.AllowUserToAddRows = False
                End If
                frminvoice.ShowDialog()
                ' Whatever SerialNoR and NotesItemR hold after the dialog closes is written back
                ' into the current line.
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
    ''' Having a DataError handler at all stops the grid from showing its default error dialog, so
    ''' bad cell values are ignored silently.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts: F2 new, F3 edit, F4 print, F5 save, F6 undo, F7 find, F8 delete, Escape
    ''' close. Each one acts only when its button is enabled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled Then
                DELETERECORDmESSGE()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled Then
                NEWRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled Then
                BTNUNDORECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F7 Then
            If BtnFind.Enabled Then
                BTNFINDRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled Then
                BTNEDITRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled Then
                BTNPRINTED()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled Then
                BTNSAVEANDUPDATERECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled Then
                Me.Close()
            Else
                Exit Function
            End If
        End If
    End Function
    ''' <summary>
    ''' Puts the form into browse mode. All actions are enabled first, and then
    ''' SetThisFormPermissions can disable those the user lacks.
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
        BtnEditPrice.Enabled = True
        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True
        EnableFalseTextBox(Me)
        BTNCONTRALTRUE()
        SetThisFormPermissions()
        TxtTime.Enabled = False
        ' Price editing is offered only when the update-price option is at index 0.
        If CmbUpdatePrice.SelectedIndex = 0 Then
            BtnEditPrice.Enabled = True
        Else
            BtnEditPrice.Enabled = False
        End If
        DeleteROW = ""
        TxtInvoiceNo.ReadOnly = True
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
    End Sub
    ''' <summary>
    ''' Puts the form into edit mode: only Save and Undo stay active, the grid docks to the bottom
    ''' without headers, and the inputs are enabled, with permissions restricting them afterwards.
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
        BtnEditPrice.Enabled = False
        DGVINVOICE.Dock = DockStyle.Bottom
        DGVINVOICE.ColumnHeadersVisible = False
        EnableTrueTextBox(Me)
        BTNCONTRALFALSE()
        BranchWarehouseEnbled()
        If ClsPer.HasPermission(PermissionString, 727) = "False" Then
            TxtInvoiceNo.ReadOnly = True
        End If
        ' Without permission 240 the price list and unit price are locked. Permission 728 decides
        ' whether the date can change, and without permission 813 all item-entry controls are
        ' locked.
        If Not ClsPer.HasPermission(PermissionString, 240) Then
            CmbPrice.Enabled = False
            TxtPrice.ReadOnly = True
        Else
            TxtPrice.ReadOnly = False
        End If
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 728)
        If Not ClsPer.HasPermission(PermissionString, 813) Then
            CmbItemNo.Enabled = False
            CmbItemName.Enabled = False
            CmbUnitName.Enabled = False
            CmbBatchNo.Enabled = False
            CmbWarehoseName.Enabled = False
            TxtPrice.ReadOnly = True
        End If
        TxtTime.Enabled = False
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
        ClearText()
        ' A non-"0" CostCenterPosID forces that cost center and locks both its combo and the
        ' browse button. When X is True, the current selection is kept instead.
        If Not CostCenterPosID = "0" Then
            If Not X Then CmbCostCenter.SelectedValue = CostCenterPosID
            CmbCostCenter.Enabled = False
            BtnBrowse.Enabled = False
        Else
            If Not X Then CmbCostCenter.SelectedValue = 0
        End If
    End Sub
    ''' <summary>
    ''' Disables every TextBox and ComboBox at any depth under root by recursing into child controls
    ''' first. It then sets the source-warehouse combo and the browse button, so they end up
    ''' disabled after the walk.
    ''' </summary>
    Sub EnableFalseTextBox(root As Control)
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is TextBox Then DirectCast(ctl, TextBox).Enabled = False
            If TypeOf ctl Is ComboBox Then DirectCast(ctl, ComboBox).Enabled = False
        Next
        CmbWarehouseFrom.Enabled = False
        BtnBrowse.Enabled = False
    End Sub
    Sub EnableTrueTextBox(root As Control)
        For Each ctl As Control In root.Controls
            EnableTrueTextBox(ctl)
            If TypeOf ctl Is TextBox Then DirectCast(ctl, TextBox).Enabled = True
            If TypeOf ctl Is ComboBox Then DirectCast(ctl, ComboBox).Enabled = True
        Next
        CmbWarehouseFrom.Enabled = True
        BtnBrowse.Enabled = True
    End Sub
    ''' <summary>
    ''' Shows the posting state in the window title along with the user's name, and enables browsing
    ''' the posted entry only when DocmentPost returns a non-zero entry number. It does nothing
    ''' while the voucher number is empty.
    ''' </summary>
    Sub PostGaid(ByVal UserIDR As String)
        Try
            If TxtInvoiceNo.Text <> "" Then
                Dim PostId As String = Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 6)
                If PostId <> 0 Then
                    Me.Text = Clsmain.GetMsg("ReceiveBranches") & " | " & Clsmain.GetMsg("PostInvoice") & " : " & PostId & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = True
                Else
                    Me.Text = Clsmain.GetMsg("ReceiveBranches") & " | " & Clsmain.GetMsg("NotPostInvoice") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = False
                End If
                LblGaidNo.Text = PostId
                LblUserNo.Text = UserIDR
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub
    Private Sub NEWRECORD()
        Try
            ' X is reset to False so that BtnEnableFalse applies the default cost center.
            X = False
            CLEARDATA()
            TbD.Clear()
            ' InvoiceCode is the next key across the whole table, while InvoiceID numbers restart
            ' per form type 6, branch and financial year.
            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 6, "BranchID", BranchID, "FinancialID", FinancialID)
            TxtInvoiceNo.ReadOnly = False
            CmbUpdatePrice.SelectedIndex = 0
            CmbCarrirGoods.SelectedValue = 0
            TxtTime.Text = Format(Now(), "HH:mm")
            DTInvoice.Text = Format(Now(), "yyyy/MM/dd")

            ' Defaults are set before edit mode is switched on, because BtnEnableFalse clears the
            ' entry fields and sets the cost center.
            BtnEnableFalse()
            CmbItemNo.Text = ""
            CmbItemName.Text = ""
            ShowWarehouse()
            TxtInvoiceNo.Focus()
            PostGaid(UserLoginID)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Blanks only the TextBoxes and ComboBoxes placed directly on the form; controls inside
    ''' containers keep their values. It then resets the counter labels.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Then
                ctl.Text = ""
            End If
        Next
        LblCustomerBalance.Text = 0
        LblCountNo.Text = 0
        LbLItemQty.Text = 0
        LblCopyNo.Text = 0
        LblProfit.Text = 0
        LblReturnInNo.Text = 0
        LblQtyUnit.Text = ""
    End Sub

    ''' <summary>
    ''' Total is the sum of quantity × price, profit is that total minus the sum of cost × quantity,
    ''' and the item count is the sum of quantities. For example, lines (2 × 10, cost 7) and (1 × 5,
    ''' cost 3) give total 25, cost 17, profit 8 and quantity 3.
    ''' </summary>
    Private Sub SUMTotal()
        LblCountNo.Text = DGVINVOICE.Rows.Count
        TxtTotal.Text = "0"
        LblProfit.Text = "0"
        LbLItemQty.Text = "0"
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            TxtTotal.Text = (Val(row.Cells("Quantity").Value) * Val(row.Cells("Price").Value)) + Val(TxtTotal.Text)
            LblProfit.Text = (Val(row.Cells("CostPrice").Value) * Val(row.Cells("Quantity").Value)) + Val(LblProfit.Text)
            LbLItemQty.Text = Val(row.Cells("Quantity").Value) + Val(LbLItemQty.Text)
        Next

        LbLItemQty.Text = Clsmain.GetDis(Math.Round(Val(LbLItemQty.Text), 2))
        LblProfit.Text = Clsmain.GetDis(Math.Round(Val(TxtTotal.Text) - Val(LblProfit.Text), 2))
        TxtTotal.Text = Math.Round(Val(TxtTotal.Text), 2)
        ' Without permission 337 the profit figure is masked.
        If Not ClsPer.HasPermission(PermissionString, 337) Then LblProfit.Text = "****"
        FillGridUnit()
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Saves only when Validations passes and the grid has at least one line; otherwise it asks the
    ''' user to enter items.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() Then
            If DGVINVOICE.Rows.Count > 0 Then
                SaveRecord()
            Else
                MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub
End Class
