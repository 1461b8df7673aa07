' Runs the payment-voucher form's record browsing, toolbar modes, keyboard shortcuts, new-record
' setup, posting status and deletion. The LisNo list is the cursor: its selected value becomes
' TxtID, and then the record is loaded and the counter is refreshed. BTNENABLEDTRUE (browse) and
' BtnEnableFalse (edit) switch the toolbar between two opposite states. ProcessCmdKey fires a
' shortcut only when the matching button is enabled, so these two methods govern keys and clicks
' alike. The X field is set to False by NEWRECORD and NEWRECORD1 and controls whether
' BtnEnableFalse writes a default cost center. DeleteRecord removes the voucher and its journal
' data in one SQL transaction, then rebuilds LisNo and jumps to its last entry.
Imports Classes
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Runtime.InteropServices
Partial Public Class FrmPaymentVouchersComposite
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Central "show current record" step that every navigation method calls after moving LisNo;
    ''' any exception is swallowed, so a failed load can leave the form partly filled with no
    ''' message.
    ''' </summary>
    Sub GetInvoiceShow()
        Try
            TxtID.Text = LisNo.SelectedValue
            LoadDispayInvoices()
            RecordCount()
            ArchiveFiles()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BTNFIRSTRECORD()
        ' Index 0 is the first code in LisNo; RecordCount disables First and Previous here, so
        ' repeated presses cannot go below it.
        LisNo.SelectedIndex = 0
        GetInvoiceShow()
    End Sub

    Private Sub BTNPREVIETRECORD()
        ' Relies on RecordCount having disabled Previous at index 0, since this line does no
        ' bounds check of its own.
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        GetInvoiceShow()
    End Sub

    Private Sub BTNLASTRECORD()
        ' Also used after a delete to land on the last remaining code once LisNo has been
        ' refilled.
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetInvoiceShow()
    End Sub
    Private Sub BtnPrevious_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()

    End Sub

    Private Sub BtnNext_Click(sender As System.Object, e As System.EventArgs) Handles BtnNext.Click
        BTNNEXTRECORD()

    End Sub
    Private Sub BtnLast_Click(sender As System.Object, e As System.EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()

    End Sub

    ''' <summary>
    ''' Shows a 1-based position and enables navigation only where a move is possible; e.g. with 5
    ''' items and SelectedIndex 2 the label reads 3 of 5, and both pairs are enabled because 2 &gt;
    ''' 0 and 2 &lt; 4.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim TOTLARECOURT, RECORDNO As Integer
            Dim Previete As Boolean = False
            Dim NEXT1 As Boolean = False
            TOTLARECOURT = LisNo.Items.Count
            ' With nothing selected, SelectedIndex -1 yields position 0.
            RECORDNO = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") + RECORDNO.ToString + Clsmain.GetMsg("ToN") + TOTLARECOURT.ToString
            If (LisNo.SelectedIndex > 0) Then
                Previete = True
            End If
            If (LisNo.SelectedIndex < LisNo.Items.Count - 1) Then
                NEXT1 = True
            End If
            BtnFirst.Enabled = Previete
            BtnPrevious.Enabled = Previete
            BtnNext.Enabled = NEXT1
            BtnLast.Enabled = NEXT1
            ' An empty list leaves nothing to show, so the fields are cleared instead of keeping
            ' stale data.
            If TOTLARECOURT = 0 Then
                CLEARDATA()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnFirst_Click(sender As System.Object, e As System.EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub

    ''' <summary>
    ''' Used in edit mode, so navigating cannot replace an unsaved record.
    ''' </summary>
    Private Sub BTNCONTRALFALSE()
        BtnNext.Enabled = False
        BtnLast.Enabled = False
        BtnPrevious.Enabled = False
        BtnFirst.Enabled = False
    End Sub

    ''' <summary>
    ''' Enables all four blindly; RecordCount later narrows them to the ones valid at the current
    ''' position.
    ''' </summary>
    Private Sub BTNCONTRALTRUE()
        BtnNext.Enabled = True
        BtnLast.Enabled = True
        BtnPrevious.Enabled = True
        BtnFirst.Enabled = True
    End Sub

    ''' <summary>
    ''' keyData is compared whole, so a combination such as Shift+F8 matches none of these branches;
    ''' each key runs its action only if the corresponding button is enabled in the current mode.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETERECORDmESSGE()
            Else
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                NEWRECORD()
            Else
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
            End If
        End If
        If keyData = Keys.F7 Then
            If BtnFind.Enabled = True Then
                BTNFINDRECORD()
            Else
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNEDITRECORD()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else

            End If
        End If
        ' Escape closes the form only in browse mode, because BtnEnableFalse disables BtnExit
        ' while editing.
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else

            End If
        End If
        If keyData = Keys.F11 Then
            If BtnArchive.Enabled = True Then
                BTNARCHIVERECORED()
            Else

            End If
        End If
    End Function

    ''' <summary>
    ''' Browse mode: editing controls off, record actions on. SetThisFormPermissions runs after the
    ''' blanket enables above, so any changes it makes take precedence over them.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnFind.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        BtnBrowseAcc.Enabled = False
        BtnBrowse.Enabled = False
        BtnAddItem.Enabled = False
        BtnArchive.Enabled = True
        EnableFalseTextBox(Me)
        BTNCONTRALTRUE()
        g.GetValType("NS")
        SetThisFormPermissions()
        PInvoice.Visible = False
        TxtTime.Enabled = False
        TxtEntryNo.ReadOnly = True
        BtnRepuet.Enabled = True
        BtnBrowseInvoice.Visible = False

    End Sub

    ''' <summary>
    ''' Edit mode, the inverse of BTNENABLEDTRUE: Save and Undo on, record actions and navigation
    ''' off, and text and combo boxes enabled.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnFind.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        BtnBrowseAcc.Enabled = True
        BtnBrowse.Enabled = True
        BtnAddItem.Enabled = True
        BtnArchive.Enabled = False
        BtnBrowseInvoice.Visible = False
        EnableTrueTextBox(Me)
        BTNCONTRALFALSE()
        g.GetValType("")

        ' The entry number stays editable unless the permission check returns the text "False".
        If ClsPer.HasPermission(PermissionString, 699) = "False" Then
            TxtEntryNo.ReadOnly = True
        End If
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 700)
        TxtTime.Enabled = False

        BtnRepuet.Enabled = False
        ' A fixed cost center (CostCenterPosID other than "0") is locked in place; when X is
        ' False, as NEWRECORD sets it, the default value is written, and otherwise the loaded
        ' value is kept.
        If (CostCenterPosID <> "0") Then
            If X = False Then CmbCostCenter.SelectedValue = CostCenterPosID
            CmbCostCenter.Enabled = False
            BtnBrowseAcc.Enabled = False
        Else
            If X = False Then CmbCostCenter.SelectedValue = 0

        End If
        DGVINVOICE.Dock = DockStyle.Bottom
    End Sub


    ''' <summary>
    ''' Walks the control tree depth-first, disabling only TextBox and ComboBox controls; the Panel1
    ''' line runs at the end of every recursive call, not just once.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl) 'recursively call to support children of children
            If TypeOf ctrl Is TextBox Then
                CType(ctrl, TextBox).Enabled = False
            End If


            If TypeOf ctrl Is ComboBox Then
                CType(ctrl, ComboBox).Enabled = False

            End If
        Next
        Panel1.Enabled = True
    End Sub

    ''' <summary>
    ''' Mirror of EnableFalseTextBox, enabling the same two control types at every depth.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl) 'recursively call to support children of children
            If TypeOf ctrl Is TextBox Then
                CType(ctrl, TextBox).Enabled = True
            End If
            If TypeOf ctrl Is ComboBox Then
                CType(ctrl, ComboBox).Enabled = True
            End If
        Next
        Panel1.Enabled = True
    End Sub
    Private Sub BtnNew_Click(sender As System.Object, e As System.EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub

    ''' <summary>
    ''' Enter on Save moves focus to New; any error here is ignored.
    ''' </summary>
    Private Sub BtnSave_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles BtnSave.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnNew.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Sets the lock state of an existing voucher: Edit and Delete are disabled once the posting
    ''' window has passed, or when the entry is posted and the user lacks the override permission. A
    ''' coloured label then shows the resulting level.
    ''' </summary>
    Sub PostDone()
        Dim NowDate, EndDate, DayNo As String
        DayNo = ModAccounting.PostDayNo
        NowDate = Format(Now(), "yyyy/MM/dd")
        ' End of the window is the document date plus PostDayNo days, e.g. three days after it
        ' when PostDayNo is "3"; the next line compares the two formatted strings as text.
        EndDate = Format(DateAdd(DateInterval.Day, CInt(DayNo), CDate(DTInvoice.Text)), "yyy/MM/dd")
        If NowDate > EndDate Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
        If ClsPer.HasPermission(PermissionString, 342) = False Then
            ' A non-zero result from DocmentPost for this entry number and document type 14 locks
            ' the record.
            If Clsmain.DocmentPost(BranchID, FinancialID, TxtEntryNo.Text, 14) <> 0 Then
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
            End If
        End If
        ' Three states: delete still allowed (pink), edit only (khaki), or neither (green-yellow).
        If BtnDelete.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("LewSe")
            LblSecurityInNo.BackColor = Color.Pink
        ElseIf BtnEdit.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("MidSe")
            LblSecurityInNo.BackColor = Color.Khaki
        Else
            LblSecurityInNo.Text = Clsmain.GetMsg("HiSe")
            LblSecurityInNo.BackColor = Color.GreenYellow
        End If
    End Sub

    ''' <summary>
    ''' Puts the posting number and user name in the window title and enables BtnBrowseGaid only
    ''' when the entry is posted; it does nothing when the entry number is empty.
    ''' </summary>
    Sub PostGaid(ByVal UserIDR As String)
        Try
            If TxtEntryNo.Text <> "" Then

                Dim PostNo As String = Clsmain.DocmentPost(BranchID, FinancialID, TxtEntryNo.Text, 14)

                If PostNo <> 0 Then
                    Me.Text = Clsmain.GetMsg("VochersPayment") & " | " & Clsmain.GetMsg("PostVochers") & " : " & PostNo & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = True
                Else
                    Me.Text = Clsmain.GetMsg("VochersPayment") & " | " & Clsmain.GetMsg("NotPostVochers") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = False
                End If
                LblGaidNo.Text = PostNo
                LblUserNo.Text = UserIDR

            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Order matters: clear, generate IDs, switch to edit mode, then apply defaults. The inner Try
    ''' keeps a failed type or balance lookup from skipping the remaining setup.
    ''' </summary>
    Private Sub NEWRECORD()
        Try

            X = False
            CLEARDATA()
            Tb.Clear()
            ' VoucherID comes from a maximum over all vouchers, while the entry code is scoped by
            ' branch, financial period and FrmValueVoucher "0".
            TxtID.Text = Clsmain.MaxRecord2("AllVouchers", "VoucherID")
            TxtEntryNo.Text = Clsmain.MaxRecord8("AllVouchers", "VoucherCode", "BranchID", BranchID, "FinancialID", FinancialID, "FrmValueVoucher", "0")
            TxtEntryNo.ReadOnly = False
            TxtTime.Text = Format(Now(), "HH:mm")
            DTInvoice.Text = Format(Now(), "yyyy/MM/dd")
            DtCheck.Text = Format(Now(), "yyyy/MM/dd")
            BtnEnableFalse()
            CmbAccountNameFrom.Text = ""
            CmbAccountNameFrom.SelectedValue = "0"
            TxtID.Focus()
            TxtEntryNo.SelectAll()
            TxtInvoceNo.Text = ""


            Try
                CmbType.SelectedValue = 1
                GetBalanceAcc()
            Catch ex As Exception
            End Try


            PaymentBank()
            PostGaid(UserLoginID)
            ChAddTax.Checked = False
            GetChAddTax()
            ' The default "to" account is the first MAccID in MainData for this branch where
            ' MFrmValue is 0.
            CmbAccountNameTo.SelectedValue = Clsmain.MaxAccount("Select ToP 1 MAccID from MainData where MFrmValue=0 and MBranchID=" & BranchID & "")

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Like NEWRECORD but without clearing the form or the grid; it keeps the entered lines and
    ''' resets each row's InvoiceNo to 0, and skips the type, payment-bank and default-account
    ''' setup.
    ''' </summary>
    Private Sub NEWRECORD1()
        Try
            X = False
            TxtID.Text = Clsmain.MaxRecord2("AllVouchers", "VoucherID")
            TxtEntryNo.Text = Clsmain.MaxRecord8("AllVouchers", "VoucherCode", "BranchID", BranchID, "FinancialID", FinancialID, "FrmValueVoucher", "0")
            TxtTime.Text = Format(Now(), "HH:mm")
            TxtEntryNo.ReadOnly = False
            DTInvoice.Text = Format(Now(), "yyyy/MM/dd")
            DtCheck.Text = Format(Now(), "yyyy/MM/dd")
            BtnEnableFalse()
            CmbAccountNameFrom.Text = ""
            CmbAccountNameFrom.SelectedValue = "0"
            TxtID.Focus()
            TxtEntryNo.SelectAll()
            TxtInvoceNo.Text = ""
            PostGaid(UserLoginID)
            ChAddTax.Checked = False
            GetChAddTax()
            For Each row1 As DataGridViewRow In DGVINVOICE.Rows
                row1.Cells("InvoiceNo").Value = 0
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Iterates only the form's direct children, not nested ones; the explicit resets and ClearText
    ''' below cover the remaining fields.
    ''' </summary>
    Private Sub CLEARDATA()
        Dim c As Control
        For Each c In Me.Controls
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then
                c.Text = ""
            Else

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

    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click

        BTNSAVEANDUPDATERECORD()

    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()

        ' Nothing is saved unless Validations returns True.
        If Validations() = True Then
            SaveRecord()
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation first; users lacking permission 581 must also pass the PIN dialog, and
    ''' a P of 0 cancels the delete.
    ''' </summary>
    Private Sub DELETERECORDmESSGE()
        Dim Result As String
        If TxtID.Text <> "" Then
            Result = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If Result = vbYes Then
                If ClsPer.HasPermission(PermissionString, 581) = False Then
                    Dim frm As New FrmConfimPasswordPIN
                    frm.ShowDialog()
                    If frm.P = 0 Then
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

    Private Sub BtnDelete_Click(sender As System.Object, e As System.EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
    ''' <summary>
    ''' The movement ID and journal line count are looked up before the connection opens, so they
    ''' are read outside the transaction.
    ''' </summary>
    Private Sub DeleteRecord()

        Dim MoveID As String = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtEntryNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 14).ToString
        Dim GaidCount As String = Clsmain.GetCountGaid(MoveID, BranchID, FinancialID, TxtEntryNo.Text, 14)
        Dim X As Integer
        Dim osTrans As SqlTransaction
        Dim osConnToDB As New SqlConnection()
        osConnToDB.ConnectionString = SqlConstring
        osConnToDB.Open()
        Dim osCmdToExec As New SqlCommand()
        osCmdToExec.Connection = osConnToDB
        'Start local transaction.
        osTrans = osConnToDB.BeginTransaction()
        'Assign transaction object for a pending local transaction.
        osCmdToExec.Transaction = osTrans
        osCmdToExec.CommandType = CommandType.StoredProcedure
        Try
            osCmdToExec.Parameters.Clear()
            osCmdToExec.CommandText = "Delete_Vouchaers"
            osCmdToExec.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
            osCmdToExec.Parameters(0).Value = CInt(TxtID.Text)
            ' The voucher row is deleted first, inside the transaction.
            X = osCmdToExec.ExecuteNonQuery()
            If MoveID <> "" Then
                ' A GaidCount of "0" means the whole movement is removed; otherwise only this
                ' document's detail lines (DocNo with type 14) are deleted.
                If GaidCount = "0" Then
                    osCmdToExec.Parameters.Clear()
                    osCmdToExec.CommandText = "Delete_MoveGaid"
                    osCmdToExec.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    osCmdToExec.Parameters(0).Value = CInt(MoveID)
                    X = osCmdToExec.ExecuteNonQuery()
                Else
                    osCmdToExec.Parameters.Clear()
                    osCmdToExec.CommandText = "Delete_MoveGaidDetail"
                    osCmdToExec.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    osCmdToExec.Parameters.Add("@DocNo ", SqlDbType.Int).Direction = ParameterDirection.Input
                    osCmdToExec.Parameters.Add("@GT ", SqlDbType.Int).Direction = ParameterDirection.Input
                    osCmdToExec.Parameters(0).Value = CInt(MoveID)
                    osCmdToExec.Parameters(1).Value = TxtEntryNo.Text
                    osCmdToExec.Parameters(2).Value = 14
                    X = osCmdToExec.ExecuteNonQuery()
                End If
            End If

            ' Committed before the debit/credit recalculation, which therefore runs outside the
            ' transaction.
            osTrans.Commit()
            If MoveID <> "" Then
                ' Totals are recalculated only when the movement survives with other lines.
                If GaidCount <> "0" Then
                    ClsPoAcc.UPDATERECORDGAIDDEBITORCREDIT(MoveID)
                End If
            End If
            ' Records the deletion with the entry number, net amount and grid row count.
            Clsmain.SaveAllTransferDoc("حذف سند صرف", 32, 2, TxtEntryNo.Text, BranchID, Clsmain.GetDisNo(TxtNet.Text), "0", DGVINVOICE.Rows.Count, "0", DTInvoice.Text, "")


            ' LisNo is refilled because the deleted code must disappear from navigation before
            ' moving to the last record.
            Clsmain.FILLCOMBOBOXUSER8("AllVouchers", "VoucherCode", "VoucherID", "BranchID", BranchID, "FrmValueVoucher", "0", LisNo, "", PermissionString)
            BTNLASTRECORD()

            Beep()
        Catch ex As Exception
            ' Any failure in the steps above is rolled back without a message; the command and
            ' connection are released after the Try on both paths.
            osTrans.Rollback()
        End Try
        osCmdToExec.Dispose()
        osConnToDB.Close()
    End Sub

End Class
