' Records counted stock lines for one inventory document, branch and warehouse in the PagesNo
' table, with entry by item code, item name, unit barcode or batch number. Load fills the unit and
' warehouse lists and reads the barcode setting, and Shown applies the cost permission and binds
' the grid through FillGridAdju. Leaving the item box resolves the input and fills unit, batch,
' cost and fill quantity. BtnAddItems validates, then either inserts a line (SaveRecord) or
' updates the matching grid line (UpdateRecord). The grid, the table TbD and the DeleteROW marker
' are shared state between these steps, and BtnSave exports the grid as a text file.
Imports System.Data.SqlClient
Imports Classes

Public Class FrmInventoryStockBarcode
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    Dim ClsItem As New ClsItemsUnitPrice
    ''' <summary>
    ''' Adapter rebuilt by every FillGridAdju call; its table TbD is the grid's data source.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Bound to DGVINVOICE. SaveRecord appends rows here directly, so a new line appears without
    ''' reloading from the database.
    ''' </summary>
    Dim TbD As New DataTable
    ''' <summary>
    ''' Holds the text "True" or "False" from SettingSystem.BarcodeStock. When it is "True", a
    ''' resolved item is added at once with quantity 1, and repeated items are merged without
    ''' asking.
    ''' </summary>
    Dim BarCode As String = "False"
    ''' <summary>
    ''' Row index, as text, of the last grid row clicked. Non-empty means the user is editing that
    ''' row, so UpdateRecord replaces its quantity instead of adding to it. It is cleared after
    ''' every add or delete.
    ''' </summary>
    Dim DeleteROW As String = ""

    Private Sub FrmInventoryStockBarcode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LblBrCode.Text = BranchCodeNo
        ' Only "ar-Sa" and "en-Us" are handled; they pick the Arabic or English name columns for
        ' the unit and warehouse lists.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX6("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "BranchID", BranchID, CmbWarehoseName)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX6("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "BranchID", BranchID, CmbWarehoseName)
            Call flipflop()
        End If
        ' Read once per form load, so a changed setting takes effect only when the form is
        ' reopened.
        BarCode = Clsmain.GetEnter2("SettingSystem", "BarcodeStock")
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, BranchID)
        ' A warehouse position other than "0" fixes the warehouse and disables its box;
        ' TxtInvoiceNo_KeyUp checks that Enabled flag to skip the box.
        If WarehousePosID <> "0" Then
            CmbWarehoseName.SelectedValue = WarehousePosID
            CmbWarehoseName.Enabled = False
        End If
        ' Today's date is formatted and parsed back, and only its year is used as the default
        ' document number.
        Dim D As Date = CDate(Format(Now, "yyyy/MM/dd"))
        TxtInvoiceNo.Text = D.Year
        ClearText()
    End Sub
    ''' <summary>
    ''' Mirrors the controls inside each top-level Panel horizontally and sets them right-to-left.
    ''' For example, a control at Left 20 and Width 100 in a 500-wide panel moves to Left 380.
    ''' Controls placed directly on the form are not moved.
    ''' </summary>
    Public Sub flipflop()
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is Panel Then
                For Each c As Control In ctrl.Controls
                    With c
                        .Location = New Point(Val(ctrl.Width - (c.Left + c.Width)), c.Top)
                        .RightToLeft = Windows.Forms.RightToLeft.Yes
                    End With
                Next
            End If
        Next
        ' The value 0 is RightToLeft.No, so the grid itself keeps left-to-right layout.
        DGVINVOICE.RightToLeft = 0
    End Sub
    ''' <summary>
    ''' Loads every PagesNo line for the current document number, branch and selected warehouse into
    ''' TbD. The item name comes from a subquery in the current language, and the aliases rename
    ''' columns to the grid's column names (InvoiceCode, CmbItemNameD, UnitID, Quantity). Any
    ''' exception leaves the grid as it was.
    ''' </summary>
    Private Sub FillGridAdju()
        Try
            Dim ITEMNAME As String = ""
            If currentLanguage = "ar-Sa" Then
                ITEMNAME = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                ITEMNAME = "ItemNameEng"
            End If
            ' Only the name column is concatenated into the SQL, and it comes from one of two
            ' fixed strings; the filter values are passed as parameters.
            Ad = New SqlDataAdapter("Select DateGr,PageNoID as InvoiceCode,ItemID,(select " & ITEMNAME & " from items where items.ItemID=PagesNo.ItemID)  as CmbItemNameD ,MDCode as UnitID,WarehouseID,BatchNo,InventoryQuantity as Quantity,QuantityFull,CostPrice from PagesNo where InventoryID =@InventoryID and BranchID=@BranchID and WarehouseID=@WarehouseID", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@InventoryID", TxtInvoiceNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            Ad.SelectCommand.Parameters.AddWithValue("@WarehouseID", CmbWarehoseName.SelectedValue)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing before Fill stops a reload from appending the same lines a second time.
            TbD.Clear()
            Ad.Fill(TbD)
            DGVINVOICE.DataSource = TbD
            ' The unit combo column is set after binding, and then the count and total quantity
            ' boxes are recomputed.
            FillData()
            Call SUMTotal()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Lets through digits (codes 48 to 57), the dot (46) and backspace (8), and swallows every
    ''' other key. Several dots can still be typed; Val then reads only up to the second one, so
    ''' "1.2.3" becomes 1.2.
    ''' </summary>
    Private Sub TxtQty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtQty.KeyPress, TxtPriceCost.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        Else
            If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Else
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' A click on the Delete column asks for confirmation and removes that line from the database.
    ''' A click on any other column loads the row into the entry fields for editing and locks item,
    ''' unit and batch, so only quantity and cost can change.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            DeleteROW = ""
            ' Stored before the branch, so both paths know the clicked row; the value is -1 when a
            ' header is clicked.
            DeleteROW = e.RowIndex.ToString
            If e.ColumnIndex = DGVINVOICE.Columns.Item("Delete").Index Then
                Dim Message As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
                If (Message = vbYes) Then
                    DeleteRecord(DGVINVOICE.CurrentRow.Cells("InvoiceCode").Value.ToString)
                    ' After DeleteRecord reloads the grid, the selection returns to the same row
                    ' index in column 1.
                    If DGVINVOICE.Rows.Count > 0 Then DGVINVOICE.CurrentCell = DGVINVOICE(1, CInt(DeleteROW))
                End If
                ' Cleared so the next add goes through the normal matching path in BtnAddItems
                ' instead of edit mode.
                DeleteROW = ""
                ClearText()
                CmbItemNo.Focus()
            Else
                CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                End If
                ' The unit list must be filled first so this value can be selected. The handler
                ' call then refreshes the fill quantity, and the row's stored cost overwrites the
                ' looked-up cost a few lines below.
                CmbUnitName.SelectedValue = DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString
                CmbUnitName_SelectionChangeCommitted(sender, e)
                ' The batch list depends on item, branch and warehouse, so it is reloaded before
                ' the row's batch is selected.
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString
                TxtPriceCost.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("CostPrice").Value.ToString), 4)
                TxtQty.Focus()
                ' Item, unit and batch are locked because, in edit mode, UpdateRecord changes only
                ' quantity and cost of the current row.
                CmbItemNo.Enabled = False
                CmbItemName.Enabled = False
                CmbUnitName.Enabled = False
                CmbBatchNo.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Deletes one PagesNo line by its PageNoID, which the grid shows as InvoiceCode, and reloads
    ''' the grid. The connection is opened outside the Try, so a failure to open is not caught here.
    ''' </summary>
    Private Sub DeleteRecord(PageNoID As String)
        Dim i As Integer
        Dim con As New SqlConnection
        con.ConnectionString = SqlConstring
        con.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        Try
            cmd.Parameters.Clear()
            cmd.CommandText = "Delete from PagesNo where PageNoID=@PageNoID"
            cmd.Parameters.AddWithValue("@PageNoID", PageNoID)
            i = cmd.ExecuteNonQuery
            FillGridAdju()
        Catch ex As Exception
        End Try
        cmd.Dispose()
        con.Close()
    End Sub

    ''' <summary>
    ''' Having a handler stops the grid's default error dialog when a bound value does not fit a
    ''' cell, for example a UnitID that is missing from the unit combo column.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Escape closes the form. The function returns False for every key, so keys still go on to
    ''' normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Blanks only the TextBoxes and ComboBoxes placed directly on the form, not those inside
    ''' panels.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctrl As Control In Me.Controls
            If (TypeOf (ctrl) Is TextBox) Or (TypeOf (ctrl) Is ComboBox) Then
                ctrl.Text = ""
            End If
        Next
    End Sub
    ''' <summary>
    ''' Inserts one new count line, then appends the same values to TbD and selects that row through
    ''' MoveRow. The new PageNoID comes from Clsmain.MaxRecord2 before the insert.
    ''' </summary>
    Sub SaveRecord()
        Dim i As Integer
        Dim con As New SqlConnection
        con.ConnectionString = SqlConstring
        If con.State = ConnectionState.Closed Then con.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        Dim PageNoID As String = Clsmain.MaxRecord2("PagesNo", "PageNoID")
        Try
            cmd.Parameters.Clear()
            ' The parameters below are filled by position (Item(0) to Item(10)), so their Add
            ' order must match these assignments.
            cmd.CommandText = "INSERT INTO PagesNo (PageNoID,BranchID,ItemID,MDCode,WareHouseID,InventoryQuantity,InventoryID,CostPrice,QuantityFull,DateGr,BatchNo) VALUES (@PageNoID,@BranchID,@ItemID,@MDCode,@WareHouseID,@InventoryQuantity,@InventoryID,@CostPrice,@QuantityFull,@DateGr,@BatchNo)"
            cmd.Parameters.Add("@PageNoID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Item(0).Value = PageNoID
            cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Item(1).Value = BranchID
            cmd.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Item(2).Value = CmbItemNo.Text
            cmd.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Item(3).Value = CmbUnitName.SelectedValue
            cmd.Parameters.Add("@WareHouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Item(4).Value = CmbWarehoseName.SelectedValue
            cmd.Parameters.Add("@InventoryQuantity", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Item(5).Value = Val(TxtQty.Text)
            cmd.Parameters.Add("@InventoryID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Text goes into an Int parameter; ValidationsData has already rejected a non-numeric
            ' document number.
            cmd.Parameters.Item(6).Value = TxtInvoiceNo.Text
            cmd.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            ' Cost is rounded to 4 decimals and the fill quantity to 2, and the grid row below
            ' uses the same rounding so both match.
            cmd.Parameters.Item(7).Value = Math.Round(Val(TxtPriceCost.Text), 4)
            cmd.Parameters.Add("@QuantityFull", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Item(8).Value = Math.Round(Val(TxtQtyFill.Text), 2)
            cmd.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The date is stored as the picker's displayed text, so its format follows the
            ' picker's format.
            cmd.Parameters.Item(9).Value = DTInvoice.Text
            cmd.Parameters.Add("@BatchNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Item(10).Value = CmbBatchNo.SelectedValue
            i = cmd.ExecuteNonQuery
            ' A grid row is appended only when the insert affected at least one row; DateGr is
            ' left unset in that row.
            If i > 0 Then
                Dim dntr As DataRow = TbD.NewRow
                dntr("InvoiceCode") = PageNoID
                dntr("ItemID") = CmbItemNo.Text
                dntr("CmbItemNameD") = CmbItemName.Text
                dntr("UnitID") = CmbUnitName.SelectedValue
                dntr("WarehouseID") = CmbWarehoseName.SelectedValue
                dntr("Quantity") = Val(TxtQty.Text)
                dntr("CostPrice") = Math.Round(Val(TxtPriceCost.Text), 4)
                dntr("QuantityFull") = Math.Round(Val(TxtQtyFill.Text), 2)
                dntr("BatchNo") = CmbBatchNo.SelectedValue
                TbD.Rows.Add(dntr)
                DGVINVOICE.DataSource = TbD
                Call MoveRow()
            End If
        Catch ex As Exception
        End Try
        cmd.Dispose()
        con.Close()
    End Sub
    ''' <summary>
    ''' Updates quantity and cost of the grid's current row, found by its InvoiceCode together with
    ''' the document number and branch. Callers must make the matching row current first:
    ''' BtnAddItems selects it, and edit mode uses the clicked row.
    ''' </summary>
    Sub UpdateRecord()
        Dim i As Integer
        Dim con As New SqlConnection
        con.ConnectionString = SqlConstring
        If con.State = ConnectionState.Closed Then con.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        Try
            cmd.Parameters.Clear()
            cmd.CommandText = "Update PagesNo  Set InventoryQuantity=@InventoryQuantity,CostPrice=@CostPrice Where InventoryID=@InventoryID and BranchID=@BranchID and PageNoID=@PageNoID"
            cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Item(0).Value = BranchID
            cmd.Parameters.Add("@PageNoID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Item(1).Value = DGVINVOICE.CurrentRow.Cells("InvoiceCode").Value.ToString
            cmd.Parameters.Add("@InventoryID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Item(2).Value = TxtInvoiceNo.Text
            cmd.Parameters.Add("@InventoryQuantity", SqlDbType.Float).Direction = ParameterDirection.Input
            ' In edit mode the entered quantity replaces the stored one. Otherwise it is added to
            ' the row's quantity, so a row holding 3 becomes 4 after a scan with quantity 1,
            ' rounded to 4 decimals.
            If DeleteROW <> "" Then
                cmd.Parameters.Item(3).Value = Val(TxtQty.Text)
            Else
                cmd.Parameters.Item(3).Value = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Quantity").Value) + Val(TxtQty.Text), 4)
            End If

            cmd.Parameters.Add("@CostPrice", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Item(4).Value = Math.Round(Val(TxtPriceCost.Text), 4)
            i = cmd.ExecuteNonQuery
            If i > 0 Then
                ' The grid cells get the values just written, so the grid matches the database
                ' without a reload.
                DGVINVOICE.Rows(DGVINVOICE.CurrentRow.Index).Cells("Quantity").Value = cmd.Parameters.Item(3).Value
                DGVINVOICE.Rows(DGVINVOICE.CurrentRow.Index).Cells("CostPrice").Value = Math.Round(Val(TxtPriceCost.Text), 4)
            End If

        Catch ex As Exception
        End Try
        cmd.Dispose()
        con.Close()
    End Sub

    ''' <summary>
    ''' Resets the entry boxes and unlocks item, unit and batch after an edit; the unit and batch
    ''' selections are not cleared.
    ''' </summary>
    Sub ClearText()
        TxtQty.Text = ""
        TxtQtyFill.Text = ""
        TxtPriceCost.Text = ""
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        CmbItemNo.Enabled = True
        CmbItemName.Enabled = True
        CmbUnitName.Enabled = True
        CmbBatchNo.Enabled = True
    End Sub

    ''' <summary>
    ''' Copies each row's UnitID into the CmbUnitD combo column, whose list Load fills, so each row
    ''' shows its unit name. It is rerun after every add and reload because new rows arrive without
    ''' it.
    ''' </summary>
    Private Sub FillData()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If Not row.IsNewRow Then
                row.Cells("CmbUnitD").Value = row.Cells("UnitID").Value
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns the index, as text, of the first grid row whose item, unit, warehouse and batch all
    ''' equal the arguments, or "" when none does. An exception during the scan also returns "",
    ''' which the caller treats as a new line.
    ''' </summary>
    Public Function IsValis(ByVal i As String, ByVal i1 As String, ByVal i2 As String, ByVal i3 As String) As String
        Dim It As String = ""
        Try
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If (row.Cells("ItemID").Value = i) And (row.Cells("UnitID").Value = i1) And (row.Cells("WareHouseID").Value = i2) And (row.Cells("BatchNo").Value = i3) Then
                    It = row.Cells("ItemID").RowIndex.ToString
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
        Return It
    End Function
    ''' <summary>
    ''' Runs the checks in order and stops at the first failure, showing its message and focusing
    ''' the control concerned.
    ''' </summary>
    Function ValidationsData() As Boolean
        If IsNumeric(TxtInvoiceNo.Text) = False Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            Return False
        End If
        If CmbItemNo.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            Return False
        End If
        ' ClsItem is looked up with the item text and the selected unit. The item box is then
        ' replaced with the returned ItemCodeID, so later checks and the insert use that code.
        ClsItem.GetItemsUintPrice(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 0, "5")
        CmbItemNo.Text = ClsItem.ItemCodeID
        If ClsItem.ItemCodeID = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            Return False
        End If
        ' An ItemStats value of "1" gets the NotActive message.
        If ClsItem.ItemStats = "1" Then
            MessageBox.Show(Clsmain.GetMsg("NotActive"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            Return False
        End If
        ' Item types 1 and 6 are rejected with the NotAddItemsGood message.
        If ClsItem.ItemType = 1 Or ClsItem.ItemType = 6 Then
            MessageBox.Show(Clsmain.GetMsg("NotAddItemsGood"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            Return False
        End If
        If Len(CmbItemName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            Return False
        End If
        If Len(CmbUnitName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN"))
            CmbUnitName.Focus()
            Return False
        End If
        If CmbWarehoseName.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehoseName.Focus()
            Return False
        End If
        ' The item is rejected when GetCount7 over Quantity for this item, branch and warehouse
        ' returns 0.
        If Clsmain.GetCount7("Quantity", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "WareHouseID", CmbWarehoseName.SelectedValue) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("ItemNotWarehouse"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehoseName.Focus()
            Return False
        Else
        End If
        Return True
    End Function
    Private Sub BtnAddItem_Click(sender As Object, e As EventArgs) Handles BtnAddItem.Click
        Call BtnAddItems()
    End Sub
    ''' <summary>
    ''' Adds the entered line. With no matching row it inserts one. With a match in edit mode it
    ''' replaces that row's quantity. With a match outside edit mode it selects the row, then adds
    ''' to it at once in barcode mode, or after a Yes answer otherwise.
    ''' </summary>
    Sub BtnAddItems()
        Dim DeleteROW1 = ""
        Try
            If ValidationsData() Then
                DeleteROW1 = IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue)
                If DeleteROW1 = "" Then
                    SaveRecord()
                Else
                    If DeleteROW <> "" Then
                        UpdateRecord()
                    Else
                        ' UpdateRecord acts on CurrentRow, so the matched row must be made current
                        ' before the call.
                        DGVINVOICE.CurrentCell = DGVINVOICE(1, CInt(DeleteROW1))
                        If BarCode = "True" Then
                            UpdateRecord()
                        Else
                            Dim Message As String = MessageBox.Show(Clsmain.GetMsg("ItemRep") & vbNewLine & Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                            If (Message = vbYes) Then UpdateRecord()
                        End If
                    End If
                End If
                Call FillData()
                DeleteROW = ""
                ClearText()
                CmbItemNo.Focus()
            End If
            ' Runs even when validation fails, so the totals are always recomputed.
            SUMTotal()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Makes the last row current, which is where SaveRecord appended the new line.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim d As Integer = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE(0, d)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Renumbers column S from 1 across all rows, skipping the new-row placeholder, each time rows
    ''' are added.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim count As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    row.Cells("S").Value = count
                    count = count + 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter is suppressed so it types nothing into the box; the KeyUp handler does the focus move.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtInvoiceNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Allows Enter (13), code 0, backspace (8) and digits only.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Codes and barcodes are entered with the English keyboard layout.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Tries the text first as an item code. If no name is found, it tries it as a unit barcode
    ''' when GetUnitBarcode returns 1, and otherwise as a batch number. Only a failed batch lookup
    ''' shows the not-found message. In barcode mode each resolved item is added at once with
    ''' quantity 1.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        Try
            If CmbItemNo.Text.Trim = "" Then
            Else
                Dim I As String = ""
                If currentLanguage = "ar-Sa" Then
                    I = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    I = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If
                If I = "" Then
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                        If BarCode = "True" Then
                            TxtQty.Text = 1
                            BtnAddItems()
                        End If
                    Else
                        If GetBarcodeUnitItems("1") Then
                            CmbUnitName_SelectionChangeCommitted(sender, e)
                            If BarCode = "True" Then
                                TxtQty.Text = 1
                                BtnAddItems()
                            End If
                        Else
                            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
                            CmbItemNo.Text = ""
                            CmbItemName.Text = ""
                            CmbItemNo.Focus()
                        End If
                    End If
                Else
                    CmbItemName.Text = I
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    End If
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    ' On this path the batch list is loaded but no batch is picked; the barcode
                    ' paths select the batch from the matched row.
                    Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                    If BarCode = "True" Then
                        TxtQty.Text = 1
                        BtnAddItems()
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The keyboard layout follows the UI language so names can be typed in that language.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
    ''' <summary>
    ''' Reverse lookup from item name to item code in the current language. Unlike the code box, it
    ''' never adds the item automatically in barcode mode.
    ''' </summary>
    Private Sub CmbItemName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        Try
            If CmbItemName.Text.Trim = "" Then
            Else
                Dim I As String = ""
                If currentLanguage = "ar-Sa" Then
                    I = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    I = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If
                If I = "" Then
                    MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
                    CmbItemNo.Text = ""
                    CmbItemName.Text = ""
                    CmbItemName.Focus()
                Else
                    CmbItemNo.Text = I
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    End If
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Ty "0" matches the text against UnitBarcode, and any other value against BatchNo, in
    ''' ViewIndexOfItems for the current branch. The first match fills item, name, unit and batch,
    ''' and the result is True only then.
    ''' </summary>
    Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        Try
            ' Set first, so no match or any exception returns False.
            GetBarcodeUnitItems = False
            Dim Sqlconnect As New SqlConnection
            Sqlconnect.ConnectionString = SqlConstring
            Dim Sqlcomm As New SqlCommand
            Sqlcomm.Connection = Sqlconnect
            Sqlconnect.Open()
            If Ty = "0" Then
                Sqlcomm.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=@BranchID"
            Else
                Sqlcomm.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=@BranchID"
            End If
            Sqlcomm.Parameters.AddWithValue("@Code", CmbItemNo.Text)
            Sqlcomm.Parameters.AddWithValue("@BranchID", BranchID)
            Dim drr As SqlDataReader = Sqlcomm.ExecuteReader
            If drr.Read Then
                CmbItemNo.Text = drr("ItemID").ToString()
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = drr("ItemName").ToString()
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = drr("ItemNameEng").ToString()
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                End If

                ' The unit list is filled above and the batch list is loaded next, so these
                ' SelectedValue settings have lists to match against.
                CmbUnitName.SelectedValue = drr("UnitID").ToString()
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                CmbBatchNo.SelectedValue = drr("BatchNo").ToString()
                GetBarcodeUnitItems = True
            End If
            drr.Close()
            Sqlconnect.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Enter goes straight to the item code when the warehouse is fixed, and to the warehouse box
    ''' otherwise.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbWarehoseName.Enabled = False Then
                    CmbItemNo.Focus()
                Else
                    CmbWarehoseName.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Ctrl opens FrmSearchData with Frm "25". Any NOR other than "0" is taken as the warehouse ID,
    ''' and setting it also reloads the grid through the SelectedValueChanged handler.
    ''' </summary>
    Private Sub CmbWarehoseName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "25"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbWarehoseName.SelectedValue = frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbUnitName.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Focus moves on to cost only when the quantity is above 0, so a blank or zero quantity keeps
    ''' the user in the box.
    ''' </summary>
    Private Sub TxtQty_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(TxtQty.Text) > 0 Then
                    TxtPriceCost.Focus()
                    TxtPriceCost.SelectAll()
                Else
                    TxtQty.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter moves to quantity only when an item code has been typed.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemNo.Text.Trim <> "" Then
                    TxtQty.Focus()
                    TxtQty.SelectAll()
                Else
                    CmbItemNo.Focus()
                End If
        End Select
    End Sub

    Private Sub CmbUnitName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbBatchNo.Focus()
        End Select
    End Sub

    Private Sub BtnAddItem_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnAddItem.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Returns focus to the item code so the next scan can start at once.
    ''' </summary>
    Private Sub BtnAddItem_MouseClick(sender As Object, e As MouseEventArgs) Handles BtnAddItem.MouseClick
        CmbItemNo.Focus()
    End Sub

    ''' <summary>
    ''' Loads the user's permission string for this branch into PermissionString, which
    ''' CellDoubleClick also uses. Without permission 344, cost is masked here and in the grid. The
    ''' first grid load happens here, after the form is shown.
    ''' </summary>
    Private Sub FrmInventoryStockBarcode_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        If ClsPer.HasPermission(PermissionString, 344) = True Then
        Else
            TxtPriceCost.PasswordChar = "*"
        End If
        Call FillGridAdju()
        CmbItemNo.Focus()
    End Sub

    ''' <summary>
    ''' Masking is keyed on TxtPriceCost.PasswordChar, which Shown sets. Only the displayed text
    ''' changes: 12.5 shows as four stars, and the stored value is unchanged.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If TxtPriceCost.PasswordChar = "*" Then
                If DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("CostPrice") Then
                    If e.Value IsNot Nothing Then
                        e.Value = New String("*", e.Value.ToString().Length)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Also handles a change of warehouse, so the grid always shows the lines for the current
    ''' document and warehouse.
    ''' </summary>
    Private Sub TxtInvoiceNo_Leave(sender As Object, e As EventArgs) Handles CmbWarehoseName.SelectedValueChanged, TxtInvoiceNo.Leave
        If TxtInvoiceNo.Text.Trim <> "" Then
            Call FillGridAdju()
        End If
    End Sub

    Private Sub TxtPriceCost_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtPriceCost.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' With permission 291, opens FrmEditPriceItems as a sibling MDI child. The item is passed
    ''' through the global ItemNo, which is set before Show.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If ClsPer.HasPermission(PermissionString, 291) = True Then
            Dim frm As New FrmEditPriceItems
            frm.MdiParent = Me.MdiParent
            ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
            frm.Show()
        End If
    End Sub
    ''' <summary>
    ''' Refreshes the fill quantity and cost for the chosen item and unit, overwriting any cost
    ''' typed before.
    ''' </summary>
    Private Sub CmbUnitName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        ClsItem.GetItemsUintPrice(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2, 2)
        TxtQtyFill.Text = Val(ClsItem.ItemQtyFill)
        TxtPriceCost.Text = Math.Round(Val(ClsItem.ItemCostPrice), 4)
    End Sub

    ''' <summary>
    ''' The count is the grid's row count. The total is the sum of Quantity × QuantityFull, so rows
    ''' 2 × 12 and 3 × 1 give 27.
    ''' </summary>
    Function SUMTotal()
        TxtCountItemNo.Text = DGVINVOICE.Rows.Count
        TxtTotalQty.Text = 0
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            TxtTotalQty.Text = (Val(row.Cells("Quantity").Value) * Val(row.Cells("QuantityFull").Value)) + Val(TxtTotalQty.Text)
        Next
    End Function

    Private Sub CmbBatchNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBatchNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Exports the grid to InventoryQty.txt in a chosen folder, one "ItemID@quantity" line per row,
    ''' where quantity is Quantity × QuantityFull. For example, item A1 with 2 × 12 gives "A1@24".
    ''' Nothing is written to the database.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Try
            If DGVINVOICE.RowCount = 0 Then
                Exit Sub
            End If
            Dim FilePath = ""
            Dim bw As New Windows.Forms.FolderBrowserDialog
            With bw
                .RootFolder = Environment.SpecialFolder.Desktop
                .SelectedPath = "C:\windows"
                .Description = Clsmain.GetMsg("SelectfolderN")
                If .ShowDialog() = DialogResult.OK Then
                    FilePath = bw.SelectedPath
                End If
            End With
            If FilePath <> "" Then
                If Not System.IO.Directory.Exists(FilePath) Then
                    System.IO.Directory.CreateDirectory(FilePath)
                End If
                Dim pathsourcefolder As String = String.Concat(FilePath + "\" + "InventoryQty.txt")
                ' The writer below opens in append mode, so deleting an existing file first makes
                ' each export start empty.
                If System.IO.File.Exists(pathsourcefolder) Then
                    My.Computer.FileSystem.DeleteFile(pathsourcefolder, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently, FileIO.UICancelOption.DoNothing)
                End If
                Using CreatFile As New System.IO.StreamWriter(pathsourcefolder, True)
                    Dim TRow As String = ""
                    Dim Dt As String = ""
                    Dim Number As Integer = 0
                    For Each row As DataGridViewRow In DGVINVOICE.Rows
                        ' All lines are joined with vbNewLine and written in one WriteLine, so the
                        ' file ends with a single newline.
                        If Dt = "" Then
                            Dt = Convert.ToString(row.Cells("ItemID").Value) & "@" & Val(row.Cells("Quantity").Value) * Val(row.Cells("QuantityFull").Value) & ""
                        Else
                            Dt = Dt & vbNewLine & Convert.ToString(row.Cells("ItemID").Value) & "@" & Val(row.Cells("Quantity").Value) * Val(row.Cells("QuantityFull").Value) & ""
                        End If
                    Next
                    CreatFile.WriteLine(Dt)
                    MessageBox.Show(Clsmain.GetMsg("FinishedExport"), Clsmain.GetMsg("HeaderRepN"))
                End Using
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Works only outside edit mode; it selects the first grid row with the typed item code. When
    ''' none matches, the empty index fails to convert and the selection stays where it is.
    ''' </summary>
    Public Sub SearchAutoItem()
        Try
            If DeleteROW = "" Then
                If CmbItemNo.Text.Trim <> "" Then
                    If DGVINVOICE.Rows.Count > 0 Then
                        DGVINVOICE.CurrentCell = DGVINVOICE(1, CInt(IsValis(CmbItemNo.Text)))
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same as the four-argument IsValis but matches on item code alone; it returns "" when no row
    ''' matches.
    ''' </summary>
    Public Function IsValis(ByVal It As String) As String
        Try
            IsValis = ""
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If (row.Cells("ItemID").Value = It) Then
                    IsValis = row.Cells("ItemID").RowIndex.ToString
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Function
    Private Sub PBS_Click(sender As Object, e As EventArgs) Handles PBS.Click
        Call SearchAutoItem()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub CmbWarehoseName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbWarehoseName.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Quantity is rounded to 6 decimals on leaving; Val drops any text after the number.
    ''' </summary>
    Private Sub TxtQty_Leave(sender As Object, e As EventArgs) Handles TxtQty.Leave
        TxtQty.Text = Math.Round(Val(TxtQty.Text), 6)
    End Sub

    ''' <summary>
    ''' Cost is kept at 4 decimals, the same rounding SaveRecord and UpdateRecord store.
    ''' </summary>
    Private Sub TxtPriceCost_Leave(sender As Object, e As EventArgs) Handles TxtPriceCost.Leave
        TxtPriceCost.Text = Math.Round(Val(TxtPriceCost.Text), 4)
    End Sub
End Class
