' Handles saving, deleting, resetting and notifying for composite receipt vouchers whose lines
' live in the DGVINVOICE grid. The shared flag X selects the mode: NEWRECORD1 sets it False for a
' new voucher, and when it is True SaveRecord replaces the stored voucher under the same TxtID.
' SaveRecord and DeleteRecord each open their own connection and run their stored procedures
' inside one SqlTransaction. Journal posting, the audit trail, refreshing the voucher list and
' notifications run only after commit. SendEmails reads the same form fields and X, so it must run
' after a save has settled the final entry number.
Imports System.Data.SqlClient
Imports BasicData
Imports Classes
Imports System.Math
Imports System.ComponentModel
Imports Accounting.PointOfSales
Imports System.Drawing.Drawing2D
Partial Public Class FrmReceiptVouchersComposite
    Inherits Form

    ''' <summary>
    ''' Prepares the form for a new voucher. It fetches the next VoucherID and the next VoucherCode,
    ''' the latter scoped to the current branch, financial year and voucher form type 1, and stamps
    ''' the current time and dates. Any exception is swallowed, so a failed lookup leaves the fields
    ''' partly reset.
    ''' </summary>
    Private Sub NEWRECORD1()
        Try
            ' Marks the form as holding a new record, which steers SaveRecord away from its
            ' delete-and-reinsert path and makes SendEmails use the "add" settings.
            X = False
            TxtID.Text = MaxRecord2("AllVouchers", "VoucherID")
            TxtEntryNo.Text = MaxRecord8("AllVouchers", "VoucherCode", "BranchID", BranchID, "FinancialID", FinancialID, "FrmValueVoucher", 1)

            TxtTime.Text = Format(Now, "HH:mm")
            ' Leaves the entry number editable; SaveRecord regenerates it only while the box is
            ' read-only.
            TxtEntryNo.ReadOnly = False
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            DtCheck.Text = Format(Now, "yyyy/MM/dd")
            DTSalesman.Text = Format(Now, "yyyy/MM/dd")
            BtnEnableFalse()
            CmbAccountNameFrom.Text = ""
            CmbAccountNameFrom.SelectedValue = "0"
            TxtID.Focus()
            TxtEntryNo.SelectAll()
            TxtInvoceNo.Text = ""
            ' A salesman value of 0 also makes SaveRecord send an empty RefDocDate.
            CmbNameSalesman.SelectedValue = 0
            SalesManEnab()
            PostGaid(UserLoginID)
            ChAddTax.Checked = False
            GetChAddTax()
            ' Resets each grid line's invoice link to 0 rather than clearing the rows.
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                row.Cells("InvoiceNo").Value = 0
            Next

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Blanks the form's inputs and zeroes the info labels. For Each over Controls visits only the
    ''' form's direct children, so fields inside containers are reset by the explicit lines below
    ''' and by ClearText.
    ''' </summary>
    Private Sub CLEARDATA()
        Dim ctr As Control
        For Each ctr In Controls
            If TypeOf ctr Is TextBox Or TypeOf ctr Is ComboBox Then
                ctr.Text = ""
            End If
        Next
        CmbAccountNameTo.Text = ""
        TxtAccountNo.Text = ""
        ClearText()
        LblID.Text = 0
        LblCountNo.Text = 0
        LblCopyNo.Text = 0
        LblBalance.Text = 0
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Runs Validations before SaveRecord; when validation fails nothing is written.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() Then
            SaveRecord()
        End If
    End Sub
    ''' <summary>
    ''' Asks for confirmation, then requires permission 581 or a successful PIN dialog before
    ''' deleting; fr.P = 0 from the dialog cancels the delete.
    ''' </summary>
    Private Sub DELETERECORDmESSGE()

        ' An empty TxtID means no voucher is loaded, so the user is only told to select one.
        If TxtID.Text <> "" Then
            Dim Reply As Integer
            Reply = MessageBox.Show(GetMsg("DeleteDocN"), GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If Reply = vbYes Then
                If Not HasPermission(PermissionString, 581) Then
                    Dim fr As New FrmConfimPasswordPIN
                    fr.ShowDialog()
                    If fr.P = 0 Then
                        Exit Sub
                    End If
                End If
                DeleteRecord()
            Else
                Exit Sub
            End If
        Else
            MessageBox.Show(GetMsg("SelectDeleteDocN"), GetMsg("HeaderRepN"))
        End If
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
    ''' <summary>
    ''' Deletes the loaded voucher and its journal data in one transaction. MoveID and CountGaid are
    ''' read before the transaction opens, and they decide whether the whole journal movement or
    ''' only this document's lines inside it are removed.
    ''' </summary>
    Private Sub DeleteRecord()
        ' Looks up the journal movement for this entry number, branch and financial year under
        ' general type 15; an empty result means the voucher was never posted, so no journal rows
        ' are touched.
        Dim MoveID As String = GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtEntryNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", CStr(15)).ToString
        Dim CountGaid As String = GetCountGaid(MoveID, BranchID, FinancialID, TxtEntryNo.Text, 15)
        Dim i As Integer
        Dim tran As SqlTransaction
        Dim objConnection As New SqlConnection
        objConnection.ConnectionString = SqlConstring
        objConnection.Open()
        Dim objCommand As New SqlCommand
        objCommand.Connection = objConnection
        tran = objConnection.BeginTransaction()
        objCommand.Transaction = tran
        objCommand.CommandType = CommandType.StoredProcedure
        Try
            objCommand.Parameters.Clear()
            objCommand.CommandText = "Delete_Vouchaers"
            objCommand.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
            objCommand.Parameters(0).Value = CInt(TxtID.Text)
            ' The voucher itself is always deleted first, keyed by TxtID.
            i = objCommand.ExecuteNonQuery

            If MoveID <> "" Then
                ' When CountGaid is "0" the whole movement is dropped. Otherwise only the detail
                ' rows matching MoveID, this DocNo and type 15 are removed, leaving the movement's
                ' other entries in place.
                If CountGaid = "0" Then
                    objCommand.Parameters.Clear()
                    objCommand.CommandText = "Delete_MoveGaid"
                    objCommand.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    objCommand.Parameters(0).Value = CInt(MoveID)
                    i = objCommand.ExecuteNonQuery
                Else
                    'Delete MoveGaidDetail
                    objCommand.Parameters.Clear()
                    objCommand.CommandText = "Delete_MoveGaidDetail"
                    objCommand.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    objCommand.Parameters.Add("@DocNo ", SqlDbType.Int).Direction = ParameterDirection.Input
                    objCommand.Parameters.Add("@GT ", SqlDbType.Int).Direction = ParameterDirection.Input

                    objCommand.Parameters(0).Value = CInt(MoveID)
                    objCommand.Parameters(1).Value = TxtEntryNo.Text
                    objCommand.Parameters(2).Value = 15
                    i = objCommand.ExecuteNonQuery
                End If
            End If

            'Commit Transaction
            tran.Commit()
            If MoveID <> "" Then
                ' Runs after commit and only when a shared movement survived, so it works on the
                ' reduced set of detail rows.
                If CountGaid <> "0" Then UPDATERECORDGAIDDEBITORCREDIT(MoveID)
            End If
            ' Writes the audit-trail entry for the delete under form type 33, which the file's own
            ' comment marks as the receipt voucher, with the old net amount and line count.
            SaveAllTransferDoc("حذف سند قبض", 33, 2, TxtEntryNo.Text, BranchID, GetDisNo(TxtNet.Text), 0, DGVINVOICE.Rows.Count, 0, DTInvoice.Text, "")
            ' Reloads the voucher-number list so the deleted code disappears, then moves the form
            ' to the last remaining record.
            FILLCOMBOBOXUSER8("AllVouchers", "VoucherCode", "VoucherID", "BranchID", BranchID, "FrmValueVoucher", "1", LisNo, "", PermissionString)
            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
            ' Any failure in the procedures or the follow-up steps rolls back. The follow-up steps
            ' run after Commit, so an error there reaches Rollback on an already committed
            ' transaction.
            tran.Rollback()
        End Try
        objCommand.Dispose()
        objConnection.Close()
    End Sub
    ''' <summary>
    ''' Writes the header through Insert_AllVouchers and then one Insert_VouchersDetails call per
    ''' grid row, all in one transaction. Posting, audit logging and notifications follow only when
    ''' the last insert reported affected rows.
    ''' </summary>
    Public Sub SaveRecord()
        Dim i As Integer
        Dim objConnection As New SqlConnection
        objConnection.ConnectionString = SqlConstring
        If objConnection.State = ConnectionState.Closed Then objConnection.Open()
        Dim tran As SqlTransaction
        Dim objCommand As New SqlCommand
        objCommand.Connection = objConnection
        tran = objConnection.BeginTransaction()
        objCommand.Transaction = tran
        objCommand.CommandType = CommandType.StoredProcedure
        Try
            ' In edit mode the stored voucher is deleted first and reinserted under the same
            ' TxtID, so the saved voucher always matches the current grid.
            If X = True Then
                'حذف الاصناف التالفة عند التعديل
                objCommand.Parameters.Clear()
                objCommand.CommandText = "Delete_Vouchaers"
                objCommand.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
                objCommand.Parameters(0).Value = CInt(TxtID.Text)
                i = objCommand.ExecuteNonQuery
            End If
            If X <> True Then
' Jump target for retrying a new voucher's header insert. It fetches a fresh VoucherID, and a
' fresh VoucherCode when the entry number is read-only, then tries again.
AddAgain:
                TxtID.Text = MaxRecord2("AllVouchers", "VoucherID")
                If TxtEntryNo.ReadOnly = True Then
                    TxtEntryNo.Text = MaxRecord8("AllVouchers", "VoucherCode", "BranchID", BranchID, "FinancialID", FinancialID, "FrmValueVoucher", 1)
                End If
            End If
            objCommand.Parameters.Clear()
            objCommand.CommandText = "Insert_AllVouchers"
            objCommand.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
            objCommand.Parameters(0).Value = TxtID.Text
            objCommand.Parameters.Add("@VoucherCode", SqlDbType.Int).Direction = ParameterDirection.Input
            objCommand.Parameters(1).Value = TxtEntryNo.Text
            objCommand.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            objCommand.Parameters(2).Value = BranchID
            objCommand.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' A new voucher records the logged-in user. An edit keeps the previous user
            ' (UserOldNo) only when ChangeUserNo is the string "True".
            If X = False Then
                objCommand.Parameters(3).Value = UserLoginID
            Else
                If ChangeUserNo = "True" Then
                    objCommand.Parameters(3).Value = UserOldNo
                Else
                    objCommand.Parameters(3).Value = UserLoginID
                End If
            End If
            objCommand.Parameters.Add("@FrmValueVoucher", SqlDbType.Int).Direction = ParameterDirection.Input
            objCommand.Parameters(4).Value = 1 'سند قبض
            objCommand.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            objCommand.Parameters(5).Value = DTInvoice.Text
            objCommand.Parameters.Add("@DateHi ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The second date column holds the other calendar. CalnderID 0 converts with
            ' ConvertDateCalendarH, and any other value converts with ConvertDateCalendarG.
            If CalnderID = 0 Then
                objCommand.Parameters(6).Value = ConvertDateCalendarH(DTInvoice.Text)
            Else
                objCommand.Parameters(6).Value = ConvertDateCalendarG(DTInvoice.Text)
            End If

            objCommand.Parameters.Add("@DateVoucher ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            objCommand.Parameters(7).Value = TxtTime.Text

            objCommand.Parameters.Add("@FromAccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The header account parameter takes its value from CmbAccountNameTo, the box or bank
            ' combo, while each line's account comes from the grid.
            objCommand.Parameters(8).Value = CmbAccountNameTo.SelectedValue
            objCommand.Parameters.Add("@VoucherDetails", SqlDbType.NText).Direction = ParameterDirection.Input
            objCommand.Parameters(9).Value = TxtNote.Text
            objCommand.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            objCommand.Parameters(10).Value = False
            objCommand.Parameters.Add("@VoucherTotal", SqlDbType.Money).Direction = ParameterDirection.Input
            ' GetDisNo turns the displayed net total into the numeric value stored as the voucher
            ' total.
            objCommand.Parameters(11).Value = GetDisNo(TxtNet.Text)

            objCommand.Parameters.Add("@RefDocNo", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            objCommand.Parameters(12).Value = TxtSalesmanNo.Text
            objCommand.Parameters.Add("@RefDocDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' Without a selected salesman, the reference date is stored empty instead of the date
            ' picker's value.
            If CmbNameSalesman.SelectedValue = 0 Then
                objCommand.Parameters(13).Value = ""
            Else
                objCommand.Parameters(13).Value = DTSalesman.Text
            End If
            objCommand.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            objCommand.Parameters(14).Value = FinancialID
            objCommand.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            objCommand.Parameters(15).Value = CmbNameSalesman.SelectedValue
            objCommand.Parameters.Add("@InvoiceTypeTax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The tax, QR, UUID, XML and GAZT fields are sent as fixed empty or default values for
            ' this voucher type.
            objCommand.Parameters(16).Value = ""
            objCommand.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            objCommand.Parameters(17).Value = DBNull.Value
            objCommand.Parameters.Add("@UUID", SqlDbType.UniqueIdentifier).Direction = ParameterDirection.Input
            objCommand.Parameters(18).Value = DBNull.Value
            objCommand.Parameters.Add("@InvCountType", SqlDbType.Int).Direction = ParameterDirection.Input
            objCommand.Parameters(19).Value = 0

            objCommand.Parameters.Add("@InvHashXml", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            objCommand.Parameters(20).Value = ""
            objCommand.Parameters.Add("@Invoicexml", SqlDbType.NText).Direction = ParameterDirection.Input
            objCommand.Parameters(21).Value = ""
            objCommand.Parameters.Add("@InvQrCode", SqlDbType.NText).Direction = ParameterDirection.Input
            objCommand.Parameters(22).Value = ""
            objCommand.Parameters.Add("@UploadGAZT", SqlDbType.Bit).Direction = ParameterDirection.Input
            objCommand.Parameters(23).Value = False
            objCommand.Parameters.Add("@NotesGAZT", SqlDbType.NText).Direction = ParameterDirection.Input
            objCommand.Parameters(24).Value = ""
            objCommand.Parameters.Add("@ClearanceStatus", SqlDbType.Bit).Direction = ParameterDirection.Input
            objCommand.Parameters(25).Value = True
            i = objCommand.ExecuteNonQuery

            ' In edit mode the lines are written even if the header insert reports no rows.
            If i > 0 OrElse X = True Then
                'SAVE  VouchersDetails
                objCommand.Parameters.Clear()
                ' Declares the 21 detail parameters once and refills them per row; each index
                ' below must stay aligned with this declaration order.
                objCommand.CommandText = "Insert_VouchersDetails"
                objCommand.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
                objCommand.Parameters.Add("@ToAccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                objCommand.Parameters.Add("@VoucherDescriptions", SqlDbType.NText).Direction = ParameterDirection.Input
                objCommand.Parameters.Add("@VoucherAmount", SqlDbType.Money).Direction = ParameterDirection.Input
                objCommand.Parameters.Add("@TypeDoc", SqlDbType.Int).Direction = ParameterDirection.Input
                objCommand.Parameters.Add("@InvoiceNo", SqlDbType.Int).Direction = ParameterDirection.Input
                objCommand.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input

                objCommand.Parameters.Add("@BankID", SqlDbType.Int).Direction = ParameterDirection.Input
                objCommand.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                objCommand.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                objCommand.Parameters.Add("@PerTaxExp", SqlDbType.Float).Direction = ParameterDirection.Input
                objCommand.Parameters.Add("@TaxAmountExp", SqlDbType.Float).Direction = ParameterDirection.Input
                objCommand.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                objCommand.Parameters.Add("@PromissoryID", SqlDbType.Int).Direction = ParameterDirection.Input
                objCommand.Parameters.Add("@DocPromissoryID", SqlDbType.Int).Direction = ParameterDirection.Input

                objCommand.Parameters.Add("@PromissoryStats", SqlDbType.Bit).Direction = ParameterDirection.Input
                objCommand.Parameters.Add("@BankCardTypeID", SqlDbType.Int).Direction = ParameterDirection.Input
                objCommand.Parameters.Add("@ComissCard", SqlDbType.Float).Direction = ParameterDirection.Input
                objCommand.Parameters.Add("@StatsPay", SqlDbType.Int).Direction = ParameterDirection.Input
                objCommand.Parameters.Add("@ComissPerTax", SqlDbType.Float).Direction = ParameterDirection.Input
                objCommand.Parameters.Add("@ComissTax", SqlDbType.Money).Direction = ParameterDirection.Input
                For Each row As DataGridViewRow In DGVINVOICE.Rows
                    ' Skips the grid's placeholder new row. Every cell read below calls .ToString
                    ' on its value, so a Nothing cell throws and sends the whole save into the
                    ' Catch and Rollback.
                    If row.IsNewRow = False Then
                        objCommand.Parameters(0).Value = TxtID.Text
                        objCommand.Parameters(1).Value = CStr(row.Cells("ToAccID").Value.ToString)
                        objCommand.Parameters(2).Value = CStr(row.Cells("VoucherDescriptions").Value.ToString)
                        ' Val turns text into a number and yields 0 for non-numeric text; for
                        ' example, "12.5abc" becomes 12.5.
                        objCommand.Parameters(3).Value = Val(row.Cells("VoucherAmount").Value.ToString)
                        objCommand.Parameters(4).Value = row.Cells("TypeDoc").Value
                        objCommand.Parameters(5).Value = row.Cells("InvoiceNo").Value
                        objCommand.Parameters(6).Value = row.Cells("CostCenterID").Value
                        objCommand.Parameters(7).Value = Val(row.Cells("BankID").Value.ToString)
                        objCommand.Parameters(8).Value = CStr(row.Cells("CheckNo").Value.ToString)
                        objCommand.Parameters(9).Value = CStr(row.Cells("CheckDate").Value.ToString)
                        objCommand.Parameters(10).Value = Val(row.Cells("PerTaxExp").Value.ToString)
                        objCommand.Parameters(11).Value = Val(row.Cells("TaxAmountExp").Value.ToString)
                        objCommand.Parameters(12).Value = CStr(row.Cells("TaxNo").Value.ToString)
                        objCommand.Parameters(13).Value = Val(row.Cells("PromissoryID").Value.ToString)
                        objCommand.Parameters(14).Value = Val(row.Cells("DocPromissoryID").Value.ToString)
                        ' Each line is saved with promissory status "False" and StatsPay 0,
                        ' whatever the grid holds.
                        objCommand.Parameters(15).Value = "False"
                        objCommand.Parameters(16).Value = Val(row.Cells("BankCardTypeID").Value.ToString)
                        objCommand.Parameters(17).Value = Val(row.Cells("ComissCard").Value.ToString)
                        objCommand.Parameters(18).Value = 0
                        objCommand.Parameters(19).Value = Val(row.Cells("ComissPerTax").Value.ToString)
                        objCommand.Parameters(20).Value = Val(row.Cells("ComissTax").Value.ToString)
                        i = objCommand.ExecuteNonQuery
                    End If
                Next
            Else
                ' For a new voucher with a read-only entry number, a header insert that affected
                ' no rows retries with freshly generated numbers.
                If TxtEntryNo.ReadOnly = True Then GoTo AddAgain
                Exit Sub
            End If
            'Commit Transaction
            tran.Commit()
            ' i holds the result of the last detail insert, or of the header insert when the grid
            ' has no data rows, so zero affected rows skips every post-save step.
            If i > 0 Then
                '=================================PostGaid====================================================
                If GetPostDoc("15") Then
                    ValdationPostDoc(15, TxtID.Text, GetDisNo(TxtNet.Text))
                Else
                    Dim MoveID As String
                    MoveID = GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtEntryNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", CStr(15)).ToString
                    If MoveID <> "" Then ValdationPostDoc(15, TxtID.Text, GetDisNo(TxtNet.Text))
                End If
                ' Locks the entry number so later saves regenerate it instead of using edited
                ' text.
                TxtEntryNo.ReadOnly = True
                BTNENABLEDTRUE()
                If X = False Then
                    ' A new voucher logs an "add" audit entry and reloads the list selecting its
                    ' code. An edit logs the amount, line count and date before and after the
                    ' change, then redisplays the same code.
                    SaveAllTransfer("إضافة سند قبض", 33, 0, TxtEntryNo.Text, BranchID)
                    FILLCOMBOBOXUSER8("AllVouchers", "VoucherCode", "VoucherID", "BranchID", BranchID, "FrmValueVoucher", "1", LisNo, TxtEntryNo.Text, PermissionString)
                    BTNLASTRECORD()
                Else
                    SaveAllTransferDoc("تعديل سند قبض", 33, 1, TxtEntryNo.Text, BranchID, GetDisNo(AmountBefer), GetDisNo(TxtNet.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                    LisNo.Text = TxtEntryNo.Text
                    ListNoShow()
                End If
                ' Code "23" selects the receipt-voucher notification settings for both SMS and
                ' email.
                SendMobile("23")
                SendEmails("23")
                BtnNew.Focus()
                Beep()
            End If
        Catch ex As Exception
            tran.Rollback()
        End Try
        objCommand.Dispose()
        objConnection.Close()
    End Sub
    ''' <summary>
    ''' Opens the journal movement shown in LblGaidNo when it is not "0" and the user holds
    ''' permission 44.
    ''' </summary>
    Private Sub LblGaidNo_Click(sender As Object, e As EventArgs) Handles LblGaidNo.Click
        If Me.LblGaidNo.Text <> "0" Then

            If HasPermission(PermissionString, 44) Then
                Dim ShowRecord As New FrmMovementsEntry
                ShowRecord.DocNoR = Me.LblGaidNo.Text
                ShowRecord.MdiParent = Me.MdiParent
                ShowRecord.Show()
            End If

        End If

    End Sub
    ''' <summary>
    ''' Opens the user-transaction report filtered to receipt vouchers (form type 33) and this entry
    ''' number; it requires permission 477.
    ''' </summary>
    Private Sub LblUserNo_Click(sender As Object, e As EventArgs) Handles LblUserNo.Click
        If Me.LblUserNo.Text <> "0" Then

            If HasPermission(PermissionString, 477) Then
                Dim Fr As New FrmReportOfAllTransUser
                Fr.FrmTypeID = 33 'سند قبض
                Fr.FrmInINo = TxtEntryNo.Text
                Fr.MdiParent = Me.MdiParent
                Fr.Show()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Sends an HTML summary of the voucher when the setting for Frm allows it. The add setting is
    ''' read when X is False and the update setting when X is True; a stored "False" stops the send.
    ''' The function always returns Nothing, and any error is swallowed.
    ''' </summary>
    Public Function SendEmails(Frm As String)
        Try
            If Not X Then
                If GetEnter4("MainDataDefault", "AddEmailAuto", "MDDCode", Frm) = "False" Then
                    Exit Function
                End If
            ElseIf X = True Then
                If GetEnter4("MainDataDefault", "UpdateEmailAuto", "MDDCode", Frm) = "False" Then
                    Exit Function
                End If
            End If
            Dim Body As String = ""
            Dim mail As New Net.Mail.MailMessage()

            If Not X Then
                mail.Subject = "إضافة سند قبض"
            Else
                mail.Subject = "تعديل سند قبض"
            End If

            Body &= "<table border=1 bgcolor=oldlace   ><tr> <th align=Center  > نوع المستند </th><th align=Center > سند قبض </th></tr>"
            Body += "<tr><td align=Center> اسم الفرع </td><td align=Center>" & GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID) & "</td>"
            Body += "<tr><td align=Center> رقم السند </td><td align=Center>" & TxtEntryNo.Text & "</td>"
            Body += "<tr><td align=Center> تاريخ السند </td><td align=Center>" & DTInvoice.Text & "  " & TxtTime.Text & "</td>"
            ' With more than one grid row, one "multiple parties" line replaces the voucher type
            ' and account rows in the email table.
            If DGVINVOICE.Rows.Count > 1 Then
                Body += "<tr><td align=Center> اسم الحساب </td><td align=Center>" & "أطراف متعددة" & "</td>"
            Else
                Body += "<tr><td align=Center> نوع السند </td><td align=Center>" & CmbType.Text & "</td>"
                Body += "<tr><td align=Center> اسم الحساب </td><td align=Center>" & CmbAccountNameFrom.Text & "</td>"
            End If
            Body += "<tr><td align=Center> الصندوق او البنك </td><td align=Center>" & CmbAccountNameTo.Text & "</td>"
            Body += "<tr><td align=Center> التفاصيل </td><td align=Center>" & TxtNote.Text & "</td>"
            Body += "<tr><td align=Center> مبلغ السند </td><td align=Center>" & TxtNet.Text & "</td>"
            Body += "<tr><td align=Center> أسم المستخدم </td><td align=Center>" & UserNameEnter & "</td>"
            ' Includes the journal number from LblGaidNo, so the email reflects whatever posting
            ' has already set there.
            Body += "<tr><td align=Center> رقم القيد </td><td align=Center>" & LblGaidNo.Text & "</td>"
            Body += "</table>"
            ' Adds the table as a text/html alternate view instead of setting Body, and disposes
            ' the view after SendGoogleEmail returns.
            Dim htmlDoc As Net.Mail.AlternateView = Net.Mail.AlternateView.CreateAlternateViewFromString(Body, Nothing, "text/html")
            mail.AlternateViews.Add(htmlDoc)
            SendGoogleEmail(mail, "")
            htmlDoc.Dispose()
            Exit Function
        Catch ex As Exception
        End Try
        Return Nothing
    End Function
End Class
