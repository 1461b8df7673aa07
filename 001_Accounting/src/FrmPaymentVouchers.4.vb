' Saves a payment voucher and then follows up with accounting posting, an activity log, list
' refreshes and optional SMS and email notices. SaveRecord does all database writes in one
' transaction on its own connection: in edit mode it first calls Delete_Vouchaers for the current
' ID, then inserts the header through Insert_AllVouchers and one detail row through
' Insert_VouchersDetails, and commits. The shared flag X selects add or edit mode. BTNEDITRECORD
' sets X to True and captures DateBefer and AmountBefer, and SaveRecord later passes these to the
' edit log. SendEmails and SendMobile read the same flag to choose add or update settings and
' wording.
Imports System.Data.SqlClient
Imports BasicData
Imports Classes
Imports Reports


Partial Public Class FrmPaymentVouchers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The form fields must already hold a complete voucher. In add mode, TxtID and possibly
    ''' TxtEntryNo are overwritten with freshly computed numbers before the insert.
    ''' </summary>
    Public Sub SaveRecord()
        Dim RowAffected As Integer

        '===================================================
        Dim Cn As New SqlConnection
        ' A new connection is opened on each call, so the transaction covers only the commands
        ' issued through Cmd below.
        Cn.ConnectionString = SqlConstring
        If Cn.State = ConnectionState.Closed Then
            Cn.Open()
        End If

        Dim Tr As SqlTransaction
        Dim Cmd As New SqlCommand
        Cmd.Connection = Cn
        Tr = Cn.BeginTransaction
        Cmd.Transaction = Tr
        Cmd.CommandType = CommandType.StoredProcedure
        Try
            ' Edit is done as delete-then-insert under the same ID. The old header and details go
            ' away and are rewritten inside the transaction, so a failure anywhere before Commit
            ' restores them through Rollback.
            If X Then
                Cmd.Parameters.Clear()
                Cmd.CommandText = "Delete_Vouchaers"
                Cmd.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(0).Value = CInt(TxtID.Text)
                RowAffected = Cmd.ExecuteNonQuery
            End If

1:
            ' The retry label jumps back here. Each pass recomputes the next VoucherID and, when
            ' the entry number is not user-editable, the next VoucherCode for this branch,
            ' financial year and FrmValueVoucher 0.
            If Not X Then

                TxtID.Text = Clsmain.MaxRecord2("AllVouchers", "VoucherID")

                If TxtEntryNo.ReadOnly = True Then
                    TxtEntryNo.Text = Clsmain.MaxRecord8("AllVouchers", "VoucherCode", "BranchID", BranchID, "FinancialID", ModAccounting.FinancialID, "FrmValueVoucher", 0)
                End If

            End If
            ' Parameters are added and then filled by position, so the order of Add calls must
            ' match the indexes used in the Value assignments. Inserting a parameter in the middle
            ' shifts every later index.
            Cmd.Parameters.Clear()
            Cmd.CommandText = "Insert_AllVouchers"
            Cmd.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' TxtID.Text is a string bound to an Int parameter. It is converted when the command
            ' runs, and non-numeric text raises an exception that ends in Rollback.
            Cmd.Parameters(0).Value = TxtID.Text
            Cmd.Parameters.Add("@VoucherCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(1).Value = TxtEntryNo.Text
            Cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(2).Value = BranchID
            Cmd.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A new voucher records the logged-in user. An edit keeps UserOldNo only when
            ' ChangeUserNo is the string "True", and otherwise records the current user.
            If Not X Then
                Cmd.Parameters(3).Value = UserLoginID
            Else
                If ChangeUserNo = "True" Then
                    Cmd.Parameters(3).Value = UserOldNo
                Else
                    Cmd.Parameters(3).Value = UserLoginID
                End If
            End If
            Cmd.Parameters.Add("@FrmValueVoucher", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(4).Value = 0
            Cmd.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(5).Value = DTInvoice.Text
            Cmd.Parameters.Add("@DateHi ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The second date stored with the voucher is derived from the DTInvoice text. When
            ' CalnderID is 0 it comes from ConvertDateCalendarH, and for any other value from
            ' ConvertDateCalendarG.
            If CalnderID = 0 Then
                Cmd.Parameters(6).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
            Else
                Cmd.Parameters(6).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            End If

            Cmd.Parameters.Add("@DateVoucher ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(7).Value = TxtTime.Text
            Cmd.Parameters.Add("@FromAccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(8).Value = CmbAccountNameD.SelectedValue
            Cmd.Parameters.Add("@VoucherDetails", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters(9).Value = TxtNote.Text
            Cmd.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(10).Value = False
            Cmd.Parameters.Add("@VoucherTotal", SqlDbType.Money).Direction = ParameterDirection.Input
            ' The header total and the detail amount below both come from GetDisNo(TxtNet.Text),
            ' so the single detail line always matches the header total.
            Cmd.Parameters(11).Value = Clsmain.GetDisNo(TxtNet.Text)
            Cmd.Parameters.Add("@RefDocNo", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            Cmd.Parameters(12).Value = 0
            Cmd.Parameters.Add("@RefDocDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(13).Value = DTSalesman.Text
            Cmd.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(14).Value = ModAccounting.FinancialID
            Cmd.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(15).Value = 0
            Cmd.Parameters.Add("@InvoiceTypeTax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The tax and e-invoice columns after this point are filled with fixed empty or
            ' neutral values. A payment voucher carries none of that data, but the procedure still
            ' expects all 26 parameters.
            Cmd.Parameters(16).Value = ""
            Cmd.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            Cmd.Parameters(17).Value = DBNull.Value
            Cmd.Parameters.Add("@UUID", SqlDbType.UniqueIdentifier).Direction = ParameterDirection.Input
            Cmd.Parameters(18).Value = DBNull.Value
            Cmd.Parameters.Add("@InvCountType", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(19).Value = 0
            Cmd.Parameters.Add("@InvHashXml", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            Cmd.Parameters(20).Value = ""
            Cmd.Parameters.Add("@Invoicexml", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters(21).Value = ""
            Cmd.Parameters.Add("@InvQrCode", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters(22).Value = ""
            Cmd.Parameters.Add("@UploadGAZT", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(23).Value = False
            Cmd.Parameters.Add("@NotesGAZT", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters(24).Value = ""
            Cmd.Parameters.Add("@ClearanceStatus", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(25).Value = True



            RowAffected = Cmd.ExecuteNonQuery

            ' Zero rows affected in add mode is treated as a numbering clash. With a read-only
            ' entry number the code loops back to take new numbers and retry. With a user-typed
            ' number the method leaves without inserting details or committing.
            If RowAffected <= 0 Then
                If Not X Then
                    If TxtEntryNo.ReadOnly = True Then
                        GoTo 1
                    End If
                    Exit Sub
                End If
            End If


            Cmd.Parameters.Clear()

            ' One detail row is written per voucher, crediting the single account in TxtAccountNo
            ' with the full net amount.
            Cmd.CommandText = "Insert_VouchersDetails"

            Cmd.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@ToAccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@VoucherDescriptions", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@VoucherAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@TypeDoc", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@InvoiceNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@BankID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@PerTaxExp", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@TaxAmountExp", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@PromissoryID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@DocPromissoryID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@PromissoryStats", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@BankCardTypeID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@ComissCard", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@StatsPay", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@ComissPerTax", SqlDbType.Float).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@ComissTax", SqlDbType.Money).Direction = ParameterDirection.Input


            Cmd.Parameters(0).Value = TxtID.Text
            Cmd.Parameters(1).Value = TxtAccountNo.Text
            Cmd.Parameters(2).Value = TxtNote.Text
            Cmd.Parameters(3).Value = Clsmain.GetDisNo(TxtNet.Text)
            Cmd.Parameters(4).Value = CmbType.SelectedValue
            ' Val turns blank or non-numeric text into 0, so an empty invoice number, check number
            ' or tax field is saved as zero rather than failing.
            Cmd.Parameters(5).Value = Val(TxtInvoceNo.Text)

            ' A hidden cost-center combo means cost centers are not in use, and 0 is stored
            ' instead of whatever value the combo still holds.
            If CmbCostCenter.Visible = False Then
                Cmd.Parameters(6).Value = 0
            Else
                Cmd.Parameters(6).Value = CmbCostCenter.SelectedValue
            End If
            ' The bank is sent as the combo's list position, not its SelectedValue, so the stored
            ' number depends on the order in which the bank list was filled.
            Cmd.Parameters(7).Value = CmbBank.SelectedIndex
            Cmd.Parameters(8).Value = Val(TxtCheckNo.Text)
            Cmd.Parameters(9).Value = DtCheck.Text
            Cmd.Parameters(10).Value = Val(TxtPerTax.Text)
            Cmd.Parameters(11).Value = Val(TxtNetTax.Text)
            Cmd.Parameters(12).Value = TxtTaxNo.Text
            Cmd.Parameters(13).Value = 0
            Cmd.Parameters(14).Value = 0
            ' The string "False" is converted to the Bit parameter's false when the command runs.
            Cmd.Parameters(15).Value = "False"
            Cmd.Parameters(16).Value = 0
            Cmd.Parameters(17).Value = 0
            Cmd.Parameters(18).Value = 0
            Cmd.Parameters(19).Value = 0
            Cmd.Parameters(20).Value = 0



            RowAffected = Cmd.ExecuteNonQuery
            ' Commit happens before posting and notifications. Everything that follows works on
            ' the already saved voucher and cannot undo it.
            Tr.Commit()
            If RowAffected > 0 Then
                ' Document type "14" drives posting. When automatic posting is on for that type,
                ' the voucher is validated and posted immediately. Otherwise this happens only if
                ' a movement entry already exists for this document number, branch, financial year
                ' and type 14, which covers edits of vouchers posted earlier.
                If Clsmain.GetPostDoc("14") = True Then
                    ClsPoAcc.ValdationPostDoc("14", TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))
                Else
                    If Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtEntryNo.Text, "BranchID", BranchID, "FinancialID", ModAccounting.FinancialID, "GaneralType", "14").ToString <> "" Then
                        ClsPoAcc.ValdationPostDoc("14", TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))
                    End If
                End If

                Call BtnNew.Focus()
                TxtEntryNo.ReadOnly = True
                Call BTNENABLEDTRUE()
                ' On add, the action is logged with form code 32, the voucher list combo is
                ' refilled and the form moves to the last record. On edit, the log also records
                ' the amount and date captured by BTNEDITRECORD next to the new ones, and the
                ' current number is redisplayed.
                If X = False Then
                    Clsmain.SaveAllTransfer("إضافة سند صرف", 32, 0, TxtEntryNo.Text, BranchID)
                    Clsmain.FILLCOMBOBOXVOUVHAERSUSER8("AllVouchers", "VoucherCode", "VoucherID", "BranchID", BranchID, "FrmValueVoucher", "0", LisNo, TxtEntryNo.Text, PermissionString)
                    Call BTNLASTRECORD()
                Else
                    Clsmain.SaveAllTransferDoc("تعديل سند صرف", 32, 1, TxtEntryNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtNet.Text), "2", "2", DateBefer, DTInvoice.Text)
                    LisNo.Text = TxtEntryNo.Text
                    Call ListNoShow()
                End If

                ' Notifications use settings code "22", which is separate from posting type "14"
                ' and log code 32. Both senders swallow their own errors, so a failed notice never
                ' affects the saved voucher.
                SendMobile("22")
                SendEmails("22")
                GetBalanceAcc()
                BtnNew.Focus()

            End If

        Catch ex As Exception
            ' Any exception before commit undoes the delete and inserts. The error itself is
            ' swallowed, and the user sees no message.
            Tr.Rollback()
        End Try
        ' These run after both the success path and the rollback path to release the command and
        ' connection.
        Cmd.Dispose()
        Cn.Close()

    End Sub

    Private Sub LblGaidNo_Click(sender As Object, e As EventArgs) Handles LblGaidNo.Click
        ' A value of "0" means no journal entry is linked. Otherwise permission 44 is required to
        ' open the entry form on that document number, inside the same MDI parent.
        If LblGaidNo.Text <> "0" Then

            If ClsPer.HasPermission(PermissionString, 44) = False Then Exit Sub

            Dim VouchersDetails As New FrmMovementsEntry
            VouchersDetails.DocNoR = LblGaidNo.Text
            VouchersDetails.MdiParent = Me.MdiParent
            VouchersDetails.Show()
        End If
    End Sub

    Private Sub LblUserNo_Click(sender As Object, e As EventArgs) Handles LblUserNo.Click
        ' Opens the per-user transaction report filtered to form type 32 and this voucher number,
        ' gated by permission 477.
        If LblUserNo.Text <> "0" Then

            If ClsPer.HasPermission(PermissionString, 477) = False Then Exit Sub

            Dim VouchersDetails As New FrmReportOfAllTransUser
            VouchersDetails.FrmTypeID = "32"
            VouchersDetails.FrmInINo = TxtEntryNo.Text
            VouchersDetails.MdiParent = Me.MdiParent
            VouchersDetails.Show()
        End If
    End Sub


    ''' <summary>
    ''' Sends an HTML summary of the voucher when the matching auto-email setting for document code
    ''' Frm allows it. The function has no declared return type, and its result is never used.
    ''' </summary>
    Public Function SendEmails(Frm As String)
        Try


            ' Only the literal "False" stops sending. Any other value returned for the setting,
            ' including an empty one, lets the email go out.
            If X = False Then
                If Clsmain.GetEnter4("MainDataDefault", "AddEmailAuto", "MDDCode", Frm) = "False" Then
                    Exit Function
                End If
            ElseIf X = True Then
                If Clsmain.GetEnter4("MainDataDefault", "UpdateEmailAuto", "MDDCode", Frm) = "False" Then
                    Exit Function
                End If
            End If


            Dim BodyHtml As String = ""
            Dim Message As New Net.Mail.MailMessage()
            If X = False Then
                Message.Subject = "إضافة سند صرف"
            Else
                Message.Subject = "تعديل سند صرف"
            End If
            BodyHtml = BodyHtml & "<table border=1 bgcolor=oldlace   >" & "<tr> <th align=Center  > نوع المستند </th><th align=Center > سند صرف </th></tr>"
            ' Branch and account names are looked up by code at send time, while the other cells
            ' are copied as displayed on the form. After an edit, the email therefore shows the
            ' new values.
            BodyHtml += "<tr><td align=Center> اسم الفرع </td><td align=Center>" & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID) & "</td>"
            BodyHtml += "<tr><td align=Center > رقم السند </td><td align=Center>" & TxtEntryNo.Text & "</td>"
            BodyHtml += "<tr><td align=Center> تاريخ السند </td><td align=Center>" & DTInvoice.Text & "  " & TxtTime.Text & "</td>"
            BodyHtml += "<tr><td align=Center> نوع السند </td><td align=Center>" & CmbType.Text & "</td>"

            BodyHtml += "<tr><td align=Center> اسم الحساب </td><td align=Center>" & Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", TxtAccountNo.Text) & "</td>"
            BodyHtml += "<tr><td align=Center> الصندوق او البنك </td><td align=Center>" & CmbAccountNameD.Text & "</td>"

            BodyHtml += "<tr><td align=Center> التفاصيل </td><td align=Center>" & TxtNote.Text & "</td>"

            BodyHtml += "<tr><td align=Center> مبلغ الضريبة </td><td align=Center>" & Clsmain.GetDis(Val(TxtNetTax.Text)) & "</td>"

            BodyHtml += "<tr><td align=Center> مبلغ السند </td><td align=Center>" & Clsmain.GetDis(Val(TxtNet.Text)) & "</td>"

            BodyHtml += "<tr><td align=Center> رصيد الحساب </td><td align=Center>" & TxtBalanceFrom.Text & "</td>"
            BodyHtml += "<tr><td align=Center> أسم المستخدم </td><td align=Center>" & UserNameEnter & "</td>"
            BodyHtml += "<tr><td align=Center> رقم القيد </td><td align=Center>" & LblGaidNo.Text & "</td>"

            BodyHtml += "</table>"
            ' The table is attached as an HTML alternate view, not as the message body.
            ' SendGoogleEmail receives the message with an empty second argument.
            Dim plainView As Net.Mail.AlternateView = Net.Mail.AlternateView.CreateAlternateViewFromString(BodyHtml, Nothing, System.Net.Mime.MediaTypeNames.Text.Html)

            Message.AlternateViews.Add(plainView)
            Clsmain.SendGoogleEmail(Message, "")
            plainView.Dispose()
        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' Sends a short SMS to the branch's mobile number when auto-SMS is enabled for document code
    ''' Frm in the current add or edit mode.
    ''' </summary>
    Public Function SendMobile(Frm As String)
        Try
            Dim Validted As String = ""
            'AddSMSAuto	AddEmailAuto	UpdateSMSAuto	UpdateEmailAuto
            Dim Msg1 As String = ""
            Dim BranchMobile As String = ""
            If X = False Then
                ' GetCount5 counts settings rows where the chosen column is "True" for this code.
                ' A count of 0, or a non-numeric result that Val reads as 0, disables the SMS.
                Validted = Clsmain.GetCount5("MainDataDefault", "AddSMSAuto", "True", "MDDCode", Frm)
            ElseIf X = True Then
                Validted = Clsmain.GetCount5("MainDataDefault", "UpdateSMSAuto", "True", "MDDCode", Frm)
            End If
            If Val(Validted) = 0 Then
                Exit Function
            End If
            ' The mobile number is read from the branch row with BWType "0". A blank number ends
            ' the method quietly.
            BranchMobile = Clsmain.GetEnter6("BranchsAndWarehouse", "BWMobile", "BWType", "0", "BWCode", BranchID)
            If BranchMobile = "" Then
                Exit Function
            End If
            If X = False Then
                ' The message holds the account name, the raw TxtNet text and CurrCode. The amount
                ' is not run through GetDis here, unlike in the email.
                Msg1 = "إضافة سند صرف :" & vbCrLf & Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", TxtAccountNo.Text) & vbCrLf & " مبلغ السند " & TxtNet.Text & " " & CurrCode
            ElseIf X = True Then
                Msg1 = "تعديل سند صرف :" & vbCrLf & Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", TxtAccountNo.Text) & vbCrLf & " مبلغ السند " & TxtNet.Text & " " & CurrCode
            End If
            Clsmain.SendMobile(Clsmain.CheckMobileCustomer(BranchMobile), Msg1, "C")
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' The displayed voucher list is reloaded before the record count is refreshed, so the count
    ''' reflects the reloaded data.
    ''' </summary>
    Sub ListNoShow()
        Call LoadDispayInvoices()
        Call RecordCount()
    End Sub

    ''' <summary>
    ''' Prepares the form for editing. A voucher must be loaded, identified by a non-empty entry
    ''' number. Users without permission 581 must pass a PIN dialog, and a result P of 0 cancels.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If TxtEntryNo.Text = "" Then

            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If

        If ClsPer.HasPermission(PermissionString, 581) = False Then

            Dim fr As New FrmConfimPasswordPIN
            fr.ShowDialog()
            If fr.P = 0 Then
                Exit Sub
            End If

        End If


        ' This flag switches the next SaveRecord into delete-and-reinsert mode and switches
        ' SendEmails and SendMobile to their update settings and wording.
        X = True


        Call BtnEnableFalse()
        ' The pre-edit date and amount are captured here so that SaveRecord can log
        ' before-and-after values once the edit is saved.
        DateBefer = DTInvoice.Text
        AmountBefer = TxtNet.Text
    End Sub

End Class
