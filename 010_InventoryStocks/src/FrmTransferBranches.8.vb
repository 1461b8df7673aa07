' Builds and edits the detail lines of a stock transfer between branches, and prints or previews
' the transfer document. Typed item input is turned into rows of the DataTable TbD, which is bound
' to DGVINVOICE. If the same item, unit, warehouse, batch and price is entered twice, the user
' chooses between adding a separate line and merging the quantity into the existing line. The
' shared field DeleteROW decides whether BtnAddItems overwrites a chosen row or appends a new one,
' and it is reset after every successful add. Printing either opens a preview form or sends the
' report straight to a printer, depending on stored settings.
Imports Accounting
Imports System.Data.SqlClient
Imports BasicData
Imports Classes
Imports Reports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared



Partial Public Class FrmTransferBranches
    Inherits System.Windows.Forms.Form

#Region "EditInvoice"
    ''' <summary>
    ''' Writes the current input controls into grid row ROW and then clears the inputs. When
    ''' DeleteROW is set, the row being edited gets the typed quantity. Otherwise the typed quantity
    ''' is added to the quantity already in the row, which is how a repeated item gets merged. For
    ''' example, an existing 5 plus a typed 3 gives 8, and at price 2.5 both TotalDetails and
    ''' NetDetails become 20. Any exception is swallowed, so a bad row index leaves the grid
    ''' unchanged.
    ''' </summary>
    Public Function EditInvoice(ROW As Integer)
        Try
            If DeleteROW <> "" Then

                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text

                ' A batch number is appended to the displayed name after " # ", so lines for
                ' different batches of the same item can be told apart.
                If CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
                Else
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text + " # " & CmbBatchNo.SelectedValue
                End If

                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue


                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = Val(TxtQty.Text)

                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 4)

                ' TotalDetails and NetDetails are computed the same way, since this path applies
                ' no line discount. Both read back the Quantity and Price cells just written, so
                ' they reflect the updated values.
                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)

                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)

                ' CostPrice is looked up again for the chosen item, unit and branch each time the
                ' row is written, rounded to 4 decimals like the other amounts.
                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 4)
                DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR

            Else

                DGVINVOICE.Rows(ROW).Cells("ItemID").Value = CmbItemNo.Text
                If CmbBatchNo.SelectedValue = "" Then
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text
                Else
                    DGVINVOICE.Rows(ROW).Cells("CmbItemNameD").Value = CmbItemName.Text + " # " & CmbBatchNo.SelectedValue
                End If

                DGVINVOICE.Rows(ROW).Cells("UnitID").Value = CmbUnitName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("WarehouseID").Value = CmbWarehoseName.SelectedValue
                DGVINVOICE.Rows(ROW).Cells("BatchNo").Value = CmbBatchNo.SelectedValue

                ' This is the merge case: the typed quantity is added to the cell value, not
                ' written over it.
                DGVINVOICE.Rows(ROW).Cells("Quantity").Value = DGVINVOICE.Rows(ROW).Cells("Quantity").Value + Val(TxtQty.Text)

                DGVINVOICE.Rows(ROW).Cells("Price").Value = Math.Round(Val(TxtPrice.Text), 4)

                DGVINVOICE.Rows(ROW).Cells("TotalDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)

                DGVINVOICE.Rows(ROW).Cells("NetDetails").Value = Math.Round(Val(DGVINVOICE.Rows(ROW).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(ROW).Cells("Price").Value), 4)
                DGVINVOICE.Rows(ROW).Cells("QuantityFull").Value = Val(TxtQtyFill.Text)

                DGVINVOICE.Rows(ROW).Cells("CostPrice").Value = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 4)
                DGVINVOICE.Rows(ROW).Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.Rows(ROW).Cells("NotesItem").Value = NotesItemR

            End If
            ClearText()

        Catch ex As Exception

        End Try
    End Function
#End Region
#Region "Functions"
    Private Sub BtnAddItem_Click(sender As Object, e As EventArgs) Handles BtnAddItem.Click

        BtnAddItems()
    End Sub
#End Region
    ''' <summary>
    ''' Adds the typed item to the grid, or applies the edit to the row chosen in DeleteROW. After
    ''' any change it recalculates the totals through SUMTotal and FillData. An empty item number
    ''' only moves focus back to it. Failed validation leaves the grid and DeleteROW untouched.
    ''' </summary>
    Public Sub BtnAddItems()

        Dim EnterEdit As Integer = 0

        If CmbItemNo.Text.Trim = "" Then
            CmbItemNo.Focus()
            Return
        End If
        Try

            ' Items marked for serial tracking open the serial-number dialog first. ShowDialog is
            ' modal, so the row below is built only after that dialog closes.
            If Clsmain.GetEnter4("Items", "StatusSerialNo", "ItemID", CmbItemNo.Text) = "True" Then
                Dim SubS As New FrmInvoiceSerialNo
                SubS.ShowDialog()
            End If


            If ValidationsData() = True Then

                ' These two checks are separate Ifs, not an If/Else, so DeleteROW is read again
                ' after EditInvoice has run.
                If DeleteROW <> "" Then
                    EditInvoice(DeleteROW)
                End If
                If DeleteROW = "" Then

                    ' IsValis returns an empty string when no matching line exists. Otherwise it
                    ' returns something that is later turned into a row index with CInt and passed
                    ' to EditInvoice.
                    If IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text)) = "" Then

                        Dim dr As DataRow
                        ' New lines start with zero bonus quantity, zero discount and zero offer
                        ' and product flags. Net equals total because no discount is applied here.
                        dr = TbD.NewRow()

                        dr("ItemID") = CmbItemNo.Text
                        If CmbBatchNo.SelectedValue = "" Then
                            dr("CmbItemNameD") = CmbItemName.Text
                        Else
                            dr("CmbItemNameD") = CmbItemName.Text + " # " & CmbBatchNo.SelectedValue
                        End If
                        dr("UnitID") = CmbUnitName.SelectedValue
                        ' The warehouse is stored through Val here, while EditInvoice stores
                        ' SelectedValue as is.
                        dr("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                        dr("QuantityBouns") = 0
                        dr("Quantity") = Val(TxtQty.Text)
                        dr("Price") = Math.Round(Val(TxtPrice.Text), 4)
                        dr("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 4)
                        dr("DiscountDetails") = 0

                        dr("NetDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 4)
                        dr("QuantityFull") = Val(TxtQtyFill.Text)
                        dr("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 4)

                        dr("OfferItem") = 0
                        dr("ProductItem") = 0

                        dr("SerialNo") = SerialNoR

                        dr("NotesItem") = NotesItemR


                        dr("BatchNo") = CmbBatchNo.SelectedValue

                        TbD.Rows.Add(dr)
                        ' Setting DataSource again keeps the grid bound to TbD after the new row
                        ' is added. MoveRow then selects the last line.
                        DGVINVOICE.DataSource = TbD

                        ClearText()
                        MoveRow()

                    Else
                        ' The item is already on the transfer. Yes adds a second, separate line.
                        ' No sends the existing line to EditInvoice, which adds the quantity to
                        ' it, because DeleteROW is empty on this path.
                        Dim res As String = MessageBox.Show(Clsmain.GetMsg("ItemRepetN") + vbNewLine + Clsmain.GetMsg("AddItemsN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        If res = DialogResult.Yes Then

                            Dim dr As DataRow
                            dr = TbD.NewRow()

                            dr("ItemID") = CmbItemNo.Text
                            If CmbBatchNo.SelectedValue = "" Then
                                dr("CmbItemNameD") = CmbItemName.Text
                            Else
                                dr("CmbItemNameD") = CmbItemName.Text + " # " & CmbBatchNo.SelectedValue
                            End If


                            dr("UnitID") = CmbUnitName.SelectedValue
                            dr("WarehouseID") = Val(CmbWarehoseName.SelectedValue)
                            dr("QuantityBouns") = 0
                            dr("Quantity") = Val(TxtQty.Text)
                            dr("Price") = Math.Round(Val(TxtPrice.Text), 4)
                            dr("TotalDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 4)
                            dr("DiscountDetails") = 0

                            dr("NetDetails") = Math.Round(Val(TxtQty.Text) * Val(TxtPrice.Text), 4)
                            dr("QuantityFull") = Val(TxtQtyFill.Text)
                            dr("CostPrice") = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 4)

                            dr("OfferItem") = 0
                            dr("ProductItem") = 0

                            dr("SerialNo") = SerialNoR

                            dr("NotesItem") = NotesItemR


                            dr("BatchNo") = CmbBatchNo.SelectedValue

                            TbD.Rows.Add(dr)
                            DGVINVOICE.DataSource = TbD

                            ClearText()
                            MoveRow()

                        Else

                            EditInvoice(CInt(IsValis(CmbItemNo.Text, CmbUnitName.SelectedValue, CmbWarehoseName.SelectedValue, CmbBatchNo.SelectedValue, Val(TxtPrice.Text))))
                        End If

                    End If
                End If

                ' Totals are recalculated after every add, edit or merge. DeleteROW is then
                ' cleared so the next entry defaults to adding a new line.
                SUMTotal()
                FillData()

                DeleteROW = ""
                CmbItemNo.Focus()
                ' The batch controls are hidden again and stay hidden until something else shows
                ' them.
                LblBatchNo.Visible = False
                CmbBatchNo.Visible = False

            End If

        Catch ex As Exception

        End Try
    End Sub
#Region "MoveRow"
    ''' <summary>
    ''' Puts the current cell on the first column of the last grid row. This scrolls the newest line
    ''' into view.
    ''' </summary>
    Private Sub MoveRow()
        Try

            If DGVINVOICE.Rows.Count > 0 Then

                Dim Rowcount As Integer = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE(0, Rowcount)

            End If

        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region "DGVINVOICE_RowsAdded"
    ''' <summary>
    ''' Renumbers the S column from 1 on every row addition, skipping the placeholder new-row. A
    ''' full rescan keeps the numbers continuous; for example, three data rows get 1, 2, 3 whatever
    ''' order they arrived in.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim j As Integer = 1
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If Row.IsNewRow Then
                    Continue For
                Else
                    Row.Cells("S").Value = j
                    j = j + 1

                End If

            Next Row
        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region "BTNFINDREcords"
    ''' <summary>
    ''' Opens the transfer search form inside the same MDI parent and hides this form instead of
    ''' closing it, so its data is kept.
    ''' </summary>
    Sub BTNFINDRECORD()

        Dim VF As New FrmReportOfTransferBranches
        VF.GetTypeAddjR(0)
        VF.MdiParent = Me.MdiParent
        VF.Show()
        Me.Hide()
    End Sub
    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub
#End Region
#Region "BTNPRINTED"
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints the current transfer and increases the copy counter shown in LblCopyNo. The print
    ''' button is disabled while printing runs. Afterwards it is enabled again, unless the user
    ''' lacks permission 781, in which case it stays disabled once one copy exists. For example, a
    ''' counter going from 0 to 1 disables the button for such a user. Any exception is swallowed.
    ''' </summary>
    Public Function BTNPRINTED()
        Try

            Dim Selstat As String = ""
            Dim invrpt As New Reports.DSReport
            Dim Phonetype As String = ""


            LblCopyNo.Text = Val(LblCopyNo.Text) + 1
            BtnPrint.Enabled = False
            ' The preview path is taken when ChprintTransfer is "True" or Chprintinvoice is
            ' "False". Otherwise the report goes straight to a printer.
            If Clsmain.GetRegValue(Clsmain.GetApplicationName, "ChprintTransfer") = "True" Or Clsmain.GetRegValue(Clsmain.GetApplicationName, "Chprintinvoice") = "False" Then

                ' The invoice code is parsed with the invariant culture and written back out the
                ' same way, so the SQL text does not depend on the machine's number format. Single
                ' quotes in BranchID are doubled.
                Dim InvoiceCodeValue As Decimal = Decimal.Parse(TxtID.Text.Trim(), System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture)
                Selstat = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=" & InvoiceCodeValue.ToString(System.Globalization.CultureInfo.InvariantCulture) & " and BranchID='" & CStr(BranchID).Replace("'", "''") & "' Order By ID"

                Dim Reportpath As String = ""
                Dim vr As New ClsReport

                ' Only "ar-Sa" and "en-Us" select a report file. Any other language leaves
                ' Reportpath empty.
                If currentLanguage = "ar-Sa" Then
                    Reportpath = Application.StartupPath + "\TransferStocks.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    Reportpath = Application.StartupPath + "\TransferStocksEng.rpt"
                End If
                ' ClsReport loads the query result into the DSReport dataset using the given table
                ' name and report file.
                vr.SetvaluesForReport(Selstat, invrpt, Reportpath, "ViewAllInvoice_InvoiceDetails")


                Dim ViewReport As New FrmMainReport
                ViewReport.CopyNo = Val(LblCopyNo.Text)
                ' Phonetype is "2" when ChprintTransfer is on and "14" otherwise. It is passed to
                ' the preview form as is.
                If Clsmain.GetRegValue(Clsmain.GetApplicationName, "ChprintTransfer") = "True" Then
                    Phonetype = "2"
                Else
                    Phonetype = "14"
                End If

                ' A total masked with "*" passes False as the last argument of GetValueHi, and an
                ' unmasked total passes True.
                If TxtTotal.PasswordChar = "*" Then
                    If currentLanguage = "ar-Sa" Then

                        ViewReport.GetValueHi(Phonetype, Clsmain.tafketArb(Clsmain.GetDis(TxtTotal.Text), CurrName, PartCurr), False)
                    ElseIf currentLanguage = "en-Us" Then
                        ViewReport.GetValueHi(Phonetype, Clsmain.tafketEng(Clsmain.GetDis(TxtTotal.Text), CurrName, PartCurr), False)
                    End If

                Else
                    If currentLanguage = "ar-Sa" Then
                        ViewReport.GetValueHi(Phonetype, Clsmain.tafketArb(Clsmain.GetDis(TxtTotal.Text), CurrName, PartCurr), True)
                    ElseIf currentLanguage = "en-Us" Then
                        ViewReport.GetValueHi(Phonetype, Clsmain.tafketEng(Clsmain.GetDis(TxtTotal.Text), CurrName, PartCurr), True)
                    End If

                End If
                ViewReport.Show()

            Else

                Dim scom As New SqlConnection
                scom.ConnectionString = SqlConstring
                ' The direct-print path uses parameterised queries and fills two tables of the
                ' same dataset: the transfer lines, then the header data.
                Selstat = "Select InvNo as InvoiceID ,* from ViewAllInvoice_InvoiceDetails where InvoiceCode=@InvoiceCode and BranchID=@BranchID Order By ID"
                Dim SDAP As New SqlDataAdapter(Selstat, scom)
                SDAP.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
                SDAP.SelectCommand.Parameters.AddWithValue("@BranchID", CStr(BranchID))
                SDAP.Fill(invrpt, "ViewAllInvoice_InvoiceDetails")

                If PrintBranch = "True" Then
                    ' When branch printing is on, the header comes from the current branch record.
                    ' Its columns are aliased to the company column names, so the report reads the
                    ' same fields either way. The email still comes from CompanyInformation.
                    Selstat = "SELECT 0 as CompanyCode,CountryID,CityID,BWMobile as Phone,BWFax as Fax,(Select Emails from CompanyInformation) as Emails,BWZip as PBox,BWBrWaName as CINameArb,BWBrWaNameEng as CINameEng,BWAddress as CIAddressArb,BWAddressEng as CIAddressEng, BWImage as CIImage, BWVatNo as CIVATNo,CConNameEng,CConNameArb,CityNameArb,CityNameEng,BWBulidNo as CIBulidNo,BWIdnitityNo as TypeDefiNo,BWExtraNo as CIExtraNo,BWIDistrict as CIDistrict from View_BranchData Where BWCode=@BWCode and BWType=0"
                Else
                    Selstat = "SELECT CompanyCode,CountryID,CityID,Phone,Fax,Emails,PBox,CIImage,CityNameArb,CityNameEng,CINameArb,CINameEng,CIAddressEng,CConNameEng,CConNameArb,CIAddressArb,CIVATNo,CIBulidNo,TypeDefiNo,CIExtraNo,CIDistrict FROM ViewCompanyData"
                End If

                Dim SDAPV As New SqlDataAdapter(Selstat, scom)
                If PrintBranch = "True" Then
                    SDAPV.SelectCommand.Parameters.AddWithValue("@BWCode", BranchID)
                End If
                SDAPV.Fill(invrpt, "ViewCompanyData")
                Dim Reportpath As String = ""
                If currentLanguage = "ar-Sa" Then
                    Reportpath = Application.StartupPath + "\TransferStocks.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    Reportpath = Application.StartupPath + "\TransferStocksEng.rpt"
                End If
                Report.Load(Reportpath)
                ' The report must be loaded and given its data source before its parameter fields
                ' can be read and set.
                Report.SetDataSource(invrpt)

                paramFields = Report.DataDefinition.ParameterFields
                ' Per is fixed at 1, and Per1 gets the language-specific text that Clsmain builds
                ' from the total.
                SetParameter(paramFields, "Per", 1)
                If currentLanguage = "ar-Sa" Then
                    SetParameter(paramFields, "Per1", Clsmain.tafketArb(Clsmain.GetDis(TxtTotal.Text), CurrName, PartCurr))
                ElseIf currentLanguage = "en-Us" Then
                    SetParameter(paramFields, "Per1", Clsmain.tafketEng(Clsmain.GetDis(TxtTotal.Text), CurrName, PartCurr))
                End If

                ' Each optional parameter is set in its own Try, so a failure setting one does not
                ' stop the others or the print.
                Try
                    SetParameter(paramFields, "User", UserNameEnter)
                Catch ex As Exception

                End Try
                Try

                    ' Same masking rule as the preview: "*" in TxtTotal sends CO as False.
                    If TxtTotal.PasswordChar = "*" Then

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

                ' The printer name comes from the stored "printinvoice" setting.
                Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName, "printinvoice")


                ' Paper size codes are 1 for A4, 2 for A5 landscape, 3 for Letter and 4 for a size
                ' looked up by name on the chosen printer. Any other value leaves the report's own
                ' setting.
                Dim Sizes As Double = Val(Clsmain.GetRegValue(Clsmain.GetApplicationName, "sizeprintinvoice"))
                If Sizes = 1 Then
                    Report.PrintOptions.PaperSize = PaperSize.PaperA4
                ElseIf Sizes = 2 Then
                    Report.PrintOptions.PaperSize = PaperSize.PaperA5
                    Report.PrintOptions.PaperOrientation = PaperOrientation.Landscape
                ElseIf Sizes = 3 Then
                    Report.PrintOptions.PaperSize = PaperSize.PaperLetter
                ElseIf Sizes = 4 Then
                    Report.PrintOptions.PaperSize = Clsmain.GetPapersizeID(Report.PrintOptions.PrinterName.ToString(), "lanmebex")

                End If
                ' This prints one collated copy, and start and end pages of 0 print every page.
                Report.PrintToPrinter(1, True, 0, 0)

            End If
            ' The copy count is recorded against the invoice number and branch with type "5" on
            ' both print paths.
            Clsmain.UpdateCopayInNo(TxtInvoiceNo.Text, BranchID, "5")
            BtnPrint.Enabled = True
            If ClsPer.HasPermission(PermissionString, CInt(781)) = False Then

                If Val(LblCopyNo.Text) > 0 Then

                    BtnPrint.Enabled = False

                End If

            End If

        Catch ex As Exception

        End Try
    End Function
#End Region

    ''' <summary>
    ''' Restricts the invoice-number and order-number boxes to digits, Enter (13), Backspace (8) and
    ''' the null character. Every other key is marked as handled and dropped.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtInvoiceNo.KeyPress, TxtTypeOrderNo.KeyPress

        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Pressing Enter in the price box moves focus to the add button, so a following Enter adds the
    ''' line.
    ''' </summary>
    Private Sub TxtPrice_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtPrice.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Switches the keyboard layout to match the interface language whenever the item-name box
    ''' gains focus. For any other language it does nothing.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
End Class
