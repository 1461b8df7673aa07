' Handles the purchase-return invoice form's linked-record clicks, its email and SMS notices, edit
' and undo, and its input checks. SendEmails and SendMobile read the current form fields into an
' HTML table or SMS text, and send only when the MainDataDefault setting for the given form code
' allows it. X picks their add or edit wording: BTNEDITRECORD sets it True and BTNUNDORECORD sets
' it False. Validations checks the invoice header before a save. ValidationsData checks one item
' line, and IsValis, SumQty and SumQtyBouns scan DGVINVOICE for rows with the same item, unit,
' warehouse and batch.
Imports System.Net.Mail
Imports Accounting
Imports BasicData
Imports Classes
Partial Public Class FrmReturnPurchasesInvoices
    Inherits Form

    Private Sub LblGaidNo_Click(sender As Object, e As EventArgs) Handles LblGaidNo.Click
        ' A label text of "0" means there is no linked entry, so nothing opens.
        If LblGaidNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 44) Then

                Dim FrmE As New FrmMovementsEntry
                ' Passes the entry number so the movements form opens on that entry, as an MDI
                ' child of this form's parent.
                FrmE.DocNoR = LblGaidNo.Text
                FrmE.MdiParent = MdiParent
                FrmE.Show()
            End If
        End If
    End Sub

    Private Sub LblUserNo_Click(sender As Object, e As EventArgs) Handles LblUserNo.Click
        If LblUserNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 477) Then
                Dim FrmE As New FrmReportOfAllTransUser
                ' Gives the report this form type code and the current invoice number, so it lists
                ' that invoice's user transactions.
                FrmE.FrmTypeID = 19
                FrmE.FrmInINo = TxtInvoiceNo.Text
                FrmE.MdiParent = MdiParent
                FrmE.Show()
            End If
        End If
    End Sub

#Region "Email"
    Public Function SendEmails(Frm As String)
        ' Any exception while building or sending the mail is caught and discarded, so a failed
        ' notice never interrupts the caller.
        Try

            ' X chooses the add-mode setting (AddEmailAuto) or the edit-mode setting
            ' (UpdateEmailAuto) for this form code. Only the exact text "False" stops the send, so
            ' any other value lets it go ahead.
            If X = False Then
                If Clsmain.GetEnter4("MainDataDefault", "AddEmailAuto", "MDDCode", Frm) = "False" Then
                    Exit Function
                End If
            ElseIf X = True Then
                If Clsmain.GetEnter4("MainDataDefault", "UpdateEmailAuto", "MDDCode", Frm) = "False" Then
                    Exit Function
                End If
            End If


            Dim HtmlStr As String = ""
            Dim msg As New Net.Mail.MailMessage
            ' The subject follows the same X split as the setting check above.
            If X = False Then
                msg.Subject = "إضافة مرتجع فاتورة مشتريات"
            Else
                msg.Subject = "تعديل مرتجع فاتورة مشتريات"
            End If
            HtmlStr = HtmlStr + "<table border=1 bgcolor=oldlace   >" +
                      "<tr> <th align=Center  > نوع المستند </th>" +
                      "<th align=Center > مرتجع فاتورة مشتريات </th></tr>"
            ' The branch name is looked up from BranchID; every other row copies the text shown on
            ' the form.
            HtmlStr += "<tr><td align=Center> اسم الفرع </td><td align=Center>" & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID) & "</td>"
            HtmlStr += "<tr><td align=Center> رقم الفاتورة </td><td align=Center>" + TxtInvoiceNo.Text + "</td>"
            HtmlStr += "<tr><td align=Center> تاريخ الفاتورة </td><td align=Center>" + DTInvoice.Text + "  " + TxtTime.Text + "</td>"
            HtmlStr += "<tr><td align=Center> نوع الفاتورة </td><td align=Center>" + CmbTypeInvoice.Text + "</td>"
            HtmlStr += "<tr><td align=Center> اسم المورد </td><td align=Center>" + CmbNameProvider.Text + "</td>"
            HtmlStr += "<tr><td align=Center> رصيد المورد </td><td align=Center>" + LblProviderBalance.Text + "</td>"
            ' The item count is the grid's row count at send time.
            HtmlStr += "<tr><td align=Center> عدد الاصناف </td><td align=Center>" & DGVINVOICE.Rows.Count & "</td>"
            HtmlStr += "<tr><td align=Center> عدد الكميات </td><td align=Center>" + LbLItemQty.Text + "</td>"
            HtmlStr += "<tr><td align=Center> المبلغ الاجمالي </td><td align=Center>" + TxtTotals.Text + "</td>"
            HtmlStr += "<tr><td align=Center> مبلغ الخصم </td><td align=Center>" + TxtDiscountAmount.Text + "</td>"
            HtmlStr += "<tr><td align=Center> مبلغ الضريبة </td><td align=Center>" + TxtTaxTotal.Text + "</td>"
            HtmlStr += "<tr><td align=Center> المبلغ الصافي </td><td align=Center>" + TxtNet.Text + "</td>"
            HtmlStr += "<tr><td align=Center> أسم المستخدم </td><td align=Center>" + UserNameEnter + "</td>"
            HtmlStr += "<tr><td align=Center> رقم القيد </td><td align=Center>" + LblGaidNo.Text + "</td>"
            HtmlStr += "</table>"

            ' The table is attached only as an HTML alternate view, with no separate plain-text
            ' body.
            Dim html As AlternateView = AlternateView.CreateAlternateViewFromString(HtmlStr, Nothing, System.Net.Mime.MediaTypeNames.Text.Html)
            msg.AlternateViews.Add(html)
            Clsmain.SendGoogleEmail(msg, "")
            ' The view is disposed once SendGoogleEmail returns.
            html.Dispose()
        Catch ex As Exception
        End Try
    End Function

#End Region

#Region "Mobile"
    Public Function SendMobile(Frm As String)
        ' As in SendEmails, any exception is caught and discarded.
        Try
            Dim SmsCount As String = ""
            Dim SmsMessage As String = ""
            Dim CustomerMobile As String = ""

            If X = False Then
                ' Counts MainDataDefault rows for this form code whose add or edit SMS flag equals
                ' "True". A count of zero, or a non-numeric result, which Val turns into 0, ends
                ' the function.
                SmsCount = Clsmain.GetCount5("MainDataDefault", "AddSMSAuto", "True", "MDDCode", Frm)
            ElseIf X = True Then
                SmsCount = Clsmain.GetCount5("MainDataDefault", "UpdateSMSAuto", "True", "MDDCode", Frm)

            End If
            If Val(SmsCount) = 0 Then Exit Function
            ' The recipient is the mobile number stored on the branch record whose BWType is "0"
            ' for this BranchID. An empty number sends nothing.
            CustomerMobile = Clsmain.GetEnter6("BranchsAndWarehouse", "BWMobile", "BWType", "0", "BWCode", BranchID)
            If CustomerMobile <> "" Then
                ' Index 0 is the invoice type that Validations ties to a cash fund; every other
                ' index gets the deferred wording. Within each, X again picks add or edit text.
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    If X = False Then
                        SmsMessage = "إضافة مرتجع مشتريات نقدية : " + vbCrLf + CmbNameProvider.Text + vbCrLf + " مبلغ الفاتورة " + TxtNet.Text + " " + CurrCode + vbCrLf + " مبلغ الضريبة " + TxtTaxTotal.Text + " " + CurrCode
                    ElseIf X = True Then
                        SmsMessage = "تعديل مرتجع مشتريات نقدية : " + vbCrLf + CmbNameProvider.Text + vbCrLf + " مبلغ الفاتورة " + TxtNet.Text + " " + CurrCode + vbCrLf + " مبلغ الضريبة " + TxtTaxTotal.Text + " " + CurrCode
                    End If
                Else
                    If X = False Then
                        SmsMessage = "إضافة مرتجع مشتريات آجلة : " + vbCrLf + CmbNameProvider.Text + vbCrLf + " مبلغ الفاتورة " + TxtNet.Text + " " + CurrCode + vbCrLf + " مبلغ الضريبة " + TxtTaxTotal.Text + " " + CurrCode
                    ElseIf X = True Then
                        SmsMessage = "تعديل مرتجع مشتريات آجلة : " + vbCrLf + CmbNameProvider.Text + vbCrLf + " مبلغ الفاتورة " + TxtNet.Text + " " + CurrCode + vbCrLf + " مبلغ الضريبة " + TxtTaxTotal.Text + " " + CurrCode
                    End If
                End If
                ' The number goes through CheckMobileCustomer before it is sent.
                Clsmain.SendMobile(Clsmain.CheckMobileCustomer(CustomerMobile), SmsMessage, "C")
            End If

        Catch ex As Exception
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Reloads the invoice list first, then refreshes the record count, so the count reflects the
    ''' reloaded list.
    ''' </summary>
    Public Sub ListNoShow()
        LoadDispayInvoices()
        RecordCount()
    End Sub

#Region "For Edit And Undo Record In Forms"
    Private Sub BTNEDITRECORD()
        ' An empty invoice number means no record is loaded, so there is nothing to edit.
        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        ' Users without this permission must pass the PIN dialog. A P of 0 after it closes cancels
        ' the edit.
        If ClsPer.HasPermission(PermissionString, 581) = False Then
            Dim FrmPin As FrmConfimPasswordPIN
            FrmPin = New FrmConfimPasswordPIN()
            FrmPin.ShowDialog()
            If FrmPin.P = 0 Then
                Exit Sub
            End If
        End If
        ' Only the item entry fields are cleared; the loaded invoice and its grid rows stay.
        ClearText()
        X = True
        BtnEnableFalse()
        ' These values are captured after edit mode is set but before any change, so they hold the
        ' saved record's date, net amount and row count.
        DateBefer = DTInvoice.Text
        AmountBefer = TxtNet.Text
        RecordBefer = DGVINVOICE.Rows.Count
    End Sub

    Public Function Validations() As Boolean
        ' Starts as True. Each failed check shows a message, focuses the field and returns False,
        ' so the first failure wins.
        Validations = True
        If Not IsNumeric(TxtInvoiceNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            Return False
        End If
        If CmbNameProvider.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectProviderN"), Clsmain.GetMsg("HeaderRepN"))
            CmbNameProvider.Focus()
            Return False
        End If
        ' For type index 1 the provider must be picked from the list. Typed text that matches no
        ' item leaves SelectedValue as Nothing.
        If CmbTypeInvoice.SelectedIndex = 1 Then
            If CmbNameProvider.SelectedValue Is Nothing Or CmbNameProvider.Text.Trim = "" Then
                MessageBox.Show(Clsmain.GetMsg("ProviderFoundN"), Clsmain.GetMsg("HeaderRepN"))
                CmbNameProvider.Text = ""
                CmbNameProvider.Focus()
                Validations = False
                Exit Function
            End If
        End If
        If CmbFund.Text.Trim = "" And CmbTypeInvoice.SelectedIndex = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CashFundN"), Clsmain.GetMsg("HeaderRepN"))
            CmbFund.Focus()
            Return False
        End If

        If CmbTypeInvoice.SelectedIndex = 0 Then
            ' A cash return needs account setting "6" and an account on the chosen fund's MainData
            ' row for this branch. A "0" from either lookup blocks the save.
            If Clsmain.GetAccountPost("6") = "0" Or Clsmain.GetEnter8("MainData", "MAccID", "MDCode", CmbFund.SelectedValue, "MFrmValue", "0", "MBranchID", BranchID) = "0" Then
                Validations = False
                MessageBox.Show(Clsmain.GetMsg("RePurchasesCashN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Function
            End If
        Else
            ' A credit return needs account setting "7" and a non-"0" ClsCust.CustomerAccID, which
            ' must already be filled for the selected provider.
            If Clsmain.GetAccountPost("7") = "0" Or ClsCust.CustomerAccID = "0" Then
                Validations = False
                MessageBox.Show(Clsmain.GetMsg("RPurchasesCreditN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Function
            End If
        End If

        If Not IsDate(DTInvoice.Text) Then
            DTInvoice.Focus()
            Return False
        End If
        ' Loads the financial year's start and end dates into CLsYear before the range check uses
        ' them.
        CLsYear.GetFinancialYear(FinancialID)
        If DTInvoice.Text > CLsYear.DateEndYear Or DTInvoice.Text < CLsYear.DateStartYear Then
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
            DTInvoice.Focus()
            Return False
        End If
        If CmbTypeReturn.SelectedIndex = 0 Then
            If Val(TxtInvoiceSalesNo.Text) = 0 Then
                MessageBox.Show(Clsmain.GetMsg("SelectInvoicesNo"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceSalesNo.Focus()
                Return False
            End If
        End If
        ' The invoice number is editable only for a new number. In that case any existing
        ' AllInvoices row with FrmValue "13" for the same branch, year and number rejects it.
        If TxtInvoiceNo.ReadOnly = False Then
            If Clsmain.GetCount9("AllInvoices", "FrmValue", "13", "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) <> "0" Then
                MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceNo.Focus()
                Return False
            End If
        End If
        ' Return type 1 needs a reference number; any other type needs a source invoice number.
        If CmbTypeReturn.SelectedIndex = 1 Then
            If TxtRefNo.Text.Trim = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectRefNo"), Clsmain.GetMsg("HeaderRepN"))
                TxtRefNo.Focus()
                Return False
            End If
        Else
            If Val(TxtInvoiceSalesNo.Text) = 0 Then
                MessageBox.Show(Clsmain.GetMsg("SelectInvoicesNo"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceSalesNo.Focus()
                Return False
            End If
        End If
        ' A SelectedValue of 0 means no return reason was chosen.
        If CmbWhyRet.SelectedValue = 0 Then
            MessageBox.Show(Clsmain.GetMsg("WhyReturn"), Clsmain.GetMsg("HeaderRepN"))
            CmbWhyRet.Focus()
            Return False
        End If

        ' The cost center is required only when the SelectCostCenterID setting is "True".
        If SelectCostCenterID = "True" And CmbCostCenter.SelectedValue = "0" Then
            MessageBox.Show(Clsmain.GetMsg("SelectCostCenter"), Clsmain.GetMsg("HeaderRepN"))
            CmbCostCenter.Focus()
            Return False
        Else
        End If
    End Function
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub
    Private Sub BTNUNDORECORD()
        Dim UndoINT As String
        ' The button result is stored as text; 6 is DialogResult.Yes.
        UndoINT = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If UndoINT = 6 Then
            ' Leaves edit mode, re-enables the buttons and reloads the last record, which discards
            ' unsaved changes.
            X = False
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        End If
    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Close()
    End Sub
#End Region

    ''' <summary>
    ''' Resets the item entry fields and per-item state (SerialNoR, NotesItemR, TaxPerOld) so the
    ''' next line starts empty.
    ''' </summary>
    Public Sub ClearText()
        TxtQty.Text = ""
        TxtBounsQty.Text = ""
        TxtPrice.Text = ""
        TxtDiscountItems.Text = ""
        TxtNetItems.Text = ""
        TxtTaxItem.Text = ""
        TxtTaxPerItem.Text = ""
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        TxtTaxCode.Text = ""
        TxtCostPrice.Text = ""
        SerialNoR = ""
        NotesItemR = ""
        TaxPerOld = 0
    End Sub
    Private Sub FillData()
        ' Copies the stored unit and warehouse IDs into the combo columns so those cells show the
        ' matching names. The new-row placeholder is skipped because it has no values.
        For Each NewRoww As DataGridViewRow In DGVINVOICE.Rows
            If Not NewRoww.IsNewRow Then
                NewRoww.Cells("CmbUnitD").Value = NewRoww.Cells("UnitID").Value
                NewRoww.Cells("CmbWare").Value = NewRoww.Cells("WarehouseID").Value
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the index of the first row matching the item, unit, warehouse, batch and price, or
    ''' "" when none matches or an exception occurs. Prices are compared with Val, so "10" and
    ''' "10.00" match.
    ''' </summary>
    Public Function IsValis(i As String, i1 As String, i2 As String, i3 As String, Price As String) As String
        Try
            IsValis = ""
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.Cells("ItemID").Value = i And row.Cells("UnitID").Value = i1 And row.Cells("WareHouseID").Value = i2 And row.Cells("BatchNo").Value = i3 And Val(row.Cells("Price").Value) = Val(Price) Then
                    IsValis = row.Cells("ItemID").RowIndex.ToString
                    Exit For
                End If
            Next

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Note the parameter order: i is the item, i1 the warehouse, i2 the batch and i3 the unit,
    ''' unlike IsValis.
    ''' </summary>
    Public Function SumQty(i As String, i1 As String, i2 As String, i3 As String)
        Try
            SumQty = 0
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                ' Skips the row whose index equals DeleteROW, so that row does not count toward
                ' the total.
                If DeleteROW <> row.Cells("ItemID").RowIndex.ToString Then
                    If row.Cells("ItemID").Value = i And row.Cells("UnitID").Value = i3 And row.Cells("WareHouseID").Value = i1 And row.Cells("BatchNo").Value = i2 Then
                        ' Adds each matching row's quantity times its QuantityFull factor. For
                        ' example, rows of 2 × 12 and 5 × 1 total 29.
                        SumQty = Val(row.Cells("Quantity").Value) * Val(row.Cells("QuantityFull").Value) + Val(SumQty)
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Function
    Public Function SumQtyBouns(i As String, i1 As String, i2 As String, i3 As String)
        Try
            SumQtyBouns = 0
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                ' Same exclusion, matching and parameter order as SumQty.
                If DeleteROW <> row.Cells("ItemID").RowIndex.ToString Then
                    If row.Cells("ItemID").Value = i And row.Cells("UnitID").Value = i3 And row.Cells("WareHouseID").Value = i1 And row.Cells("BatchNo").Value = i2 Then
                        ' Adds bonus quantity times QuantityFull instead of Quantity.
                        SumQtyBouns = Val(row.Cells("QuantityBouns").Value) * Val(row.Cells("QuantityFull").Value) + Val(SumQtyBouns)
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Function
    Public Function ValidationsData() As Boolean
        ValidationsData = True
        If CmbTypeReturn.SelectedIndex = 0 Then
            If TxtInvoiceSalesNo.Text.Trim = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectInvoicesNo"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceSalesNo.Focus()
                Return False
            End If
        End If
        ' Loads the item's data for the typed code and chosen unit in this branch. The code box is
        ' then overwritten with the returned ItemCodeID, which is empty when nothing was found.
        ClsItem.GetItemsUintPrice(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, "0", "5")
        CmbItemNo.Text = ClsItem.ItemCodeID
        ValidationsData = True
        If ClsItem.ItemCodeID = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            ValidationsData = False
            Exit Function
        End If
        ' An ItemStats of "1" rejects the item.
        If ClsItem.ItemStats = "1" Then
            MessageBox.Show(Clsmain.GetMsg("NotActive"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            ValidationsData = False
            Exit Function
        End If
        If Len(CmbItemName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemName.Focus()
            ValidationsData = False
            Exit Function
        End If
        If Len(CmbUnitName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN"))
            CmbUnitName.Focus()
            ValidationsData = False
            Exit Function
        End If
        If Len(CmbWarehoseName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehoseName.Focus()
            ValidationsData = False
            Exit Function
        End If
        ' A result of "1" rejects an item stopped for this warehouse and batch in the branch.
        If Clsmain.GetActiveItemsW(CmbItemNo.Text, CmbWarehoseName.SelectedValue, BranchID, CmbBatchNo.SelectedValue) = "1" Then
            MessageBox.Show(Clsmain.GetMsg("ItemStop"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
            ValidationsData = False
            Exit Function
        End If
        If Val(TxtQty.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN"))
            CmbWarehoseName.Focus()
            ValidationsData = False
            Exit Function
        End If
        If Val(TxtQtyFill.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("NotAddQuelZeroN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQtyFill.Focus()
            ValidationsData = False
            Exit Function
        End If
        ' With ProTax "1" and the tax field enabled, an item with tax code "S" needs a positive
        ' tax percent.
        If ProTax = "1" Then
            If TxtTaxPerItem.Enabled Then
                If Val(TxtTaxPerItem.Text) <= 0 And ClsItem.ItemTaxCode = "S" Then
                    MessageBox.Show(Clsmain.GetMsg("PerTaxItem"), Clsmain.GetMsg("HeaderRepN"))
                    TxtTaxPerItem.Focus()
                    ValidationsData = False
                    Exit Function
                End If
            End If
        End If

        ' A True result from CheckQty blocks the line and returns focus to the quantity.
        If CheckQty() = True Then
            TxtQty.Focus()
            ValidationsData = False
            Exit Function
        End If
        ' A True result from CheckQtyBouns blocks the line and also hides the bonus quantity label
        ' and box.
        If CheckQtyBouns() = True Then
            TxtBounsQty.Focus()
            LblQtyBouns.Visible = False
            TxtBounsQty.Visible = False
            ValidationsData = False
            Exit Function
        End If
        If Val(TxtPrice.Text) <= 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterPriceItemN"), Clsmain.GetMsg("HeaderRepN"))
            TxtQty.Focus()
            ValidationsData = False
            Exit Function
        End If
        ' A negative line net, for example from a discount larger than the line amount, is
        ' rejected. Zero is allowed.
        If Val(TxtNetItems.Text) < 0 Then
            MessageBox.Show(Clsmain.GetMsg("ItemTotalLessThanZero"), Clsmain.GetMsg("HeaderRepN"))
            TxtNetItems.Focus()
            ValidationsData = False
            Exit Function
        End If
        ' Runs only after every check passes, applying the discount text through
        ' ShowAmountPercent. The function then returns True.
        ShowAmountPercent(TxtDiscountItems.Text)

    End Function
End Class
