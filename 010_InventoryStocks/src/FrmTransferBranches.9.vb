' Resolves what the user types into the item number or item name box to a stock item on a branch
' transfer form. It fills that item's unit, warehouse and batch lists, moves focus through the
' entry fields on Enter, and keeps the line total in step with price and quantity. Lookup tries an
' exact item id or name first, then a unit barcode, then a batch number, and finally the item
' search dialog. Each row returned in that dialog's table "T" is loaded through CmbItemNo_Leave
' and added with BtnAddItem_Click. After a lookup, SearchAutoItem moves the grid's current cell to
' an existing line for the same item. The destination branch and warehouse boxes are filled and
' locked from CmbType, the grid, and the BranchFromPosID and WarehouseFromPosID values.
Imports Classes.ClsMain.clsMain
Imports Classes.ClsMain
Imports BasicData

Partial Public Class FrmTransferBranches
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns, as text, the grid row index of the first line whose ItemID cell equals It,
    ''' comparing with late-bound "=" on the cell's Object value. The result is "" when no line
    ''' matches or the loop throws. SearchAutoItem passes this through CInt, so "" raises there and
    ''' is caught, leaving the current cell where it was.
    ''' </summary>
    Public Function IsValis(ByVal It As String) As String
        Try
            IsValis = ""
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.Cells("ItemID").Value = It Then
                    Return row.Cells("ItemID").RowIndex.ToString
                End If
            Next
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Opens the full item search prefilled with the typed item number. The dialog's add-only
    ''' button is enabled only while BtnSave is enabled, so it follows the form's editable state.
    ''' </summary>
    Private Sub PBS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBS.Click
        Try
            Dim Fr As New BasicData.FrmSearchItemsAll
            Fr.GETITEMSNO("", CmbItemNo.Text)
            Fr.BInAddOnly.Enabled = BtnSave.Enabled
            Fr.ShowDialog()
            ' When saving is allowed, the results are loaded into the entry fields. Otherwise the
            ' dialog is used only to locate an existing line in the grid.
            If BtnSave.Enabled Then
                If Fr.TbI.Tables("T").Rows.Count > 0 Then
                    ' Each row of table "T" is a complete line. CmbItemNo_Leave must run first
                    ' because it refills the unit and warehouse lists that the SelectedValue
                    ' assignments then choose from. BtnAddItem_Click then adds the line before the
                    ' next row overwrites the fields.
                    For K As Integer = 0 To Fr.TbI.Tables("T").Rows.Count - 1
                        CmbItemNo.Text = Fr.TbI.Tables("T").Rows(K)("ItemIDI").ToString
                        CmbItemNo_Leave(sender, e)
                        CmbUnitName.SelectedValue = Fr.TbI.Tables("T").Rows(K)("UnitIDI").ToString
                        CmbWarehoseName.SelectedValue = Fr.TbI.Tables("T").Rows(K)("WarehouseIDI").ToString
                        CmbBatchNo.Text = Fr.TbI.Tables("T").Rows(K)("BatchNoI").ToString
                        ' Val gives 0 for text with no leading number, so a bad quantity becomes
                        ' 0, not an exception.
                        TxtQty.Text = Val(Fr.TbI.Tables("T").Rows(K)("QtyI").ToString)
                        BtnAddItem_Click(sender, e)
                    Next K
                Else
                    ' With no rows returned, a non-blank ItemSearchNo means a single item was
                    ' picked and its fields are filled for the user to finish. A blank one means
                    ' nothing was chosen.
                    If Fr.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbItemNo.Text = Fr.ItemSearchNo
                        CmbItemName.Text = Fr.ItemSearchName
                        ' Focusing CmbItemNo and then CmbUnitName moves focus out of CmbItemNo,
                        ' which raises its Leave handler and loads the item's lists before the
                        ' warehouse and batch values are set.
                        CmbItemNo.Focus()
                        CmbUnitName.Focus()
                        CmbWarehoseName.SelectedValue = Fr.WareSearchNo
                        CmbBatchNo.SelectedValue = Fr.BacthSearchNo
                    End If
                End If
            Else
                ' In the read-only state the found number is placed in the box only long enough
                ' for SearchAutoItem to select its grid line, then cleared.
                CmbItemNo.Text = Fr.ItemSearchNo
                SearchAutoItem()
                CmbItemNo.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Selects column 1 of the grid line holding the typed item so the user sees it is already
    ''' listed. It does nothing while DeleteROW is non-empty or the box is blank.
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
    ''' Enter moves on to the unit box only when a name has been typed. The Ctrl key opens the
    ''' search by name and handles its rows as PBS_Click does, but without the BtnSave check.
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
                    Dim Fr As New BasicData.FrmSearchItemsAll
                    Fr.GETITEMSNO(CmbItemName.Text, "")
                    Fr.ShowDialog()
                    If Fr.TbI.Tables("T").Rows.Count > 0 Then
                        For K As Integer = 0 To Fr.TbI.Tables("T").Rows.Count - 1
                            CmbItemNo.Text = Fr.TbI.Tables("T").Rows(K)("ItemIDI").ToString
                            CmbItemNo_Leave(sender, e)
                            CmbUnitName.SelectedValue = Fr.TbI.Tables("T").Rows(K)("UnitIDI").ToString
                            CmbWarehoseName.SelectedValue = Fr.TbI.Tables("T").Rows(K)("WarehouseIDI").ToString
                            CmbBatchNo.Text = Fr.TbI.Tables("T").Rows(K)("BatchNoI").ToString
                            TxtQty.Text = Val(Fr.TbI.Tables("T").Rows(K)("QtyI").ToString)
                            BtnAddItem_Click(sender, e)
                        Next K
                    Else
                        If Fr.ItemSearchNo.Trim = "" Then
                            CmbItemName.Focus()
                        Else
                            CmbItemNo.Text = Fr.ItemSearchNo
                            CmbItemName.Text = Fr.ItemSearchName
                            CmbUnitName.Focus()
                            CmbWarehoseName.SelectedValue = Fr.WareSearchNo
                            CmbBatchNo.SelectedValue = Fr.BacthSearchNo
                        End If
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Enter skips the batch box and hides it when its list holds exactly one entry; otherwise it
    ''' shows the box and focuses it. Ctrl toggles the batch box's visibility.
    ''' </summary>
    Private Sub CmbWarehoseName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbBatchNo.Items.Count = 1 Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                    TxtQty.Focus()
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If
            Case Keys.ControlKey
                If LblBatchNo.Visible Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If
        End Select
    End Sub
    Private Sub TxtQty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter keeps focus in the quantity box until it holds a positive number.
                If Val(TxtQty.Text) <= 0 Then TxtQty.Focus() Else TxtPrice.Focus()
        End Select
    End Sub
    Private Sub CmbUnitName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' When the warehouse box is locked to WarehousePosID, Enter skips it and applies
                ' the same one-batch rule used by the warehouse box's Enter key.
                If CmbWarehoseName.Enabled = False Then
                    If CmbBatchNo.Items.Count = 1 Then
                        LblBatchNo.Visible = False
                        CmbBatchNo.Visible = False
                        TxtQty.Focus()
                    Else
                        LblBatchNo.Visible = True
                        CmbBatchNo.Visible = True
                        CmbBatchNo.Focus()
                    End If
                Else
                    CmbWarehoseName.Focus()
                End If
        End Select
    End Sub

    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            ' Switches keyboard input to English whenever the item number box gains focus.
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' A unit-barcode match goes straight to the unit box. Otherwise blank text keeps
                ' focus here, and any other text also moves to the unit box.
                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()
                Else
                    If CmbItemNo.Text.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbUnitName.Focus()
                    End If
                End If
            ' Ctrl opens the search by item number, with the same row handling as the name box.
            Case Keys.ControlKey
                If CmbItemNo.Text.Trim <> "" Then
                    Dim Fr As New BasicData.FrmSearchItemsAll
                    Fr.GETITEMSNO("", CmbItemNo.Text)
                    Fr.ShowDialog()
                    If Fr.TbI.Tables("T").Rows.Count > 0 Then
                        For K As Integer = 0 To Fr.TbI.Tables("T").Rows.Count - 1
                            CmbItemNo.Text = Fr.TbI.Tables("T").Rows(K)("ItemIDI").ToString
                            CmbItemNo_Leave(sender, e)
                            CmbUnitName.SelectedValue = Fr.TbI.Tables("T").Rows(K)("UnitIDI").ToString
                            CmbWarehoseName.SelectedValue = Fr.TbI.Tables("T").Rows(K)("WarehouseIDI").ToString
                            CmbBatchNo.Text = Fr.TbI.Tables("T").Rows(K)("BatchNoI").ToString
                            TxtQty.Text = Val(Fr.TbI.Tables("T").Rows(K)("QtyI").ToString)
                            BtnAddItem_Click(sender, e)
                        Next K
                    Else
                        If Fr.ItemSearchNo.Trim = "" Then
                            CmbItemNo.Focus()
                        Else
                            CmbItemNo.Text = Fr.ItemSearchNo
                            CmbItemName.Text = Fr.ItemSearchName
                            CmbUnitName.Focus()
                            CmbWarehoseName.SelectedValue = Fr.WareSearchNo
                            CmbBatchNo.SelectedValue = Fr.BacthSearchNo
                        End If
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Ty "0" matches the item number box text against UnitBarcode, and any other value matches it
    ''' against BatchNo, within the current BranchID. On a hit, the first row replaces the typed
    ''' code with its ItemID, fills the name, unit and warehouse lists for the current language,
    ''' preselects the row's unit and batch, and returns True. It returns False when no row is found
    ''' or anything throws.
    ''' </summary>
    Public Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        Try
            GetBarcodeUnitItems = False
            Dim Conn As New SqlClient.SqlConnection
            Conn.ConnectionString = ModInventory.SqlConstring
            Dim CmdC As New SqlClient.SqlCommand
            CmdC.Connection = Conn
            Conn.Open()
            If Ty = "0" Then
                CmdC.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=@BranchID"
            Else
                CmdC.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=@BranchID"
            End If
            ' The code is passed as a parameter, so typed text is never spliced into the SQL.
            CmdC.Parameters.AddWithValue("@Code", CmbItemNo.Text)
            CmdC.Parameters.AddWithValue("@BranchID", BranchID)
            Dim RdrC As SqlClient.SqlDataReader
            RdrC = CmdC.ExecuteReader
            If RdrC.Read() Then
                CmbItemNo.Text = RdrC("ItemID").ToString
                ' Only "ar-Sa" and "en-Us" are handled; any other language leaves the name and
                ' both lists unchanged.
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = RdrC("ItemName").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = RdrC("ItemNameEng").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                End If

                CmbUnitName.SelectedValue = RdrC("UnitID").ToString
                ' A WarehousePosID other than "0" fixes and locks the warehouse. This must come
                ' before GetBatchNo, which loads batches for the selected warehouse.
                If WarehousePosID <> "0" Then
                    CmbWarehoseName.Enabled = False
                    CmbWarehoseName.SelectedValue = WarehousePosID
                End If

                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                CmbBatchNo.SelectedValue = RdrC("BatchNo").ToString
                GetBarcodeUnitItems = True
            End If
            RdrC.Close()
            Conn.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Tries an exact ItemID lookup of the item name first. If that finds nothing, it tries the
    ''' unit barcode, then the batch number, and then the search dialog. The dialog loop calls this
    ''' handler again with each row's ItemID, which normally resolves on the exact-id branch and
    ''' does not reopen the dialog.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        Try
            If CmbItemNo.Text.Trim <> "" Then
                Dim Str As String = ""
                If currentLanguage = "ar-Sa" Then

                    Str = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    Str = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If
                If Str = "" Then
                    ' On the unit-barcode path the result of GetBarcodeUnitItems is ignored. The
                    ' batch path uses its result to decide whether to fall through to the search
                    ' dialog.
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else
                        If GetBarcodeUnitItems("1") Then
                            CmbUnitName_SelectionChangeCommitted(sender, e)
                        Else
                            Dim Fr As New BasicData.FrmSearchItemsAll
                            Fr.GETITEMSNO("", CmbItemNo.Text)
                            Fr.ShowDialog()
                            If Fr.TbI.Tables("T").Rows.Count > 0 Then
                                For K As Integer = 0 To Fr.TbI.Tables("T").Rows.Count - 1
                                    CmbItemNo.Text = Fr.TbI.Tables("T").Rows(K)("ItemIDI").ToString
                                    CmbItemNo_Leave(sender, e)
                                    CmbUnitName.SelectedValue = Fr.TbI.Tables("T").Rows(K)("UnitIDI").ToString
                                    CmbWarehoseName.SelectedValue = Fr.TbI.Tables("T").Rows(K)("WarehouseIDI").ToString
                                    CmbBatchNo.Text = Fr.TbI.Tables("T").Rows(K)("BatchNoI").ToString
                                    TxtQty.Text = Val(Fr.TbI.Tables("T").Rows(K)("QtyI").ToString)
                                    BtnAddItem_Click(sender, e)
                                Next K
                            Else
                                If Fr.ItemSearchNo.Trim = "" Then
                                    CmbItemNo.Focus()
                                Else
                                    CmbItemNo.Text = Fr.ItemSearchNo
                                    CmbItemName.Text = Fr.ItemSearchName
                                    CmbItemNo.Focus()
                                    CmbUnitName.Focus()
                                    CmbWarehoseName.SelectedValue = Fr.WareSearchNo
                                    CmbBatchNo.SelectedValue = Fr.BacthSearchNo
                                End If
                            End If
                        End If
                    End If
                Else
                    ' For a known id, the name is shown and the unit and warehouse lists are
                    ' filled. The warehouse and then the unit selection handlers are run as if the
                    ' user had committed those choices.
                    CmbItemName.Text = Str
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
            ' Runs even for a blank box, where SearchAutoItem's own check makes it do nothing.
            SearchAutoItem()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Works like CmbItemNo_Leave in reverse: GetEnter4 fetches the ItemID for an exact name. There
    ''' is no barcode or batch fallback, so an unmatched name goes straight to the search dialog.
    ''' </summary>
    Private Sub CmbItemName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        Try
            If CmbItemName.Text.Trim <> "" Then
                Dim Str As String = ""
                If currentLanguage = "ar-Sa" Then
                    Str = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    Str = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If
                If Str = "" Then
                    Dim Fr As New BasicData.FrmSearchItemsAll
                    Fr.GETITEMSNO(CmbItemName.Text, "")
                    Fr.ShowDialog()
                    If Fr.TbI.Tables("T").Rows.Count > 0 Then
                        For K As Integer = 0 To Fr.TbI.Tables("T").Rows.Count - 1
                            CmbItemNo.Text = Fr.TbI.Tables("T").Rows(K)("ItemIDI").ToString
                            CmbItemNo_Leave(sender, e)
                            CmbUnitName.SelectedValue = Fr.TbI.Tables("T").Rows(K)("UnitIDI").ToString
                            CmbWarehoseName.SelectedValue = Fr.TbI.Tables("T").Rows(K)("WarehouseIDI").ToString
                            CmbBatchNo.Text = Fr.TbI.Tables("T").Rows(K)("BatchNoI").ToString
                            TxtQty.Text = Val(Fr.TbI.Tables("T").Rows(K)("QtyI").ToString)
                            BtnAddItem_Click(sender, e)
                        Next K
                    Else
                        If Fr.ItemSearchNo.Trim = "" Then
                            CmbItemName.Focus()
                        Else
                            CmbItemNo.Text = Fr.ItemSearchNo
                            CmbItemName.Text = Fr.ItemSearchName
                            CmbItemNo.Focus()
                            CmbUnitName.Focus()
                            CmbWarehoseName.SelectedValue = Fr.WareSearchNo
                            CmbBatchNo.SelectedValue = Fr.BacthSearchNo
                        End If
                    End If
                Else
                    CmbItemNo.Text = Str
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
    Private Sub TxtQty_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtQty.Leave
        ' Val reads only the leading number, so "2.1234567kg" becomes 2.1234567 and is rounded to
        ' 2.123457.
        TxtQty.Text = Math.Round(Val(TxtQty.Text), 6)
    End Sub
    Private Sub TxtPrice_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPrice.Leave
        ' The price is kept to 4 decimal places, for example "3.14159" becomes 3.1416.
        TxtPrice.Text = Math.Round(Val(TxtPrice.Text), 4)
    End Sub
    ''' <summary>
    ''' One handler serves both boxes, so the line total is always price times quantity rounded to 4
    ''' places. For example, price 2.5 and quantity 3 give 7.5, and a blank box counts as 0.
    ''' </summary>
    Private Sub TxtQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtQty.TextChanged, TxtPrice.TextChanged
        Try
            TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text), 4)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Enter moves to the destination warehouse. Ctrl opens FrmSearchData with Frm "16", and an NOR
    ''' of "0" means nothing was chosen, so the branch is left as it was.
    ''' </summary>
    Private Sub CmbBranchTo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchTo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbWarehouseTo.Focus()
            Case Keys.ControlKey
                Dim Fr As New FrmSearchData
                Fr.Frm = "16"
                Fr.ShowDialog()
                If Fr.NOR <> "0" Then
                    Me.CmbBranchTo.SelectedValue = Fr.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Fills the destination warehouse list filtered by the selected destination branch, so it must
    ''' be rerun whenever that branch changes.
    ''' </summary>
    Public Sub ShowWarehouse()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaName", "WarehouseID", "BranchID", CmbBranchTo.SelectedValue, CmbWarehouseTo)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaNameEng", "WarehouseID", "BranchID", CmbBranchTo.SelectedValue, CmbWarehouseTo)
        End If
    End Sub
    ''' <summary>
    ''' The warehouse list is reloaded for the new branch before BalanceBranch runs.
    ''' </summary>
    Private Sub CmbBranchTo_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBranchTo.SelectionChangeCommitted
        ShowWarehouse()
        BalanceBranch()
    End Sub
    ''' <summary>
    ''' Locks the destination branch and warehouse when CmbType's index is not 0, TxtTypeOrderNo is
    ''' not "0" and the grid already has lines; otherwise it unlocks them. Non-"0" BranchFromPosID
    ''' and WarehouseFromPosID values then override this and always lock the boxes. The values
    ''' themselves are assigned only when X is False.
    ''' </summary>
    Public Sub BranchWarehouseEnbled()
        Try
            If CmbType.SelectedIndex <> 0 And TxtTypeOrderNo.Text <> "0" Then
                If DGVINVOICE.Rows.Count > 0 Then
                    CmbBranchTo.Enabled = False
                    CmbWarehouseTo.Enabled = False
                Else
                    CmbBranchTo.Enabled = True
                    CmbWarehouseTo.Enabled = True
                End If
            Else
                CmbBranchTo.Enabled = True
                CmbWarehouseTo.Enabled = True
            End If


            If BranchFromPosID <> "0" Then
                If Not X Then CmbBranchTo.SelectedValue = BranchFromPosID
                CmbBranchTo.Enabled = False
            End If
            If WarehouseFromPosID <> "0" Then
                If Not X Then
                    ' ShowWarehouse runs first because the warehouse list depends on the branch
                    ' just assigned, and the SelectedValue must exist in that list.
                    ShowWarehouse()
                    CmbWarehouseTo.SelectedValue = WarehouseFromPosID
                End If
                CmbWarehouseTo.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Enter on the New button moves focus to the invoice number.
    ''' </summary>
    Private Sub BtnNew_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtInvoiceNo.Focus()
        End Select
    End Sub
End Class
