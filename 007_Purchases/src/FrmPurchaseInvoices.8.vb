' Supports the purchase-invoice form: sending an email or SMS notice about a saved invoice,
' entering and leaving edit mode, and checking the invoice header and each item line before they
' are accepted. Form-level state ties these together: the field X is set True by BTNEDITRECORD and
' False by BTNUNDORECORD, and the notification methods read it to pick add or edit wording and
' settings. Validations checks the whole invoice, while ValidationsData checks the item-entry
' controls before one line is added. IsValis and SumQty scan the rows of DGVINVOICE to find
' matching lines or total their quantities.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices.Marshal
Imports Classes

Partial Public Class FrmPurchaseInvoices
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds an HTML table of the invoice header and totals from the form's controls and mails it.
    ''' Any exception ends the method silently, and it returns no value.
    ''' </summary>
    Public Function SendEmails(ByVal Frm As String)
        Try

            ' X False means a new invoice, so the add-mode email setting is read; in edit mode the
            ' update setting is read instead. A result of "False" stops the method before anything
            ' is built.
            If X = False Then
                If Clsmain.GetEnter4("MainDataDefault", "AddEmailAuto", "MDDCode", Frm) = "False" Then Exit Function
            ElseIf X = True Then
                If Clsmain.GetEnter4("MainDataDefault", "UpdateEmailAuto", "MDDCode", Frm) = "False" Then Exit Function
            End If
            Dim body As String = ""

            Dim mail As New System.Net.Mail.MailMessage


            ' The subject line is Arabic text for adding or for editing a purchase invoice, chosen
            ' by the same X flag.
            If X = False Then
                mail.Subject = "إضافة فاتورة مشتريات"
            Else
                mail.Subject = "تعديل فاتورة مشتريات"
            End If


            body = body & "<table border=1 bgcolor=oldlace   ><tr> <th align=Center  > " & "نوع المستند" & " </th><th align=Center > فاتورة مشتريات </th></tr>"


            body += "<tr><td align=Center> اسم الفرع </td><td align=Center>" & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID) & "</td>"


            body = body & "<tr><td align=Center> تاريخ الفاتورة </td><td align=Center>" & DTInvoice.Text & "  " & TxtTime.Text & "</td>"

            body = body & "<tr><td align=Center> نوع الفاتورة </td><td align=Center>" & CmbTypeInvoice.Text & "</td>"

            body = body & "<tr><td align=Center> اسم المورد </td><td align=Center>" & CmbNameProvider.Text & "</td>"

            body = body & "<tr><td align=Center> رصيد المورد </td><td align=Center>" & LblProviderBalance.Text & "</td>"

            ' This counts every grid row, so it includes the empty new-entry row if the grid shows
            ' one.
            body = body & "<tr><td align=Center> عدد الاصناف </td><td align=Center>" & DGVINVOICE.Rows.Count & "</td>"

            body = body & "<tr><td align=Center> عدد الكميات </td><td align=Center>" & LbLItemQty.Text & "</td>"

            body = body & "<tr><td align=Center> المبلغ الاجمالي </td><td align=Center>" & TxtTotals.Text & "</td>"

            body = body & "<tr><td align=Center> مبلغ الخصم </td><td align=Center>" & TxtDiscountAmount.Text & "</td>"

            body = body & "<tr><td align=Center> مبلغ الضريبة </td><td align=Center>" & TxtTaxTotal.Text & "</td>"


            body = body & "<tr><td align=Center> المبلغ الصافي </td><td align=Center>" & TxtNet.Text & "</td>"

            body = body & "<tr><td align=Center> أسم المستخدم </td><td align=Center>" & UserNameEnter & "</td>"
            body = body & "<tr><td align=Center> رقم القيد </td><td align=Center>" & LblGaidNo.Text & "</td>"

            body = body & "</table>"

            ' The body is attached as an HTML alternate view, not as plain Body text, so mail
            ' clients render the table.
            Dim AView As System.Net.Mail.AlternateView = System.Net.Mail.AlternateView.CreateAlternateViewFromString(body, Nothing, System.Net.Mime.MediaTypeNames.Text.Html)
            mail.AlternateViews.Add(AView)
            Clsmain.SendGoogleEmail(mail, "")

            ' The view is disposed only after SendGoogleEmail returns. An exception during sending
            ' skips this line.
            AView.Dispose()

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Sends a short SMS summary of the invoice to the branch's mobile number. The message wording
    ''' depends on add or edit mode (X) and on cash or credit invoice type.
    ''' </summary>
    Public Function SendMobile(ByVal Frm As String)
        Try
            Dim Comm As String = ""
            Dim M1 As String = ""
            Dim X2 As String = ""
            If X = False Then
                ' The count of rows where the SMS flag is "True" decides whether SMS is on. Val
                ' gives 0 for both "0" and an empty string, so either one stops the method.
                Comm = Clsmain.GetCount5("MainDataDefault", "AddSMSAuto", "True", "MDDCode", Frm)
            ElseIf X = True Then
                Comm = Clsmain.GetCount5("MainDataDefault", "UpdateSMSAuto", "True", "MDDCode", Frm)
            End If
            If Val(Comm) = 0 Then Exit Function
            ' The branch mobile comes from BranchsAndWarehouse. An empty result skips sending
            ' without any message.
            M1 = Clsmain.GetEnter6("BranchsAndWarehouse", "BWMobile", "BWType", "0", "BWCode", BranchID)

            If M1 <> "" Then

                ' Index 0 is treated as a cash invoice, and any other index as credit (deferred).
                ' Each text holds the supplier name, net amount and tax amount, each followed by
                ' CurrCode.
                If CmbTypeInvoice.SelectedIndex = 0 Then
                    If X = False Then
                        X2 = "إضافة فاتورة مشتريات نقدية  " & vbCrLf & CmbNameProvider.Text & vbCrLf & " مبلغ الفاتورة " & TxtNet.Text & " " & CurrCode & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode & ""

                    ElseIf X = True Then

                        X2 = "تعديل فاتورة مشتريات نقدية  " & vbCrLf & CmbNameProvider.Text & vbCrLf & " مبلغ الفاتورة " & TxtNet.Text & " " & CurrCode & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode & ""

                    End If

                Else

                    If X = False Then
                        X2 = "إضافة فاتورة مشتريات آجلة  " & vbCrLf & CmbNameProvider.Text & vbCrLf & " مبلغ الفاتورة " & TxtNet.Text & " " & CurrCode & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode & ""

                    ElseIf X = True Then

                        X2 = "تعديل فاتورة مشتريات آجلة  " & vbCrLf & CmbNameProvider.Text & vbCrLf & " مبلغ الفاتورة " & TxtNet.Text & " " & CurrCode & vbCrLf & " مبلغ الضريبة " & TxtTaxTotal.Text & " " & CurrCode & ""

                    End If


                End If

                Clsmain.SendMobile(Clsmain.CheckMobileCustomer(M1), X2, "C")

            End If

        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Refreshes the invoice list and the record counter, in that order.
    ''' </summary>
    Public Sub ListNoShow()

        LoadDispayInvoices()
        RecordCount()

    End Sub
    ''' <summary>
    ''' Puts the form into edit mode for the loaded invoice. A user without permission 581 must pass
    ''' the PIN dialog, where P = 0 means it was refused or cancelled.
    ''' </summary>
    Private Sub BTNEDITRECORD()

        If TxtInvoiceNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If Not ClsPer.HasPermission(PermissionString, 581) Then
            Dim Frm As New FrmConfimPasswordPIN
            Frm.ShowDialog()
            If Frm.P = 0 Then Exit Sub
        End If
        ' X = True is what later makes SendEmails and SendMobile use the update settings and
        ' wording.
        X = True
        BtnEnableFalse()
        ClearText()
        CmbItemNo.Focus()
        ' Date, net amount and row count are captured before any change, as the pre-edit values of
        ' the invoice.
        DateBefer = DTInvoice.Text
        AmountBefer = TxtNet.Text
        RecordBefer = DGVINVOICE.Rows.Count
    End Sub

    ''' <summary>
    ''' Checks the invoice header before saving. It returns False at the first failure, after
    ''' showing a message and usually focusing the offending control.
    ''' </summary>
    Public Function Validations() As Boolean
        Validations = True
        If Not IsNumeric(TxtInvoiceNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN")) : TxtInvoiceNo.Focus() : Validations = False
            Exit Function
        End If
        If CmbNameProvider.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectProviderN"), Clsmain.GetMsg("HeaderRepN")) : CmbNameProvider.Focus() : Validations = False
            Exit Function
        End If
        ' A credit invoice needs a supplier chosen from the list. Typed text with no SelectedValue
        ' is cleared and rejected.
        If CmbTypeInvoice.SelectedIndex = 1 Then
            If CmbNameProvider.SelectedValue Is Nothing Or CmbNameProvider.Text.Trim = "" Then
                MessageBox.Show(Clsmain.GetMsg("ProviderFoundN"), Clsmain.GetMsg("HeaderRepN")) : CmbNameProvider.Text = ""
                CmbNameProvider.Focus() : Validations = False
                Exit Function
            End If
        End If
        If CmbFund.Text.Trim = "" And CmbTypeInvoice.SelectedIndex = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CashFundN"), Clsmain.GetMsg("HeaderRepN")) : CmbFund.Focus() : Validations = False
            Exit Function
        End If
        ' Cash invoices need posting account 2 and an account on the selected fund. Credit
        ' invoices need posting account 3 and a customer account from ClsCust.
        If CmbTypeInvoice.SelectedIndex = 0 Then
            If Clsmain.GetAccountPost(2) = "0" Or Clsmain.GetEnter8("MainData", "MAccID", "MDCode", CmbFund.SelectedValue, "MFrmValue", 0, "MBranchID", BranchID) = "0" Then
                Validations = False
                MessageBox.Show(Clsmain.GetMsg("PurchasesCashN"), Clsmain.GetMsg("HeaderRepN")) : Exit Function
            End If
        Else
            If Clsmain.GetAccountPost(3) = "0" Or ClsCust.CustomerAccID = "0" Then
                Validations = False : MessageBox.Show(Clsmain.GetMsg("PurchasesCreditN"), Clsmain.GetMsg("HeaderRepN")) : Exit Function
            End If
        End If
        ' A non-date value fails silently: focus moves to the date and False is returned with no
        ' message.
        If IsDate(DTInvoice.Text) = True Then Else : DTInvoice.Focus() : Validations = False : Exit Function
        ' The financial year for FinancialID is loaded first, because the range check below reads
        ' its start and end dates.
        CLsYear.GetFinancialYear(FinancialID)
        If DTInvoice.Text > CLsYear.DateEndYear Or DTInvoice.Text < CLsYear.DateStartYear Then
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN")) : DTInvoice.Focus() : Validations = False
            Exit Function
        End If
        ' Payment index 1 requires a cheque number, and both "0" and an empty box are rejected.
        If CmbPayments.SelectedIndex = 1 Then
            If TxtCheckNo.Text.ToString = "0" Or TxtCheckNo.Text = "" Then
                Validations = False : MessageBox.Show(Clsmain.GetMsg("AddCheckN"), Clsmain.GetMsg("HeaderRepN")) : TxtCheckNo.Focus() : Exit Function

            End If
        End If
        ' This is a side effect of validating: a blank, zero or negative transfer price is
        ' replaced with 1 before saving.
        If Val(TxtPriceTransfer.Text) <= 0 Then TxtPriceTransfer.Text = 1
        ' Only when the invoice number can be typed is it checked for uniqueness. Any existing
        ' purchase invoice (FrmValue 12) with that number in this branch and year fails the check.
        If TxtInvoiceNo.ReadOnly = False Then
            If Clsmain.GetCount9("AllInvoices", "FrmValue", 12, "BranchID", BranchID, "FinancialID", FinancialID, "InvoiceID", TxtInvoiceNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceNo.Focus()
                Validations = False
                Exit Function
            End If
        End If


        If CmbNameProvider.SelectedValue Is Nothing Then
        Else
            If TxtProvNo.Text.Trim = "" Then
            Else
                ' Looks for another invoice of this supplier in the same branch and year with the
                ' same supplier invoice number, leaving out this invoice's own number. A result of
                ' "0" means none was found; otherwise the clashing invoice number is shown.
                Dim InvoiceNo As String = Clsmain.MaxAccount("Select InvoiceID from AllInvoices where BranchID=" & BranchID & " And FinancialID=" & FinancialID & " And FrmValue=12 And InvoiceID<>" & TxtInvoiceNo.Text & " And ProvInvNo=N'" & TxtProvNo.Text.Replace("'", "''") & "' and PrCuID=" & CmbNameProvider.SelectedValue & "")
                If InvoiceNo <> "0" Then
                    MessageBox.Show(Clsmain.GetMsg("ProviderNoRepet") & " : " & InvoiceNo, Clsmain.GetMsg("HeaderRepN"))
                    TxtProvNo.Focus()
                    Validations = False
                    Exit Function
                End If

            End If
        End If
        ' When cost centres are required by the setting, the "0" selection counts as none chosen.
        If SelectCostCenterID = "True" And CmbCostCenter.SelectedValue = "0" Then
            MessageBox.Show(Clsmain.GetMsg("SelectCostCenter"), Clsmain.GetMsg("HeaderRepN"))
            CmbCostCenter.Focus() : Validations = False : Exit Function
        End If
    End Function

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub
    Private Sub BTNUNDORECORD()
        ' Only a Yes answer leaves edit mode, re-enables the buttons and reloads the last record.
        ' A No answer keeps the pending edits.
        Dim X1 As String = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If X1 = vbYes Then
            X = False
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        End If
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Resets only the item-entry controls and the per-item state (serial, notes, previous tax
    ''' percent). Invoice header fields and grid rows are untouched.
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
        TxtPriceCurr.Text = ""

        SerialNoR = ""
        NotesItemR = ""
        TaxPerOld = 0

    End Sub



    ''' <summary>
    ''' Copies the stored UnitID and WarehouseID into the combo columns of each real row, so the
    ''' combos show the saved unit and warehouse. The uncommitted new row is skipped.
    ''' </summary>
    Private Sub FillData()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If row.IsNewRow = False Then
                row.Cells("CmbUnitD").Value = row.Cells("UnitID").Value
                row.Cells("CmbWare").Value = row.Cells("WarehouseID").Value

            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the row index, as a string, of the first grid row matching item, unit, warehouse,
    ''' batch and price. It returns "" when none matches. Prices are compared with Val, so "10" and
    ''' "10.00" match.
    ''' </summary>
    Public Function IsValis(ByVal i As String, ByVal i1 As String, ByVal i2 As String, ByVal i3 As String, ByVal Price As String) As String
        Try
            IsValis = ""
            For Each dataGridViewRow As DataGridViewRow In DGVINVOICE.Rows
                If dataGridViewRow.Cells("ItemID").Value = i And dataGridViewRow.Cells("UnitID").Value = i1 And dataGridViewRow.Cells("WareHouseID").Value = i2 And dataGridViewRow.Cells("BatchNo").Value = i3 And Val(dataGridViewRow.Cells("Price").Value) = Val(Price) Then
                    IsValis = dataGridViewRow.Cells("ItemID").RowIndex.ToString()
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Totals the base quantity of an item in one warehouse and batch across all units. Each row
    ''' adds Quantity times QuantityFull. For example, 3 × 12 plus 5 × 1 gives 41. The unit is not
    ''' part of the match.
    ''' </summary>
    Public Function SumQty(ByVal i As String, ByVal i1 As String, ByVal i2 As String)
        Try
            SumQty = 0
            For Each dataGridViewRow As DataGridViewRow In DGVINVOICE.Rows
                If dataGridViewRow.Cells("ItemID").Value = i And dataGridViewRow.Cells("WareHouseID").Value = i1 And dataGridViewRow.Cells("BatchNo").Value = i2 Then
                    SumQty = Val(dataGridViewRow.Cells("Quantity").Value) * Val(dataGridViewRow.Cells("QuantityFull").Value) + Val(SumQty)
                End If
            Next
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Checks the item-entry controls before a line is added. It looks the item up first and writes
    ''' the resolved code back into CmbItemNo, so an unknown item leaves the box empty and fails the
    ''' first check.
    ''' </summary>
    Public Function ValidationsData() As Boolean

        ClsItem.GetItemsUintPrice(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 0, "5")
        CmbItemNo.Text = ClsItem.ItemCodeID
        ValidationsData = True
        If ClsItem.ItemCodeID = "" Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameNotN"), Clsmain.GetMsg("HeaderRepN")) : ValidationsData = False : Exit Function
        ElseIf ClsItem.ItemStats = "1" Then
            MessageBox.Show(Clsmain.GetMsg("NotActive"), Clsmain.GetMsg("HeaderRepN")) : CmbItemNo.Focus() : ValidationsData = False : Exit Function
        ElseIf Len(CmbItemName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbItemNameN"), Clsmain.GetMsg("HeaderRepN")) : CmbItemName.Focus() : ValidationsData = False : Exit Function
        ElseIf Len(CmbUnitName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbUnitN"), Clsmain.GetMsg("HeaderRepN")) : CmbUnitName.Focus() : ValidationsData = False : Exit Function
        ElseIf Len(CmbWarehoseName.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN")) : CmbWarehoseName.Focus() : ValidationsData = False : Exit Function
        ElseIf Clsmain.GetActiveItemsW(CmbItemNo.Text, CmbWarehoseName.SelectedValue, BranchID, CmbBatchNo.SelectedValue) = "1" Then
            MessageBox.Show(Clsmain.GetMsg("ItemStop"), Clsmain.GetMsg("HeaderRepN")) : CmbItemNo.Focus() : ValidationsData = False : Exit Function
        ElseIf Val(TxtQty.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterQunatityN"), Clsmain.GetMsg("HeaderRepN")) : CmbWarehoseName.Focus() : ValidationsData = False : Exit Function
        End If
        ' Users with permission 545 may enter a zero price, and only negative prices are refused.
        ' Everyone else needs a price above zero.
        If ClsPer.HasPermission(PermissionString, 545) = True Then
            If Val(TxtPrice.Text) < 0 Then MessageBox.Show(Clsmain.GetMsg("EnterPriceItemN"), Clsmain.GetMsg("HeaderRepN")) : TxtQty.Focus() : ValidationsData = False : Exit Function
        ElseIf Val(TxtPrice.Text) <= 0 Then
            MessageBox.Show(Clsmain.GetMsg("EnterPriceItemN"), Clsmain.GetMsg("HeaderRepN")) : TxtQty.Focus() : ValidationsData = False : Exit Function
        End If
        ' A zero fill quantity is refused, and so is a negative line net amount, for example when
        ' the discount exceeds the line total.
        If Val(TxtQtyFill.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("NotAddQuelZeroN"), Clsmain.GetMsg("HeaderRepN")) : TxtQtyFill.Focus() : ValidationsData = False : Exit Function
        ElseIf Val(TxtNetItems.Text) < 0 Then
            MessageBox.Show(Clsmain.GetMsg("ItemTotalLessThanZero"), Clsmain.GetMsg("HeaderRepN")) : TxtNetItems.Focus() : ValidationsData = False : Exit Function

        End If
        ' Runs only after every check passes, recalculating from the discount entered. The
        ' function then returns True.
        ShowAmountPercent(TxtDiscountItems.Text)

    End Function
End Class
