' Runs a branch shortages order form: each order is a row in AllInvoices with FrmValue 36 plus
' item lines in AllInvoicesDetails, shown in the DGVINVOICE grid. LisNo holds the invoice codes
' and drives record navigation. GetInvoiceShow loads the selected code into the header controls
' and the grid, then updates the counter and button states. The form switches between browse mode
' (BTNENABLEDTRUE) and edit mode (BtnEnableFalse). BtnSave.Enabled is the shared flag the rest of
' the code reads to tell the two modes apart. Module-level values such as DocNoR, SqlOrderQty,
' SerialNoR and NotesItemR carry data in from callers and from the serial-number dialog.
Imports Inventory_Stocks
Imports System.Data.SqlClient

Partial Public Class FrmOrderShortagesBranches
    Inherits System.Windows.Forms.Form

    Private Sub FrmOrderShortagesBranches_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' BtnSave is enabled only in edit mode, so the close confirmation appears only when there
        ' may be unsaved work.
        If BtnSave.Enabled = True Then
            Dim MsgResult As String = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo,
                                                          MessageBoxIcon.Question, MessageBoxDefaultButton.Button3,
                                                          MessageBoxOptions.RightAlign)
            ' Yes lets the close go ahead. Any other answer sets e.Cancel, which keeps the form
            ' open.
            If MsgResult = vbYes Then
                Exit Sub
            Else
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Walks the control tree depth first, children before their parent, and disables every TextBox
    ''' and ComboBox at any nesting level. Browse mode uses it to lock data entry.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                CType(ctrl, TextBox).Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                CType(ctrl, ComboBox).Enabled = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox: recursively enables every TextBox and ComboBox. Edit mode
    ''' calls it before re-locking a few fields by hand.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                CType(ctrl, TextBox).Enabled = True
            End If
            If TypeOf ctrl Is ComboBox Then
                CType(ctrl, ComboBox).Enabled = True
            End If
        Next
    End Sub
    Private Sub TxtInvoiceNo_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtInvoiceNo.KeyDown, CmbNameBranch.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key press stops Enter from reaching these two controls as a
            ' character or beep.
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Chooses among three start paths. With DocNoR set (through GetTypeAddj), it opens that
    ''' document. With SqlOrderQty set, it starts a new order prefilled from that query. Otherwise
    ''' it shows the last record.
    ''' </summary>
    Private Sub FrmOrderShortagesBranches_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The permission string must be loaded before BTNENABLEDTRUE, because that method calls
        ' SetThisFormPermissions, which reads it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "36", LisNo, DocNoR, PermissionString)
        If DocNoR.ToString <> "" Then
            LisNo.Text = DocNoR
            ' Setting Text selects the matching list item when one exists. If the code is not in
            ' the list, the Text check below fails and the form falls back to the last record.
            TxtID.Text = LisNo.SelectedValue
            If LisNo.Text.ToString = DocNoR.ToString And TxtID.Text <> "" Then
                GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                BTNLASTRECORD()
            End If
        ElseIf SqlOrderQty <> "" Then
            BTNLASTRECORD()
            NEWRECORD()
            FillGridOrderQty()
        Else
            BTNLASTRECORD()
        End If
        ' Both hand-off values are cleared so the next opening of the form does not repeat this
        ' start path.
        DocNoR = ""
        SqlOrderQty = ""
    End Sub
    ''' <summary>
    ''' Fills the grid from the caller-supplied SqlOrderQty query. The query must return a
    ''' WareHouseID column; the warehouse combo takes its value from the first row.
    ''' </summary>
    Private Sub FillGridOrderQty()
        Try
            Ad = New SqlDataAdapter(SqlOrderQty, SqlConstring)
            ' The command builder generates insert, update and delete commands for Ad from its
            ' select text, so changes to TbD can later be written back through Ad.
            cmd = New SqlCommandBuilder(Ad)
            TbD.Clear()
            Ad.Fill(TbD)
            DGVINVOICE.DataSource = TbD
            FillData()
            ' With zero rows, Rows(0) throws. The Catch then ends the method, leaving the grid
            ' bound but the warehouse unchanged.
            CmbWarehoseName.SelectedValue = TbD.Rows(0).Item("WareHouseID").ToString
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Order matters: TxtID is taken from the LisNo selection, the record is loaded, navigation is
    ''' refreshed, and only then does ArchiveFiles disable editing. That way the lock is applied
    ''' last and is not overwritten.
    ''' </summary>
    Sub GetInvoiceShow()
        Try
            TxtID.Text = LisNo.SelectedValue
            LoadDispayInvoices()
            RecordCount()
            ArchiveFiles()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' When FYear is True, every button that changes data is switched off. Find, Print, Exit and
    ''' navigation stay as they were, so the records can still be read.
    ''' </summary>
    Sub ArchiveFiles()
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Each action button is enabled only when PermissionString grants its code. Because this runs
    ''' after BTNENABLEDTRUE turns the buttons on, permissions have the final say in browse mode.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 672)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 673)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 674)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 675)
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 676)
    End Sub
    ''' <summary>
    ''' Stores the adjustment type and document number in module fields. Shown reads DocNoR later,
    ''' so this must be called before the form is displayed.
    ''' </summary>
    Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
    End Function
    Private Sub LoadDispayInvoices()
        ''''''''''''''''''''''''''''''''''FIND
        Try
            Dim InvType As String = ""
            Dim Sqlcon As New SqlConnection
            Sqlcon.ConnectionString = SqlConstring
            Sqlcon.Open()
            Dim Sqlcmd As New SqlCommand
            Sqlcmd.Connection = Sqlcon
            Dim Myage As Short = 0
            ' The filter matches the LisNo list filter (branch, FrmValue 36), narrowed further to
            ' the current financial year.
            Sqlcmd.CommandText = "Select * from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=36 and InvoiceCode=@InvoiceCode"
            Sqlcmd.Parameters.AddWithValue("@BranchID", BranchID)
            Sqlcmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            Sqlcmd.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            Dim DR As SqlDataReader = Sqlcmd.ExecuteReader
            If DR.Read Then
                TxtID.Text = DR("InvoiceCode").ToString
                TxtInvoiceNo.Text = DR("InvoiceID").ToString
                DTInvoice.Text = DR("DateGr").ToString
                TxtNote.Text = DR("Note").ToString
                TxtTime.Text = DR("TimeIN").ToString
                ' For this form, the QutationID column holds the target branch and PayType holds
                ' the warehouse.
                CmbNameBranch.SelectedValue = DR("QutationID").ToString
                CmbCostCenter.SelectedValue = DR("CostCenterID").ToString
                ' FillWarehouse runs before the warehouse value is assigned so the combo already
                ' has items to select from.
                FillWarehouse()
                CmbWarehoseName.SelectedValue = DR("PayType").ToString
                UserOldNo = DR("UserID").ToString
                PostGaid(DR("UserID").ToString)
                ' An ApprovalsID of 1 shows the green Done label. Any other value, including
                ' empty, which Val reads as 0, shows red NotDone.
                If Val(DR("ApprovalsID").ToString) = 1 Then
                    LblPost.BackColor = Color.Green
                    LblPost.Text = Clsmain.GetMsg("Done")
                Else
                    LblPost.BackColor = Color.Red
                    LblPost.Text = Clsmain.GetMsg("NotDone")
                End If
            End If
            ' The reader is closed before FillGridAdju so the detail query does not run while this
            ' reader is still open.
            DR.Close()
            FillGridAdju()
            FillData()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FillGridAdju()
        Dim NameCmbItem As String = ""
        ' The item-name column follows the UI language: ItemName for ar-Sa, ItemNameEng for en-Us.
        If currentLanguage = "ar-Sa" Then
            NameCmbItem = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            NameCmbItem = "ItemNameEng"
        End If
        ' CmbItemNameD is the item name, with " # " and the batch appended when BatchNo is not
        ' empty. QuantityBouns sums QuantityAv for the same item, branch, warehouse and batch,
        ' divides by QuantityFull and rounds to whole units, for example 24 available with
        ' QuantityFull 12 gives 2. It falls back to 0 when there is no stock row.
        Ad = New SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then (Select " & NameCmbItem & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) else (select " & NameCmbItem & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,TaxPerItem,isnull(Round((Select Sum(QuantityAv) from Quantity where ItemID=AllInvoicesDetails.ItemID and BranchID=@BranchID and WareHouseID=AllInvoicesDetails.WareHouseID and BatchNo=AllInvoicesDetails.BatchNo)/QuantityFull,0),0) as QuantityBouns from AllInvoicesDetails where InvoiceCode =@InvoiceCode Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@BranchID", CmbNameBranch.SelectedValue)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        cmd = New SqlCommandBuilder(Ad)
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = TbD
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
    Private Sub BtnFirst_Click(sender As Object, e As EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub
    ''' <summary>
    ''' Each navigation step moves the LisNo selection and reloads through GetInvoiceShow.
    ''' RecordCount disables the buttons at either end so the index stays within the list.
    ''' </summary>
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        GetInvoiceShow()
    End Sub
    Private Sub BTNPREVIETRECORD()
        LisNo.SelectedIndex -= 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex += 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNLASTRECORD()
        ' With an empty list, Count - 1 is -1, which clears the selection.
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetInvoiceShow()
    End Sub
    ''' <summary>
    ''' Updates the position label and the navigation buttons. For example, with 5 codes and index
    ''' 2, the label shows 3 of 5. First and Previous are enabled because 2 &gt; 0, and Next and
    ''' Last because 2 &lt; 4.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim TotalCount As Integer
            Dim CurrencyCount As Integer
            Dim NextVisible As Boolean = False
            Dim LastVisible As Boolean = False
            TotalCount = LisNo.Items.Count()
            CurrencyCount = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & CurrencyCount.ToString & Clsmain.GetMsg("ToN") & TotalCount.ToString
            If LisNo.SelectedIndex > 0 Then NextVisible = True
            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then LastVisible = True
            BtnFirst.Enabled = NextVisible
            BtnPrevious.Enabled = NextVisible
            BtnNext.Enabled = LastVisible
            BtnLast.Enabled = LastVisible
            ' An empty list leaves nothing to display, so the top-level fields are blanked.
            If TotalCount = 0 Then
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
    ''' Lets through digits (48–57), the decimal point (46) and Backspace (8). Any other key is
    ''' marked handled and never reaches the box.
    ''' </summary>
    Private Sub TxtQty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtQty.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub CmbUnitName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        ' Looks up how many base quantities the chosen unit holds for this item and branch. Val
        ' turns an empty or non-numeric result into 0.
        TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", CmbNameBranch.SelectedValue))
    End Sub
    Private Sub DGVINVOICE_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            ' Row deletion and row editing are allowed only in edit mode. The BrSer column below
            ' works in both modes.
            If BtnSave.Enabled = True Then
                DeleteROW = ""
                ' DeleteROW keeps the clicked row index as text. RemoveAt converts it back to an
                ' integer.
                DeleteROW = e.RowIndex.ToString()
                If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                    Dim MsgResult As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo,
                                                              MessageBoxIcon.Question, MessageBoxDefaultButton.Button3,
                                                              MessageBoxOptions.RightAlign)
                    If MsgResult = vbYes = True Then
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        ' After the row is removed, FillData runs again so the figures it derives
                        ' from the grid match the remaining rows.
                        FillData()
                        ClearText()
                        DeleteROW = ""
                        CmbItemNo.Focus()
                    End If
                Else
                    ' Copies the clicked line into the entry fields. The steps are ordered so each
                    ' list is filled before its value is set: the item leave handler before the
                    ' unit, the unit lookup before the quantity, the warehouse before GetBatchNo,
                    ' and the batch list before the batch selection.
                    TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString()
                    CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString()
                    CmbItemNo_Leave(sender, e)
                    CmbUnitName.SelectedValue = DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString()
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName.SelectedValue = DGVINVOICE.CurrentRow.Cells("WarehouseID").Value.ToString()
                    Clsmain.GetBatchNo(CmbItemNo.Text, CmbNameBranch.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo)
                    CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString()
                    TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString()
                    SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString()
                    NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString()
                    QtyAcual()
                    TxtQty.Focus()
                End If
            End If
            ' Passes the line's serial numbers and notes to FrmInvoiceSerialNo through SerialNoR
            ' and NotesItemR, then writes back whatever those fields hold once the modal dialog
            ' closes. The dialog is editable only when this form is in edit mode.
            If e.ColumnIndex = DGVINVOICE.Columns("BrSer").Index Then
                SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString()
                NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString()
                Dim F As New FrmInvoiceSerialNo
                If BtnSave.Enabled = True Then
                    F.DGVINVOICE.ReadOnly = False
                    F.TxtNote.ReadOnly = False
                    F.BtnSave.Enabled = True
                    F.DGVINVOICE.AllowUserToAddRows = True
                Else
                    F.DGVINVOICE.ReadOnly = True
                    F.TxtNote.ReadOnly = True
                    F.BtnSave.Enabled = False
                    F.DGVINVOICE.AllowUserToAddRows = False
                End If
                F.ShowDialog()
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
    ''' Having a handler attached stops the grid from showing its default error dialog when a cell
    ''' value cannot be displayed or committed.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Function-key shortcuts, each routed only when its button is enabled. The keyboard therefore
    ''' follows the same mode and permission rules as the toolbar.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.F8 Then If BtnDelete.Enabled = True Then DELETERECORDmESSGE()
        If keyData = Keys.F2 Then If BtnNew.Enabled = True Then NEWRECORD()
        If keyData = Keys.F6 Then If BtnUndo.Enabled = True Then BTNUNDORECORD()
        If keyData = Keys.F7 Then If BtnFind.Enabled = True Then BTNFINDRECORD()
        If keyData = Keys.F3 Then If BtnEdit.Enabled = True Then BTNEDITRECORD()
        If keyData = Keys.F4 Then If BtnPrint.Enabled = True Then BTNPRINTED()
        If keyData = Keys.F5 Then If BtnSave.Enabled = True Then BTNSAVEANDUPDATERECORD()
        If keyData = Keys.Escape Then If BtnExit.Enabled = True Then Me.Close()
    End Function
    ''' <summary>
    ''' Browse mode: Save and Undo off, the other actions on, the grid filling the form with
    ''' headers, and the entry fields locked. SetThisFormPermissions runs after the buttons are
    ''' enabled so it can switch off the ones the user may not use.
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
    End Sub
    ''' <summary>
    ''' Edit mode: only Save and Undo are active, including Exit being off. The grid docks to the
    ''' bottom without headers, and the entry fields are unlocked. Selected fields are then
    ''' re-locked by permission or rule.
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
        ' HasPermission's result is compared with the text "False". The invoice number becomes
        ' read-only only when permission 712 is denied.
        If ClsPer.HasPermission(PermissionString, 712) = "False" Then
            TxtInvoiceNo.ReadOnly = True
        End If
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 713)
        TxtTime.Enabled = False
        TxtQtyCur.Enabled = False
        ' When a point-of-sale cost center is configured (not "0"), it is forced and the combo is
        ' locked. Otherwise the combo stays editable and may be reset to 0.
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
        ClearText()
    End Sub
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub
    ''' <summary>
    ''' Adds up the Quantity of every grid row whose UnitID equals ID. For example, rows of unit "3"
    ''' with quantities 2 and 5 return 7.
    ''' </summary>
    Function SumUnit(ByVal ID As String)
        Try
            Dim MyTotal As Object = 0
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If Row.Cells("UnitID").Value = ID Then
                    MyTotal = Val(Row.Cells("Quantity").Value) + Val(MyTotal)
                End If
            Next
            Return MyTotal
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Puts the form title and the record creator's user name in the caption, but only when an
    ''' invoice number is present.
    ''' </summary>
    Sub PostGaid(ByVal UserIDR As String)
        Try
            If TxtInvoiceNo.Text <> "" Then
                Me.Text = Clsmain.GetMsg("OrderShortagesBranch") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub NEWRECORD()
        Try
            ' X is reset before BtnEnableFalse runs, which is the value that lets the cost-center
            ' preset apply.
            X = False
            CLEARDATA()
            TbD.Clear()
            ' InvoiceCode comes from Clsmain.MaxRecord2 over the whole table. InvoiceID is
            ' numbered separately per FrmValue 36, branch and financial year.
            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 36, "BranchID", BranchID, "FinancialID", FinancialID)
            TxtInvoiceNo.ReadOnly = False
            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            BtnEnableFalse()
            TxtInvoiceNo.Focus()
            TxtInvoiceNo.SelectAll()
            CmbItemNo.Text = ""
            CmbItemName.Text = ""
            PostGaid(UserLoginID)
            ' The branch is set to the login branch before FillWarehouse runs.
            CmbNameBranch.SelectedValue = BranchID
            FillWarehouse()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Blanks only the TextBox and ComboBox controls placed directly on the form. Controls inside
    ''' containers keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then ctrl.Text = ""
        Next
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()
        ' Saving needs Validations to pass and at least one grid row. Otherwise the user is asked
        ' to enter items.
        If Validations() = True Then
            If DGVINVOICE.Rows.Count > 0 Then
                SaveRecord()
            Else
                MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub
    Private Sub DELETERECORDmESSGE()
        If TxtID.Text <> "" Then
            Dim MsgResult As String = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo,
                                                          MessageBoxIcon.Question, MessageBoxDefaultButton.Button3,
                                                          MessageBoxOptions.RightAlign)
            If MsgResult = vbYes Then
                ' Users without permission 581 must first get through the PIN confirmation dialog.
                ' A P of 0 afterwards abandons the delete.
                If Not ClsPer.HasPermission(PermissionString, 581) Then
                    Dim F As New Classes.FrmConfimPasswordPIN
                    F.ShowDialog()
                    If F.P = 0 Then Exit Sub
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
    ''' Calls the Delete_AllInvioces stored procedure with the integer InvoiceCode. It then logs the
    ''' action through SaveAllTransferDoc (invoice number, branch, line count, date), refreshes
    ''' LisNo and moves to the last record.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim Result As Integer
        Dim Sqlcon As New SqlConnection
        Sqlcon.ConnectionString = SqlConstring
        Sqlcon.Open()
        Dim Sqlcmd As New SqlCommand
        Sqlcmd.Connection = Sqlcon
        Sqlcmd.CommandType = CommandType.StoredProcedure
        Try
            Sqlcmd.Parameters.Clear()
            Sqlcmd.CommandText = "Delete_AllInvioces"
            Sqlcmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            ' CInt throws on a non-numeric code. That is caught below, so nothing is deleted or
            ' logged.
            Sqlcmd.Parameters(0).Value = CInt(TxtID.Text)
            Result = Sqlcmd.ExecuteNonQuery
            Clsmain.SaveAllTransferDoc("حذف طلب نواقص فروع", 216, 2, TxtInvoiceNo.Text, BranchID, 0, 0, CStr(DGVINVOICE.Rows.Count), 0, DTInvoice.Text, "")
            Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "36", LisNo, "", PermissionString)
            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
        End Try
        ' Because the Catch absorbs any error, these cleanup lines run whether or not the delete
        ' succeeded.
        Sqlcmd.Dispose()
        Sqlcon.Close()
    End Sub
End Class
