' Part of a stock-issue entry form: it resolves the item the user types, fills the invoice grid's
' helper fields, keeps grid rows numbered, and prints or looks up the document. An item code or
' name typed into CmbItemNo or CmbItemName is resolved in a fixed order: exact lookup in Items,
' then unit barcode or batch number through GetBarcodeUnitItems, then the FrmSearchItemsAll
' dialog. Every successful path fills the unit and warehouse lists for the item and then moves the
' grid's current cell to a row already holding that item (SearchAutoItem). Rows picked in the
' search dialog are each loaded into the entry fields and added with BtnAddItem_Click, one after
' another. The language setting in currentLanguage picks the name columns and the report file
' throughout.
Imports System.Data.SqlClient
Partial Public Class FrmSalemanOutStocks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns, as an untyped Object, the total base quantity of grid rows whose ItemID equals the
    ''' first argument and whose WareHouseID equals the second. Each row adds Quantity times
    ''' QuantityFull, so rows (2, 12) and (1, 6) give 24 + 6 = 30. The row whose index text equals
    ''' DeleteROW is left out. If a cell access throws, the total gathered so far is returned.
    ''' </summary>
    Public Function SumQty(ByVal i As String, ByVal i1 As String)
        Try
            SumQty = 0
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                ' DeleteROW holds a row index as text, so it is compared with the index converted
                ' to a string.
                If DeleteROW <> r.Cells("ItemID").RowIndex.ToString() Then
                    If r.Cells("ItemID").Value = i And r.Cells("WareHouseID").Value = i1 Then
                        SumQty = Val(r.Cells("Quantity").Value) * Val(r.Cells("QuantityFull").Value) + Val(SumQty)
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Function
#Region "Grid "
    ''' <summary>
    ''' Renumbers column S from 1 on every add, so three data rows read 1, 2, 3. The grid's trailing
    ''' new-entry row is skipped and gets no number.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If r.IsNewRow = False Then
                    r.Cells("S").Value = i
                    i += 1
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Opens the out-stocks report form under the same MDI parent with its type selector on the
    ''' first entry. This form is hidden, not closed, so its contents stay intact.
    ''' </summary>
    Public Sub BTNFINDRECORD()
        Dim FrmReportIncomingStocks As New FrmReportOutStocks
        FrmReportIncomingStocks.CmbTypeEdit.SelectedIndex = 0
        FrmReportIncomingStocks.MdiParent = Me.MdiParent
        FrmReportIncomingStocks.Show()
        Me.Hide()
    End Sub
#Region "Print "
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub


    ''' <summary>
    ''' Prints the document whose code is in TxtID. Long.Parse with the invariant culture throws on
    ''' empty or non-numeric text; the Catch then ends the method before the copy counter is raised.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim SQLSTR As String = ""
            Dim InvoiceCodeValue As Long = Long.Parse(TxtID.Text.Trim, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture)
            Dim ds As New Reports.DSReport
            ' The copy counter goes up before the report is built, and the new value is passed to
            ' the report form below.
            LblCopyNo.Text = Val(LblCopyNo.Text) + 1
            BtnPrint.Enabled = False
            ' Rows are filtered by the parsed numeric code and the current BranchID and kept in
            ' detail ID order.
            SQLSTR = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & InvoiceCodeValue.ToString(Globalization.CultureInfo.InvariantCulture) & " and BranchID='" & BranchID & "' Order By ID"

            Dim RPTDoc As String = ""
            ' Only "ar-Sa" and "en-Us" pick a report file; any other language leaves RPTDoc empty.
            If currentLanguage = "ar-Sa" Then
                RPTDoc = Application.StartupPath & "\OutItemsOrIncomingStocks.rpt"

            ElseIf currentLanguage = "en-Us" Then
                RPTDoc = Application.StartupPath & "\OutItemsOrIncomingStocksEng.rpt"
            End If

            Dim Rpt As New Reports.ClsReport()
            Rpt.SetvaluesForReport(SQLSTR, ds, RPTDoc, "ViewAllInvoice_InvoiceDetails")

            Dim FMR As New Reports.FrmMainReport
            FMR.CopyNo = Val(LblCopyNo.Text)
            ' The second argument to GetValueHi depends on whether TxtTotal is masked with "*":
            ' masked passes False, otherwise True.
            If TxtTotal.PasswordChar = "*" Then
                FMR.GetValueHi(2, "", False)
            Else

                FMR.GetValueHi(2, "", True)

            End If

            FMR.Show()
            ' The copy count is recorded against TxtInvoiceNo, while the query above uses TxtID.
            Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, 3)
            BtnPrint.Enabled = True
        Catch ex As Exception

        End Try

    End Function


#End Region

    ''' <summary>
    ''' Keeps TxtInvoiceNo numeric: Enter (13), code 0 and Backspace (8) pass, and so do digit
    ''' characters. Any other key is marked handled and never reaches the box.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress
        If (Asc(e.KeyChar) <> 13) AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Resolves the typed item code when the box loses focus. First an exact ID lookup in Items
    ''' returns the item name. If that fails, the text is tried as a unit barcode or a batch number,
    ''' and finally the search dialog is shown. On success the unit and warehouse lists are filled
    ''' and the grid is moved to an existing row for the item.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        Try
            If CmbItemNo.Text.Trim <> "" Then
                Dim RESULT As String = ""
                If currentLanguage = "ar-Sa" Then
                    RESULT = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    RESULT = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If
                If RESULT = "" Then
                    'barcode
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else
                        If GetBarcodeUnitItems("1") = True Then
                            CmbUnitName_SelectionChangeCommitted(sender, e)
                        Else
                            Dim FrmSrch As New BasicData.FrmSearchItemsAll
                            FrmSrch.GETITEMSNO("", CmbItemNo.Text)
                            FrmSrch.ShowDialog()
                            ' Each row picked in the dialog is applied in turn. The recursive
                            ' Leave call fills the unit and warehouse lists for that ID first, so
                            ' the row's unit and warehouse values can be selected from them. Then
                            ' the quantity is set and the row is added.
                            If FrmSrch.TbI.Tables("T").Rows.Count > 0 Then
                                Dim i As Integer
                                For i = 0 To FrmSrch.TbI.Tables("T").Rows.Count - 1
                                    CmbItemNo.Text = FrmSrch.TbI.Tables("T").Rows(i)("ItemIDI").ToString
                                    CmbItemNo_Leave(sender, e)
                                    CmbUnitName.SelectedValue = FrmSrch.TbI.Tables("T").Rows(i)("UnitIDI").ToString
                                    CmbWarehoseName.SelectedValue = FrmSrch.TbI.Tables("T").Rows(i)("WarehouseIDI").ToString
                                    CmbBatchNo.Text = FrmSrch.TbI.Tables("T").Rows(i)("BatchNoI").ToString
                                    TxtQty.Text = Val(FrmSrch.TbI.Tables("T").Rows(i)("QtyI").ToString)
                                    BtnAddItem_Click(sender, e)
                                Next
                            Else

                                ' With no rows picked but a single item chosen, its code, name,
                                ' warehouse and batch are copied into the fields and the unit box
                                ' gets focus. An empty choice returns focus to the code box.
                                If FrmSrch.ItemSearchNo.Trim = "" Then
                                    CmbItemNo.Focus()
                                Else
                                    CmbItemNo.Text = FrmSrch.ItemSearchNo
                                    CmbItemName.Text = FrmSrch.ItemSearchName
                                    CmbItemNo.Focus()
                                    CmbUnitName.Focus()
                                    CmbWarehoseName.SelectedValue = FrmSrch.WareSearchNo
                                    CmbBatchNo.SelectedValue = FrmSrch.BacthSearchNo
                                End If
                            End If

                        End If
                    End If
                Else
                    CmbItemName.Text = RESULT
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If
                    ' A WarehousePosID other than "0" locks the warehouse selection to that
                    ' warehouse.
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    End If
                    ' SelectionChangeCommitted is raised only by user selection, not by code, so
                    ' both handlers are called directly to refresh the values that depend on
                    ' warehouse and unit.
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                    CmbUnitName_SelectionChangeCommitted(sender, e)

                End If
            End If
            ' Runs on every path, including an empty code, which SearchAutoItem ignores.
            SearchAutoItem()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens the item search dialog for the typed code. Its add-only button is enabled only while
    ''' BtnSave is enabled.
    ''' </summary>
    Private Sub PBS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBS.Click
        Try

            Dim FrmSrch As New BasicData.FrmSearchItemsAll
            FrmSrch.GETITEMSNO("", CmbItemNo.Text)
            FrmSrch.BInAddOnly.Enabled = BtnSave.Enabled
            FrmSrch.ShowDialog()
            ' While the document can be saved, picked rows are added exactly as in
            ' CmbItemNo_Leave. Otherwise the chosen code is used only to locate an existing grid
            ' row, and the code box is cleared again.
            If BtnSave.Enabled = True Then
                If FrmSrch.TbI.Tables("T").Rows.Count > 0 Then
                    Dim i As Integer
                    For i = 0 To FrmSrch.TbI.Tables("T").Rows.Count - 1
                        CmbItemNo.Text = FrmSrch.TbI.Tables("T").Rows(i)("ItemIDI").ToString
                        CmbItemNo_Leave(sender, e)
                        CmbUnitName.SelectedValue = FrmSrch.TbI.Tables("T").Rows(i)("UnitIDI").ToString
                        CmbWarehoseName.SelectedValue = FrmSrch.TbI.Tables("T").Rows(i)("WarehouseIDI").ToString
                        CmbBatchNo.Text = FrmSrch.TbI.Tables("T").Rows(i)("BatchNoI").ToString
                        TxtQty.Text = Val(FrmSrch.TbI.Tables("T").Rows(i)("QtyI").ToString)
                        BtnAddItem_Click(sender, e)
                    Next
                Else
                    If FrmSrch.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbItemNo.Text = FrmSrch.ItemSearchNo
                        CmbItemName.Text = FrmSrch.ItemSearchName
                        CmbItemNo.Focus()
                        CmbUnitName.Focus()
                        CmbWarehoseName.SelectedValue = FrmSrch.WareSearchNo
                        CmbBatchNo.SelectedValue = FrmSrch.BacthSearchNo
                    End If
                End If
            Else
                CmbItemNo.Text = FrmSrch.ItemSearchNo
                SearchAutoItem()
                CmbItemNo.Text = ""
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Moves the grid's current cell to column 1 of the first row whose ItemID matches CmbItemNo.
    ''' It does nothing while DeleteROW is set or the code box is blank. When no row matches,
    ''' IsValis returns "" and CInt throws; the Catch then leaves the current cell where it was.
    ''' </summary>
    Public Sub SearchAutoItem()
        Try
            If DeleteROW = "" Then
                If CmbItemNo.Text.Trim <> "" Then
                    If DGVINVOICE.Rows.Count > 0 Then
                        DGVINVOICE.CurrentCell = DGVINVOICE.Item(1, CInt(IsValis(CmbItemNo.Text)))

                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns the index, as text, of the first grid row whose ItemID equals the argument, or ""
    ''' when none does.
    ''' </summary>
    Function IsValis(ByVal It As String) As String
        Try
            IsValis = ""

            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If r.Cells("ItemID").Value = It Then
                    IsValis = r.Cells("ItemID").RowIndex.ToString
                    Exit For
                End If

            Next

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Looks up CmbItemNo's text in ViewIndexOfItems for the current branch. "0" matches it against
    ''' UnitBarcode and any other value against BatchNo. Only the first matching row is read. It
    ''' fills the code, name, unit, warehouse and batch fields and returns True; with no match the
    ''' fields are untouched and the result is False.
    ''' </summary>
    Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        Try
            GetBarcodeUnitItems = False
            Dim ConItem As New SqlConnection
            ConItem.ConnectionString = SqlConstring
            Dim cmdItem As New SqlCommand
            cmdItem.Connection = ConItem
            ConItem.Open()
            If Ty = "0" Then
                cmdItem.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=" & BranchID & ""

            Else
                cmdItem.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=" & BranchID & ""

            End If
            ' The typed text goes in as the @Code parameter, not joined into the SQL string.
            cmdItem.Parameters.AddWithValue("@Code", CmbItemNo.Text)
            Dim drItem As SqlDataReader = cmdItem.ExecuteReader
            If drItem.Read = True Then
                CmbItemNo.Text = drItem.Item("ItemID").ToString
                If currentLanguage = "ar-Sa" Then

                    CmbItemName.Text = drItem.Item("ItemName").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)

                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = drItem.Item("ItemNameEng").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                End If

                ' The unit list must be filled for the resolved item before its UnitID can be
                ' selected.
                CmbUnitName.SelectedValue = drItem.Item("UnitID").ToString

                If WarehousePosID <> "0" Then
                    CmbWarehoseName.Enabled = False
                    CmbWarehoseName.SelectedValue = WarehousePosID
                End If
                ' The batch list is built for the item and the warehouse selected at this point.
                ' This is why the warehouse lock comes first and the batch is selected only after
                ' the list is filled.
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                CmbBatchNo.SelectedValue = drItem.Item("BatchNo").ToString
                GetBarcodeUnitItems = True

            End If
            drItem.Close()
            ConItem.Close()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Switches the keyboard layout to match the interface language so item names can be typed in
    ''' that language. The code box always forces "EN".
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub

    ''' <summary>
    ''' Does the reverse of CmbItemNo_Leave: an exact name match in Items gives the item ID, then
    ''' the unit and warehouse lists are filled. There is no barcode or batch step; a name that does
    ''' not match goes straight to the search dialog, seeded with the name.
    ''' </summary>
    Private Sub CmbItemName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        Try
            If CmbItemName.Text.Trim <> "" Then
                Dim RESULT As String = ""
                If currentLanguage = "ar-Sa" Then
                    RESULT = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    RESULT = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If

                If RESULT = "" Then
                    Dim FrmSrch As New BasicData.FrmSearchItemsAll
                    FrmSrch.GETITEMSNO(CmbItemName.Text, "")
                    FrmSrch.ShowDialog()
                    If FrmSrch.TbI.Tables("T").Rows.Count > 0 Then
                        Dim i As Integer
                        For i = 0 To FrmSrch.TbI.Tables("T").Rows.Count - 1
                            CmbItemNo.Text = FrmSrch.TbI.Tables("T").Rows(i)("ItemIDI").ToString
                            CmbItemNo_Leave(sender, e)
                            CmbUnitName.SelectedValue = FrmSrch.TbI.Tables("T").Rows(i)("UnitIDI").ToString
                            CmbWarehoseName.SelectedValue = FrmSrch.TbI.Tables("T").Rows(i)("WarehouseIDI").ToString
                            CmbBatchNo.Text = FrmSrch.TbI.Tables("T").Rows(i)("BatchNoI").ToString
                            TxtQty.Text = Val(FrmSrch.TbI.Tables("T").Rows(i)("QtyI").ToString)
                            BtnAddItem_Click(sender, e)
                        Next
                    Else
                        If FrmSrch.ItemSearchNo.Trim = "" Then
                            CmbItemName.Focus()
                        Else
                            CmbItemNo.Text = FrmSrch.ItemSearchNo
                            CmbItemName.Text = FrmSrch.ItemSearchName
                            ' Focus passes through the code box to the unit box, as in
                            ' CmbItemNo_Leave.
                            CmbItemNo.Focus()
                            CmbUnitName.Focus()
                            CmbWarehoseName.SelectedValue = FrmSrch.WareSearchNo
                            CmbBatchNo.SelectedValue = FrmSrch.BacthSearchNo
                        End If
                    End If
                Else
                    CmbItemNo.Text = RESULT
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                    End If
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    End If
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                End If
            End If
            SearchAutoItem()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Keeps at most six decimal places for quantity, for example 1.23456789 becomes 1.234568. Text
    ''' that Val cannot read becomes 0.
    ''' </summary>
    Private Sub TxtQty_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtQty.Leave
        TxtQty.Text = Math.Round(Val(TxtQty.Text), 6)
    End Sub
    ''' <summary>
    ''' Keeps at most four decimal places for price, for example 2.34567 becomes 2.3457.
    ''' </summary>
    Private Sub TxtPrice_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPrice.Leave
        TxtPrice.Text = Math.Round(Val(TxtPrice.Text), 4)
    End Sub

    ''' <summary>
    ''' One handler for both boxes keeps the line total equal to price times quantity, rounded to
    ''' four places. For example, price 2.5 and quantity 3 give 7.5.
    ''' </summary>
    Private Sub TxtQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPrice.TextChanged, TxtQty.TextChanged

        Try
            TxtNetItems.Text = Math.Round((Val(TxtPrice.Text) * Val(TxtQty.Text)), 4)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbItemNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemNo.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' A double-click opens the item card for the current row only when BtnSave is disabled and
    ''' permission 22 is granted. Otherwise nothing happens.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If BtnSave.Enabled = False Then
            If ClsPer.HasPermission(PermissionString, 22) = True Then
                Dim frm As New BasicData.FrmItems

                frm.MdiParent = Me.MdiParent
                frm.GetItemNo(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
                frm.Show()
            Else
                Exit Sub
            End If
        End If
    End Sub


    ''' <summary>
    ''' Enter in the price box moves focus to the add-item button.
    ''' </summary>
    Private Sub TxtPrice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

                BtnAddItem.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter moves on to the unit box only when a name is present. The Ctrl key opens the search
    ''' dialog for the typed name and applies picked rows as in CmbItemName_Leave. In the
    ''' single-item case this path focuses only the unit box.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemName.Text.Trim = "" Then
                    CmbItemName.Focus()
                Else
                    CmbUnitName.Focus()
                End If

            Case Keys.ControlKey
                If CmbItemName.Text.Trim <> "" Then
                    Dim FrmSrch As New BasicData.FrmSearchItemsAll
                    FrmSrch.GETITEMSNO(CmbItemName.Text, "")
                    FrmSrch.ShowDialog()
                    If FrmSrch.TbI.Tables("T").Rows.Count > 0 Then
                        Dim i As Integer
                        For i = 0 To FrmSrch.TbI.Tables("T").Rows.Count - 1
                            CmbItemNo.Text = FrmSrch.TbI.Tables("T").Rows(i)("ItemIDI").ToString
                            CmbItemNo_Leave(sender, e)
                            CmbUnitName.SelectedValue = FrmSrch.TbI.Tables("T").Rows(i)("UnitIDI").ToString
                            CmbWarehoseName.SelectedValue = FrmSrch.TbI.Tables("T").Rows(i)("WarehouseIDI").ToString
                            CmbBatchNo.Text = FrmSrch.TbI.Tables("T").Rows(i)("BatchNoI").ToString
                            TxtQty.Text = Val(FrmSrch.TbI.Tables("T").Rows(i)("QtyI").ToString)
                            BtnAddItem_Click(sender, e)
                        Next
                    Else
                        If FrmSrch.ItemSearchNo.Trim = "" Then
                            CmbItemName.Focus()
                        Else
                            CmbItemNo.Text = FrmSrch.ItemSearchNo
                            CmbItemName.Text = FrmSrch.ItemSearchName
                            CmbUnitName.Focus()
                            CmbWarehoseName.SelectedValue = FrmSrch.WareSearchNo
                            CmbBatchNo.SelectedValue = FrmSrch.BacthSearchNo

                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter moves from quantity to price only when the quantity is above zero; otherwise focus
    ''' stays on the quantity box.
    ''' </summary>
    Private Sub TxtQty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                Else
                    TxtPrice.Focus()
                End If
        End Select
    End Sub

End Class
