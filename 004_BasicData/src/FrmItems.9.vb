' Handles the warehouse rows of the item form and the printing of item barcode labels. Clicking a
' grid row either deletes it or loads its values into the editor fields, and the row index is kept
' in RQ. BtnAddWare_Click then reads RQ: when it is empty, a new row is appended to TbWB after
' ValidationsDataWare passes; otherwise the edited fields are written back into that row and RQ is
' cleared. The three print routines query ViewUnits for the current item and branch, then either
' print a Crystal report straight to the configured barcode printer or hand it to a preview form.
' Option Compare Text makes every string comparison in this file case-insensitive, including the
' "True" setting checks.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FrmItems
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        ' Clicks only act while BtnSave is enabled. At any other time the grid does not respond to
        ' clicks.
        If BtnSave.Enabled Then
            ' Any exception in either branch is caught and ignored, so the grid and the fields
            ' stay as they were when the failure happened.
            Try
                ' A click on the delete column removes the row. A click on any other column loads
                ' the row into the editor.
                If e.ColumnIndex = DataGridView1.CurrentRow.Cells("DeleteW").ColumnIndex Then

                    ' The row can be removed only when no invoice detail line uses this item,
                    ' warehouse, batch and branch, so a count of zero is required. Single quotes
                    ' in text values are doubled before they go into the SQL. RQ is cleared
                    ' afterwards, so a pending edit cannot point at a row index that has shifted.
                    If MaxAccount("Select count(*) from ViewAllInvoice_InvoiceDetails where ItemID=N'" & TxtItemNo.Text.Replace("'", "''") & "' and WarehouseID=" & DataGridView1.CurrentRow.Cells("WarehouseID").Value & " and BatchNo='" & Convert.ToString(DataGridView1.CurrentRow.Cells("BatchNo").Value).Replace("'", "''") & "' and BranchID=" & BranchID & "") = 0 Then
                        ' DeleteROW holds the index as text. For example, clicking row 2 gives
                        ' "2", which is converted back to an integer for RemoveAt.
                        DeleteROW = e.RowIndex.ToString
                        DataGridView1.Rows.RemoveAt(DeleteROW)
                        DeleteROW = ""
                        RQ = ""
                    End If
                Else
                    ' The index of the row being edited is stored in RQ. BtnAddWare_Click uses it
                    ' to choose between updating this row and inserting a new one.
                    RQ = e.RowIndex.ToString
                    CmbWarehouseNAme.SelectedValue = DataGridView1.CurrentRow.Cells("WarehouseID").Value
                    TxtQtyOpen.Text = DataGridView1.CurrentRow.Cells("QuantityInW").Value
                    TxtQtyAv.Text = DataGridView1.CurrentRow.Cells("QuantityAvW").Value
                    Txtrequset.Text = DataGridView1.CurrentRow.Cells("RequestQuantity").Value
                    Txtpoint.Text = DataGridView1.CurrentRow.Cells("RequestPoint").Value
                    TxtNotesNo.Text = DataGridView1.CurrentRow.Cells("BatchNo").Value
                    DtExpireData.Text = DataGridView1.CurrentRow.Cells("ExpireDate").Value
                    DUDayNo.Text = DataGridView1.CurrentRow.Cells("ExpireDayNo").Value
                    CmbColor.SelectedValue = DataGridView1.CurrentRow.Cells("ColorID").Value
                    CmbSize.SelectedValue = DataGridView1.CurrentRow.Cells("SizeID").Value
                    ChActiveItems.Checked = DataGridView1.CurrentRow.Cells("StatusItem").Value
                    ' The batch number is locked while an existing row is being edited.
                    ' BtnAddWare_Click enables it again when ActiveBatchNo is True.
                    TxtNotesNo.Enabled = False

                End If
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Starts as True. Each failing check shows a message, focuses the control at fault and returns
    ''' False at once, so only the first problem is reported.
    ''' </summary>
    Function ValidationsDataWare() As Boolean
        ValidationsDataWare = True
        If Len(CmbWarehouseNAme.Text) = 0 Then
            MessageBox.Show(GetMsg("SelectNameWareN"), GetMsg("HeaderRepN"))
            CmbWarehouseNAme.Focus()
            ValidationsDataWare = False
            Return ValidationsDataWare
        End If

        ' When RequstQty is the text True, a reorder point or a request quantity must be given.
        ' The check fails only when both are zero.
        If RequstQty = "True" Then
            If Val(Txtpoint.Text) = 0 And Txtrequset.Text = 0 Then
                MessageBox.Show(GetMsg("SelectPointQty"), GetMsg("HeaderRepN"))
                Txtpoint.Focus()
                ValidationsDataWare = False
                Return ValidationsDataWare
            End If
        End If
        ' A non-blank batch number is looked up in Quantity rows that belong to other items in
        ' this branch. A result of "0" means there is no clash. Any other value is shown to the
        ' user as the clashing ItemID.
        If TxtNotesNo.Text.Trim <> "" Then
            Dim Reult As String = MaxAccount("Select ItemID from Quantity where BatchNo =N'" & TxtNotesNo.Text.Replace("'", "''") & "' and ItemID<>N'" & TxtItemNo.Text.Replace("'", "''") & "' and BranchID=" & BranchID & "")
            If Reult <> "0" Then
                Dim DResult As String
                DResult = MessageBox.Show(GetMsg("BachnoRep") & vbNewLine & GetMsg("ItemNo") & Reult & vbNewLine & GetMsg("ConN"), GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                ' Yes accepts the shared batch number, and the function keeps its True result. No
                ' sends the user back to the batch field.
                If DResult = vbYes Then

                Else
                    TxtNotesNo.Focus()
                    ValidationsDataWare = False
                    Return ValidationsDataWare
                End If
            Else

            End If

        Else

        End If
    End Function
    ''' <summary>
    ''' Saves the editor fields either as a new warehouse row or into the row picked in the grid,
    ''' depending on RQ.
    ''' </summary>
    Private Sub BtnAddWare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddWare.Click

        If BtnSave.Enabled Then
            Dim EFlagE As Integer = 0

            Try
                ' When GETEXPIRDATE returns an empty string, there is no expiry date and the check
                ' is skipped. Otherwise the date must not be earlier than the value GetEnter4
                ' returns for the current FinancialID.
                Dim ExPireDate As String = GETEXPIRDATE(DtExpireData.Text)
                If ExPireDate <> "" Then
                    If ExPireDate < GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
                        MessageBox.Show(GetMsg("DateExpirNotInYear"), GetMsg("HeaderRepN"))
                        DtExpireData.Focus()
                        Exit Sub
                    End If
                End If
                ' An empty RQ means no grid row was picked, so this is an insert.
                If RQ = "" Then
                    ' A new row is refused while invoice detail lines already exist for this item,
                    ' warehouse, branch and batch. In that case the EditQtyWar message is shown.
                    If MaxAccount("Select count(*) from ViewAllInvoice_InvoiceDetails where ItemID=N'" & TxtItemNo.Text.Replace("'", "''") & "' and WarehouseID=" & CmbWarehouseNAme.SelectedValue & " and BranchID=" & BranchID & " and BatchNo='" & TxtNotesNo.Text.Trim.Replace("'", "''") & "'") = 0 Then
                        If ValidationsDataWare() = True Then
                            ' The row is added only when IsValisWa returns False for the chosen
                            ' warehouse and trimmed batch number.
                            If IsValisWa(CmbWarehouseNAme.SelectedValue, TxtNotesNo.Text.Trim) = False Then
                                ' Numeric fields go through Val, so blank or non-numeric text
                                ' becomes 0, and leading digits are kept. For example, "12abc" is
                                ' stored as 12.
                                Dim RowWarehouse As DataRow = TbWB.NewRow
                                RowWarehouse("WareHouseID") = CmbWarehouseNAme.SelectedValue
                                RowWarehouse("CmbWarehouse") = CmbWarehouseNAme.Text
                                RowWarehouse("QuantityInW") = Val(TxtQtyOpen.Text)
                                RowWarehouse("QuantityAvW") = Val(TxtQtyAv.Text)
                                RowWarehouse("RequestQuantity") = Val(Txtrequset.Text)
                                RowWarehouse("RequestPoint") = Val(Txtpoint.Text)
                                RowWarehouse("BatchNo") = TxtNotesNo.Text.Trim
                                RowWarehouse("ColorID") = CmbColor.SelectedValue
                                RowWarehouse("SizeID") = CmbSize.SelectedValue
                                RowWarehouse("ExpireDate") = ExPireDate

                                ' Without an expiry date the day count is forced to 0, whatever
                                ' DUDayNo holds.
                                If ExPireDate = "" Then
                                    RowWarehouse("ExpireDayNo") = 0
                                Else
                                    RowWarehouse("ExpireDayNo") = Val(DUDayNo.Text)
                                End If

                                RowWarehouse("StatusItem") = ChActiveItems.Checked
                                TbWB.Rows.Add(RowWarehouse)
                                ' Rebinding the grid to TbWB shows the new row. The editor fields
                                ' are then reset for the next entry.
                                DataGridView1.DataSource = TbWB
                                TxtQtyOpen.Text = 0
                                TxtQtyAv.Text = 0
                                Txtpoint.Text = 0
                                Txtrequset.Text = 0
                                TxtNotesNo.Text = ""
                                CmbColor.SelectedValue = 0
                                CmbSize.SelectedValue = 0
                                ChActiveItems.Checked = False
                                FillData()
                            End If
                        End If
                    Else
                        MessageBox.Show(GetMsg("EditQtyWar"), GetMsg("HeaderRepN"))
                    End If
                Else
                    ' Writes the editor values back into grid row RQ. The warehouse and
                    ' available-quantity cells are not written here, so they keep their original
                    ' values.
                    DataGridView1.Rows(RQ).Cells("QuantityInW").Value = Val(TxtQtyOpen.Text)
                    DataGridView1.Rows(RQ).Cells("RequestQuantity").Value = Val(Txtrequset.Text)
                    DataGridView1.Rows(RQ).Cells("RequestPoint").Value = Val(Txtpoint.Text)
                    DataGridView1.Rows(RQ).Cells("BatchNo").Value = TxtNotesNo.Text.Trim
                    DataGridView1.Rows(RQ).Cells("ExpireDate").Value = ExPireDate
                    DataGridView1.Rows(RQ).Cells("ColorID").Value = CmbColor.SelectedValue
                    DataGridView1.Rows(RQ).Cells("SizeID").Value = CmbSize.SelectedValue

                    If ExPireDate = "" Then
                        DataGridView1.Rows(RQ).Cells("ExpireDayNo").Value = 0
                    Else
                        DataGridView1.Rows(RQ).Cells("ExpireDayNo").Value = Val(DUDayNo.Text)
                    End If
                    DataGridView1.Rows(RQ).Cells("StatusItem").Value = ChActiveItems.Checked
                    DtExpireData.Text = ""
                    TxtQtyOpen.Text = 0
                    TxtQtyAv.Text = 0
                    Txtpoint.Text = 0
                    Txtrequset.Text = 0
                    TxtNotesNo.Text = ""
                    CmbColor.SelectedValue = 0
                    CmbSize.SelectedValue = 0
                    ChActiveItems.Checked = False
                    ' Clearing RQ ends edit mode, so the next Add click inserts a new row.
                    RQ = ""
                    FillData()
                End If
            Catch ex As Exception

            End Try
        End If
        ' Runs after both paths, even when BtnSave is disabled or the add stopped early. Batch
        ' entry is enabled again whenever ActiveBatchNo is True.
        If ActiveBatchNo = "True" Then
            TxtNotesNo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Every change to the item number, including one set from the tree dialog, calls ShowBarCode.
    ''' </summary>
    Private Sub TxtItemNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtItemNo.TextChanged
        ShowBarCode()

    End Sub
    ''' <summary>
    ''' Needs a barcode printer name stored under printbarcode, read through GetRegValue. Without
    ''' it, a bilingual message is shown and nothing prints.
    ''' </summary>
    Private Sub BtnPrintBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintBar.Click
        Try
            If GetRegValue(GetApplicationName, "printbarcode") = "" Then
                MessageBox.Show("الرجاء تحديد طابعة الباركود في خيارات النظام - please select print barcode", "")
                Exit Sub
            End If

            If TxtItemNo.Text.Trim <> "" Then
                ' The InputBox text is converted to Integer. A cancelled or non-numeric entry
                ' throws, the Catch swallows it, and nothing prints. A count of zero or less is
                ' also ignored.
                Dim NOP As Integer = InputBox("أدخل عدد طباعة ملصق الباركود", "Print Barcode \ طباعة الباركود")
                If NOP > 0 Then
                    BtnPrintItemBarcode(NOP, CmbUnitName.SelectedValue)
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Prints NOP label copies for the current item in unit UnID, sending them straight to the
    ''' barcode printer.
    ''' </summary>
    Function BtnPrintItemBarcode(ByVal NOP As String, ByVal UnID As String)
        Dim CompanyTitle As String = ""
        Dim salesPrice As String = ""
        Dim ItemName As String = ""
        ' The item name column follows currentLanguage: ItemName for Arabic, ItemNameEng for
        ' English.
        If currentLanguage = "ar-Sa" Then
            ItemName = "ItemName"
        Else
            If currentLanguage = "en-Us" Then
                ItemName = "ItemNameEng"

            End If

        End If
        ' With ShowTax on, the printed price includes tax: UnitSalesPrice plus AmountVan percent,
        ' rounded to two places. For example, 100 with AmountVan 15 gives 100 + 100*15*0.01 =
        ' 115.00.
        If ShowTax = "True" Then
            salesPrice = "Round(UnitSalesPrice+(UnitSalesPrice*AmountVan*0.01),2)"
        Else
            salesPrice = "Round(UnitSalesPrice,2)"
        End If
        If GetRegValue(GetApplicationName, "CompanyName") = "" Then
            CompanyTitle = ""
        Else
            CompanyTitle = GetRegValue(GetApplicationName, "CompanyName")
        End If

        ' The label ItemID is the plain item number when the unit barcode is empty or equal to it.
        ' Otherwise it is item-unitbarcode, so item A1 with unit barcode 99 gives A1-99. The
        ' Barcode column wraps the code in '!' characters. ExpireDate is the earliest expiry in
        ' Quantity for this item and branch. The company title and the item number are passed as
        ' parameters.
        Dim StrSql As String = "Select case when UnitBarcode='' then ItemID when UnitBarcode=ItemID then ItemID else ItemID +'-' + UnitBarcode end as ItemID," & ItemName & " as ItemName, case when UnitBarcode='' then '!'+ItemID+'!' else '!'+UnitBarcode+'!' end as Barcode," & salesPrice & " as PriceSales,@CompanyTitle as Location,Location as LocationItem,OtherData,(Select Min(ExpireDate) from Quantity where Quantity.ItemID=ViewUnits.ItemID and Quantity.BranchID=" & BranchID & ") as ExpireDate from ViewUnits  where ItemID=@ItemID and UnitID=" & UnID & " and BranchID=" & BranchID & ""

        Dim rptDocument As String
        Dim DBS As New DataSet

        Dim Sqlcon As New SqlConnection(SqlConstring)
        ''''''''Fill Data'''''''''''''''''''
        Dim DBA As New SqlDataAdapter(StrSql, Sqlcon)
        DBA.SelectCommand.Parameters.AddWithValue("@CompanyTitle", CompanyTitle)
        DBA.SelectCommand.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
        DBS.Clear()
        ' The whole DataSet, with its one table named ViewAllMovement, is given to the report
        ' below.
        DBA.Fill(DBS, "ViewAllMovement")

        ' The layout is loaded from BarcodeItems.rpt in the startup folder. Each loop pass prints
        ' one copy of all pages, so NOP = 3 sends three separate print jobs.
        rptDocument = Application.StartupPath & "\BarcodeItems.rpt"
        Report.Load(rptDocument)
        Report.SetDataSource(DBS)
        Report.PrintOptions.NoPrinter = False
        Report.PrintOptions.PrinterName = GetRegValue(GetApplicationName, "printbarcode")
        For i = 1 To Val(NOP)
            Report.PrintToPrinter(1, True, 0, 0)
        Next

        Sqlcon.Close()
    End Function
    ''' <summary>
    ''' Prints labels for every unit of the current item, because the query has no UnitID filter.
    ''' The output goes straight to the barcode printer, with the same language and tax price rules
    ''' as BtnPrintItemBarcode.
    ''' </summary>
    Function BTNPRINTEDBARCODE()

        Try

            Dim DBS As New DataSet
            Dim DBA As SqlDataAdapter
            Dim DBB As SqlCommandBuilder
            Dim itnames As String = ""
            Dim gr As String = ""
            Dim Groups As String = ""
            Dim CompanyTitle As String = ""

            Dim salesPrice As String = ""
            If currentLanguage = "ar-Sa" Then
                itnames = "ItemName"
                gr = "MName"
                Groups = "Groups"
            ElseIf currentLanguage = "en-Us" Then
                itnames = "ItemNameEng"
                gr = "MNameEng"
                Groups = "GroupsEng"
            End If

            If ShowTax = "True" Then
                salesPrice = "Round(UnitSalesPrice+(UnitSalesPrice*AmountVan*0.01),2)"
            Else
                salesPrice = "Round(UnitSalesPrice,2)"
            End If

            ''''''Company Title////

            If GetRegValue(GetApplicationName, "CompanyName") = "" Then
                CompanyTitle = ""
            Else
                CompanyTitle = GetRegValue(GetApplicationName, "CompanyName")
            End If

            ' Unlike the single-unit query, this one returns UnitID, the unit name and group
            ' columns, and puts the price under PriceAverage. The rows fill a table named
            ' ViewIndexOfItems.
            DBA = New SqlDataAdapter("Select UnitID,ItemID," & itnames & " as ItemName," & gr & " as Units," & Groups & " as Groups, Case when UnitBarcode='' then '!'+ItemID+'!' else '!'+UnitBarcode+'!' end as Barcode," & salesPrice & " as PriceAverage,@CompanyTitle as Location,Location as LocationItem,OtherData,(Select Min(ExpireDate) from Quantity where Quantity.ItemID=ViewUnits.ItemID and Quantity.BranchID=" & BranchID & ") as ExpireDate from ViewUnits  where ItemID=@ItemID and BranchID=" & BranchID & "", SqlConstring)
            DBA.SelectCommand.Parameters.AddWithValue("@CompanyTitle", CompanyTitle)
            DBA.SelectCommand.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
            DBB = New SqlCommandBuilder(DBA)
            DBS.Clear()
            DBA.Fill(DBS, "ViewIndexOfItems")

            Dim rptDocument As String = ""

            ' A StandBarcode setting equal to the text True picks the group layout. Any other
            ' value picks the plain one.
            If GetRegValue(GetApplicationName, "StandBarcode") = "True" Then
                rptDocument = Application.StartupPath & "\BarcodeItemsStandGroup1.rpt"
            Else
                rptDocument = Application.StartupPath & "\BarcodeItemsStand1.rpt"
            End If
            Report.Load(rptDocument)
            Report.SetDataSource(DBS)
            Report.PrintOptions.NoPrinter = False
            Report.PrintOptions.PrinterName = GetRegValue(GetApplicationName, "printbarcode")
            ' One copy of all pages, sent to the printer named under printbarcode.
            Report.PrintToPrinter(1, True, 0, 0)

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Builds the same all-units data as BTNPRINTEDBARCODE but without the UnitID column. Instead
    ''' of printing, it passes the data to the report classes for preview.
    ''' </summary>
    Function BTNPRINTEDBARCODEREPORT()

        Try

            Dim DBS As New DataSet
            Dim DBA As SqlDataAdapter
            Dim DBB As SqlCommandBuilder
            Dim itnames As String = ""
            Dim gr As String = ""
            Dim Groups As String = ""
            Dim CompanyTitle As String = ""

            Dim salesPrice As String = ""
            If currentLanguage = "ar-Sa" Then
                itnames = "ItemName"
                gr = "MName"
                Groups = "Groups"
            ElseIf currentLanguage = "en-Us" Then
                itnames = "ItemNameEng"
                gr = "MNameEng"
                Groups = "GroupsEng"
            End If

            If ShowTax = "True" Then
                salesPrice = "Round(UnitSalesPrice+(UnitSalesPrice*AmountVan*0.01),2)"
            Else
                salesPrice = "Round(UnitSalesPrice,2)"
            End If

            ''''''Company Title////

            If GetRegValue(GetApplicationName, "CompanyName") = "" Then
                CompanyTitle = ""
            Else
                CompanyTitle = GetRegValue(GetApplicationName, "CompanyName")
            End If

            DBA = New SqlDataAdapter("Select ItemID," & itnames & " as ItemName," & gr & " as Units," & Groups & " as Groups, Case when UnitBarcode='' then '!'+ItemID+'!' else '!'+UnitBarcode+'!' end as Barcode," & salesPrice & " as PriceAverage,@CompanyTitle as Location,Location as LocationItem,OtherData,(Select Min(ExpireDate) from Quantity where Quantity.ItemID=ViewUnits.ItemID and Quantity.BranchID=" & BranchID & ") as ExpireDate from ViewUnits  where ItemID=@ItemID and BranchID=" & BranchID & "", SqlConstring)
            DBA.SelectCommand.Parameters.AddWithValue("@CompanyTitle", CompanyTitle)
            DBA.SelectCommand.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
            DBB = New SqlCommandBuilder(DBA)
            DBS.Clear()
            DBA.Fill(DBS, "ViewIndexOfItems")

            Dim StrReport As String = ""
            Dim DSReports As New Reports.DSReport()
            Dim rptDocument As String = ""

            ' These layouts lack the 1 suffix used by the direct-print routine.
            If GetRegValue(GetApplicationName, "StandBarcode") = "True" Then
                rptDocument = Application.StartupPath & "\BarcodeItemsStandGroup.rpt"
            Else
                rptDocument = Application.StartupPath & "\BarcodeItemsStand.rpt"
            End If

            ' SetvaluesForReport receives an empty StrReport, the filled DataSet, the layout path
            ' and the table name ViewIndexOfItems. FrmMainReport is then shown non-modally.
            Dim ClsM As New Reports.ClsReport
            ClsM.SetvaluesForReport(StrReport, DBS, rptDocument, "ViewIndexOfItems")
            Dim FrmMain As New Reports.FrmMainReport
            FrmMain.Show()
        Catch ex As Exception

        End Try
    End Function
    Private Sub CmbStats_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbStats.KeyUp
        On Error Resume Next
        ' Enter moves focus from CmbStats to CmbNotes. On Error Resume Next ignores any focus
        ' failure.
        Select Case e.KeyCode
            Case Keys.Enter
                CmbNotes.Focus()
        End Select
    End Sub
    Private Sub CmbStats_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbStats.SelectedIndexChanged

    End Sub
    Private Sub CmbType_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbType.KeyUp
        On Error Resume Next
        ' Enter moves focus from CmbType to CmbStats.
        Select Case e.KeyCode
            Case Keys.Enter
                CmbStats.Focus()

        End Select
    End Sub
    Private Sub CmbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbType.SelectedIndexChanged
        ' Type indexes 1 and 6 make the opening and available quantities read-only. Every other
        ' index makes them editable again.
        If CmbType.SelectedIndex = 1 Or CmbType.SelectedIndex = 6 Then
            TxtQtyOpen.ReadOnly = True
            TxtQtyAv.ReadOnly = True
        Else
            TxtQtyOpen.ReadOnly = False
            TxtQtyAv.ReadOnly = False
        End If
    End Sub
    Private Sub CmbUnitName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        ' Enter moves to CmbUnitItems on the first tab. The Ctrl key reloads the unit list from
        ' MainData in the current language.
        Select Case e.KeyCode
            Case Keys.Enter
                CmbUnitItems.Focus()
                TabControl1.SelectedIndex = 0
            Case Keys.ControlKey
                ' The selected unit ID is saved so it can be put back after the combo box is
                ' refilled. Any failure is skipped by On Error Resume Next.
                Dim RUN As Integer = CmbUnitName.SelectedValue
                If currentLanguage = "ar-Sa" Then
                    FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "1", CmbUnitName)

                ElseIf currentLanguage = "en-Us" Then
                    FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "1", CmbUnitName)

                End If
                CmbUnitName.SelectedValue = RUN
        End Select
    End Sub
    Private Sub CmbUnitName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbUnitName.Leave
        ' Leaving the unit combo always returns to the first tab and focuses CmbUnitItems.
        TabControl1.SelectedIndex = 0
        CmbUnitItems.Focus()
    End Sub
    Private Sub BtnTreeAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTreeAcc.Click
        Try

            ' FrmTreeItems is shown modally. After it closes, the group and the item number are
            ' read from GRTREE and ITTREE, and setting TxtItemNo triggers ShowBarCode.
            Dim FrmTreeItems As New FrmTreeItems
            FrmTreeItems.ShowDialog()
            CmbGruopName.SelectedValue = GRTREE
            TxtItemNo.Text = ITTREE
            TxtItemNameArb.Focus()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub PBImageItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBImageItem.Click
        ' The image form opens only when an item number is present, and it is given that number
        ' through GETITEMSNO.
        If Not TxtItemNo.Text.Trim = "" Then
            Dim Frm As New FrmImageItems
            Frm.GETITEMSNO(TxtItemNo.Text)
            Frm.Show()
        End If

    End Sub

    Private Sub BtnPrintMBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintMBar.Click
        If Not TxtItemNo.Text.Trim = "" Then
            If GetRegValue(GetApplicationName, "printbarcode") = "" Then
                MessageBox.Show("الرجاء تحديد طابعة الباركود في خيارات النظام - please select print barcode", "")
                Exit Sub
            End If
            ' Builds a filter fragment that starts with And and matches the current item, with
            ' single quotes doubled. It is passed to FrmBarCode.GetAllNo together with "In" and
            ' "2".
            Dim HHP As String = ""
            HHP = HHP & "  And ItemID=N'" & TxtItemNo.Text.Replace("'", "''") & "'"
            Dim Frm As New FrmBarCode
            Frm.GetAllNo(HHP, "In", "2")
            ' The barcode form opens as a child of this form's MDI parent, not of this form.
            Frm.MdiParent = Me.MdiParent
            Frm.Show()
        End If

    End Sub

    Private Sub BtnStandBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStandBarcode.Click
        Try
            If Not TxtItemNo.Text.Trim = "" Then
                ' ChprintBarcode chooses between preview through BTNPRINTEDBARCODEREPORT and
                ' direct printing through BTNPRINTEDBARCODE. The printer setting is required only
                ' for direct printing.
                If GetRegValue(GetApplicationName, "ChprintBarcode") = True Then
                    BTNPRINTEDBARCODEREPORT()
                Else
                    If GetRegValue(GetApplicationName, "printbarcode") = "" Then
                        MessageBox.Show("الرجاء تحديد طابعة الباركود في خيارات النظام - please select print barcode", "")
                        Exit Sub
                    End If
                    BTNPRINTEDBARCODE()
                End If
            End If
            Exit Sub
        Catch ex As Exception

        End Try
    End Sub
End Class
