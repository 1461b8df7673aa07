' Saves a promissory voucher and sends notifications about it. It also prepares the form for
' editing, validates input before saving, and handles a few key and click events. SaveRecord
' writes the header through Insert_AllVouchers and then one detail row per grid row through
' Insert_VouchersDetails, all in one transaction. When X is True, it first deletes the stored
' voucher and re-inserts it under the same ID and entry number. BTNEDITRECORD must run before an
' edit save: it sets X and records DateBefer, AmountBefer and RecordBefer, which SaveRecord passes
' to SaveAllTransferDoc after the commit.
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports BasicData

Partial Public Class FrmPromissoryVouchers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One connection, one transaction and one command are shared by three stored procedures;
    ''' Parameters.Clear is called before each procedure, and every value is then set by index, so
    ''' the order of the Add calls must match the indexes used.
    ''' </summary>
    Public Sub SaveRecord()
        Dim CN As New SqlConnection
        CN.ConnectionString = SqlConstring
        If CN.State = ConnectionState.Closed Then CN.Open()
        Dim tr As SqlTransaction
        Dim cmd As New SqlCommand
        cmd.Connection = CN
        ' The transaction starts before any command runs, so the delete, the header insert and
        ' every detail insert are committed together or rolled back together by the Catch block.
        tr = CN.BeginTransaction
        cmd.Transaction = tr
        cmd.CommandType = CommandType.StoredProcedure
        Dim InsertAll1 As Integer

        Try
            ' With X True the old voucher is deleted by TxtID and control jumps to Salah, skipping
            ' Startt; TxtID and TxtEntryNo keep their values, so the record is re-created under
            ' the same numbers. A non-numeric TxtID makes CInt throw, which ends in rollback.
            If X Then
                cmd.Parameters.Clear()
                cmd.CommandText = "Delete_Vouchaers"
                cmd.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd.Parameters(0).Value = CInt(TxtID.Text)
                InsertAll1 = cmd.ExecuteNonQuery
                GoTo Salah
            End If
            If X Then GoTo Salah
' Startt takes a fresh VoucherID from MaxRecord2. The entry number is regenerated only when
' TxtEntryNo is read-only, so a number the user typed is kept. The retry at the empty-insert check
' also jumps back here.
Startt:
            TxtID.Text = MaxRecord2("AllVouchers", "VoucherID")
            If TxtEntryNo.ReadOnly = True Then TxtEntryNo.Text = MaxRecord8("AllVouchers", "VoucherCode", "BranchID", BranchID, "FinancialID", FinancialID, "FrmValueVoucher", 3)
Salah:
            cmd.Parameters.Clear()
            cmd.CommandText = "Insert_AllVouchers"
            cmd.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(0).Value = TxtID.Text
            cmd.Parameters.Add("@VoucherCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(1).Value = TxtEntryNo.Text
            cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(2).Value = BranchID
            cmd.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' New records carry UserLoginID. When X is True and ChangeUserNo equals the text
            ' "True", UserOldNo is stored instead.
            If Not X Then
                cmd.Parameters(3).Value = UserLoginID
            Else
                If ChangeUserNo = "True" Then cmd.Parameters(3).Value = UserOldNo Else cmd.Parameters(3).Value = UserLoginID
            End If
            cmd.Parameters.Add("@FrmValueVoucher", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(4).Value = 3
            cmd.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(5).Value = DTInvoice.Text
            cmd.Parameters.Add("@DateHi ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The second date column is filled by ConvertDateCalendarH when CalnderID is 0 and by
            ' ConvertDateCalendarG for any other value, both from the same DTInvoice text.
            If CalnderID = 0 Then cmd.Parameters(6).Value = ConvertDateCalendarH(DTInvoice.Text) Else cmd.Parameters(6).Value = ConvertDateCalendarG(DTInvoice.Text)
            cmd.Parameters.Add("@DateVoucher ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The DateVoucher parameter receives the time text box, not a date.
            cmd.Parameters(7).Value = TxtTime.Text
            cmd.Parameters.Add("@FromAccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(8).Value = TxtAccountNo.Text
            cmd.Parameters.Add("@VoucherDetails", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters(9).Value = TxtNote.Text
            cmd.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters(10).Value = False
            cmd.Parameters.Add("@VoucherTotal", SqlDbType.Money).Direction = ParameterDirection.Input
            ' The stored total comes from TxtNet through GetDisNo; the grid rows are not summed
            ' here.
            cmd.Parameters(11).Value = GetDisNo(TxtNet.Text)
            cmd.Parameters.Add("@RefDocNo", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            cmd.Parameters(12).Value = TxtInvoceNo.Text
            cmd.Parameters.Add("@RefDocDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(13).Value = DtStartInstall.Text
            cmd.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(14).Value = FinancialID
            ' The salesman, tax-type, QR, UUID, hash, XML and upload fields are always written as
            ' fixed values: zero, empty text, DBNull or False, with ClearanceStatus set to True.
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

            InsertAll1 = cmd.ExecuteNonQuery

            ' If the header insert reports no rows and X is not True, it is retried from Startt
            ' with new numbers when numbering is automatic; otherwise the method returns before
            ' any details are written. With X True the details are written regardless.
            If InsertAll1 > 0 Then
            Else
                If Not X Then
                    If TxtEntryNo.ReadOnly = True Then GoTo Startt
                    Exit Sub
                End If
            End If
            ' The detail parameters are added once, and each row only overwrites their values
            ' before its own ExecuteNonQuery.
            cmd.Parameters.Clear()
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
            cmd.Parameters.Add("@PromissoryID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@DocPromissoryID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@PromissoryStats", SqlDbType.Bit).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@BankCardTypeID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ComissCard", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@StatsPay", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ComissPerTax", SqlDbType.Float).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@ComissTax", SqlDbType.Money).Direction = ParameterDirection.Input

            ' The grid's empty new-row placeholder is skipped. A cell whose Value is Nothing makes
            ' ToString throw, which rolls back the whole save.
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.IsNewRow = False Then
                    cmd.Parameters(0).Value = TxtID.Text
                    cmd.Parameters(1).Value = TxtAccountNo.Text
                    cmd.Parameters(2).Value = row.Cells("VoucherDescriptions").Value.ToString()
                    ' Val reads only the leading number, so a cell showing 1,500 stores 1 and text
                    ' that starts with letters stores 0.
                    cmd.Parameters(3).Value = Val(row.Cells("VoucherAmount").Value.ToString())
                    cmd.Parameters(4).Value = 1
                    cmd.Parameters(5).Value = 0
                    cmd.Parameters(6).Value = CmbCostCenter.SelectedValue
                    cmd.Parameters(7).Value = 0
                    cmd.Parameters(8).Value = row.Cells("CheckNo").Value.ToString()
                    cmd.Parameters(9).Value = row.Cells("CheckDate").Value.ToString()
                    cmd.Parameters(10).Value = 0
                    cmd.Parameters(11).Value = 0
                    cmd.Parameters(12).Value = ""
                    ' PromissoryID takes the voucher entry number, and DocPromissoryID takes the
                    ' row's CheckNo text. That parameter is typed Int, so a non-numeric check
                    ' number makes the execute fail.
                    cmd.Parameters(13).Value = TxtEntryNo.Text
                    cmd.Parameters(14).Value = row.Cells("CheckNo").Value.ToString()
                    cmd.Parameters(15).Value = row.Cells("PromissoryStats").Value.ToString()
                    cmd.Parameters(16).Value = 0
                    cmd.Parameters(17).Value = 0
                    cmd.Parameters(18).Value = 0
                    cmd.Parameters(19).Value = 0
                    cmd.Parameters(20).Value = 0
                    InsertAll1 = cmd.ExecuteNonQuery
                End If
            Next
            ' After commit, InsertAll1 holds the last detail row's result. If the grid had no data
            ' rows, it still holds the header insert's result.
            tr.Commit()
            ' The UI follow-up runs only on a positive result: the entry number is locked, the
            ' buttons are restored and the change is logged under code 217.
            If InsertAll1 > 0 Then
                TxtEntryNo.ReadOnly = True
                BTNENABLEDTRUE()
                If Not X Then
                    ' For a new voucher, the insert is logged, the voucher list in LisNo is
                    ' refilled including the new code, and the form moves to the last record.
                    SaveAllTransfer("إضافة سند أمر", 217, 0, TxtEntryNo.Text, BranchID)
                    FILLCOMBOBOXUSER8("AllVouchers", "VoucherCode", "VoucherID", "BranchID", BranchID, "FrmValueVoucher", "3", LisNo, TxtEntryNo.Text, PermissionString)
                    BTNLASTRECORD()
                Else
                    ' For an edit, the log receives the amount, row count and date captured by
                    ' BTNEDITRECORD alongside the current values, and the list is reloaded on the
                    ' saved entry number.
                    SaveAllTransferDoc("تعديل سند أمر", 217, 1, TxtEntryNo.Text, BranchID, GetDisNo(AmountBefer), GetDisNo(TxtNet.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                    LisNo.Text = TxtEntryNo.Text
                    ListNoShow()
                End If
                ' Both notifications look up their on/off switches in the MainDataDefault row
                ' whose MDDCode is "69".
                SendMobile("69")
                SendEmails("69")
                BtnNew.Focus()
                Beep()
            End If
        Catch ex As Exception
            ' Any failure rolls back every statement in the transaction without showing a message;
            ' the command and connection are still closed afterwards.
            tr.Rollback()
        End Try
        cmd.Dispose()

        CN.Close()
    End Sub

    ''' <summary>
    ''' Return moves focus to the save button. Ctrl opens FrmSearchData modally with Frm "1" and
    ''' copies its NOR into the cost-center selection; On Error Resume Next ignores any failure in
    ''' that assignment.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Return
                BtnSave.Focus()
                Exit Sub
            Case Keys.ControlKey
                Dim FrmSearchData As New FrmSearchData With {
                    .Frm = "1"
                }
                FrmSearchData.ShowDialog()
                CmbCostCenter.SelectedValue = FrmSearchData.NOR
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Opens the per-user transaction report for this document, using form type 217, the same code
    ''' used when logging saves. Nothing happens when the label reads "0" or permission 477 is
    ''' missing.
    ''' </summary>
    Private Sub LblUserNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblUserNo.Click
        If LblUserNo.Text = "0" Then Exit Sub
        If Not HasPermission(PermissionString, 477) Then Exit Sub
        Dim FrmReportOfAllTransUser As New FrmReportOfAllTransUser With {
            .FrmTypeID = 217,
            .FrmInINo = TxtEntryNo.Text,
            .MdiParent = MdiParent
        }
        FrmReportOfAllTransUser.Show()
    End Sub

    ''' <summary>
    ''' Chooses the AddEmailAuto or UpdateEmailAuto switch depending on X, and a value of "False"
    ''' skips the mail. Any runtime error jumps to Salah, so a failed send never disturbs the
    ''' already committed voucher. The function returns no value.
    ''' </summary>
    Public Function SendEmails(ByVal Frm As String)
        On Error GoTo Salah
        If Not X Then
            If GetEnter4("MainDataDefault", "AddEmailAuto", "MDDCode", Frm) = "False" Then GoTo Salah
        ElseIf X Then
            If GetEnter4("MainDataDefault", "UpdateEmailAuto", "MDDCode", Frm) = "False" Then GoTo Salah
        End If
        Dim body As String = ""
        Dim MyMailMessage As MailMessage
        MyMailMessage = New MailMessage()
        If Not X Then
            MyMailMessage.Subject = "إضافة سند أمر"
        Else
            MyMailMessage.Subject = "تعديل سند أمر"
        End If
        'Start Table
        body += "<table border=1 bgcolor=oldlace   ><tr> <th align=Center  > نوع المستند </th><th align=Center > سند أمر </th></tr>"

        'Enter Record
        body += "<tr><td align=Center> اسم الفرع </td><td align=Center>" & GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID) & "</td>"
        ' Each row is a label cell and a value cell, and the values are concatenated into the HTML
        ' as they are.
        body += "<tr><td align=Center> رقم السند </td><td align=Center>" & TxtEntryNo.Text & "</td>"
        body += "<tr><td align=Center> تاريخ السند </td><td align=Center>" & DTInvoice.Text + "  " + TxtTime.Text & "</td>"
        body += "<tr><td align=Center> اسم الحساب </td><td align=Center>" & GetEnter4("TreeAccount", "AccName", "AccID", TxtAccountNo.Text) & "</td>"
        body += "<tr><td align=Center> التفاصيل </td><td align=Center>" & TxtNote.Text & "</td>"
        ' The amount is passed through Val before GetDis formats it, so only its leading number is
        ' shown.
        body += "<tr><td align=Center> مبلغ السند </td><td align=Center>" & GetDis(Val(TxtNet.Text)) & "</td>"
        body += "<tr><td align=Center> عدد الاقساط </td><td align=Center>" & Val(TxtInstallNo.Text) & "</td>"
        body += "<tr><td align=Center> بداية الاستحقاق </td><td align=Center>" & DtStartInstall.Text & "</td>"
        body += "<tr><td align=Center> أسم المستخدم </td><td align=Center>" & UserNameEnter & "</td>"

        'End table
        body += "</table>"
        ' The body is attached as an HTML alternate view rather than through the message's Body
        ' property, and the view is disposed after SendGoogleEmail returns.
        Dim MyView = AlternateView.CreateAlternateViewFromString(body, Nothing, System.Net.Mime.MediaTypeNames.Text.Html)

        MyMailMessage.AlternateViews.Add(MyView)

        SendGoogleEmail(MyMailMessage, "")
        MyView.Dispose()
Salah:
    End Function

    ''' <summary>
    ''' GetCount5 counts MainDataDefault rows whose add or update SMS switch is "True" for this
    ''' code, and a count of zero skips the SMS. The recipient is the branch's mobile number from
    ''' the BWType "0" row, and an empty number also skips. The message lists the account name,
    ''' amount with CurrCode, and installment count; errors are swallowed by On Error.
    ''' </summary>
    Public Function SendMobile(ByVal Frm As String)
        On Error GoTo Salah

        Dim SMS As String = ""
        Dim Body As String = ""
        Dim Mobile As String = ""

        If Not X Then
            SMS = GetCount5("MainDataDefault", "AddSMSAuto", "True", "MDDCode", Frm)
        ElseIf X Then
            SMS = GetCount5("MainDataDefault", "UpdateSMSAuto", "True", "MDDCode", Frm)
        End If

        If Val(SMS) = 0 Then Exit Function

        Mobile = GetEnter6("BranchsAndWarehouse", "BWMobile", "BWType", "0", "BWCode", BranchID)
        If Mobile = "" Then Exit Function
        If Not X Then
            Body = "إضافة سند أمر :" & vbNewLine & GetEnter4("TreeAccount", "AccName", "AccID", TxtAccountNo.Text) & vbNewLine & " مبلغ السند " & TxtNet.Text & " " & CurrCode & vbNewLine & " عدد الأقساط " & Val(TxtInstallNo.Text)
        ElseIf X Then
            Body = "تعديل سند أمر :" & vbNewLine & GetEnter4("TreeAccount", "AccName", "AccID", TxtAccountNo.Text) & vbNewLine & " مبلغ السند " & TxtNet.Text & " " & CurrCode & vbNewLine & " عدد الأقساط " & Val(TxtInstallNo.Text)
        End If

        Clsmain.SendMobile(CheckMobileCustomer(Mobile), Body, "C")
Salah:
    End Function

    ''' <summary>
    ''' Reloads the displayed invoices before recounting, so the count reflects the refreshed list.
    ''' </summary>
    Public Sub ListNoShow()
        LoadDispayInvoices()
        RecordCount()
    End Sub
    ''' <summary>
    ''' Editing is refused when no entry number is shown, or when CountInstallPayment reports any
    ''' paid installment in LblPayCountNo. Users without permission 581 must pass the PIN dialog,
    ''' and a P of 0 cancels. On success X becomes True and the current date, amount and grid row
    ''' count are captured for the later edit log.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If TxtEntryNo.Text = "" Then
            MessageBox.Show(GetMsg("SelectEditDocN"), GetMsg("HeaderRepN"))
            Exit Sub
        End If
        FillGridAdju()
        CountInstallPayment()
        If Val(LblPayCountNo.Text) <> 0 Then
            MessageBox.Show(GetMsg("DeletePromissTransfer"), GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If Not HasPermission(PermissionString, 581) Then
            Dim FrmConfimPasswordPIN As New Classes.FrmConfimPasswordPIN()
            FrmConfimPasswordPIN.ShowDialog()
            If FrmConfimPasswordPIN.P = 0 Then Exit Sub
        End If
        X = True
        BtnEnableFalse()
        ReasOnlyDataGrid()
        DateBefer = DTInvoice.Text
        AmountBefer = TxtNet.Text
        RecordBefer = DGVINVOICE.Rows.Count
        ' A voucher linked to a reference invoice number other than 0 cannot have its total
        ' changed.
        If Val(TxtInvoceNo.Text) <> 0 Then TxtNet.Enabled = False
    End Sub
    ''' <summary>
    ''' The result starts as True, and each check shows its message and returns False, so only the
    ''' first failing check is reported.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True
        ' A numeric entry number is also required because the duplicate-invoice query below
        ' concatenates it directly into SQL.
        If Not IsNumeric(TxtEntryNo.Text) Then
            MessageBox.Show(GetMsg("SelectDocNoN"), GetMsg("HeaderRepN"))
            TxtEntryNo.Focus()
            Return False
        End If
        If TxtAccountNo.Text.Trim = "" Then
            MessageBox.Show(GetMsg("TxtAccountNameN"), GetMsg("HeaderRepN"))
            TxtAccountNo.Focus()
            Return False
        End If
        If Val(TxtNet.Text) <= 0 Then
            MessageBox.Show(GetMsg("AddAmounDocN"), GetMsg("HeaderRepN"))
            TxtNet.Focus()
            Return False
        End If
        If GetEnter8("ProviderCustomers", "PcStatus", "AccID", TxtAccountNo.Text, "BranchID", BranchID, "FrmValueCust", "0") = "False" Then
            MessageBox.Show(GetMsg("CustomerNotActive"), GetMsg("HeaderRepN"))
            TxtAccountNo.Focus()
            Return False
        End If
        If Not IsDate(DTInvoice.Text) Then
            DTInvoice.Focus()
            Return False
        Else
            ' The invoice date and the financial-year bounds are compared as text, so the range
            ' check depends on both sides using the same date format.
            If DTInvoice.Text > GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or DTInvoice.Text < GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
                MessageBox.Show(GetMsg("DateNotInYearN"), GetMsg("HeaderRepN"))
                DTInvoice.Focus()
                Return False
            End If
        End If
        ' The installment rows must add up exactly to the net amount; for example, three rows of
        ' 100 pass against 300 but fail against 250.
        If Val(SUMTotal()) <> Val(TxtNet.Text) Then
            MessageBox.Show(GetMsg("NoeEqelPormissory"), GetMsg("HeaderRepN"))
            Return False
        End If
        If CheckZero() Then
            MessageBox.Show(GetMsg("PormissoryLossThanZero"), GetMsg("HeaderRepN"))
            Return False
        End If
        ' When a reference invoice is given, MaxAccount finds another promissory voucher
        ' (FrmValueVoucher 3) in the same branch and year with the same invoice and account,
        ' excluding this entry number. A result other than "0" is that voucher's code and blocks
        ' the save. Single quotes in the text values are doubled.
        If TxtInvoceNo.Text.Trim <> "" Then
            Dim strno As String = MaxAccount("Select VoucherCode from AllVouchers where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValueVoucher=3 and RefDocNo=N'" & TxtInvoceNo.Text.Replace("'", "''") & "' and FromAccID=N'" & TxtAccountNo.Text.Replace("'", "''") & "' and VoucherCode<>" & TxtEntryNo.Text & "")
            If strno <> "0" Then
                MessageBox.Show(GetMsg("InvoicePromissory") & " : " & strno, GetMsg("HeaderRepN"))
                TxtInvoceNo.Focus()
                Return False
            End If
        End If

        ' A manually typed entry number, shown by an editable field, must not already exist for
        ' promissory vouchers in this branch and financial year.
        If Not TxtEntryNo.ReadOnly Then
            If GetCount9("AllVouchers", "FrmValueVoucher", 3, "BranchID", BranchID, "FinancialID", FinancialID, "VoucherCode", TxtEntryNo.Text) <> "0" Then
                MessageBox.Show(GetMsg("NoFoundDocN"), GetMsg("HeaderRepN"))
                TxtEntryNo.Focus()
                Return False
            End If
        End If

        ' A cost center is required only when SelectCostCenterID is "True"; a selection of "0"
        ' counts as none.
        If SelectCostCenterID = "True" And CmbCostCenter.SelectedValue = "0" Then
            MessageBox.Show(GetMsg("SelectCostCenter"), GetMsg("HeaderRepN"))
            CmbCostCenter.Focus()
            Return False
        End If

    End Function

    ''' <summary>
    ''' The button only delegates, so the permission, payment and PIN checks all live in
    ''' BTNEDITRECORD.
    ''' </summary>
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub
End Class
