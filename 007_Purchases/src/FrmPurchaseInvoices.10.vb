' Prints a purchase invoice and drives item entry on the purchase invoice form. Printing takes one
' of two paths, chosen by registry flags: a preview through FrmMainReport, or a direct print. In
' the direct print, the form fills a report dataset with the invoice lines and the company or
' branch header, sets the report parameters and sends the report to the configured printer and
' paper size. Item entry starts when CmbItemNo loses focus. The code is resolved first as an item
' ID, then as a unit barcode or batch number, then through a search dialog or a new-item dialog,
' and finally the grid selection moves to a line that already holds that item. Each method wraps
' its body in a Try with an empty Catch, so any exception ends the method without a message.
Imports Inventory_Stocks
Imports Accounting
Imports PointOfSales
Imports System.Data.SqlClient
Imports Classes
Imports BasicData
Imports Reports
Partial Public Class FrmPurchaseInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bumps the copy counter, prints the invoice whose code is in TxtID, records the new copy
    ''' count and then decides whether printing stays available. Both print paths pick the report
    ''' template by UI language.
    ''' </summary>
    Public Function BTNPRINTED() As Object
        Try
            Dim query As String = ""
            Dim ds As New Reports.DSReport()
            Dim InputName As String = ""
            ' The counter is kept as label text. Val treats an empty or non-numeric label as 0, so
            ' "" becomes 1 and "2" becomes 3.
            LblCopyNo.Text = Val(LblCopyNo.Text) + 1.0F
            ' Blocks repeated clicks while printing; the button is turned back on only after the
            ' print and the copy-count update finish, and may be turned off again by the
            ' permission check.
            BtnPrint.Enabled = False
            ' The preview path runs when ChprintPurchases is "True" or Chprintinvoice is "False";
            ' any other combination prints straight to the printer. The registry values are
            ' compared as exact strings.
            If CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName, "ChprintPurchases")) = "True" Or CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName, "Chprintinvoice")) = "False" Then
                ' Parsing to Long and back turns the text into a plain integer string before it is
                ' placed in the SQL text. For example, " 0042" becomes "42". Non-numeric text
                ' throws, and the Catch ends the method.
                Dim InvoiceCodeValue As String = Long.Parse(TxtID.Text, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
                ' Doubling single quotes keeps BranchID inside its SQL string literal; ordering by
                ' ID keeps the detail lines in ID order.
                query = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" + InvoiceCodeValue + " and BranchID='" & CStr(BranchID).Replace("'", "''") & "'" & " Order By ID"
                Dim path As String = ""
                Dim Cls As New Reports.ClsReport()

                ' Only "ar-Sa" and "en-Us" select a template; any other language leaves the path
                ' empty.
                If currentLanguage = "ar-Sa" Then
                    path = Application.StartupPath & "\PurchasesInvoices.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    path = Application.StartupPath & "\PurchasesInvoicesEng.rpt"
                End If
                Cls.SetvaluesForReport(query, ds, path, "ViewAllInvoice_InvoiceDetails")
                Dim Ft As New FrmMainReport()
                ' The preview receives the copy number as already incremented.
                Ft.CopyNo = Val(LblCopyNo.Text)
                ' The first argument to GetValueHi follows the same ChprintPurchases flag used to
                ' choose the path above.
                If CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName, "ChprintPurchases")) = "True" Then
                    InputName = "2"

                Else
                    InputName = "14"
                End If
                ' A TxtNet masked with '*' passes False as the last argument and an unmasked one
                ' passes True; the direct path applies the same rule to the CO parameter.
                If CStr(TxtNet.PasswordChar) = "*" Then
                    If currentLanguage = "ar-Sa" Then
                        Ft.GetValueHi(InputName, Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), False)

                    ElseIf currentLanguage = "en-Us" Then
                        Ft.GetValueHi(InputName, Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), False)

                    End If
                Else
                    If currentLanguage = "ar-Sa" Then
                        Ft.GetValueHi(InputName, Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), True)

                    ElseIf currentLanguage = "en-Us" Then
                        Ft.GetValueHi(InputName, Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr), True)

                    End If

                End If
                ' Show is non-modal, so the copy count is saved and the button state is updated
                ' while the preview is still open.
                Ft.Show()
            Else

                Dim Sqlcon As New SqlConnection
                Sqlcon.ConnectionString = SqlConstring
                query = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode and BranchID=@BranchID Order By ID"
                Dim da As New SqlClient.SqlDataAdapter(query, Sqlcon)
                da.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
                da.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
                ' The adapter opens and closes the still-closed connection itself, so no explicit
                ' Open or Close is needed for either Fill.
                da.Fill(ds, "ViewAllInvoice_InvoiceDetails")
                ' With branch printing on, the branch row (BWCode equal to the branch, BWType 0)
                ' is aliased to the same column names that ViewCompanyData has, with CompanyCode
                ' fixed at 0 and Emails taken from CompanyInformation. Either source therefore
                ' fills the same "ViewCompanyData" table the template reads.
                If PrintBranch = "True" Then
                    query = "SELECT 0 as CompanyCode,CountryID,CityID,BWMobile as Phone,BWFax as Fax,(Select Emails from CompanyInformation) as Emails,BWZip as PBox,BWBrWaName as CINameArb,BWBrWaNameEng as CINameEng,BWAddress as CIAddressArb,BWAddressEng as CIAddressEng, BWImage as CIImage, BWVatNo as CIVATNo,CConNameEng,CConNameArb,CityNameArb,CityNameEng,BWBulidNo as CIBulidNo,BWIdnitityNo as TypeDefiNo,BWExtraNo as CIExtraNo,BWIDistrict as CIDistrict from View_BranchData Where BWCode=@BranchID and BWType=0"
                Else

                    query = "SELECT CompanyCode,CountryID,CityID,Phone,Fax,Emails,PBox,CIImage,CityNameArb,CityNameEng,CINameArb,CINameEng,CIAddressEng,CConNameEng,CConNameArb,CIAddressArb,CIVATNo,CIBulidNo,TypeDefiNo,CIExtraNo,CIDistrict FROM ViewCompanyData"
                End If
                Dim dpa As New SqlClient.SqlDataAdapter(query, Sqlcon)
                dpa.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
                dpa.Fill(ds, "ViewCompanyData")


                Dim path As String = ""
                If currentLanguage = "ar-Sa" Then
                    path = Application.StartupPath & "\PurchasesInvoices.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    path = Application.StartupPath & "\PurchasesInvoicesEng.rpt"
                End If
                ' Report and paramFields are form-level fields; loading the template must come
                ' before SetDataSource and before the parameter collection is read.
                Report.Load(path)
                Report.SetDataSource(ds)
                paramFields = Report.DataDefinition.ParameterFields
                ' Per1 receives the net total after GetDis, passed through the language's tafket
                ' routine together with CurrName and PartCurr.
                SetParameter(paramFields, "Per", 1)
                If currentLanguage = "ar-Sa" Then
                    SetParameter(paramFields, "Per1", Clsmain.tafketArb(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr))

                ElseIf currentLanguage = "en-Us" Then
                    SetParameter(paramFields, "Per1", Clsmain.tafketEng(Clsmain.GetDis(TxtNet.Text), CurrName, PartCurr))

                End If
                ' Each optional parameter is set inside its own Try, so failing to set one does
                ' not stop the others or the print.
                Try
                    SetParameter(paramFields, "User", UserNameEnter)
                Catch ex As Exception
                End Try
                Try
                    If CStr(TxtNet.PasswordChar) = "*" Then
                        SetParameter(paramFields, "CO", False)
                    Else
                        SetParameter(paramFields, "CO", True)
                    End If
                Catch ex As Exception
                End Try
                Try
                    SetParameter(paramFields, "CopyNo", LblCopyNo.Text)

                Catch ex As Exception

                End Try
                Try
                    SetParameter(paramFields, "DeP", Val(Price3D))
                Catch ex As Exception

                End Try
                Report.PrintOptions.NoPrinter = False
                ' The printer comes from the "printinvoice" registry value.
                Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName, "printinvoice")

                ' Paper code 1 selects A4, 2 selects A5 landscape, 3 selects Letter, and 4 selects
                ' a size looked up by name on the chosen printer. Any other value, including a
                ' missing setting that Val reads as 0, keeps the template's own paper settings.
                Dim paper As Double = Val(Clsmain.GetRegValue(Clsmain.GetApplicationName, "sizeprintinvoice"))
                If paper = 1 Then
                    Report.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
                ElseIf paper = 2 Then
                    Report.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA5

                    Report.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Landscape
                ElseIf paper = 3 Then
                    Report.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperLetter
                ElseIf paper = 4 Then
                    Report.PrintOptions.PaperSize = Clsmain.GetPapersizeID(Report.PrintOptions.PrinterName.ToString, "lanmebex")
                End If

                ' Prints one collated copy; start and end page 0 print every page.
                Report.PrintToPrinter(1, True, 0, 0)
            End If
            ' Runs after either path and stores the copy count for this invoice number and branch
            ' under type code "12".
            Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, "12")
            BtnPrint.Enabled = True
            ' Without permission 785, any positive count turns printing off again. For example, a
            ' first print moves the count from 0 to 1 and leaves the button disabled.
            If ClsPer.HasPermission(PermissionString, 785) = False Then
                If Val(LblCopyNo.Text) > 0.0F Then
                    BtnPrint.Enabled = False
                End If
            End If

        Catch ex As Exception

        End Try


    End Function
    ''' <summary>
    ''' Lets through Enter (13), character 0, Backspace (8) and numeric characters typed into
    ''' TxtInvoiceNo; every other key is discarded.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Looks up CmbItemNo's text in the branch's item index and, on a hit, fills the item name,
    ''' unit list, warehouse list, tax and batch. Returns True only when a row was found; it returns
    ''' False when nothing is found or an exception occurs.
    ''' </summary>
    Public Function GetBarcodeUnitItems(ByVal Ty As String) As Boolean
        Try
            GetBarcodeUnitItems = False
            Dim Sqlcon As New SqlConnection
            Sqlcon.ConnectionString = SqlConstring
            Dim Sqlcom As New SqlCommand
            Sqlcom.Connection = Sqlcon
            Sqlcon.Open()
            ' Ty "0" matches the code against unit barcodes; any other value matches it against
            ' batch numbers.
            If Ty = "0" Then
                Sqlcom.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  UnitBarcode=@Code and BranchID=@BranchID"
            Else
                Sqlcom.CommandText = "SELECT ItemID,ItemName,ItemNameEng,UnitID,BatchNo,AmountVan FROM ViewIndexOfItems WHERE  BatchNo=@Code and BranchID=@BranchID"
            End If
            Sqlcom.Parameters.AddWithValue("@Code", CmbItemNo.Text)
            Sqlcom.Parameters.AddWithValue("@BranchID", BranchID)
            Dim SqlDr As SqlDataReader = Sqlcom.ExecuteReader
            If SqlDr.Read = True Then
                ' Replaces the scanned code with the real item ID, so the combo fills and later
                ' lookups key on the ID.
                CmbItemNo.Text = SqlDr.Item("ItemID").ToString
                If currentLanguage = "ar-Sa" Then
                    CmbItemName.Text = SqlDr.Item("ItemName").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)

                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaName", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                ElseIf currentLanguage = "en-Us" Then
                    CmbItemName.Text = SqlDr.Item("ItemNameEng").ToString
                    Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    Clsmain.FILLCOMBOBOX8("ViewWarehouseItems", "BWBrWaNameEng", "WareHouseID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, CmbWarehoseName)
                End If
                ' The tax field is AmountVan times ProTax, both read with Val. For example,
                ' AmountVan "15" and ProTax "1" give 15, while a ProTax of "0" gives 0.
                TxtTaxPerItem.Text = Val(SqlDr.Item("AmountVan").ToString) * Val(ProTax)

                ' The unit is selected only after the unit list for this item has been loaded, so
                ' the value can exist in the list.
                CmbUnitName.SelectedValue = SqlDr.Item("UnitID").ToString
                ' A non-"0" WarehousePosID locks the warehouse to that fixed warehouse.
                If WarehousePosID <> "0" Then
                    CmbWarehoseName.Enabled = False
                    CmbWarehoseName.SelectedValue = WarehousePosID
                End If
                ' The batch list depends on the selected warehouse, so the warehouse must be
                ' settled before this call; the barcode row's batch is chosen afterwards.
                Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                CmbBatchNo.SelectedValue = SqlDr.Item("BatchNo").ToString
                GetBarcodeUnitItems = True
            End If
            SqlDr.Close()
            Sqlcon.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Item codes are typed in English layout.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Resolves whatever was typed into CmbItemNo. It tries an item ID first, then a unit barcode
    ''' or a batch number, then the search dialog, and lastly offers to create a new item. Every
    ''' outcome ends with SearchAutoItem.
    ''' </summary>
    Private Sub CmbItemNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemNo.Leave
        Try
            If CmbItemNo.Text.Trim <> "" Then
                GetPerPro()
                Dim InputName As String = ""
                If currentLanguage = "ar-Sa" Then
                    InputName = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                ElseIf currentLanguage = "en-Us" Then
                    InputName = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                End If
                If InputName = "" Then
                    ' The unit handler runs after the barcode lookup whether or not that lookup
                    ' found a row.
                    If Clsmain.GetUnitBarcode(CmbItemNo.Text) = 1 Then
                        GetBarcodeUnitItems("0")
                        CmbUnitName_SelectionChangeCommitted(sender, e)
                    Else
                        If GetBarcodeUnitItems("1") = True Then
                            CmbUnitName_SelectionChangeCommitted(sender, e)
                        Else


                            ' The search dialog opens pre-filtered with the typed text.
                            Dim FR As New BasicData.FrmSearchItemsAll
                            FR.GETITEMSNO("", CmbItemNo.Text)
                            FR.ShowDialog()
                            ' Each row returned by the dialog becomes its own invoice line. The
                            ' item ID is written back and this handler is called again to load the
                            ' item, then the row's unit, warehouse, batch and quantity overwrite
                            ' the defaults before the line is added.
                            If FR.TbI.Tables("T").Rows.Count > 0 Then

                                For i As Integer = 0 To FR.TbI.Tables("T").Rows.Count - 1
                                    CmbItemNo.Text = FR.TbI.Tables("T").Rows(i).Item("ItemIDI").ToString
                                    CmbItemNo_Leave(sender, e)
                                    CmbUnitName.SelectedValue = FR.TbI.Tables("T").Rows(i).Item("UnitIDI").ToString
                                    CmbWarehoseName.SelectedValue = FR.TbI.Tables("T").Rows(i).Item("WarehouseIDI").ToString
                                    CmbBatchNo.Text = FR.TbI.Tables("T").Rows(i).Item("BatchNoI").ToString
                                    TxtQty.Text = Val(FR.TbI.Tables("T").Rows(i).Item("QtyI").ToString)
                                    BtnAddItem_Click(sender, e)
                                Next
                            Else


                                ' With no multi-row result, a single picked item is applied; if
                                ' nothing was picked, focus returns to the code box.
                                If FR.ItemSearchNo.Trim = "" Then
                                    CmbItemNo.Focus()
                                Else

                                    CmbItemNo.Text = FR.ItemSearchNo
                                    CmbItemName.Text = FR.ItemSearchName
                                    CmbItemNo.Focus()
                                    CmbUnitName.Focus()
                                    CmbWarehoseName.SelectedValue = FR.WareSearchNo
                                    CmbBatchNo.SelectedValue = FR.BacthSearchNo
                                End If


                            End If
                            ' Runs whenever the dialog produced no single pick, including after
                            ' the multi-row loop. Creating an item requires permission 125.
                            If FR.ItemSearchNo = "" Then
                                If ClsPer.HasPermission(PermissionString, 125) = True Then
                                    If MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN") + vbCrLf + Clsmain.GetMsg("AddItemsNewN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                                        ItemsNo = CmbItemNo.Text
                                        Dim FrNew As New FrmNewItems
                                        FrNew.ItemAddNo = ItemsNo
                                        FrNew.ShowDialog()
                                        ' The item name and code lists are reloaded only when the
                                        ' new-item dialog returns a code, so the new item can be
                                        ' chosen.
                                        If FrNew.ItemAddNo <> "" Then
                                            Clsmain.FillDataSetItems(Me.CmbItemName, Nothing, "0")
                                            Clsmain.FillDataSetItems(Nothing, Me.CmbItemNo, "1")
                                        End If
                                        ' If the new-item dialog was cancelled, its code may be
                                        ' empty, which clears the code box.
                                        CmbItemNo.Text = FrNew.ItemAddNo
                                        If currentLanguage = "ar-Sa" Then
                                            CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
                                            Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                                        ElseIf currentLanguage = "en-Us" Then
                                            CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
                                            Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                                        End If
                                        CmbUnitName_SelectionChangeCommitted(sender, e)
                                        If WarehousePosID <> "0" Then
                                            CmbWarehoseName.Enabled = False
                                            CmbWarehoseName.SelectedValue = WarehousePosID
                                        End If
                                        CmbWarehoseName_SelectionChangeCommitted(sender, e)


                                    Else
                                        ' Declining the new-item offer clears the entry and
                                        ' returns focus for another attempt.
                                        CmbItemNo.Text = ""
                                        CmbItemName.Text = ""
                                        CmbItemNo.Focus()
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    ' The code is a known item ID. Units are loaded before the unit and warehouse
                    ' handlers run, so those handlers see the populated lists.
                    CmbItemName.Text = InputName
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MName", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOXUNIT8("ViewUnits", "MNameEng", "UnitID", "ItemID", CmbItemNo.Text, "BranchID", BranchID, "Qty", CmbUnitName)
                    End If
                    If WarehousePosID <> "0" Then
                        CmbWarehoseName.Enabled = False
                        CmbWarehoseName.SelectedValue = WarehousePosID
                    End If
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName_SelectionChangeCommitted(sender, e)
                End If

            End If
            ' Runs even when the code was empty or could not be resolved.
            SearchAutoItem()


        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Returns, as text, the index of the first grid row whose ItemID cell equals It, or "" when no
    ''' row matches. The cell value is compared with VB's loose Object-to-String equality; for
    ''' example, a match in the third row returns "2".
    ''' </summary>
    Public Function IsValis(ByVal It As String) As String

        Try
            IsValis = ""
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.Cells("ItemID").Value = It Then
                    IsValis = row.Cells("ItemID").RowIndex.ToString
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Moves the grid's current cell to column 1 of the row that already holds the entered item. It
    ''' is skipped while DeleteROW is non-empty. When no row matches, CInt("") throws and the Catch
    ''' leaves the current cell where it was.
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
    ''' The keyboard layout follows the UI language for the item name, provider and note fields.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus, CmbNameProvider.GotFocus, TxtNote.GotFocus

        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
End Class
