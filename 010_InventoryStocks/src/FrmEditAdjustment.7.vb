' Supports the stock-adjustment edit form with record search, printing, a stock-limit check, and
' turning typed item codes, barcodes, batch numbers or names into a filled item row. Item entry
' funnels through CmbItemNo_Leave. A code that is not an item ID is tried as a unit barcode or
' batch number through GetBarcodeUnitItems, and otherwise goes to the FrmSearchItemsAll dialog.
' Every row that dialog returns is replayed through CmbItemNo_Leave and then BtnAddItem_Click, so
' multi-row picks land as separate grid lines. adjuR is shared across methods: it drives the
' report form's type combo, the copy flag written after printing, and whether GetQuantity checks
' stock at all.
Imports System.Data.SqlClient
Partial Public Class FrmEditAdjustment
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates a fresh report form under the same MDI parent and preselects its type combo from
    ''' adjuR. This form is hidden rather than closed, so its instance and field values stay alive
    ''' behind the new window.
    ''' </summary>
    Public Sub BTNFINDRECORD()
        Dim FRECEIVER As New FrmReportEditAdjustment
        ' adjuR is a string that is converted implicitly to an index, so "1" selects the second
        ' entry of CmbTypeEdit.
        FRECEIVER.CmbTypeEdit.SelectedIndex = adjuR
        FRECEIVER.MdiParent = Me.MdiParent
        FRECEIVER.Show()
        Me.Hide()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Builds the invoice query, picks the language-specific report file, opens the report and
    ''' records the new copy count against the invoice number. BtnPrint is disabled while this runs
    ''' and re-enabled at the end.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim SQLSTR As String = ""
            Dim SALES As New Reports.DSReport
            ' The ID is parsed as an invariant integer and written back with invariant formatting,
            ' so only digits reach the SQL text. A value such as "12a" throws here, before the
            ' copy counter or the button are touched. The branch value has each single quote
            ' doubled before it is placed inside quotes.
            Dim InvoiceCodeValue As Long = Long.Parse(TxtID.Text, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture)
            SQLSTR = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & InvoiceCodeValue.ToString(Globalization.CultureInfo.InvariantCulture) & " and BranchID='" & CStr(BranchID).Replace("'", "''") & "' Order By ID"
            Dim ReportsPahe As String = ""
            ' The counter goes up before the report is shown, so a label reading 3 makes this
            ' print copy 4, and that value is passed to CopyNo below.
            LblCopyNo.Text = Val(LblCopyNo.Text) + 1
            BtnPrint.Enabled = False
            ' Only the exact strings "ar-Sa" and "en-Us" choose a report file. Any other language
            ' leaves ReportsPahe empty when it is passed to SetvaluesForReport.
            If currentLanguage = "ar-Sa" Then
                ReportsPahe = System.Windows.Forms.Application.StartupPath & "\AdjustmentEdit.rpt"
            ElseIf currentLanguage = "en-Us" Then
                ReportsPahe = System.Windows.Forms.Application.StartupPath & "\AdjustmentEditEng.rpt"
            End If
            Dim Prtinv As New Reports.ClsReport
            Prtinv.SetvaluesForReport(SQLSTR, SALES, ReportsPahe, "ViewAllInvoice_InvoiceDetails")
            Dim HI As New Reports.FrmMainReport
            HI.CopyNo = Val(LblCopyNo.Text)
            ' A TxtTotal masked with "*" sends False as the third argument of GetValueHi, and an
            ' unmasked one sends True.
            If TxtTotal.PasswordChar = "*" Then
                HI.GetValueHi(2, "", False)
            Else
                HI.GetValueHi(2, "", True)
            End If
            HI.Show()
            ' adjuR "0" writes copy flag "1" for this invoice and branch. Every other adjuR value
            ' writes "2".
            If adjuR = "0" Then
                Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, "1")

            Else
                Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, "2")

            End If

            BtnPrint.Enabled = True
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Returns True when the entered quantity, measured in fill units, is more than the available
    ''' stock, and shows the actual limit to the user. The check runs only when adjuR is "1"; for
    ''' any other value the result stays False.
    ''' </summary>
    Public Function GetQuantity() As Boolean
        GetQuantity = False
        Dim Qty As String = ""
        Dim QuantityTotal As String = "0"
        ' Available stock is the Clsmain.GetQuantity figure for this item, warehouse, branch and
        ' batch, minus SumQty for the same item, warehouse and batch.
        If adjuR = "1" Then
            If X = False Then
                Qty = Clsmain.GetQuantity(CmbItemNo.Text, CmbWarehoseName.SelectedValue, BranchID, CmbBatchNo.SelectedValue) - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue))
            ElseIf X = True Then
                Qty = Clsmain.GetQuantity(CmbItemNo.Text, CmbWarehoseName.SelectedValue, BranchID, CmbBatchNo.SelectedValue) - Val(SumQty(CmbItemNo.Text, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue)) + Clsmain.GetQuantityCurrentInvoice(CmbItemNo.Text, CmbWarehoseName.SelectedValue, TxtID.Text, CmbBatchNo.SelectedValue)

            End If
            Try
                ' With a fill of 0, QuantityTotal stays "0", so any positive quantity fails the
                ' check. Otherwise stock is converted to fill units and rounded to 2 places. For
                ' example, a stock of 80 with a fill of 12 gives 6.67, so entering 7 shows the
                ' message and returns True.
                If Val(TxtQtyFill.Text) = "0" Then

                Else
                    QuantityTotal = Math.Round(Val(Val(Qty) / Val(TxtQtyFill.Text)), 2)

                End If
                If Val(TxtQty.Text) > Val(QuantityTotal) Then
                    MessageBox.Show(Clsmain.GetMsg("NotQtyINWarN") & vbCrLf & Clsmain.GetMsg("AtualQtyN") & QuantityTotal, Clsmain.GetMsg("HeaderRepN"))
                    GetQuantity = True
                End If
            Catch ex As Exception

            End Try
        End If
    End Function

    ''' <summary>
    ''' Lets through only Enter (13), the null char (0), Backspace (8) and digit characters, so the
    ''' invoice number box accepts whole numbers only.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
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
    ''' Resolves the typed code when the box loses focus. If it matches an item ID, the name, unit
    ''' and warehouse combos are filled. If not, it is tried as a unit barcode or a batch number. As
    ''' a last step the search dialog opens. SearchAutoItem runs afterwards on every path that does
    ''' not throw, including blank text.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        Try
            If CmbItemNo.Text.Trim <> "" Then
                Dim CMBCOL As String = ""

                ' GetEnter4 is asked for the name column in the current language. An empty result
                ' means the text is not an item ID and takes the barcode, batch and search path
                ' below.
                If currentLanguage = "ar-Sa" Then
                    CMBCOL = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    CMBCOL = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If

                If CMBCOL = "" Then

                    ' When GetUnitBarcode reports 1, the text is looked up as a unit barcode and
                    ' the unit commit runs whether or not a row matched. Otherwise a batch-number
                    ' match is required before the unit commit runs.
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else

                        If GetBarcodeUnitItems("1") Then
                            CmbUnitName_SelectionChangeCommitted(sender, e)
                        Else

                            ' The dialog is modal and opens prefilled with the typed code. Each
                            ' row in its table "T" is applied in turn: the code is set, the combos
                            ' are refilled by the nested Leave call, then unit, warehouse, batch
                            ' and quantity are set and BtnAddItem_Click adds the line. The nested
                            ' call must resolve the ID itself, because it uses the same lookup.
                            Dim NewUI As BasicData.FrmSearchItemsAll = New BasicData.FrmSearchItemsAll
                            NewUI.GETITEMSNO("", CmbItemNo.Text)

                            NewUI.ShowDialog()
                            If NewUI.TbI.Tables("T").Rows.Count > 0 Then
                                For s As Integer = 0 To NewUI.TbI.Tables("T").Rows.Count - 1
                                    CmbItemNo.Text = NewUI.TbI.Tables("T").Rows(s).Item("ItemIDI").ToString
                                    CmbItemNo_Leave(sender, e)
                                    CmbUnitName.SelectedValue = NewUI.TbI.Tables("T").Rows(s).Item("UnitIDI").ToString
                                    CmbWarehoseName.SelectedValue = NewUI.TbI.Tables("T").Rows(s).Item("WarehouseIDI").ToString
                                    CmbBatchNo.Text = NewUI.TbI.Tables("T").Rows(s).Item("BatchNoI").ToString
                                    TxtQty.Text = Val(NewUI.TbI.Tables("T").Rows(s).Item("QtyI").ToString)
                                    BtnAddItem_Click(sender, e)
                                Next
                            Else
                                ' No rows were returned, so either the user picked nothing and
                                ' focus returns to the code, or a single pick is copied into the
                                ' code, name, warehouse and batch fields. Focus passes through
                                ' CmbItemNo before moving on to CmbUnitName.
                                If NewUI.ItemSearchNo.Trim = "" Then
                                    CmbItemNo.Focus()
                                Else
                                    CmbItemNo.Text = NewUI.ItemSearchNo
                                    CmbItemName.Text = NewUI.ItemSearchName
                                    CmbItemNo.Focus()
                                    CmbUnitName.Focus()
                                    CmbWarehoseName.SelectedValue = NewUI.WareSearchNo
                                    CmbBatchNo.SelectedValue = NewUI.BacthSearchNo
                                End If
                            End If

                        End If

                    End If

                Else
                    CmbItemName.Text = CMBCOL
                    If currentLanguage = "ar-Sa" Then

                        ' Unit and warehouse lists are filtered by item and branch, and their
                        ' display column follows the UI language.
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)


                    ElseIf currentLanguage = "en-Us" Then

                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                        Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)

                    End If

                    ' A POS warehouse other than "0" overrides the user's choice and locks the
                    ' combo to that warehouse.
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    End If

                    ' The commit handlers are called directly so that warehouse-dependent and
                    ' unit-dependent fields refresh as if the user had picked them. The warehouse
                    ' handler runs first because the unit commit comes after it in every path.
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)

                    CmbUnitName_SelectionChangeCommitted(sender, e)

                End If
            End If
            SearchAutoItem()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the text in CmbItemNo. With Ty "0" it is matched against unit barcodes, and with
    ''' any other Ty against batch numbers, always within the current branch. Only the first
    ''' matching row is used. On a match, CmbItemNo is rewritten with the real ItemID and the item's
    ''' name, unit, warehouse and batch are filled in. The function returns True only when a row was
    ''' read; no match, or an exception, leaves it False.
    ''' </summary>
    Public Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        Try
            GetBarcodeUnitItems = False
            Dim Sqlcon As New SqlConnection
            Sqlcon.ConnectionString = SqlConstring
            Dim Sqlc As New SqlCommand
            Sqlc.Connection = Sqlcon
            Sqlcon.Open()
            If Ty = "0" Then
                Sqlc.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=@BranchID"
            Else
                Sqlc.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=@BranchID"

            End If
            ' The code and branch are passed as parameters, not concatenated into the command
            ' text.
            Sqlc.Parameters.AddWithValue("@Code", CmbItemNo.Text)
            Sqlc.Parameters.AddWithValue("@BranchID", BranchID)
            Dim SqlDr As SqlDataReader = Sqlc.ExecuteReader
            If SqlDr.Read Then
                ' CmbItemNo is rewritten with the ItemID before the combos are filled, because the
                ' fill calls below filter on CmbItemNo.Text.
                CmbItemNo.Text = SqlDr("ItemID").ToString
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = SqlDr("ItemName").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)

                ElseIf currentLanguage = "en-Us" Then

                    CmbItemName.Text = SqlDr("ItemNameEng").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)

                End If
                CmbUnitName.SelectedValue = SqlDr("UnitID").ToString
                If WarehousePosID <> "0" Then
                    CmbWarehoseName.Enabled = False
                    CmbWarehoseName.SelectedValue = WarehousePosID
                End If
                ' The batch list is reloaded for the warehouse that is now selected, so the batch
                ' from the row can then be found in the list by SelectedValue.
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                CmbBatchNo.SelectedValue = SqlDr("BatchNo").ToString
                GetBarcodeUnitItems = True
            End If
            SqlDr.Close()
            Sqlcon.Close()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Switches the keyboard layout to the UI language while an item name is typed.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")

        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")

        End If
    End Sub


    ''' <summary>
    ''' Mirrors CmbItemNo_Leave in the opposite direction: the item ID is looked up from the typed
    ''' name. There is no barcode or batch fallback; an unknown name goes straight to the search
    ''' dialog, opened with the name as its search text.
    ''' </summary>
    Private Sub CmbItemName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.Leave
        Try
            If CmbItemName.Text.Trim <> "" Then
                Dim CMBCOL As String = ""

                If currentLanguage = "ar-Sa" Then
                    CMBCOL = Clsmain.GetEnter4("Items", "ItemID", "ItemName", CmbItemName.Text)
                ElseIf currentLanguage = "en-Us" Then
                    CMBCOL = Clsmain.GetEnter4("Items", "ItemID", "ItemNameEng", CmbItemName.Text)
                End If

                If CMBCOL = "" Then
                    Dim NewUI As BasicData.FrmSearchItemsAll = New BasicData.FrmSearchItemsAll
                    NewUI.GETITEMSNO(CmbItemName.Text, "")

                    NewUI.ShowDialog()
                    If NewUI.TbI.Tables("T").Rows.Count > 0 Then
                        For s As Integer = 0 To NewUI.TbI.Tables("T").Rows.Count - 1
                            CmbItemNo.Text = NewUI.TbI.Tables("T").Rows(s).Item("ItemIDI").ToString
                            CmbItemNo_Leave(sender, e)
                            CmbUnitName.SelectedValue = NewUI.TbI.Tables("T").Rows(s).Item("UnitIDI").ToString
                            CmbWarehoseName.SelectedValue = NewUI.TbI.Tables("T").Rows(s).Item("WarehouseIDI").ToString
                            CmbBatchNo.Text = NewUI.TbI.Tables("T").Rows(s).Item("BatchNoI").ToString
                            TxtQty.Text = Val(NewUI.TbI.Tables("T").Rows(s).Item("QtyI").ToString)
                            BtnAddItem_Click(sender, e)
                        Next
                    Else
                        If NewUI.ItemSearchNo.Trim = "" Then
                            CmbItemName.Focus()
                        Else
                            CmbItemNo.Text = NewUI.ItemSearchNo
                            CmbItemName.Text = NewUI.ItemSearchName
                            CmbItemNo.Focus()
                            CmbUnitName.Focus()
                            CmbWarehoseName.SelectedValue = NewUI.WareSearchNo
                            CmbBatchNo.SelectedValue = NewUI.BacthSearchNo
                        End If
                    End If


                Else
                    ' Writing the ID into CmbItemNo matters, because the unit and warehouse fills
                    ' below filter on CmbItemNo.Text.
                    CmbItemNo.Text = CMBCOL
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

    Private Sub TxtPrice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Normalises the quantity to at most 6 decimals. Val reads leading numeric text, so "2.5kg"
    ''' becomes 2.5 and "abc" becomes 0.
    ''' </summary>
    Private Sub TxtQty_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.Leave
        TxtQty.Text = Math.Round(Val(TxtQty.Text), 6)
    End Sub
    ''' <summary>
    ''' Normalises the price to at most 4 decimals, in the same way as the quantity.
    ''' </summary>
    Private Sub TxtPrice_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPrice.Leave
        TxtPrice.Text = Math.Round(Val(TxtPrice.Text), 4)
    End Sub

    ''' <summary>
    ''' Handles changes to both quantity and price, and recomputes the line total as price times
    ''' quantity rounded to 4 places. For example, 1.5 × 2.25 gives 3.375.
    ''' </summary>
    Private Sub TxtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.TextChanged, TxtPrice.TextChanged
        Try
            TxtNetItems.Text = Math.Round(Val(TxtPrice.Text) * Val(TxtQty.Text), 4)
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Opens the item card for the double-clicked row only while BtnSave is disabled and the
    ''' permission check passes. The card opens under the same MDI parent.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If BtnSave.Enabled = False Then
            If ClsPer.HasPermission(PermissionString, 22) = True Then

                Dim NewFU As BasicData.FrmItems = New BasicData.FrmItems
                NewFU.MdiParent = Me.MdiParent
                NewFU.GetItemNo(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
                NewFU.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to the date picker when it is enabled and skips straight to the cost center when
    ''' it is not.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyUp
        If DTInvoice.Enabled = False Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    CmbCostCenter.Focus()

            End Select

        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    DTInvoice.Focus()

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Enter stays on an empty name and moves to the unit combo otherwise, where leaving the name
    ''' box resolves it. The Ctrl key opens the search dialog explicitly with the typed name and
    ''' applies its results like the Leave handler does.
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
                    Dim NewUI As BasicData.FrmSearchItemsAll = New BasicData.FrmSearchItemsAll
                    NewUI.GETITEMSNO(CmbItemName.Text, "")

                    NewUI.ShowDialog()
                    If NewUI.TbI.Tables("T").Rows.Count > 0 Then
                        For s As Integer = 0 To NewUI.TbI.Tables("T").Rows.Count - 1
                            CmbItemNo.Text = NewUI.TbI.Tables("T").Rows(s).Item("ItemIDI").ToString
                            CmbItemNo_Leave(sender, e)
                            CmbUnitName.SelectedValue = NewUI.TbI.Tables("T").Rows(s).Item("UnitIDI").ToString
                            CmbWarehoseName.SelectedValue = NewUI.TbI.Tables("T").Rows(s).Item("WarehouseIDI").ToString
                            CmbBatchNo.Text = NewUI.TbI.Tables("T").Rows(s).Item("BatchNoI").ToString
                            TxtQty.Text = Val(NewUI.TbI.Tables("T").Rows(s).Item("QtyI").ToString)
                            BtnAddItem_Click(sender, e)
                        Next
                    Else
                        If NewUI.ItemSearchNo.Trim = "" Then
                            CmbItemName.Focus()
                        Else
                            CmbItemNo.Text = NewUI.ItemSearchNo
                            CmbItemName.Text = NewUI.ItemSearchName
                            CmbUnitName.Focus()
                            CmbWarehoseName.SelectedValue = NewUI.WareSearchNo
                            CmbBatchNo.SelectedValue = NewUI.BacthSearchNo

                        End If

                    End If

                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter advances to the price only for a quantity above 0. A zero, negative or non-numeric
    ''' quantity keeps focus in the box.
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

    ''' <summary>
    ''' Both a barcode and any non-empty code move focus to the unit combo, which lets
    ''' CmbItemNo_Leave do the lookup. An empty code keeps focus in the box.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                    CmbUnitName.Focus()
                Else
                    If CmbItemNo.Text.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbUnitName.Focus()
                    End If
                End If

            ' The Ctrl key forces the search dialog for the typed code even when the code would
            ' resolve directly, and applies the picked rows the same way as on leave.
            Case Keys.ControlKey
                If CmbItemNo.Text.Trim <> "" Then
                    Dim NewUI As BasicData.FrmSearchItemsAll = New BasicData.FrmSearchItemsAll
                    NewUI.GETITEMSNO("", CmbItemNo.Text)

                    NewUI.ShowDialog()
                    If NewUI.TbI.Tables("T").Rows.Count > 0 Then
                        For s As Integer = 0 To NewUI.TbI.Tables("T").Rows.Count - 1
                            CmbItemNo.Text = NewUI.TbI.Tables("T").Rows(s).Item("ItemIDI").ToString
                            CmbItemNo_Leave(sender, e)
                            CmbUnitName.SelectedValue = NewUI.TbI.Tables("T").Rows(s).Item("UnitIDI").ToString
                            CmbWarehoseName.SelectedValue = NewUI.TbI.Tables("T").Rows(s).Item("WarehouseIDI").ToString
                            CmbBatchNo.Text = NewUI.TbI.Tables("T").Rows(s).Item("BatchNoI").ToString
                            TxtQty.Text = Val(NewUI.TbI.Tables("T").Rows(s).Item("QtyI").ToString)
                            BtnAddItem_Click(sender, e)
                        Next
                    Else
                        If NewUI.ItemSearchNo.Trim = "" Then
                            CmbItemNo.Focus()
                        Else
                            CmbItemNo.Text = NewUI.ItemSearchNo
                            CmbItemName.Text = NewUI.ItemSearchName
                            CmbUnitName.Focus()
                            CmbWarehoseName.SelectedValue = NewUI.WareSearchNo
                            CmbBatchNo.SelectedValue = NewUI.BacthSearchNo

                        End If

                    End If

                End If
        End Select
    End Sub

End Class
