' Drives the item-entry side of the branch-receive form and its print and search actions. An item
' number or name is resolved in CmbItemNo_Leave or GetBarcodeUnitItems, which fill the unit,
' warehouse and batch combos. Enter keys move focus item → unit → warehouse → batch → quantity →
' price → add button. BtnAddItem_Click then appends a row to TbD, the table bound to DGVINVOICE,
' or routes it to EditInvoice. The handlers share form-level state (TbD, DeleteROW, SerialNoR,
' NotesItemR, BranchID, currentLanguage, WarehousePosID), and the combos must be refilled for the
' item before their SelectedValue is read or assigned.
Imports BasicData
Imports Classes
Imports Reports
Imports System.Data.SqlClient
Partial Public Class FrmReceivesBranches
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Leaves silently when no item number is entered, and swallows every exception, so a failed
    ''' add shows no message.
    ''' </summary>
    Private Sub BtnAddItem_Click(sender As Object, e As EventArgs) Handles BtnAddItem.Click
        Dim i As Integer = Nothing
        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
            Exit Sub
        End If
        Try
            ' GetEnter4 returns the item's StatusSerialNo as text, and only the exact string
            ' "True" opens the serial-number dialog before validation.
            If Clsmain.GetEnter4("Items", "StatusSerialNo", "ItemID", CmbItemNo.Text) = "True" Then
                Dim FrmSerialNoRB As New FrmInvoiceSerialNo
                FrmSerialNoRB.ShowDialog()
            End If
            If ValidationsData() = True Then
                ' A non-blank DeleteROW marks a grid line picked for editing, which is updated in
                ' place instead of being added. DeleteROW is read again below after EditInvoice
                ' has run.
                If DeleteROW <> "" Then
                    EditInvoice(DeleteROW)
                End If

                If DeleteROW = "" Then
                    ' IsValis is keyed on item, unit, warehouse and batch. A blank result adds a
                    ' new line. Any other result goes to EditInvoice, the same call used for
                    ' DeleteROW, so a repeated combination updates its existing line.
                    If IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue) = "" Then
                        Dim newRow As DataRow = TbD.NewRow()
                        newRow("ItemID") = CmbItemNo.Text
                        ' The batch is appended to the shown name, e.g. item "Soap" with batch
                        ' "B12" is stored as "Soap # B12".
                        If CmbBatchNo.SelectedValue = "" Then
                            newRow("CmbItemNameD") = CmbItemName.Text
                        Else
                            newRow("CmbItemNameD") = CmbItemName.Text + " # " & CmbBatchNo.SelectedValue
                        End If
                        newRow("UnitID") = CmbUnitName.SelectedValue
                        newRow("WarehouseID") = CmbWarehoseName.SelectedValue

                        ' Bonus and discount are fixed at zero, so NetDetails always equals
                        ' TotalDetails. For example, qty "3" and price "2.5" give Total = Net =
                        ' 7.5. Val turns non-numeric text into 0, and results are rounded to 4
                        ' decimals.
                        newRow("QuantityBouns") = 0
                        newRow("Quantity") = Val(TxtQty.Text)
                        newRow("Price") = Math.Round(Val(TxtPrice.Text), 4)
                        newRow("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 4)
                        newRow("DiscountDetails") = 0
                        newRow("NetDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 4)
                        newRow("QuantityFull") = Val(TxtQtyFill.Text)
                        ' The cost comes from Clsmain.PricsItems for this item, unit and branch,
                        ' then goes through Val and the same 4-decimal rounding as the price.
                        newRow("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 4)
                        newRow("OfferItem") = 0
                        newRow("ProductItem") = 0
                        newRow("SerialNo") = SerialNoR
                        newRow("NotesItem") = NotesItemR
                        newRow("BatchNo") = CmbBatchNo.SelectedValue
                        TbD.Rows.Add(newRow)
                        ' After the add, the inputs are cleared and MoveRow puts the current cell
                        ' on the last grid row so the new line is in view.
                        DGVINVOICE.DataSource = TbD
                        ClearText()
                        CmbItemNo.Focus()
                        MoveRow()
                    Else
                        EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue))
                    End If

                End If
                ' Runs for both new and edited lines. It refreshes totals and FillData, clears
                ' DeleteROW so the next add starts fresh, and hides the batch picker again.
                CmbItemNo.Focus()
                SUMTotal()
                FillData()
                DeleteROW = ""
                LblBatchNo.Visible = False
                CmbBatchNo.Visible = False
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Enter hands focus to the add button, so the next Enter presses it.
    ''' </summary>
    Private Sub TxtPrice_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
        End Select
    End Sub
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        ' Keyboard layout follows the UI language. Any culture other than these two leaves the
        ' layout unchanged.
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
    ''' <summary>
    ''' Enter requires a name before moving on. Ctrl opens the item search seeded with the typed
    ''' name.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbItemName.Text.Trim = "" Then
                    CmbItemName.Focus()
                    Exit Sub
                End If
                CmbUnitName.Focus()
            Case Keys.ControlKey
                If CmbItemName.Text.Trim = "" Then Exit Sub
                Dim FrmSearchItemsAll As New FrmSearchItemsAll
                FrmSearchItemsAll.GETITEMSNO(CmbItemName.Text, "")
                FrmSearchItemsAll.ShowDialog()
                ' Each row chosen in the search's "T" table becomes its own invoice line, loaded
                ' into the inputs and added through BtnAddItem_Click.
                If FrmSearchItemsAll.TbI.Tables("T").Rows.Count > 0 Then
                    For i As Integer = 0 To FrmSearchItemsAll.TbI.Tables("T").Rows.Count - 1 Step +1
                        CmbItemNo.Text = FrmSearchItemsAll.TbI.Tables("T").Rows(i)("ItemIDI").ToString
                        ' Must run before the unit and warehouse values are set, because it
                        ' refills those combos for the new item and an earlier assignment would
                        ' not match the list.
                        CmbItemNo_Leave(sender, e)
                        CmbUnitName.SelectedValue = FrmSearchItemsAll.TbI.Tables("T").Rows(i)("UnitIDI").ToString
                        CmbWarehoseName.SelectedValue = FrmSearchItemsAll.TbI.Tables("T").Rows(i)("WarehouseIDI").ToString
                        CmbBatchNo.Text = FrmSearchItemsAll.TbI.Tables("T").Rows(i)("BatchNoI").ToString
                        TxtQty.Text = Val(FrmSearchItemsAll.TbI.Tables("T").Rows(i)("QtyI").ToString)
                        BtnAddItem_Click(sender, e)
                    Next
                Else
                    ' With no multi-row pick, a blank ItemSearchNo means the search was dismissed
                    ' and the inputs are cleared. Otherwise the single match fills the fields for
                    ' manual completion.
                    If FrmSearchItemsAll.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Text = ""
                        CmbItemName.Text = ""
                        CmbItemName.Focus()
                    Else
                        CmbItemNo.Text = FrmSearchItemsAll.ItemSearchNo
                        CmbItemName.Text = FrmSearchItemsAll.ItemSearchName
                        CmbUnitName.Focus()
                        CmbWarehoseName.SelectedValue = FrmSearchItemsAll.WareSearchNo
                        CmbBatchNo.SelectedValue = FrmSearchItemsAll.BacthSearchNo
                    End If


                End If

        End Select
    End Sub
    ''' <summary>
    ''' A batch list with exactly one entry needs no choice, so the picker is hidden and focus skips
    ''' to quantity. Ctrl toggles the picker by hand.
    ''' </summary>
    Private Sub CmbWarehoseName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbBatchNo.Items.Count = 1 Then
                    Me.LblBatchNo.Visible = False
                    Me.CmbBatchNo.Visible = False
                    TxtQty.Focus()
                Else
                    LblBatchNo.Visible = True
                    Me.CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If
            Case Keys.ControlKey
                If Me.LblBatchNo.Visible = True Then
                    Me.LblBatchNo.Visible = False
                    Me.CmbBatchNo.Visible = False

                Else
                    Me.LblBatchNo.Visible = True
                    Me.CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()

                End If
        End Select
    End Sub
    Private Sub TxtQty_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtQty.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Quantity must be positive before moving on, e.g. "0" or "abc" (Val gives 0)
                ' keeps focus here.
                If Val(TxtQty.Text) <= 0 Then
                    TxtQty.Focus()
                    Exit Sub
                End If
                TxtPrice.Focus()
        End Select
    End Sub
    Private Sub CmbItemNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemNo.GotFocus
        Try
            ' Item numbers are typed on the English layout, and any failure to switch is ignored.
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception

        End Try

    End Sub
    Private Sub CmbItemNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' When GetUnitBarcode returns 1, focus moves on without the blank check.
                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()
                Else
                    If CmbItemNo.Text.Trim = "" Then
                        CmbItemNo.Focus()
                        Exit Sub
                    End If
                    CmbUnitName.Focus()
                End If
            Case Keys.ControlKey
                If CmbItemNo.Text.Trim = "" Then Exit Sub
                Dim FrmSearchItemsAll As New FrmSearchItemsAll
                ' The typed text is passed as the second argument here, where the name handler
                ' passes it as the first.
                FrmSearchItemsAll.GETITEMSNO("", CmbItemNo.Text)
                FrmSearchItemsAll.ShowDialog()
                If FrmSearchItemsAll.TbI.Tables("T").Rows.Count > 0 Then
                    For i As Integer = 0 To FrmSearchItemsAll.TbI.Tables("T").Rows.Count - 1 Step +1
                        CmbItemNo.Text = FrmSearchItemsAll.TbI.Tables("T").Rows(i)("ItemIDI").ToString
                        CmbItemNo_Leave(sender, e)
                        CmbUnitName.SelectedValue = FrmSearchItemsAll.TbI.Tables("T").Rows(i)("UnitIDI").ToString
                        CmbWarehoseName.SelectedValue = FrmSearchItemsAll.TbI.Tables("T").Rows(i)("WarehouseIDI").ToString
                        CmbBatchNo.Text = FrmSearchItemsAll.TbI.Tables("T").Rows(i)("BatchNoI").ToString
                        TxtQty.Text = Val(FrmSearchItemsAll.TbI.Tables("T").Rows(i)("QtyI").ToString)
                        BtnAddItem_Click(sender, e)
                    Next
                Else

                    If FrmSearchItemsAll.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbItemNo.Text = FrmSearchItemsAll.ItemSearchNo
                        CmbItemName.Text = FrmSearchItemsAll.ItemSearchName
                        CmbUnitName.Focus()
                        CmbWarehoseName.SelectedValue = FrmSearchItemsAll.WareSearchNo
                        CmbBatchNo.SelectedValue = FrmSearchItemsAll.BacthSearchNo
                    End If


                End If
        End Select
    End Sub
    Private Sub CmbUnitName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' A disabled warehouse combo was locked to WarehousePosID, so Enter skips straight
                ' to batch or quantity.
                If CmbWarehoseName.Enabled = False Then
                    If CmbBatchNo.Items.Count = 1 Then
                        Me.LblBatchNo.Visible = False
                        Me.CmbBatchNo.Visible = False
                        TxtQty.Focus()
                    Else
                        LblBatchNo.Visible = True
                        Me.CmbBatchNo.Visible = True
                        CmbBatchNo.Focus()
                    End If
                Else
                    CmbWarehoseName.Focus()
                End If
        End Select
    End Sub
    Private Sub MoveRow()
        Try
            ' Selects column 0 of the last grid row, and does nothing on an empty grid.
            If Me.DGVINVOICE.Rows.Count > 0 Then
                Dim i As Integer = Me.DGVINVOICE.Rows.Count - 1
                Me.DGVINVOICE.CurrentCell = Me.DGVINVOICE(0, i)
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Renumbers column "S" from 1 across all rows on every add, skipping the new-row placeholder,
    ''' so the sequence stays unbroken.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1
            For Each dgvrow As DataGridViewRow In Me.DGVINVOICE.Rows
                If dgvrow.IsNewRow Then Continue For
                dgvrow.Cells("S").Value = i
                i += 1
            Next
        Catch ex As Exception

        End Try

    End Sub
    Public Sub BTNFINDRECORD()
        ' Opens the receive report list as a sibling MDI child and hides this form instead of
        ' closing it, so its entries are kept.
        Dim FrmReportOfReceiveB As New FrmReportOfReceiveBranches
        FrmReportOfReceiveB.GetTypeAddjR(0)
        FrmReportOfReceiveB.MdiParent = Me.MdiParent
        FrmReportOfReceiveB.Show()
        Me.Hide()
    End Sub
    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    Public Function BTNPRINTED()
        Try
            Dim Stsql As String = ""
            Dim Rpt As New DSReport
            ' The copy counter is raised before printing, and this new value is what FrmMainReport
            ' receives.
            LblCopyNo.Text = Val(LblCopyNo.Text) + 1
            BtnPrint.Enabled = False
            ' TxtID goes through Val, so only a number reaches the SQL. Single quotes in BranchID
            ' are doubled, e.g. O'B becomes 'O''B'.
            Stsql = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & Val(TxtID.Text) &
            " and BranchID='" & Replace(BranchID, "'", "''") & "' Order By ID"
            Dim ReportName As String = ""
            ' The report file follows the UI language. Any other culture leaves ReportName unset.
            If currentLanguage = "ar-Sa" Then
                ReportName = Application.StartupPath & "\ReceiveStocks.rpt"
            ElseIf currentLanguage = "en-Us" Then
                ReportName = Application.StartupPath & "\ReceiveStocksEng.rpt"

            End If
            Dim ClsRe As New ClsReport
            ClsRe.SetvaluesForReport(Stsql, Rpt, ReportName, "ViewAllInvoice_InvoiceDetails")
            Dim FrmReportHi As New FrmMainReport
            FrmReportHi.CopyNo = Val(LblCopyNo.Text)
            ' A masked total (PasswordChar "*") makes GetValueHi receive False instead of True.
            If TxtTotal.PasswordChar = "*" Then
                FrmReportHi.GetValueHi(2, "", False)
            Else
                FrmReportHi.GetValueHi(2, "", True)
            End If
            FrmReportHi.Show()
            Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, 6)
            BtnPrint.Enabled = True


            ' LblCopyNo was just raised, so a user without permission 782 gets the button disabled
            ' again after this print, unless the counter started below zero.
            If ClsPer.HasPermission(PermissionString, 782) = False Then
                If Val(LblCopyNo.Text) > 0 Then
                    BtnPrint.Enabled = False
                End If
            End If
        Catch ex As Exception

        End Try
    End Function

    Private Sub TxtAdjuNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress, TxtTransferNo.KeyPress
        ' Lets through only digits, Enter (13), NUL and Backspace in the invoice and transfer
        ' number boxes. Every other key is discarded.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> Keys.Back AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Resolves the typed item number in this order: by item ID, then, if no name matches, as a
    ''' unit barcode or batch number, then through the search dialog. SearchAutoItem runs at the end
    ''' of every pass that throws nothing.
    ''' </summary>
    Private Sub CmbItemNo_Leave(sender As Object, e As EventArgs) Handles CmbItemNo.Leave
        Try
            If CmbItemNo.Text.Trim <> "" Then
                Dim ItemName = ""
                If currentLanguage = "ar-Sa" Then
                    ItemName = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    ItemName = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If
                ' A blank name means no Items row matched this ID in the current language's name
                ' column.
                If ItemName = "" Then
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        ' GetUnitBarcode returning 1 treats the text as a unit barcode, and the
                        ' lookup's result is not checked.
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else
                        ' Otherwise the text is tried as a batch number, and the search dialog
                        ' opens only when that finds nothing too.
                        If GetBarcodeUnitItems("1") = True Then
                            CmbUnitName_SelectionChangeCommitted(sender, e)
                        Else
                            Dim FrmSearchItemsAll As New FrmSearchItemsAll
                            FrmSearchItemsAll.GETITEMSNO("", CmbItemNo.Text)
                            FrmSearchItemsAll.ShowDialog()
                            If FrmSearchItemsAll.TbI.Tables("T").Rows.Count > 0 Then
                                For i As Integer = 0 To FrmSearchItemsAll.TbI.Tables("T").Rows.Count - 1 Step +1
                                    CmbItemNo.Text = FrmSearchItemsAll.TbI.Tables("T").Rows(i)("ItemIDI").ToString
                                    ' Recursion: each picked ItemID re-enters this handler and
                                    ' takes the by-ID branch, which fills the combos before they
                                    ' are set.
                                    CmbItemNo_Leave(sender, e)
                                    CmbUnitName.SelectedValue = FrmSearchItemsAll.TbI.Tables("T").Rows(i)("UnitIDI").ToString
                                    CmbWarehoseName.SelectedValue = FrmSearchItemsAll.TbI.Tables("T").Rows(i)("WarehouseIDI").ToString
                                    CmbBatchNo.Text = FrmSearchItemsAll.TbI.Tables("T").Rows(i)("BatchNoI").ToString
                                    TxtQty.Text = Val(FrmSearchItemsAll.TbI.Tables("T").Rows(i)("QtyI").ToString)
                                    BtnAddItem_Click(sender, e)
                                Next
                            Else
                                If FrmSearchItemsAll.ItemSearchNo.Trim = "" Then
                                    CmbItemNo.Text = ""
                                    CmbItemName.Text = ""
                                    CmbItemNo.Focus()
                                Else
                                    CmbItemNo.Text = FrmSearchItemsAll.ItemSearchNo
                                    CmbItemName.Text = FrmSearchItemsAll.ItemSearchName
                                    CmbItemNo.Focus()
                                    CmbUnitName.Focus()
                                    CmbWarehoseName.SelectedValue = FrmSearchItemsAll.WareSearchNo
                                    CmbBatchNo.SelectedValue = FrmSearchItemsAll.BacthSearchNo
                                End If

                            End If
                        End If
                    End If
                Else
                    CmbItemName.Text = ItemName
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    End If
                    ' Any WarehousePosID other than "0" locks the warehouse combo to that
                    ' warehouse.
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    End If
                    ' The warehouse selection is committed before the unit's, so unit handling
                    ' sees the final warehouse.
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                End If
            End If
            SearchAutoItem()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Ty "0" looks up a unit barcode, and any other value looks up a batch number, both limited to
    ''' the current branch. Only the first matching row is used. It returns True on a match, and
    ''' False on no match or on an exception because of the initial assignment.
    ''' </summary>
    Public Function GetBarcodeUnitItems(Ty As String) As Boolean
        Try
            GetBarcodeUnitItems = False
            Dim Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Dim Cmd As New SqlCommand
            Cmd.Connection = Cn
            Dim Dr As SqlDataReader
            Cn.Open()
            If Ty = "0" Then
                Cmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  UnitBarcode=@ItemNo and BranchID=@BranchID"
            Else
                Cmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  BatchNo=@ItemNo and BranchID=@BranchID"
            End If
            ' Both values are sent as parameters, not concatenated into the SQL text.
            Cmd.Parameters.AddWithValue("@ItemNo", CmbItemNo.Text)
            Cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Dr = Cmd.ExecuteReader()
            ' On a match, the item number box is overwritten with the real ItemID, so later
            ' lookups use the ID, not the scanned code.
            If Dr.Read Then
                CmbItemNo.Text = Dr("ItemID").ToString()
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = Dr("ItemName").ToString()
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = Dr("ItemNameEng").ToString()
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)

                End If
                ' The unit must be set after FILLCOMBOBOXUNIT8 has filled the list, or it would
                ' not find the value.
                CmbUnitName.SelectedValue = Dr("UnitID").ToString()
                If WarehousePosID <> "0" Then
                    CmbWarehoseName.Enabled = False
                    CmbWarehoseName.SelectedValue = WarehousePosID
                End If
                ' The batch list depends on the selected warehouse, so it is filled only after the
                ' warehouse (possibly WarehousePosID) is set, and the row's batch is selected
                ' afterwards.
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                CmbBatchNo.SelectedValue = Dr("BatchNo").ToString()

                GetBarcodeUnitItems = True
            End If
            Dr.Close()
            Cn.Close()
        Catch ex As Exception
        End Try

    End Function


End Class
