' Manages a receipt voucher on this form: locking edits once the voucher is posted or too old,
' resetting the form for a new voucher, saving, and deleting with its linked ledger entry.
' NEWRECORD sets X to False and leaves TxtEntryNo editable. SaveRecord reads X to choose between
' inserting under a fresh ID and replacing the existing row under the same ID. It reads
' TxtEntryNo.ReadOnly to decide whether the entry number is regenerated. Saving and deleting each
' run their stored procedures on one connection and transaction. Logging, list refresh and posting
' happen only after the commit.
Imports System.Data.SqlClient
Imports Classes
Imports Accounting.ModAccounting

Partial Public Class FrmReceiptVouchers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the edit and delete buttons and the security label from two tests. The first is the age
    ''' of the invoice date against PostDayNo days. The second is, for users without permission 342,
    ''' whether Clsmain.DocmentPost reports the entry number as posted under type "15". Either test
    ''' can only disable buttons, never enable them.
    ''' </summary>
    Public Sub PostDone()
        LblCountNo.Text = 2
        ' Both dates are compared as formatted strings. For example, with PostDayNo 3 and an
        ' invoice dated day 10 of a month, L2 falls on day 13, so from day 14 on L1 is greater and
        ' edit and delete are locked.
        Dim L1 As String = Format(Now, "yyyy/MM/dd")
        Dim L2 As String = Format(DateAdd(DateInterval.Day, CInt(PostDayNo), CDate(DTInvoice.Text)), "yyy/MM/dd")
        If L1 > L2 Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
        ' Users holding permission 342 skip this check and keep the buttons unless the date test
        ' above already locked them.
        If ClsPer.HasPermission(PermissionString, 342) = False Then
            If Clsmain.DocmentPost(BranchID, FinancialID, TxtEntryNo.Text, "15") <> 0 Then
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False

            End If
        End If
        ' The label reflects whatever button state results: delete still enabled gives the low
        ' tier (pink), only edit enabled gives the middle tier (khaki), and neither gives the high
        ' tier (green-yellow).
        If BtnDelete.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("LewSe")
            LblSecurityInNo.BackColor = System.Drawing.Color.Pink
        ElseIf BtnEdit.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("MidSe")
            LblSecurityInNo.BackColor = System.Drawing.Color.Khaki
        Else
            LblSecurityInNo.Text = Clsmain.GetMsg("HiSe")
            LblSecurityInNo.BackColor = System.Drawing.Color.GreenYellow
        End If
    End Sub
    ''' <summary>
    ''' Resets the form for a new voucher. It clears the fields and pre-allocates the next VoucherID
    ''' and the next VoucherCode within the current branch and financial year. It stamps the current
    ''' time and dates and restores default selections. Any exception ends the reset silently at the
    ''' point it occurred.
    ''' </summary>
    Private Sub NEWRECORD()
        Try
            ' X = False makes the next SaveRecord insert a new row instead of deleting and
            ' re-inserting the current one.
            X = False

            CLEARDATA()

            Tb.Clear()

            TxtID.Text = Clsmain.MaxRecord2("AllVouchers", "VoucherID")

            TxtEntryNo.Text = Clsmain.MaxRecord8("AllVouchers", "VoucherCode", "BranchID", BranchID, "FinancialID", FinancialID, "FrmValueVoucher", "1")

            ' While the entry number is editable, SaveRecord keeps the number the user typed and
            ' will not retry with a new one if the insert fails.
            TxtEntryNo.ReadOnly = False

            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            DTSalesman.Text = Format(Now, "yyyy/MM/dd")
            DtCheck.Text = Format(Now, "yyyy/MM/dd")

            BtnEnableFalse()

            CmbType.SelectedValue = 1
            TxtBalanceFrom.Text = 0

            TxtID.Focus()
            TxtEntryNo.SelectAll()

            ' SelectedIndex = 0 throws on an empty account list; catching it here lets the
            ' remaining defaults still be applied.
            Try
                CmbAccountName.SelectedIndex = 0
                CmbAccountNameD.SelectedValue = CmbAccountName.SelectedValue

            Catch ex As Exception

            End Try

            CmbNameSalesman.SelectedValue = 0
            SalesManEnab()
            DTSalesman.Text = Format(Now, "yyyy/MM/dd")
            DtCheck.Text = Format(Now, "yyyy/MM/dd")
            TxtInvoceNo.Text = ""
            ChAddTax.Checked = False
            PostGaid(UserLoginID)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The loop reaches only controls placed directly on the form, not those nested in panels or
    ''' group boxes. The account, salesman and check fields are therefore blanked by name as well.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each C As Control In Me.Controls
            If TypeOf C Is TextBox Or TypeOf C Is ComboBox Then
                C.Text = ""
            End If
        Next
        TxtAccountNo.Text = ""
        CmbAccountName.Text = ""
        TxtSalesmanNo.Text = ""
        TxtCheckNo.Text = ""
        ' The counter labels are reset to 0 rather than blank, since the loop touches only text
        ' and combo boxes.
        LblID.Text = 0
        LblCountNo.Text = 0
        LblCopyNo.Text = 0
        LblBalance.Text = 0
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Saving happens only when Validations returns True; otherwise nothing is written and the form
    ''' is left as it is.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            SaveRecord()
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation before deleting the loaded voucher. A user lacking permission 581 must
    ''' also pass the PIN dialog, whose P property must be True. Answering No or failing the PIN
    ''' returns without touching the database.
    ''' </summary>
    Private Sub DELETERECORDmESSGE()
        If TxtID.Text <> "" Then
            Dim J As String
            J = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If J = vbYes Then
                Dim PassP As Boolean = ClsPer.HasPermission(PermissionString, 581)
                If PassP = False Then
                    Dim FF As New Classes.FrmConfimPasswordPIN
                    FF.ShowDialog()
                    Dim PassWordOk = FF.P
                    If PassWordOk = False Then
                        Exit Sub
                    End If
                End If
                DeleteRecord()
            Else
                Exit Sub
            End If
        Else
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub

    ''' <summary>
    ''' Deletes the voucher and removes its share of the linked ledger entry in one transaction. The
    ''' ledger entry is found by entry number, branch, financial year and type "15". It is looked up
    ''' before the transaction opens, so the lookup runs outside it.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim GaidNo As String = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtEntryNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", "15").ToString
        ' CountID decides below whether the whole ledger entry is deleted ("0") or only this
        ' document's detail lines.
        Dim CountID As String = Clsmain.GetCountGaid(GaidNo, BranchID, FinancialID, TxtEntryNo.Text, "15")

        Dim A As Integer
        Dim Conn As New SqlConnection
        Dim Cmd As SqlCommand
        Dim sqlTran As SqlTransaction
        Conn.ConnectionString = SqlConstring
        Conn.Open()
        Cmd = New SqlCommand
        Cmd.Connection = Conn
        sqlTran = Conn.BeginTransaction
        Cmd.Transaction = sqlTran
        Cmd.CommandType = CommandType.StoredProcedure
        Try
            Cmd.Parameters.Clear()
            Cmd.CommandText = "Delete_Vouchaers"
            Cmd.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(0).Value = CInt(TxtID.Text)
            A = Cmd.ExecuteNonQuery()
            ' An empty GaidNo means no ledger entry is linked, so only the voucher row is deleted.
            If GaidNo <> "" Then
                If CountID = "0" Then
                    Cmd.Parameters.Clear()
                    Cmd.CommandText = "Delete_MoveGaid"
                    Cmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    Cmd.Parameters(0).Value = CInt(GaidNo)
                    A = Cmd.ExecuteNonQuery()
                Else
                    ' Only the lines for this entry number and type 15 are removed, leaving the
                    ' rest of the shared entry in place.
                    Cmd.Parameters.Clear()
                    Cmd.CommandText = "Delete_MoveGaidDetail"
                    Cmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    Cmd.Parameters.Add("@DocNo ", SqlDbType.Int).Direction = ParameterDirection.Input
                    Cmd.Parameters.Add("@GT ", SqlDbType.Int).Direction = ParameterDirection.Input
                    Cmd.Parameters(0).Value = CInt(GaidNo)
                    Cmd.Parameters(1).Value = TxtEntryNo.Text
                    Cmd.Parameters(2).Value = 15
                    A = Cmd.ExecuteNonQuery()
                End If
            End If
            ' The debit and credit totals of a partially deleted entry are recalculated only after
            ' the commit, outside the transaction.
            sqlTran.Commit()
            If GaidNo <> "" Then
                If CountID <> "0" Then
                    ClsPoAcc.UPDATERECORDGAIDDEBITORCREDIT(GaidNo)
                End If
            End If
            Dim Discrption As String = "حذف سند قبض"
            ' Logs the deletion with the voucher's net amount as the before value and 0 as the
            ' after value. It then refills the voucher list and moves to the last record.
            Clsmain.SaveAllTransferDoc(Discrption, 33, 2, TxtEntryNo.Text, BranchID, Clsmain.GetDisNo(TxtNet.Text), 0, 2, 0, DTInvoice.Text, "")
            Clsmain.FILLCOMBOBOXVOUVHAERSUSER8("AllVouchers", "VoucherCode", "VoucherID", "BranchID", BranchID, "FrmValueVoucher", "1", LisNo, "", PermissionString)
            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
            ' Any failure inside the try, including in the logging and navigation after the
            ' commit, lands here.
            sqlTran.Rollback()
        End Try
        Cmd.Dispose()
        Conn.Close()
    End Sub
    ''' <summary>
    ''' Writes the voucher header and its single detail row in one transaction. After a successful
    ''' detail insert it posts the document, logs the change and refreshes navigation. An edit (X
    ''' True) is performed as delete-then-insert under the same VoucherID. A new voucher gets a
    ''' freshly computed ID immediately before inserting.
    ''' </summary>
    Public Sub SaveRecord()
        Dim Cm As Integer
        Dim Conn As New SqlConnection
        Conn.ConnectionString = SqlConstring
        If Conn.State = ConnectionState.Closed Then Conn.Open()
        Dim sqlTran As SqlTransaction
        Dim Cmd As SqlCommand
        Cmd = New SqlCommand
        Cmd.Connection = Conn
        sqlTran = Conn.BeginTransaction
        Cmd.Transaction = sqlTran
        Cmd.CommandType = CommandType.StoredProcedure
        Try
            ' When X is True the old row is deleted first, so that Insert_AllVouchers can recreate
            ' it under the same TxtID.
            If X = True Then
                Cmd.Parameters.Clear()
                Cmd.CommandText = "Delete_Vouchaers"
                Cmd.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(0).Value = CInt(TxtID.Text)
                Cm = Cmd.ExecuteNonQuery()
            ElseIf X = False Then

' Retry point: a failed insert of a new voucher returns here to recompute the ID, and the entry
' number when it is read-only, then tries again.
GenBar:
                TxtID.Text = Clsmain.MaxRecord2("AllVouchers", "VoucherID")

                If TxtEntryNo.ReadOnly = True Then
                    TxtEntryNo.Text = Clsmain.MaxRecord8("AllVouchers", "VoucherCode", "BranchID", BranchID, "FinancialID", FinancialID, "FrmValueVoucher", "1")
                End If
            End If
            Cmd.Parameters.Clear()
            Cmd.CommandText = "Insert_AllVouchers"
            Cmd.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(0).Value = TxtID.Text
            Cmd.Parameters.Add("@VoucherCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(1).Value = TxtEntryNo.Text
            Cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(2).Value = BranchID
            Cmd.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' New vouchers record the current user. Edits keep UserOldNo only when ChangeUserNo is
            ' "True"; otherwise they record the current user.
            If X = False Then
                Cmd.Parameters(3).Value = UserLoginID
            Else
                If ChangeUserNo = "True" Then
                    Cmd.Parameters(3).Value = UserOldNo
                Else
                    Cmd.Parameters(3).Value = UserLoginID
                End If
            End If
            Cmd.Parameters.Add("@FrmValueVoucher", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(4).Value = 1
            Cmd.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(5).Value = DTInvoice.Text
            Cmd.Parameters.Add("@DateHi ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' When CalnderID is 0 the second date is produced by ConvertDateCalendarH, otherwise
            ' by ConvertDateCalendarG, both from DTInvoice.
            If CalnderID = 0 Then
                Cmd.Parameters(6).Value = Clsmain.ConvertDateCalendarH(CDate(DTInvoice.Text))
            Else
                Cmd.Parameters(6).Value = Clsmain.ConvertDateCalendarG(CDate(DTInvoice.Text))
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
            Cmd.Parameters(11).Value = Clsmain.GetDisNo(TxtNet.Text)
            Cmd.Parameters.Add("@RefDocNo", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            Cmd.Parameters(12).Value = TxtSalesmanNo.Text
            Cmd.Parameters.Add("@RefDocDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The reference date is sent only when a salesman is chosen; SelectedValue 0 stores an
            ' empty string.
            If CmbNameSalesman.SelectedValue = 0 Then
                Cmd.Parameters(13).Value = ""
            Else
                Cmd.Parameters(13).Value = DTSalesman.Text
            End If
            Cmd.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(14).Value = FinancialID
            Cmd.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(15).Value = CmbNameSalesman.SelectedValue

            ' From here on the header fields are always sent as fixed values by this form: empty
            ' strings, DBNull, 0, False, and True for ClearanceStatus.
            Cmd.Parameters.Add("@InvoiceTypeTax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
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

            Cm = Cmd.ExecuteNonQuery()

            If Cm <= 0 Then
                If X = False Then
                    If TxtEntryNo.ReadOnly = True Then
                        GoTo GenBar
                    End If
                    Exit Sub
                End If
            End If
            ' The detail row reuses the same VoucherID and net amount as the header, so the
            ' voucher has exactly this one detail line.
            Cmd.Parameters.Clear()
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
            Cmd.Parameters(5).Value = Val(TxtInvoceNo.Text)
            ' A hidden cost-center combo sends 0 instead of whatever value it still holds.
            If CmbCostCenter.Visible = False Then
                Cmd.Parameters(6).Value = 0
            Else
                Cmd.Parameters(6).Value = CmbCostCenter.SelectedValue
            End If
            ' The bank is sent as the combo's position in its list.
            Cmd.Parameters(7).Value = CmbBank.SelectedIndex
            ' Val turns non-numeric text into a number by reading leading digits: "12A" becomes
            ' 12, and an empty box becomes 0.
            Cmd.Parameters(8).Value = Val(TxtCheckNo.Text)
            Cmd.Parameters(9).Value = DtCheck.Text
            Cmd.Parameters(10).Value = Val(TxtPerTax.Text)
            Cmd.Parameters(11).Value = Val(TxtNetTax.Text)
            Cmd.Parameters(12).Value = TxtTaxNo.Text
            Cmd.Parameters(13).Value = Val(TxtPromissoryID.Text)
            Cmd.Parameters(14).Value = Val(TxtDocPromissoryID.Text)
            Cmd.Parameters(15).Value = "False"
            Cmd.Parameters(16).Value = CmbTypeCard.SelectedValue
            Cmd.Parameters(17).Value = Val(TxtCommAmount.Text)
            Cmd.Parameters(18).Value = 0
            Cmd.Parameters(19).Value = Val(TxtPerCommTax.Text)
            Cmd.Parameters(20).Value = Val(TxtCommTax.Text)
            Cm = Cmd.ExecuteNonQuery
            ' The commit happens before any posting or logging, so those later steps are not
            ' covered by the rollback.
            sqlTran.Commit()
            If Cm > 0 Then
                ' The document is posted when type "15" is configured for posting. Otherwise it is
                ' posted only if a ledger entry already exists for this entry number, which
                ' refreshes that entry after an edit.
                If Clsmain.GetPostDoc("15") = True Then
                    ClsPoAcc.ValdationPostDoc("15", TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))
                Else
                    Dim GaidNo As String = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtEntryNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", "15").ToString
                    If GaidNo <> "" Then
                        ClsPoAcc.ValdationPostDoc("15", TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))
                    End If
                End If
                ' Locking the entry number means a later save will regenerate it on conflict
                ' instead of exiting.
                TxtEntryNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' New vouchers are logged and the list jumps to the last record. Edits log the
                ' before and after amounts and dates from AmountBefer and DateBefer, then
                ' redisplay the same entry number.
                If X = False Then
                    Clsmain.SaveAllTransfer("إضافة سند قبض", 33, 0, TxtEntryNo.Text, BranchID)
                    Clsmain.FILLCOMBOBOXVOUVHAERSUSER8("AllVouchers", "VoucherCode", "VoucherID", "BranchID", BranchID, "FrmValueVoucher", "1", LisNo, TxtEntryNo.Text, PermissionString)
                    BTNLASTRECORD()
                Else
                    Clsmain.SaveAllTransferDoc("تعديل سند قبض", 33, 1, TxtEntryNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtNet.Text), 2, 2, DateBefer, DTInvoice.Text)
                    LisNo.Text = TxtEntryNo.Text
                    ListNoShow()
                End If
                ' Notifications by mobile and email are sent with code "23" after each successful
                ' save, whether new or edited.
                SendMobile("23")
                SendEmails("23")
                BtnNew.Focus()
                Beep()
                GetBalanceAcc()
            End If
        Catch ex As Exception
            sqlTran.Rollback()
        End Try

        Cmd.Dispose()
        Conn.Close()
    End Sub
    ''' <summary>
    ''' Opens the ledger-entry form on the entry number shown in the label, if it is not "0" and the
    ''' user holds permission 44.
    ''' </summary>
    Private Sub LblGaidNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblGaidNo.Click
        If LblGaidNo.Text = "0" Then
            Exit Sub
        End If
        Dim PP As Boolean = ClsPer.HasPermission(PermissionString, 44)
        If PP = True Then
            Dim Fs As New FrmMovementsEntry
            Fs.DocNoR = LblGaidNo.Text
            Fs.MdiParent = Me.MdiParent
            Fs.Show()
        End If

    End Sub

    ''' <summary>
    ''' Opens the user-transactions report filtered to form type 33 and this entry number, for users
    ''' holding permission 477.
    ''' </summary>
    Private Sub LblUserNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblUserNo.Click
        If LblUserNo.Text = "0" Then
            Exit Sub
        End If
        Dim PPP As Boolean = ClsPer.HasPermission(PermissionString, 477)
        If PPP = True Then
            Dim F As New BasicData.FrmReportOfAllTransUser
            F.FrmTypeID = 33
            F.FrmInINo = TxtEntryNo.Text
            F.MdiParent = Me.MdiParent
            F.Show()
        End If
    End Sub

End Class
