' Manages the line items of a branch shortage-order document. It validates the header, adds or
' merges item lines into the grid through the TbD table, and colours each line's status. It also
' prints the document, opens the search form, and resolves barcodes or batch numbers into item
' selections. BtnAddItem_Click calls ValidationsData, then either EditInvoice or a new TbD row,
' then FillData. The shared DeleteROW field selects between editing a chosen row, which happens
' when it holds a row index, and appending or merging, which happens when it is empty. SerialNoR
' and NotesItemR carry per-line serial and note values into whichever row is written.
Imports Inventory_Stocks
Imports Classes
Imports System.Data.SqlClient
Imports BasicData
Imports Reports
Partial Public Class FrmOrderShortagesBranches
    Inherits System.Windows.Forms.Form

#Region "Validations"


    ''' <summary>
    ''' Checks the header top-down and stops at the first failure, focusing the offending control.
    ''' Branches that use Exit Function return the default value False, so they fail just like the
    ''' ones that clear l.
    ''' </summary>
    Function Validations() As Boolean
        Dim l As Boolean
        l = True
        If Not IsNumeric(TxtInvoiceNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            l = False
        Else
            If Not IsDate(DTInvoice.Text) Then
                DTInvoice.Focus()
                l = False
                Exit Function
            End If
            ' Loads the start and end dates of the current financial year, which the next
            ' comparison needs.
            CLsYear.GetFinancialYear(FinancialID)
            If DTInvoice.Text > CLsYear.DateEndYear Or DTInvoice.Text < CLsYear.DateStartYear Then
                MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
                DTInvoice.Focus()
                l = False
            Else
                ' The duplicate-number check runs only while the number is editable; a read-only
                ' number belongs to an existing document, so it is not re-checked. Any count other
                ' than "0" for this branch, year and document type 36 rejects the number.
                If TxtInvoiceNo.ReadOnly = False Then
                    If Clsmain.GetCount9("AllInvoices", "FrmValue",
                     36, "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) <> "0" Then
                        MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                        TxtInvoiceNo.Focus()
                        l = False
                        Exit Function
                    End If
                End If

                If Len(CmbWarehoseName.Text) = 0 Then
                    MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN"))

                    CmbWarehoseName.Focus()
                    l = False
                Else
                    ' A cost center is mandatory only when the SelectCostCenterID setting is
                    ' "True"; a selected value of "0" counts as none chosen.
                    If SelectCostCenterID = "True" And CmbCostCenter.SelectedValue = "0" Then
                        MessageBox.Show(Clsmain.GetMsg("SelectCostCenter"), Clsmain.GetMsg("HeaderRepN"))
                        CmbCostCenter.Focus()
                        l = False
                        Exit Function
                    End If
                End If
            End If
        End If
        Return l
    End Function

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub
    ''' <summary>
    ''' After a Yes answer, re-enables the toolbar buttons and reloads the last saved record,
    ''' discarding unsaved edits.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim re As String
        re = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"),
       MessageBoxButtons.YesNo, MessageBoxIcon.Question,
       MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)

        If re = vbYes Then
            X = False
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        End If
    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub


    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Also clears SerialNoR and NotesItemR, so the next line does not inherit the previous line's
    ''' serial numbers or notes.
    ''' </summary>
    Sub ClearText()
        TxtQty.Text = ""
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        SerialNoR = ""
        NotesItemR = ""
    End Sub


    ''' <summary>
    ''' Copies the stored unit and warehouse IDs into the grid's combo columns so they display
    ''' names. It then marks each line: Quantity 5 against QuantityBouns 3 turns QtyCurr red with
    ''' the Qty1 message, while 3 against 3 turns it green with Qty0. New lines start with
    ''' QuantityBouns 0, so any positive quantity shows red.
    ''' </summary>
    Private Sub FillData()
        For Each R As DataGridViewRow In DGVINVOICE.Rows
            If Not R.IsNewRow Then
                R.Cells("CmbUnitD").Value = R.Cells("UnitID").Value
                R.Cells("CmbWare").Value = R.Cells("WarehouseID").Value
                If Val(R.Cells("Quantity").Value) > Val(R.Cells("QuantityBouns").Value) Then
                    R.Cells("QtyCurr").Style.BackColor = Color.Red
                    R.Cells("QtyCurr").Value = Clsmain.GetMsg("Qty1")
                Else
                    R.Cells("QtyCurr").Style.BackColor = Color.GreenYellow
                    R.Cells("QtyCurr").Value = Clsmain.GetMsg("Qty0")
                End If
            End If
        Next
        EnableBranch()
    End Sub
    ''' <summary>
    ''' Returns the index, as a string, of the first grid row whose item, unit, warehouse and batch
    ''' all match, for example "2". It returns "" when nothing matches, and also when an exception
    ''' occurs, so callers treat "" as "no existing line".
    ''' </summary>
    Function IsValis(i As String, i1 As String, i2 As String, i3 As String) As String
        Try
            IsValis = ""
            For Each R As DataGridViewRow In DGVINVOICE.Rows
                If R.Cells("ItemID").Value = i And R.Cells("UnitID").Value = i1 And R.Cells("WareHouseID").Value = i2 _
                And R.Cells("BatchNo").Value = i3 Then
                    IsValis = R.Cells("ItemID").RowIndex.ToString
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Loads the item for the typed code and unit through ClsItem first. The code box is then
    ''' overwritten with the resolved ItemCodeID, so an unknown code becomes "" and fails the first
    ''' check. Checks run in order and only the first failure is reported. Item types 1 and 6 are
    ''' refused, and an item reported stopped ("1") for the warehouse and batch is refused.
    ''' Non-numeric quantities count as zero through Val and are rejected.
    ''' </summary>
    Function ValidationsData() As Boolean
        ClsItem.GetItemsUintPrice(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 0, "5")
        CmbItemNo.Text = ClsItem.ItemCodeID
        ValidationsData = True
        If ClsItem.ItemCodeID = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            ValidationsData = False
        ElseIf ClsItem.ItemType = 1 Or ClsItem.ItemType = 6 Then
            MessageBox.Show(Clsmain.GetMsg("NotAddItemsGood"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            ValidationsData = False
        ElseIf Len(CmbItemName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            ValidationsData = False
        ElseIf Len(CmbUnitName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN"))
            CmbUnitName.Focus()
            ValidationsData = False
        ElseIf Len(CmbWarehoseName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehoseName.Focus()
            ValidationsData = False
        ElseIf Clsmain.GetActiveItemsW(CmbItemNo.Text, CmbWarehoseName.SelectedValue, BranchID, CmbBatchNo.SelectedValue) = "1" Then
            MessageBox.Show(Clsmain.GetMsg("ItemStop"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            ValidationsData = False
        ElseIf Val(TxtQty.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQty.Focus()
            ValidationsData = False
        ElseIf Val(TxtQtyFill.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("NotAddQuelZeroN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQtyFill.Focus()
            ValidationsData = False
        End If
    End Function
#End Region


    ''' <summary>
    ''' Overwrites the item, unit, warehouse, batch, full quantity, serial and notes of the given
    ''' row. ROW arrives either from DeleteROW or from IsValis and is converted to an integer.
    ''' </summary>
    Function EditInvoice(ROW As Integer)
        Try

            DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
            ' An empty batch shows the plain item name; otherwise the batch is appended after " #
            ' ".
            If CmbBatchNo.SelectedValue = "" Then
                DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
            Else
                DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
            End If
            DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
            DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
            DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue
            DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)
            DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
            DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR
            ' When editing a chosen row, the entered quantity replaces the old one. When merging
            ' into a matching line it is added, so an existing 4 plus an entered 3 becomes 7.
            If DeleteROW <> "" Then
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Val(TxtQty.Text)
            Else
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = DGVINVOICE.Rows(ROW).Cells("Quantity").Value + Val(TxtQty.Text)
            End If

            ClearText()
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Acts only while saving is enabled. Once the grid has any line, branch and warehouse are
    ''' locked so all lines share them. With an empty grid they unlock, except that a WarehousePosID
    ''' other than "0" forces and locks that warehouse.
    ''' </summary>
    Sub EnableBranch()
        If BtnSave.Enabled = True Then
            If DGVINVOICE.Rows.Count > 0 Then
                CmbNameBranch.Enabled = False
                CmbWarehoseName.Enabled = False
            Else
                CmbNameBranch.Enabled = True
                CmbWarehoseName.Enabled = True
                If WarehousePosID <> "0" Then
                    CmbWarehoseName.Enabled = False
                    CmbWarehoseName.SelectedValue = WarehousePosID
                End If
            End If
        End If
    End Sub
    Private Sub BtnAddItem_Click(sender As Object, e As EventArgs) Handles BtnAddItem.Click
        Dim X As Integer
        X = 0
        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
        Else
            Try
                ' Items flagged for serial numbers open the serial dialog before validation, so
                ' SerialNoR can be filled before the line is written.
                If Clsmain.GetEnter4("Items", "StatusSerialNo", "ItemID", CmbItemNo.Text) = "True" Then
                    Dim F As New FrmInvoiceSerialNo()
                    F.ShowDialog()
                End If
                If ValidationsData() = True Then
                    ' With DeleteROW set, the chosen row is edited and the following block is
                    ' skipped, because DeleteROW is still non-empty at that point.
                    If DeleteROW <> "" Then
                        EditInvoice(DeleteROW)
                    End If
                    If DeleteROW = "" Then
                        ' A new row is added only when no existing line has the same item, unit,
                        ' warehouse and batch; otherwise the quantity is merged into that line.
                        If IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue) = "" Then

                            Dim New_Row As DataRow
                            New_Row = TbD.NewRow()
                            New_Row("ItemID") = CmbItemNo.Text
                            If CmbBatchNo.SelectedValue = "" Then
                                New_Row("CmbItemNameD") = CmbItemName.Text
                            Else
                                New_Row("CmbItemNameD") = CmbItemName.Text & " # " & CmbBatchNo.SelectedValue
                            End If
                            New_Row("UnitID") = CmbUnitName.SelectedValue
                            New_Row("WarehouseID") = CmbWarehoseName.SelectedValue
                            ' Price, tax, discount and bonus columns start at zero, because this
                            ' document records only requested quantities.
                            New_Row("QuantityBouns") = 0
                            New_Row("Quantity") = Val(TxtQty.Text)
                            New_Row("Price") = 0
                            New_Row("TotalDetails") = 0
                            New_Row("DiscountDetails") = 0
                            New_Row("NetDetails") = 0
                            New_Row("QuantityFull") = Val(TxtQtyFill.Text)
                            New_Row("CostPrice") = 0
                            New_Row("OfferItem") = 0
                            New_Row("ProductItem") = 0
                            New_Row("SerialNo") = SerialNoR
                            New_Row("NotesItem") = NotesItemR
                            New_Row("TaxDetails") = 0
                            New_Row("TaxPerItem") = 0
                            New_Row("BatchNo") = CmbBatchNo.SelectedValue
                            TbD.Rows.Add(New_Row)

                            ' Rebinds the grid to TbD so the appended row appears, then selects it
                            ' through MoveRow.
                            DGVINVOICE.DataSource = TbD
                            ClearText()
                            MoveRow()

                        Else
                            EditInvoice(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue))
                        End If
                    End If
                    ' Refreshes the combo columns, status colours and branch lock for all rows. It
                    ' then clears DeleteROW so the next add is treated as new or a merge.
                    FillData()
                    DeleteROW = ""
                    CmbItemNo.Focus()
                End If
            Catch ex As Exception

            End Try


        End If
    End Sub
    ''' <summary>
    ''' Puts the current cell on the first column of the last row so the newest line is visible and
    ''' selected.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim st As Integer
                st = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE(0, st)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Renumbers the S column 1, 2, 3… after every addition, skipping the grid's placeholder
    ''' new-row.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim J As Integer
            J = 1
            For Each R As DataGridViewRow In DGVINVOICE.Rows
                If Not R.IsNewRow Then
                    R.Cells("S").Value = J
                    J = J + 1
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

#Region "Find Record"
    ''' <summary>
    ''' Opens the shortage report form under the same MDI parent and hides this form rather than
    ''' closing it.
    ''' </summary>
    Public Sub BTNFINDRECORD()

        Dim f As FrmReportOfShortagesBranches = New FrmReportOfShortagesBranches
        f.GetTypeAddjR(1)
        f.MdiParent = Me.MdiParent
        f.Show()
        Me.Hide()
    End Sub
    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub
#End Region
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints the document identified by TxtID. Parsing with the invariant culture means a
    ''' non-numeric ID throws, and the catch then shows nothing.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim str As String = ""
            Dim DS As DSReport = New DSReport
            Dim InvCode As Long = Long.Parse(TxtID.Text, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture)
            str = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & InvCode.ToString(System.Globalization.CultureInfo.InvariantCulture) & " and BranchID='" & BranchID & "' Order By ID "
            Dim MainPath As String = ""
            ' Only "ar-Sa" and "en-Us" select a report file; any other language leaves MainPath
            ' empty.
            If currentLanguage = "ar-Sa" Then
                MainPath = Application.StartupPath & "\OrderShortagesBranches.rpt"
            ElseIf currentLanguage = "en-Us" Then
                MainPath = Application.StartupPath & "\OrderShortagesBranchesEng.rpt"

            End If
            Dim L As ClsReport = New ClsReport
            L.SetvaluesForReport(str, DS, MainPath, "ViewAllInvoice_InvoiceDetails")
            Dim G As FrmMainReport = New FrmMainReport()
            If currentLanguage = "ar-Sa" Then
                G.GetValue(2, "", "", "", "")
            ElseIf currentLanguage = "en-Us" Then
                G.GetValue(2, "", "", "", "")

            End If
            G.Show()
            ' Runs only after the report form is shown, passing the document number, branch and
            ' document type 36. An earlier exception skips it.
            Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, 36)
        Catch ex As Exception

        End Try
    End Function

    Private Sub TxtAdjuNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress
        ' Accepts digits plus Enter (13), the null character (0) and Backspace (8); every other
        ' key is discarded.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Resolves the code in CmbItemNo against the selected branch, matching the unit barcode when
    ''' Ty is "0" and the batch number otherwise. Only the first matching row is used. It returns
    ''' True on a match; it returns False when nothing matches or an exception occurs.
    ''' </summary>
    Public Function GetBarcodeUnitItems(Ty As String) As Boolean
        Try
            GetBarcodeUnitItems = False
            Dim Conn = New SqlConnection
            Conn.ConnectionString = SqlConstring
            Dim cmd = New SqlCommand
            cmd.Connection = Conn
            Conn.Open()
            If Ty = "0" Then
                cmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=@BranchID"
            Else
                cmd.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=@BranchID"
            End If
            cmd.Parameters.AddWithValue("@Code", CmbItemNo.Text)
            cmd.Parameters.AddWithValue("@BranchID", CmbNameBranch.SelectedValue)


            Dim reader = cmd.ExecuteReader()
            If reader.Read Then
                CmbItemNo.Text = reader("ItemID").ToString
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = reader("ItemName").ToString
                    ' The unit list is filled for this item and branch before the unit is
                    ' selected, because SelectedValue can only pick an entry already in the list.
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", CmbNameBranch.SelectedValue, "Qty", CmbUnitName)
                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = reader("ItemNameEng").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", CmbNameBranch.SelectedValue, "Qty", CmbUnitName)
                End If
                CmbUnitName.SelectedValue = reader("UnitID").ToString
                ' Likewise, batches for the item, branch and warehouse are loaded before the
                ' reader's batch is selected.
                Clsmain.GetBatchNo(CmbItemNo.Text, CmbNameBranch.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo)
                CmbBatchNo.SelectedValue = reader("BatchNo").ToString
                GetBarcodeUnitItems = True
            End If
            reader.Close()
            Conn.Close()
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Switches the keyboard layout to English when the item code box gets focus, so codes and
    ''' barcodes are typed in Latin characters.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception

        End Try

    End Sub


End Class
