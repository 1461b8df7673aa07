' Saves a composite payment voucher to SQL Server in one transaction, as a header row plus one
' detail row per grid line, and then handles posting, activity logging, navigation and optional
' SMS and email notices. The flag X selects the path through every routine here. BTNEDITRECORD
' sets it True, so SaveRecord runs Delete_Vouchaers on the current ID and re-inserts under that
' same ID. BTNUNDORECORD sets it back to False; SaveRecord then allocates a new ID and, when the
' entry box is read-only, a new voucher code. BTNEDITRECORD also captures the date, amount and row
' count that the edit log in SaveRecord reports, and Validations is a separate gate that stops at
' the first failed check.
#Region "Imports"
Imports Classes
#End Region

Partial Public Class FrmPaymentVouchersComposite
    Inherits System.Windows.Forms.Form

#Region "Sub & Function"

#Region "Save Record"
    ''' <summary>
    ''' Writes the voucher in up to three stored-procedure stages on one connection and one
    ''' transaction: a delete (edit only), the header insert, then one detail insert per grid row.
    ''' Commit happens only after every detail row has been written, and an exception at any stage
    ''' rolls back all of them. Posting, logging, navigation and notifications run only when the
    ''' last ExecuteNonQuery reported affected rows.
    ''' </summary>
    Public Sub SaveRecord()
        Dim con As New SqlClient.SqlConnection
        con.ConnectionString = SqlConstring

        ' A freshly created connection is always Closed, so it is opened here; BeginTransaction
        ' below needs an open connection.
        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        Dim Tran As SqlClient.SqlTransaction
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = con
        ' The transaction must be attached to the command, or the ExecuteNonQuery calls would fail
        ' on a connection that has a pending transaction.
        Tran = con.BeginTransaction
        cmd.Transaction = Tran
        cmd.CommandType = CommandType.StoredProcedure

        Try
            Dim Resault As Integer

            'update
            If X = True Then
                cmd.Parameters.Clear()
                ' In edit mode Delete_Vouchaers runs for the current ID inside the transaction.
                ' The GoTo then skips ID allocation, so the re-insert below reuses the same TxtID
                ' value, and a rollback also undoes the delete.
                cmd.CommandText = "Delete_Vouchaers"
                cmd.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters(0).Value = CInt(TxtID.Text)
                Resault = cmd.ExecuteNonQuery
                GoTo updatebills
            End If

            'Insert
            If X = False Then
' This is the retry target used when a new header insert affects no rows, so a fresh ID and code
' are drawn.
Gotoline1:
                ' The ID is written into TxtID because the header and every detail row read it
                ' from there later.
                TxtID.Text = (Clsmain.MaxRecord2("AllVouchers", "VoucherID"))
                ' The code is auto-numbered only when the entry box is read-only. A typed code has
                ' already been checked by Validations for uniqueness within the branch and
                ' financial year.
                If TxtEntryNo.ReadOnly = True Then
                    ' Numbering is scoped by BranchID, FinancialID and FrmValueVoucher 0, so each
                    ' branch and year keeps its own code sequence.
                    TxtEntryNo.Text = Clsmain.MaxRecord8("AllVouchers", "VoucherCode", "BranchID", BranchID, "FinancialID", FinancialID, "FrmValueVoucher", 0)
                End If
retr0:
            End If
updatebills:
            cmd.Parameters.Clear()
            cmd.CommandText = "Insert_AllVouchers"

            ' The parameters below are filled by index, so the Add calls must stay in this order
            ' (0 to 25). Inserting one in the middle shifts every later index.
            cmd.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(0).Value = TxtID.Text

            cmd.Parameters.Add("@VoucherCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(1).Value = TxtEntryNo.Text

            cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(2).Value = BranchID

            cmd.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A new voucher records the logged-in user. An edit keeps UserOldNo only when
            ' ChangeUserNo is the string "True"; otherwise it also uses the logged-in user.
            If X = False Then
                cmd.Parameters(3).Value = UserLoginID
            Else
                If ChangeUserNo = "True" Then
                    cmd.Parameters(3).Value = UserOldNo
                Else
                    cmd.Parameters(3).Value = UserLoginID
                End If
            End If

            cmd.Parameters.Add("@FrmValueVoucher", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(4).Value = 0

            cmd.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(5).Value = DTInvoice.Text

            cmd.Parameters.Add("@DateHi ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' Both date parameters come from the same picker text. The second one is converted
            ' with ConvertDateCalendarH when CalnderID is 0, and with ConvertDateCalendarG
            ' otherwise.
            If CalnderID = 0 Then
                cmd.Parameters(6).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
            Else
                cmd.Parameters(6).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            End If

            cmd.Parameters.Add("@DateVoucher ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(7).Value = TxtTime.Text

            cmd.Parameters.Add("@FromAccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The header account comes from CmbAccountNameTo, while each detail row supplies its
            ' own ToAccID from the grid.
            cmd.Parameters(8).Value = CmbAccountNameTo.SelectedValue

            cmd.Parameters.Add("@VoucherDetails", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters(9).Value = TxtNote.Text

            cmd.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters(10).Value = False

            cmd.Parameters.Add("@VoucherTotal", SqlDbType.Money).Direction = ParameterDirection.Input
            ' The total goes through GetDisNo on TxtNet. The same expression is passed to
            ' ValdationPostDoc and to the edit log, so all three see one value.
            cmd.Parameters(11).Value = Clsmain.GetDisNo(TxtNet.Text)

            cmd.Parameters.Add("@RefDocNo", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            ' From here to the end of the header, fields this form does not use get fixed values:
            ' zeros, empty strings, DBNull, and ClearanceStatus True.
            cmd.Parameters(12).Value = 0

            cmd.Parameters.Add("@RefDocDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(13).Value = 0

            cmd.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(14).Value = FinancialID

            cmd.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(15).Value = 0

            cmd.Parameters.Add("@InvoiceTypeTax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(16).Value = ""

            cmd.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            cmd.Parameters(17).Value = DBNull.Value

            cmd.Parameters.Add("@UUID", SqlDbType.UniqueIdentifier).Direction = ParameterDirection.Input
            cmd.Parameters(18).Value = DBNull.Value

            cmd.Parameters.Add("@InvCountType", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(19).Value = 0

            cmd.Parameters.Add("@InvHashXml", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            cmd.Parameters(20).Value = ""

            cmd.Parameters.Add("@Invoicexml", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters(21).Value = ""

            cmd.Parameters.Add("@InvQrCode", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters(22).Value = ""

            cmd.Parameters.Add("@UploadGAZT", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters(23).Value = False

            cmd.Parameters.Add("@NotesGAZT", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters(24).Value = ""
            cmd.Parameters.Add("@ClearanceStatus", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters(25).Value = True

            Resault = cmd.ExecuteNonQuery

            ' Zero affected rows on a new voucher loops back to Gotoline1 for a fresh ID and code
            ' when the code is read-only, and exits the Sub when the code was typed. In edit mode
            ' the code carries on to the detail rows.
            If Resault > 0 Then
retr0sec:
            Else
                If X = False Then
                    If TxtEntryNo.ReadOnly = True Then
                        GoTo Gotoline1
                    Else
                        Exit Sub
                    End If
                End If

            End If
            '==================' Bill Details
            cmd.Parameters.Clear()
            ' The detail parameters are added once and reused, and each row overwrites all 21
            ' values before executing.
            cmd.CommandText = "Insert_VouchersDetails"

            cmd.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ToAccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@VoucherDescriptions", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@VoucherAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TypeDoc", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@InvoiceNo", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BankID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PerTaxExp", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TaxAmountExp", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PromissoryID", SqlDbType.Int).Direction = ParameterDirection.Input  ' كود الكمبيالة الالكتروني
            cmd.Parameters.Add("@DocPromissoryID", SqlDbType.Int).Direction = ParameterDirection.Input ' كود برقم الكمبيالة في الوثيقة
            cmd.Parameters.Add("@PromissoryStats", SqlDbType.Bit).Direction = ParameterDirection.Input ' حالة لمعرفة أن السطر مترحل
            cmd.Parameters.Add("@BankCardTypeID", SqlDbType.Int).Direction = ParameterDirection.Input ' نوع بطاقة الشبكة
            cmd.Parameters.Add("@ComissCard", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@StatsPay", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ComissPerTax", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ComissTax", SqlDbType.Money).Direction = ParameterDirection.Input

            Dim xrow As DataGridViewRow
            For Each xrow In DGVINVOICE.Rows
                ' The grid's placeholder row for new input is skipped, so it never becomes a
                ' detail record.
                If Not xrow.IsNewRow Then
                    cmd.Parameters(0).Value = TxtID.Text
                    ' A cell whose Value is Nothing makes ToString throw, which lands in the Catch
                    ' and rolls back the whole voucher.
                    cmd.Parameters(1).Value = xrow.Cells("ToAccID").Value.ToString
                    cmd.Parameters(2).Value = xrow.Cells("VoucherDescriptions").Value.ToString
                    ' Val reads the leading number of the text: "250.5" gives 250.5 and an empty
                    ' cell gives 0.
                    cmd.Parameters(3).Value = Val(xrow.Cells("VoucherAmount").Value.ToString)
                    cmd.Parameters(4).Value = (xrow.Cells("TypeDoc").Value)
                    cmd.Parameters(5).Value = (xrow.Cells("InvoiceNo").Value)
                    cmd.Parameters(6).Value = (xrow.Cells("CostCenterID").Value)
                    cmd.Parameters(7).Value = Val(xrow.Cells("BankID").Value.ToString)
                    cmd.Parameters(8).Value = xrow.Cells("CheckNo").Value.ToString
                    cmd.Parameters(9).Value = xrow.Cells("CheckDate").Value.ToString
                    cmd.Parameters(10).Value = Val(xrow.Cells("PerTaxExp").Value.ToString)
                    cmd.Parameters(11).Value = Val(xrow.Cells("TaxAmountExp").Value.ToString)
                    cmd.Parameters(12).Value = xrow.Cells("TaxNo").Value.ToString
                    cmd.Parameters(13).Value = 0
                    cmd.Parameters(14).Value = 0
                    ' The promissory-note and card-commission fields are always sent as zero or
                    ' "False" from this form.
                    cmd.Parameters(15).Value = "False"
                    cmd.Parameters(16).Value = 0
                    cmd.Parameters(17).Value = 0
                    cmd.Parameters(18).Value = 0
                    cmd.Parameters(19).Value = 0
                    cmd.Parameters(20).Value = 0
                    ' Resault is overwritten on each row, so the check after commit reflects only
                    ' the last detail insert. With no grid rows it still holds the header result.
                    Resault = cmd.ExecuteNonQuery
                End If
            Next

            ' Commit comes only after the loop, so a failure on any row discards the header and
            ' any earlier rows too.
            Tran.Commit()

            If Resault > 0 Then
                ' When GetPostDoc("14") is True the voucher is always sent to ValdationPostDoc.
                ' Otherwise it is sent only if ViewMovementsEntry already has an entry for this
                ' code, branch, year and type 14.
                If Clsmain.GetPostDoc("14") = True Then
                    ClsPoAcc.ValdationPostDoc(14, TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))
                Else
                    If (Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtEntryNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 14)).ToString <> "" Then
                        ClsPoAcc.ValdationPostDoc(14, TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))
                    End If
                End If

                ' The entry number is locked after a successful save, so the next new voucher is
                ' auto-numbered unless the box is unlocked again.
                TxtEntryNo.ReadOnly = True

                BTNENABLEDTRUE()
' New vouchers log an add, refill LisNo and jump to the last record. Edits log the before and
' after amount, row count and date captured in BTNEDITRECORD, then reselect this code in LisNo.
LINE9: If X = False Then
                    Clsmain.SaveAllTransfer("إضافة سند صرف", 32, 0, TxtEntryNo.Text, BranchID)
                    Clsmain.FILLCOMBOBOXUSER8("AllVouchers", "VoucherCode", "VoucherID", "BranchID", BranchID, "FrmValueVoucher", "0", LisNo, TxtEntryNo.Text, PermissionString)
                    BTNLASTRECORD()
                Else
                    Clsmain.SaveAllTransferDoc("تعديل سند صرف", 32, 1, TxtEntryNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtNet.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                    LisNo.Text = TxtEntryNo.Text
                    ListNoShow()
                End If

                ' Both notifications use code "22" and catch their own exceptions, so a failed
                ' send does not reach this Catch after the commit.
                SendMobile("22")
                SendEmails("22")
                BtnNew.Focus() : Beep()
            End If
        Catch ex As Exception
            ' A rollback undoes the delete and any partial inserts, and no message is shown to the
            ' user.
            Tran.Rollback()
        End Try

        ' These calls run after both the success and the rollback paths.
        cmd.Dispose()
        con.Close()
    End Sub
#End Region

    ''' <summary>
    ''' Opens the linked movement entry only when the label holds an entry number other than "0" and
    ''' the user has permission 44.
    ''' </summary>
    Private Sub LblGaidNo_Click(sender As Object, e As EventArgs) Handles LblGaidNo.Click
        If LblGaidNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 44) Then
                Dim frm As New FrmMovementsEntry
                frm.DocNoR = LblGaidNo.Text
                frm.MdiParent = Me.MdiParent
                frm.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Requires permission 477 and opens the user transaction report filtered by form type 32, the
    ''' same type SaveRecord logs under, and by the voucher code.
    ''' </summary>
    Private Sub LblUserNo_Click(sender As Object, e As EventArgs) Handles LblUserNo.Click
        If LblUserNo.Text <> "0" Then
            If ClsPer.HasPermission(PermissionString, 477) Then
                Dim frm As New BasicData.FrmReportOfAllTransUser
                frm.FrmTypeID = "32"
                frm.FrmInINo = TxtEntryNo.Text
                frm.MdiParent = Me.MdiParent
                frm.Show()
            End If
        End If
    End Sub

#Region "Sended Emails"
    ''' <summary>
    ''' Sends an email only when MainDataDefault's AddEmailAuto or UpdateEmailAuto flag (chosen by
    ''' X) for code Frm is not "False". The body is an HTML table of the voucher fields, and any
    ''' exception ends it quietly.
    ''' </summary>
    Public Function SendEmails(Frm As String)
        Try
            If X = False Then
                If Clsmain.GetEnter4("MainDataDefault", "AddEmailAuto", "MDDCode", Frm) = "False" Then Exit Function
            ElseIf X = True Then
                If Clsmain.GetEnter4("MainDataDefault", "UpdateEmailAuto", "MDDCode", Frm) = "False" Then Exit Function
            End If

            Dim body As String = ""

            Dim mail As New System.Net.Mail.MailMessage()
            If X = False Then
                mail.Subject = "إضافة سند صرف"
            Else
                mail.Subject = "تعديل سند صرف"
            End If

            body &= "<table border=1 bgcolor=oldlace   ><tr> <th align=Center  > نوع المستند </th><th align=Center > سند صرف </th></tr>"
            body += "<tr><td align=Center> اسم الفرع </td><td align=Center>" & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID) & "</td>"
            body += "<tr><td align=Center> رقم السند </td><td align=Center>" & TxtEntryNo.Text & "</td>"
            body += "<tr><td align=Center> تاريخ السند </td><td align=Center>" & DTInvoice.Text & "  " & TxtTime.Text & "</td>"
            ' With more than one grid row the body shows a single multi-account label in place of
            ' the voucher type and account name.
            If DGVINVOICE.Rows.Count > 1 Then
                body += "<tr><td align=Center> اسم الحساب </td><td align=Center>أطراف متعددة</td>"
            Else
                body += "<tr><td align=Center> نوع السند </td><td align=Center>" & CmbType.Text & "</td>"
                body += "<tr><td align=Center> اسم الحساب </td><td align=Center>" & CmbAccountNameFrom.Text & "</td>"
            End If
            body += "<tr><td align=Center> الصندوق او البنك </td><td align=Center>" & CmbAccountNameTo.Text & "</td>"
            body += "<tr><td align=Center> التفاصيل </td><td align=Center>" & TxtNote.Text & "</td>"
            body += "<tr><td align=Center> مبلغ السند </td><td align=Center>" & TxtNet.Text & "</td>"
            body += "<tr><td align=Center> أسم المستخدم </td><td align=Center>" & UserNameEnter & "</td>"
            body += "<tr><td align=Center> رقم القيد </td><td align=Center>" & LblGaidNo.Text & "</td>"
            body += "</table>"

            Dim htmlview As System.Net.Mail.AlternateView
            ' The HTML is attached as an alternate view with a null content encoding, so the
            ' library's default encoding applies.
            htmlview = System.Net.Mail.AlternateView.CreateAlternateViewFromString(body, Nothing, System.Net.Mime.MediaTypeNames.Text.Html)

            mail.AlternateViews.Add(htmlview)
            Clsmain.SendGoogleEmail(mail, "")
            ' The view is disposed only after SendGoogleEmail returns.
            htmlview.Dispose()

        Catch ex As Exception
        End Try

    End Function
#End Region

#Region "Sended Mobile"
    ''' <summary>
    ''' Sends an SMS only when at least one MainDataDefault row for code Frm has AddSMSAuto or
    ''' UpdateSMSAuto (chosen by X) set to "True". A branch with an empty BWMobile sends nothing.
    ''' </summary>
    Public Function SendMobile(Frm As String)
        Try
            Dim CountMobile As String = ""
            Dim Message As String = ""
            Dim SenderNumber As String = ""

            If X = False Then
                CountMobile = Clsmain.GetCount5("MainDataDefault", "AddSMSAuto", "True", "MDDCode", Frm)
            ElseIf X = True Then
                CountMobile = Clsmain.GetCount5("MainDataDefault", "UpdateSMSAuto", "True", "MDDCode", Frm)
            End If

            ' Val of an empty or non-numeric count is 0, which also stops the send.
            If Val(CountMobile) = 0 Then Exit Function

            SenderNumber = Clsmain.GetEnter6("BranchsAndWarehouse", "BWMobile", "BWType", "0", "BWCode", BranchID)
            If SenderNumber <> "" Then
                ' As in the email, a multi-row grid replaces the account name with a fixed
                ' multi-account text, and the amount is followed by CurrCode.
                If DGVINVOICE.Rows.Count > 1 Then
                    If X = False Then
                        Message = "إضافة سند صرف :" & vbNewLine & " متعدد الحسابات " & vbNewLine & " مبلغ السند " & TxtNet.Text & " " & CurrCode
                    ElseIf X = True Then
                        Message = "تعديل سند صرف :" & vbNewLine & " متعدد الحسابات " & vbNewLine & " مبلغ السند " & TxtNet.Text & " " & CurrCode
                    End If
                Else
                    If X = False Then
                        Message = "إضافة سند صرف :" & vbNewLine & CmbAccountNameFrom.Text & vbNewLine & " مبلغ السند " & TxtNet.Text & " " & CurrCode
                    ElseIf X = True Then
                        Message = "تعديل سند صرف :" & vbNewLine & CmbAccountNameFrom.Text & vbNewLine & " مبلغ السند " & TxtNet.Text & " " & CurrCode
                    End If
                End If
                Clsmain.SendMobile(Clsmain.CheckMobileCustomer(SenderNumber), Message, "C")
            End If
        Catch ex As Exception

        End Try
    End Function
#End Region

    ''' <summary>
    ''' Reloads the displayed voucher and the record counter, in that order.
    ''' </summary>
    Public Sub ListNoShow()
        LoadDispayInvoices()
        RecordCount()
    End Sub

#Region "Edit Record"
    ''' <summary>
    ''' Editing needs a selected entry number. Without permission 581 the PIN dialog must return a
    ''' nonzero P. The snapshot values are read after ClearText and PaymentBank, so they hold
    ''' whatever those calls leave in the controls.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If TxtEntryNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If

        If ClsPer.HasPermission(PermissionString, 581) = False Then
            Dim FA As New FrmConfimPasswordPIN
            FA.ShowDialog()
            If FA.P = 0 Then Exit Sub
        End If

        X = True
        BtnEnableFalse()
        ClearText()
        DeleteROW = ""

        PaymentBank()
        CmbAccountNameFrom.Focus()

        DateBefer = DTInvoice.Text
        AmountBefer = TxtNet.Text
        RecordBefer = DGVINVOICE.Rows.Count

    End Sub
#End Region

#Region "Validation"
    ''' <summary>
    ''' Returns False at the first failing check after showing its message and focusing the
    ''' offending control. Valid is never changed, so passing every check returns True.
    ''' </summary>
    Function Validations() As Boolean
        Dim Valid = True

        'رقم القيد
        If Not IsNumeric(TxtEntryNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtEntryNo.Focus() : Return False
        End If

        If CmbAccountNameTo.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("CashFundN"), Clsmain.GetMsg("HeaderRepN"))
            CmbAccountNameTo.Focus() : Return False
        End If
        ' A zero selected account is rejected even when the combo text is not empty.
        If CmbAccountNameTo.SelectedValue = 0 Then
            MessageBox.Show(Clsmain.GetMsg("AccFundNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbAccountNameTo.Focus() : Return False
        End If
        ' Val makes an empty or non-numeric amount 0, so it is rejected together with negative
        ' amounts.
        If Val(TxtNet.Text) <= 0 Then
            MessageBox.Show(Clsmain.GetMsg("AddAmounDocN"), Clsmain.GetMsg("HeaderRepN"))
            TxtNet.Focus() : Return False
        End If

        ' An unparseable date only moves focus and shows no message.
        If Not IsDate(DTInvoice.Text) Then
            DTInvoice.Focus() : Return False
        End If

        ' The bounds are compared as strings, so the picker text and the stored year dates must
        ' share a year-first format for this order to be chronological.
        If (DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID)) Or (DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID)) Then
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
            DTInvoice.Focus() : Return False
        End If

        'رقم القيد
        If TxtEntryNo.ReadOnly = False Then

            If Clsmain.GetCount9("AllVouchers", "FrmValueVoucher", 0, "BranchID", BranchID, "FinancialID", FinancialID, "VoucherCode", TxtEntryNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                TxtEntryNo.Focus() : Return False
            End If
        End If

        ' A True result from GetBalanceAcc blocks the save, and the message shows the account ID
        ' and name.
        If Clsmain.GetBalanceAcc(CmbAccountNameTo.SelectedValue, PermissionStringAcc) Then
            MessageBox.Show(Clsmain.GetMsg("AccountBlock") & vbNewLine & CmbAccountNameTo.SelectedValue & "=" & CmbAccountNameTo.Text, Clsmain.GetMsg("HeaderRepN"))
            CmbAccountNameTo.Focus() : Return False
        End If

        Return Valid
    End Function
#End Region

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub


#Region "Undo Record"
    ''' <summary>
    ''' Confirming returns to add mode and redisplays the last record, which discards the
    ''' in-progress edit. Answering No leaves the form in edit mode.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim result7 As String = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If result7 = DialogResult.Yes Then
            X = False
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        Else
        End If
    End Sub
#End Region

    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Close()
    End Sub

#Region "Find Record"
    ''' <summary>
    ''' The report form is opened with type "1" under the same MDI parent, and this form closes
    ''' before it is shown.
    ''' </summary>
    Public Sub BTNFINDRECORD()
        Dim frm As New FrmReportOfVouchersPayment
        frm.GetTypeAddjR("1")
        frm.MdiParent = Me.MdiParent
        Me.Close()
        frm.Show()
    End Sub
#End Region

    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

#End Region

End Class
