' Manages the records of a bank-deposit voucher form. It prepares a blank entry, saves the header
' and grid rows to AllVouchers and its details through stored procedures, deletes a voucher
' together with its journal movement, and opens related forms from labels. The form-level X
' carries the mode between methods: NEWRECORD and NEWRECORD1 set it False for a new voucher, and
' SaveRecord treats True as an edit, deleting the stored voucher and reinserting it under the same
' ID. Save and delete each put their database writes in one SqlTransaction and do posting, logging
' and list refresh only after commit. Voucher kind 4, journal type 37 and form type 220 recur
' across these methods and have to stay in step.
Imports Classes.ClsClasses
Imports Classes.ClsPermissions
Imports System.Data.SqlClient
Imports Classes.ClsPostingAcc

Partial Public Class FrmBankDeposits
    Inherits System.Windows.Forms.Form

    Private Sub NEWRECORD()
        Try
            ' False marks the form as holding an unsaved voucher, so SaveRecord inserts a new one
            ' instead of deleting and reinserting.
            X = False
            CLEARDATA()
            ' Tb is emptied here; CLEARDATA alone leaves it as it is.
            Tb.Clear()
            ' The ID shown now is only provisional, because SaveRecord fetches TxtID again for a
            ' new voucher just before inserting.
            TxtID.Text = Clsmain.MaxRecord2("AllVouchers", "VoucherID")
            ' The entry number is looked up with branch, financial period and FrmValueVoucher = 4
            ' as filter pairs; 4 is the same kind that SaveRecord writes.
            TxtEntryNo.Text = Clsmain.MaxRecord8("AllVouchers", "VoucherCode", "BranchID", BranchID, "FinancialID", FinancialID, "FrmValueVoucher", 4)
            ' Left editable so the user can type an entry number. SaveRecord refreshes the number
            ' only while the box is read-only, so a typed number is kept.
            TxtEntryNo.ReadOnly = False
            TxtTime.Text = Format(Now(), "HH:mm")
            DTInvoice.Text = Format(Now(), "yyyy/MM/dd")
            DtCheck.Text = Format(Now(), "yyyy/MM/dd")
            BtnEnableFalse()
            CmbAccountNameFrom.Text = ""
            CmbAccountNameFrom.SelectedValue = "0"
            TxtID.Focus()
            TxtEntryNo.SelectAll()
            ' Setting index 0 throws when a combo has no items; the inner Try keeps that from
            ' skipping the resets that follow.
            Try
                CmbAccountNameTo.SelectedIndex = 0
                CmbBank.SelectedIndex = 0
            Catch ex As Exception

            End Try
            CmbNameSalesman.SelectedValue = 0
            ' NEWRECORD selects status value 1, whereas NEWRECORD1 selects 0.
            CmbTypeStats.SelectedValue = 1
            PostGaid(UserLoginID)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A lighter variant of NEWRECORD: it renumbers and redates the form but does not clear the
    ''' controls, Tb or the account and bank combos, so the entered lines stay for the next save.
    ''' </summary>
    Private Sub NEWRECORD1()
        Try
            X = False
            TxtID.Text = Clsmain.MaxRecord2("AllVouchers", "VoucherID")
            TxtEntryNo.Text = Clsmain.MaxRecord8("AllVouchers", "VoucherCode", "BranchID", BranchID, "FinancialID", FinancialID, "FrmValueVoucher", 4)
            TxtTime.Text = Format(Now(), "HH:mm")
            TxtEntryNo.ReadOnly = False
            DTInvoice.Text = Format(Now(), "yyyy/MM/dd")
            DtCheck.Text = Format(Now(), "yyyy/MM/dd")
            BtnEnableFalse()
            CmbAccountNameFrom.Text = ""
            CmbAccountNameFrom.SelectedValue = "0"
            TxtID.Focus()
            TxtEntryNo.SelectAll()
            CmbNameSalesman.SelectedValue = 0
            CmbTypeStats.SelectedValue = 0
            PostGaid(UserLoginID)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Empties the text-bearing controls and resets four information labels to 0.
    ''' </summary>
    Private Sub CLEARDATA()
        Dim Ctrl As Control
        ' Only the form's direct children are visited here; CmbAccountNameTo and TxtAccountNo are
        ' then cleared by name wherever they sit.
        For Each Ctrl In Controls
            If TypeOf Ctrl Is TextBox Or TypeOf Ctrl Is ComboBox Then
                Ctrl.Text = ""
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
    Private Sub BTNSAVEANDUPDATERECORD()
        ' Nothing is written when Validations returns False.
        If Validations() = True Then
            SaveRecord()
        Else

        End If
    End Sub
    Private Sub DELETERECORDmESSGE()
        If Not TxtID.Text = "" Then
            ' Only a Yes answer lets deletion continue; any other answer leaves the record
            ' untouched.
            Dim MS As String = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If MS = DialogResult.Yes Then
                'الصلاحيات
                If ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.OperationPIN) = False Then
                    Dim FPass As New Classes.FrmConfimPasswordPIN
                    FPass.ShowDialog()
                    If Not FPass.P = 0 Then
                        DeleteRecord()
                    Else
                        Exit Sub
                    End If
                Else
                    DeleteRecord()
                End If
            Else
                Exit Sub
            End If
        Else
            ' Shown when no voucher is loaded, that is, when TxtID is empty.
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
    Private Sub DeleteRecord()

        ' Both lookups run before the transaction opens. MoveID is the journal movement tied to
        ' this entry number under type 37 for the branch and period, and is empty when there is
        ' none. Coun decides below whether the whole movement or only this document's lines are
        ' removed.
        Dim MoveID As String = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtEntryNo.Text,
            "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 37).ToString
        Dim Coun As String = Clsmain.GetCountGaid(MoveID, BranchID, FinancialID, TxtEntryNo.Text, 37)


        ' This local X hides the form-level mode flag, so deleting leaves the flag unchanged.
        Dim X As Integer
        Dim Transaction As SqlTransaction
        'فتح الاتصال
        Dim Con As New SqlConnection With {.ConnectionString = SqlConstring}
        Con.Open()
        ' انشاء امر جديد
        Dim Com As New SqlCommand With {
            .Connection = Con
        }
        ' The voucher delete and the journal delete share this transaction, so either both persist
        ' or neither does.
        Transaction = Con.BeginTransaction
        Com.Transaction = Transaction
        Com.CommandType = CommandType.StoredProcedure
        Try
            Com.Parameters.Clear()
            Com.CommandText = "Delete_Vouchaers"
            Com.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(0).Value = CInt(TxtID.Text)
            X = Com.ExecuteNonQuery
            ' With a linked movement, a count of "0" removes the movement entirely. Any other
            ' count removes only the detail lines matching this entry number and type 37, and the
            ' movement itself stays.
            If Not MoveID = "" Then
                If Coun = "0" Then
                    Com.Parameters.Clear()
                    Com.CommandText = "Delete_MoveGaid"
                    Com.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    Com.Parameters(0).Value = CInt(MoveID)
                    X = Com.ExecuteNonQuery
                Else
                    Com.Parameters.Clear()
                    Com.CommandText = "Delete_MoveGaidDetail"
                    Com.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    Com.Parameters.Add("@DocNo ", SqlDbType.Int).Direction = ParameterDirection.Input
                    Com.Parameters.Add("@GT ", SqlDbType.Int).Direction = ParameterDirection.Input
                    Com.Parameters(0).Value = CInt(MoveID)
                    Com.Parameters(1).Value = TxtEntryNo.Text
                    Com.Parameters(2).Value = 37
                    X = Com.ExecuteNonQuery
                End If
            End If
            Transaction.Commit()

            ' Runs after commit and only when detail lines were removed from a movement that was
            ' kept; a movement deleted whole needs no update.
            If Not MoveID = "" Then
                If Not Coun = "0" Then
                    ClsPoAcc.UPDATERECORDGAIDDEBITORCREDIT(MoveID)
                End If
            End If
            ' Logs the deletion with form type 220, operation 2, the net amount and the grid row
            ' count. LblUserNo_Click uses the same 220 to list this form's transactions.
            Clsmain.SaveAllTransferDoc("حذف إيداعات بنكية", 220, 2, TxtEntryNo.Text, BranchID, Clsmain.GetDisNo(TxtNet.Text), 0, DGVINVOICE.Rows.Count, 0, DTInvoice.Text, "")


            ' Reloads the entry-number list LisNo for voucher kind 4 to reflect the deletion,
            ' after which BTNLASTRECORD moves to the last record.
            Clsmain.FILLCOMBOBOXUSER8("AllVouchers", "VoucherCode", "VoucherID", "BranchID", BranchID, "FrmValueVoucher", "4", LisNo, TxtEntryNo.Text, PermissionString)

            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
            ' A failure before commit undoes both deletes.
            Transaction.Rollback()
        End Try
        Com.Dispose()
        Con.Close()
    End Sub
    ''' <summary>
    ''' Writes the header through Insert_AllVouchers and one Insert_VouchersDetails call per grid
    ''' row, inside one transaction. An edit (X True) first deletes the stored voucher by TxtID, so
    ''' the insert recreates it under the same ID. After commit it posts the journal for type 37,
    ''' logs the add or edit, and sends notifications with code 67.
    ''' </summary>
    Sub SaveRecord()


        Dim Res As Integer

        Dim Transaction As SqlTransaction

        Dim Con As New SqlConnection With {.ConnectionString = SqlConstring}
        If Con.State = ConnectionState.Closed Then Con.Open()

        Dim Com As New SqlCommand With {
                               .Connection = Con
            }
        Transaction = Con.BeginTransaction
        Com.Transaction = Transaction
        Com.CommandType = CommandType.StoredProcedure

        Try

            If X = True Then
                Com.Parameters.Clear()
                Com.CommandText = "Delete_Vouchaers"
                Com.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
                Com.Parameters(0).Value = CInt(TxtID.Text)
                Res = Com.ExecuteNonQuery
            ElseIf X = False Then
' Retry target: when the header insert affects no rows for a new voucher with a generated entry
' number, control jumps back here to fetch fresh IDs and insert again within the same transaction.
ReturnHere:
                TxtID.Text = Clsmain.MaxRecord2("AllVouchers", "VoucherID")
                ' A user-typed entry number, in a box that is not read-only, is kept; only
                ' generated numbers are refreshed.
                If TxtEntryNo.ReadOnly = True Then
                    TxtEntryNo.Text = Clsmain.MaxRecord8("AllVouchers", "VoucherCode", "BranchID", BranchID, "FinancialID", FinancialID, "FrmValueVoucher", 4)
                End If
            End If
            Com.Parameters.Clear()
            Com.CommandText = "Insert_AllVouchers"
            Com.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Parameters are filled by index, so each Value line must follow its Add in the same
            ' order. Adding a parameter anywhere but the end shifts every later index.
            Com.Parameters(0).Value = TxtID.Text
            Com.Parameters.Add("@VoucherCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(1).Value = TxtEntryNo.Text
            Com.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(2).Value = BranchID
            Com.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' New vouchers record the logged-in user. Edits keep UserOldNo when ChangeUserNo is
            ' the string "True" and otherwise take the current user.
            If X = False Then
                Com.Parameters(3).Value = UserLoginID
            Else
                If ChangeUserNo = "True" Then
                    Com.Parameters(3).Value = UserOldNo
                Else
                    Com.Parameters(3).Value = UserLoginID
                End If
            End If
            Com.Parameters.Add("@FrmValueVoucher", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(4).Value = 4
            Com.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters(5).Value = DTInvoice.Text
            Com.Parameters.Add("@DateHi ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' CalnderID 0 fills @DateHi through ConvertDateCalendarH and any other value through
            ' ConvertDateCalendarG, both from the same DTInvoice text.
            If CalnderID = 0 Then
                Com.Parameters(6).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
            Else
                Com.Parameters(6).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            End If
            Com.Parameters.Add("@DateVoucher ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters(7).Value = TxtTime.Text
            Com.Parameters.Add("@FromAccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' @FromAccID is filled from CmbAccountNameTo, the header account chosen on the form.
            Com.Parameters(8).Value = CmbAccountNameTo.SelectedValue
            Com.Parameters.Add("@VoucherDetails", SqlDbType.NText).Direction = ParameterDirection.Input
            Com.Parameters(9).Value = TxtNote.Text
            Com.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            Com.Parameters(10).Value = False
            Com.Parameters.Add("@VoucherTotal", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters(11).Value = Clsmain.GetDisNo(TxtNet.Text)
            Com.Parameters.Add("@RefDocNo", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            Com.Parameters(12).Value = ""
            Com.Parameters.Add("@RefDocDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters(13).Value = ""
            Com.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(14).Value = FinancialID
            Com.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(15).Value = CmbNameSalesman.SelectedValue
            Com.Parameters.Add("@InvoiceTypeTax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters(16).Value = ""
            Com.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            Com.Parameters(17).Value = DBNull.Value
            Com.Parameters.Add("@UUID", SqlDbType.UniqueIdentifier).Direction = ParameterDirection.Input
            Com.Parameters(18).Value = DBNull.Value
            Com.Parameters.Add("@InvCountType", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters(19).Value = 0
            Com.Parameters.Add("@InvHashXml", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            Com.Parameters(20).Value = ""
            Com.Parameters.Add("@Invoicexml", SqlDbType.NText).Direction = ParameterDirection.Input
            Com.Parameters(21).Value = ""
            Com.Parameters.Add("@InvQrCode", SqlDbType.NText).Direction = ParameterDirection.Input
            Com.Parameters(22).Value = ""
            Com.Parameters.Add("@UploadGAZT", SqlDbType.Bit).Direction = ParameterDirection.Input
            Com.Parameters(23).Value = False
            Com.Parameters.Add("@NotesGAZT", SqlDbType.NText).Direction = ParameterDirection.Input
            Com.Parameters(24).Value = ""
            Com.Parameters.Add("@ClearanceStatus", SqlDbType.Bit).Direction = ParameterDirection.Input
            Com.Parameters(25).Value = True
            Res = Com.ExecuteNonQuery
            ' Zero affected rows: a new voucher with a generated number retries through
            ' ReturnHere, and one with a typed number returns without committing. An edit carries
            ' on to the details.
            If Not Res > 0 Then
                If X = False Then
                    If TxtEntryNo.ReadOnly = True Then
                        GoTo ReturnHere
                    Else
                        Exit Sub
                    End If
                End If
            End If
            Com.Parameters.Clear()
            Com.CommandText = "Insert_VouchersDetails"
            Com.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters.Add("@ToAccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters.Add("@VoucherDescriptions", SqlDbType.NText).Direction = ParameterDirection.Input
            Com.Parameters.Add("@VoucherAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            Com.Parameters.Add("@TypeDoc", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters.Add("@InvoiceNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters.Add("@BankID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters.Add("@PerTaxExp", SqlDbType.Float).Direction = ParameterDirection.Input
            Com.Parameters.Add("@TaxAmountExp", SqlDbType.Float).Direction = ParameterDirection.Input
            Com.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Com.Parameters.Add("@PromissoryID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters.Add("@DocPromissoryID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters.Add("@PromissoryStats", SqlDbType.Bit).Direction = ParameterDirection.Input
            Com.Parameters.Add("@BankCardTypeID", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters.Add("@ComissCard", SqlDbType.Float).Direction = ParameterDirection.Input
            Com.Parameters.Add("@StatsPay", SqlDbType.Int).Direction = ParameterDirection.Input
            Com.Parameters.Add("@ComissPerTax", SqlDbType.Float).Direction = ParameterDirection.Input
            Com.Parameters.Add("@ComissTax", SqlDbType.Money).Direction = ParameterDirection.Input
            ' The same parameter objects are reused for every row and only their values change. A
            ' cell whose Value is Nothing makes .ToString throw; that reaches Catch and rolls back
            ' the whole save.
            For Each dgvrow As DataGridViewRow In DGVINVOICE.Rows
                If Not dgvrow.IsNewRow Then
                    Com.Parameters(0).Value = TxtID.Text
                    Com.Parameters(1).Value = dgvrow.Cells("ToAccID").Value.ToString
                    Com.Parameters(2).Value = dgvrow.Cells("VoucherDescriptions").Value.ToString
                    ' Val reads the leading numeric part of the text and gives 0 when there is
                    ' none, e.g. "150.5" gives 150.5 and "" gives 0.
                    Com.Parameters(3).Value = Val(dgvrow.Cells("VoucherAmount").Value.ToString)
                    ' Every detail row is written with TypeDoc 1, InvoiceNo 0, an empty TaxNo and
                    ' zero commission tax.
                    Com.Parameters(4).Value = 1
                    Com.Parameters(5).Value = 0
                    Com.Parameters(6).Value = dgvrow.Cells("CostCenterID").Value
                    Com.Parameters(7).Value = Val(dgvrow.Cells("BankID").Value.ToString)
                    Com.Parameters(8).Value = dgvrow.Cells("CheckNo").Value.ToString
                    Com.Parameters(9).Value = dgvrow.Cells("CheckDate").Value.ToString
                    Com.Parameters(10).Value = Val(dgvrow.Cells("PerTaxExp").Value.ToString)
                    Com.Parameters(11).Value = Val(dgvrow.Cells("TaxAmountExp").Value.ToString)
                    Com.Parameters(12).Value = ""
                    Com.Parameters(13).Value = Val(dgvrow.Cells("PromissoryID").Value.ToString)
                    Com.Parameters(14).Value = Val(dgvrow.Cells("DocPromissoryID").Value.ToString)
                    Com.Parameters(15).Value = "False"
                    Com.Parameters(16).Value = Val(dgvrow.Cells("BankCardTypeID").Value.ToString)
                    Com.Parameters(17).Value = Val(dgvrow.Cells("ComissCard").Value.ToString)
                    Com.Parameters(18).Value = Val(dgvrow.Cells("StatsPay").Value.ToString)
                    Com.Parameters(19).Value = 0
                    Com.Parameters(20).Value = 0
                    Res = Com.ExecuteNonQuery
                End If
            Next
            ' Posting, logging and notifications run only after this commit.
            Transaction.Commit()
            ' Res holds the count from the last detail insert, or the header insert's count when
            ' the grid has no rows.
            If Res > 0 Then

                ' When posting for type 37 is enabled, every successful save posts. Otherwise
                ' ValdationPostDoc runs only if a journal movement already exists for this entry
                ' number.
                If Clsmain.GetPostDoc("37") = True Then
                    ClsPoAcc.ValdationPostDoc(37, TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))
                Else
                    Dim MoveID As String = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtEntryNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 37).ToString
                    If Not MoveID = "" Then
                        ClsPoAcc.ValdationPostDoc(37, TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))
                    End If
                End If

                ' Locking the entry number after a successful save means a later new-record retry
                ' in SaveRecord treats it as generated, until NEWRECORD unlocks it.
                TxtEntryNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' A new voucher logs operation 0, reloads the list and jumps to the last record.
                ' An edit logs operation 1 with the before and after amount, row count and date,
                ' then reselects the same entry number in LisNo.
                If X = False Then
                    Clsmain.SaveAllTransfer("إضافة إيداعات بنكية", 220, 0, TxtEntryNo.Text, BranchID)
                    Clsmain.FILLCOMBOBOXUSER8("AllVouchers", "VoucherCode", "VoucherID", "BranchID", BranchID, "FrmValueVoucher", "4", LisNo, "", PermissionString)
                    BTNLASTRECORD()
                Else
                    Clsmain.SaveAllTransferDoc("تعديل إيداعات بنكية", 220, 1, TxtEntryNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtNet.Text), RecordBefer, DGVINVOICE.Rows.Count, DateBefer, DTInvoice.Text)
                    LisNo.Text = TxtEntryNo.Text
                    ListNoShow()
                End If
                SendMobile("67")
                SendEmails("67")
                BtnNew.Focus()
                Beep()
            End If
        Catch ex As Exception
            Transaction.Rollback()
        End Try
        Com.Dispose()
        Con.Close()
    End Sub
    Private Sub LblGaidNo_Click(sender As Object, e As EventArgs) Handles LblGaidNo.Click
        ' A label text of "0" means there is no journal movement to open. Otherwise, with
        ' GaidEntry permission, FrmMovementsEntry opens on that number as a child of this form's
        ' MDI parent.
        If Not LblGaidNo.Text = "0" Then
            If ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.GaidEntry) = True Then
                Dim Frm As New FrmMovementsEntry
                Frm.DocNoR = LblGaidNo.Text
                Frm.MdiParent = MdiParent
                Frm.Show()
            End If
        End If
    End Sub
    Private Sub LblUserNo_Click(sender As Object, e As EventArgs) Handles LblUserNo.Click
        ' Opens the user transaction report filtered to form type 220 and the current entry
        ' number. This is the same type passed to SaveAllTransfer and SaveAllTransferDoc.
        If Not LblUserNo.Text = "0" Then
            If ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.RecordAllTran) = True Then
                Dim Frm As New BasicData.FrmReportOfAllTransUser
                Frm.FrmTypeID = 220
                Frm.FrmInINo = TxtEntryNo.Text
                Frm.MdiParent = MdiParent
                Frm.Show()
            End If
        End If
    End Sub

End Class
