' Handles notifications, editing, validation, printing and keyboard flow for a bank deposit
' document whose lines sit in the DGVINVOICE grid. SendEmails and SendMobile build an HTML table
' or a short text from the header controls and the grid row count, and pass it to the Clsmain
' senders. Both pick their wording and their on/off setting from X, which BTNEDITRECORD sets True
' and BTNUNDORECORD sets False. Validations checks the header fields in a fixed order and stops at
' the first failure. Grid clicks either delete a line and re-total, or copy its cells back into
' the entry controls, while Enter-key handlers move focus along a fixed chain of controls.
Imports Microsoft.SqlServer.Server
Imports System.Data.OleDb
Imports Classes
Imports BasicData
Imports System.Net.Mail
Imports Reports
Partial Public Class FrmBankDeposits
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the deposit summary by email only when the MainDataDefault setting for the Frm code
    ''' allows it. Any exception, including one from the send itself, is swallowed so a failed
    ''' notification never reaches the caller; the function returns no explicit value.
    ''' </summary>
    Function SendEmails(ByVal Frm As String)
        Try
            ' X False reads the AddEmailAuto setting and X True reads UpdateEmailAuto; a stored
            ' "False" exits before any message object is built.
            If X = False Then
                If Clsmain.GetEnter4("MainDataDefault", "AddEmailAuto", "MDDCode", Frm) = "False" Then
                    Exit Function
                End If
            ElseIf X = True Then
                If Clsmain.GetEnter4("MainDataDefault", "UpdateEmailAuto", "MDDCode", Frm) = "False" Then
                    Exit Function
                End If
            End If
            Dim Str As String = ""
            Dim Message As New MailMessage()
            ' The same X test picks one fixed subject for a new deposit and another for an edited
            ' one.
            If X = False Then
                Message.Subject = "إضافة إيداع بنكي"
            Else
                Message.Subject = "تعديل إيداع بنكي"
            End If
            ' The body is a two-column table built by concatenation, one label cell and one value
            ' cell per row, filled from the current control texts and the branch name looked up by
            ' BranchID.
            Str = Str & "<table border=1 bgcolor=oldlace   ><tr> <th align=Center  > نوع المستند </th><th align=Center > إيداع بنكي </th></tr>"
            Str += "<tr><td align=Center> اسم الفرع </td><td align=Center>" & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID) & "</td>"
            Str += "<tr><td align=Center> رقم الإيداع </td><td align=Center>" & TxtEntryNo.Text & "</td>"
            Str += "<tr><td align=Center> تاريخ الإيداع </td><td align=Center>" & DTInvoice.Text & "  " & TxtTime.Text & "</td>"
            ' More than one grid row is treated as several source accounts, so a fixed label
            ' replaces the single CmbAccountNameFrom name.
            If DGVINVOICE.Rows.Count > 1 Then
                Str += "<tr><td align=Center> اسم الحساب </td><td align=Center>أطراف متعددة</td>"
            Else
                Str += "<tr><td align=Center> اسم الحساب </td><td align=Center>" & CmbAccountNameFrom.Text & "</td>"
            End If
            Str += "<tr><td align=Center> الصندوق او البنك </td><td align=Center>" & CmbAccountNameTo.Text & "</td>"
            Str += "<tr><td align=Center> التفاصيل </td><td align=Center>" & TxtNote.Text & "</td>"
            Str += "<tr><td align=Center> مبلغ الإيداع </td><td align=Center>" & TxtNet.Text & "</td>"
            Str += "<tr><td align=Center> أسم المستخدم </td><td align=Center>" & UserNameEnter & "</td>"
            Str += "<tr><td align=Center> رقم القيد </td><td align=Center>" & LblGaidNo.Text & "</td>"
            Str += "</table>"
            ' The table goes in as an HTML alternate view rather than the plain Body, so mail
            ' clients render the markup; the view is disposed once SendGoogleEmail returns.
            Dim AV As AlternateView = AlternateView.CreateAlternateViewFromString(Str, Nothing, System.Net.Mime.MediaTypeNames.Text.Html)
            Message.AlternateViews.Add(AV)
            Clsmain.SendGoogleEmail(Message, "")
            AV.Dispose()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Sends a short text message for the deposit to the branch mobile number, gated by the
    ''' AddSMSAuto or UpdateSMSAuto setting chosen by X. Errors are swallowed in the same way as in
    ''' SendEmails.
    ''' </summary>
    Function SendMobile(ByVal Frm As String)
        Try
            Dim Count As String = ""
            Dim Body As String = ""
            Dim Mob As String = ""
            If X = False Then
                Count = Clsmain.GetCount5("MainDataDefault", "AddSMSAuto", "True", "MDDCode", Frm)
            ElseIf X = True Then
                Count = Clsmain.GetCount5("MainDataDefault", "UpdateSMSAuto", "True", "MDDCode", Frm)
            End If
            ' Val turns the count text into a number, so "1" continues while "0", an empty string
            ' or non-numeric text all give 0 and stop here.
            If Val(Count) = 0 Then Exit Function
            ' The number comes from BranchsAndWarehouse for the current BranchID with BWType "0";
            ' an empty result skips the send without any message.
            Mob = Clsmain.GetEnter6("BranchsAndWarehouse", "BWMobile", "BWType", "0", "BWCode", BranchID)
            If Mob <> "" Then
                ' There are four body variants, multi-account or single account times add or edit,
                ' and each ends with the TxtNet amount and CurrCode.
                If DGVINVOICE.Rows.Count > 1 Then
                    If X = False Then
                        Body = "إضافة إيداع بنكي :" & vbCrLf & " متعدد الحسابات " & vbCrLf & " مبلغ الإيداع " & TxtNet.Text & " " & CurrCode
                    ElseIf X = True Then
                        Body = "تعديل إيداع بنكي :" & vbCrLf & " متعدد الحسابات " & vbCrLf & " مبلغ الإيداع " & TxtNet.Text & " " & CurrCode
                    End If
                Else
                    If X = False Then
                        Body = "إضافة إيداع بنكي :" & vbCrLf & CmbAccountNameFrom.Text & vbCrLf & " مبلغ الإيداع " & TxtNet.Text & " " & CurrCode
                    ElseIf X = True Then
                        Body = "تعديل إيداع بنكي :" & vbCrLf & CmbAccountNameFrom.Text & vbCrLf & " مبلغ الإيداع " & TxtNet.Text & " " & CurrCode
                    End If
                End If
                ' The raw number is passed through CheckMobileCustomer before SendMobile is called
                ' with the "C" argument.
                Clsmain.SendMobile(Clsmain.CheckMobileCustomer(Mob), Body, "C")
            End If
        Catch ex As Exception
        End Try
    End Function
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtNote.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Calls LoadDispayInvoices first and then RecordCount, in that order.
    ''' </summary>
    Public Sub ListNoShow()
        LoadDispayInvoices()
        RecordCount()
    End Sub
    ''' <summary>
    ''' Puts the loaded document into edit mode. An empty document number is refused. A user without
    ''' permission 581 in PermissionString must get a nonzero P back from the PIN dialog, otherwise
    ''' nothing changes.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If TxtEntryNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            If ClsPer.HasPermission(PermissionString, 581) = False Then
                Dim Frm As New FrmConfimPasswordPIN
                Frm.ShowDialog()
                If Frm.P = 0 Then
                    Exit Sub
                End If
            End If

            ' X True is what later makes SendEmails and SendMobile use their update settings and
            ' wording.
            X = True
            BtnEnableFalse()
            ClearText()
            DeleteROW = ""
            CmbAccountNameFrom.Focus()
            ' The snapshot is taken after ClearText, so DateBefer, AmountBefer and RecordBefer
            ' hold whatever ClearText leaves in DTInvoice, TxtNet and the grid.
            DateBefer = DTInvoice.Text
            AmountBefer = TxtNet.Text
            RecordBefer = DGVINVOICE.Rows.Count
        End If
    End Sub
    ''' <summary>
    ''' Each check shows a message, focuses the offending control and returns False, so only the
    ''' first failure is reported. For example, TxtNet "0" passes the number and fund checks, then
    ''' fails the amount check because Val gives 0.
    ''' </summary>
    Function Validations() As Boolean
        Dim Value As Boolean = True
        If Not IsNumeric(TxtEntryNo.Text) Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtEntryNo.Focus()
            Value = False
            Return Value
        End If
        If CmbAccountNameTo.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("CashFundN"), Clsmain.GetMsg("HeaderRepN"))
            CmbAccountNameTo.Focus()
            Value = False
            Return Value
        End If
        ' Non-empty text is not enough: the combo's SelectedValue must also be nonzero.
        If CmbAccountNameTo.SelectedValue = 0 Then
            MessageBox.Show(Clsmain.GetMsg("AccFundNotN"), Clsmain.GetMsg("HeaderRepN"))
            CmbAccountNameTo.Focus()
            Value = False
            Return Value
        End If
        If Val(TxtNet.Text) <= 0 Then
            MessageBox.Show(Clsmain.GetMsg("AddAmounDocN"), Clsmain.GetMsg("HeaderRepN"))
            TxtNet.Focus()
            Value = False
            Return Value
        End If
        ' Exit Function returns the function's own default of False, not Value, so an unparsable
        ' date fails with focus moved and no message.
        If IsDate(DTInvoice.Text) = False Then
            DTInvoice.Focus()
            Value = False
            Exit Function
        End If
        ' The deposit date must lie between BeginingFYGr and EndingFYGr of the FinancialYear row
        ' for FinancialID.
        If DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
            DTInvoice.Focus()
            Value = False
            Return Value
        End If
        ' Only a number typed into an editable TxtEntryNo is checked for duplicates: any count
        ' other than "0" of vouchers with form value 4, the same branch, financial year and code
        ' rejects it.
        If TxtEntryNo.ReadOnly = False Then
            If Clsmain.GetCount9("AllVouchers", "FrmValueVoucher", 4, "BranchID", BranchID, "FinancialID", FinancialID, "VoucherCode", TxtEntryNo.Text) <> "0" Then
                MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                TxtEntryNo.Focus()
                Value = False
                Return Value
            End If
        End If
        ' A True result for the selected fund account blocks saving, and the message shows the
        ' account id and name joined by "=".
        If Clsmain.GetBalanceAcc(CmbAccountNameTo.SelectedValue, PermissionStringAcc) = True Then
            MessageBox.Show(Clsmain.GetMsg("AccountBlock") & vbCrLf & CmbAccountNameTo.SelectedValue & "=" & CmbAccountNameTo.Text, Clsmain.GetMsg("HeaderRepN"))
            CmbAccountNameTo.Focus()
            Value = False
            ' As with the date check, this Exit Function returns the default False.
            Exit Function
        End If
        Return Value
    End Function
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub
    ''' <summary>
    ''' After a Yes answer, leaves edit mode by resetting X, re-enabling the buttons and reloading
    ''' the last record; No leaves the form exactly as it is.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim S As String
        S = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If S = vbYes Then
            X = False
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        ElseIf S = vbNo Then
            Exit Sub
        End If
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The report form gets "1" and the same MDI parent before this form closes, so it opens in the
    ''' same container.
    ''' </summary>
    Public Sub BTNFINDRECORD()
        Dim frm As New FrmReportOfDopsitBankComposite
        frm.GetTypeAddjR("1")
        frm.MdiParent = Me.MdiParent
        Me.Close()
        frm.Show()
    End Sub
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Shows the deposit report and counts the copy. LblCopyNo is raised by one before the report
    ''' opens and is passed as CopyNo, and UpdateCopayVoNo then records the print with form value
    ''' "4". The print button stays disabled while the report is being prepared.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim FieldName As String = ""
            Dim SQL As String = ""
            Dim DS As New DSReport
            LblCopyNo.Text = Val(LblCopyNo.Text) + 1
            BtnPrint.Enabled = False
            If currentLanguage = "ar-Sa" Then
                FieldName = "MDDName"
            ElseIf currentLanguage = "en-Us" Then
                FieldName = "MDDNameEng"
            End If
            ' The subquery fetches the language-specific MainDataDefault name for each line's
            ' StatsPay with MDDFrmValue 12, and VouNo is also exposed as VoucherCode.
            ' Val(TxtID.Text) turns an empty id into 0.
            SQL = "Select (Select " & FieldName & " from MainDataDefault where MDDValueNo=ViewAllVouchers_VouchersDetails.StatsPay and MDDFrmValue=12) as MDDName,  VouNo as VoucherCode ,* from ViewAllVouchers_VouchersDetails where VoucherID=" & Val(TxtID.Text) & ""
            Dim RptPath As String = ""
            If currentLanguage = "ar-Sa" Then
                RptPath = Application.StartupPath & "\BankDeposits.rpt"
            ElseIf currentLanguage = "en-Us" Then
                RptPath = Application.StartupPath & "\BankDepositsEng.rpt"
            End If
            Dim Rpt As New ClsReport
            Rpt.SetvaluesForReport(SQL, DS, RptPath, "ViewAllVouchers_VouchersDetails")
            Dim FrmRpt As New FrmMainReport
            FrmRpt.CopyNo = Val(LblCopyNo.Text)
            ' The amount in words shown on the report is the text TxtNet_TextChanged last wrote to
            ' LblLetterAmount.
            FrmRpt.GetValue(16, LblLetterAmount.Text, 0, "", "")
            FrmRpt.Show()
            Clsmain.UpdateCopayVoNo(TxtEntryNo.Text, BranchID, "4")
            BtnPrint.Enabled = True
        Catch ex As Exception
        End Try
    End Function
    Private Sub TxtEntryNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtEntryNo.KeyDown
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub
    ''' <summary>
    ''' Shared by TxtEntryNo and TxtCheckNo: Enter (13), code 0 and Backspace (8) pass, digits pass,
    ''' and any other key such as a letter is swallowed.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtEntryNo.KeyPress, TxtCheckNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then e.Handled = True
    End Sub
    Private Sub CmbAccountName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbAccountNameTo.KeyDown
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub
    ''' <summary>
    ''' Enter moves on to CmbNameSalesman. Ctrl reloads the fund list from MainData for the branch,
    ''' using the column that matches the current language.
    ''' </summary>
    Private Sub CmbAccountName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbAccountNameTo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbNameSalesman.Focus()
            Case Keys.ControlKey
                ' The previous SelectedValue is kept in M and restored after the reload, so
                ' refreshing the list does not lose the chosen account.
                Dim M As Integer = CmbAccountNameTo.SelectedValue
                If currentLanguage = "ar-Sa" Then
                    Clsmain.FILLCOMBOBOX8("MainData", "MName", "MAccID", "MFrmValue", "0", "MBranchID", BranchID, CmbAccountNameTo)
                ElseIf currentLanguage = "en-Us" Then
                    Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MAccID", "MFrmValue", "0", "MBranchID", BranchID, CmbAccountNameTo)
                End If
                CmbAccountNameTo.SelectedValue = M
        End Select
    End Sub
    Private Sub TxtEntryNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtEntryNo.KeyUp
        ' When the date is locked, Enter skips it and goes to TxtAccountNo; otherwise it goes to
        ' DTInvoice.
        If DTInvoice.Enabled = False Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    TxtAccountNo.Focus()
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    DTInvoice.Focus()
            End Select
        End If
    End Sub
    Private Sub TxtNet_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNet.KeyDown
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub
    ''' <summary>
    ''' Rewrites the amount in words on every change, in Arabic or English with CurrName and
    ''' PartCurr. If conversion throws, the label keeps its previous text.
    ''' </summary>
    Private Sub TxtNet_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNet.TextChanged
        Try
            If currentLanguage = "ar-Sa" Then
                LblLetterAmount.Text = Clsmain.tafketArb(Clsmain.GetDisNo(TxtNet.Text), CurrName, PartCurr)
            ElseIf currentLanguage = "en-Us" Then
                LblLetterAmount.Text = Clsmain.tafketEng(Clsmain.GetDisNo(TxtNet.Text), CurrName, PartCurr)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TxtNote_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNote.KeyDown
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub
    Private Sub TxtNote_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNote.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbCostCenter.Focus()
            ' Ctrl opens the description picker modally with Frm "VouB"; only a non-empty Des
            ' replaces the note, so cancelling keeps the typed text.
            Case Keys.ControlKey
                Dim Frm As New FrmDetailsDocments
                Frm.Frm = "VouB"
                Frm.ShowDialog()
                If Frm.Des <> "" Then TxtNote.Text = Frm.Des
        End Select
    End Sub
    Private Sub CmbType_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbTypeStats.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnAddItem.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Shows the current balance of the selected fund account, formatted by GetDis. When
    ''' GetBalanceAcc is True for TxtAccountNo.Text, the figure is masked as "***".
    ''' </summary>
    Sub GetBalanceAcc()
        Try
            LblBalance.Text = Clsmain.GetDis(Val(Clsmain.GetBalanceCurrent(CmbAccountNameTo.SelectedValue)))
            If Clsmain.GetBalanceAcc(TxtAccountNo.Text, PermissionStringAcc) = True Then
                LblBalance.Text = "***"
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CmbAccountName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAccountNameTo.SelectedIndexChanged
        Try
            GetBalanceAcc()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CmbBank_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBank.KeyUp
        On Error Resume Next
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtCheckNo.Focus()
        End Select
    End Sub
    Private Sub CmbBank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBank.SelectedIndexChanged
    End Sub
    Private Sub TxtCheckNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCheckNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                DtCheck.Focus()
        End Select
    End Sub
    Private Sub BtnNew_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtID.Focus()
        End Select
    End Sub
    Private Sub BtnNew_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnNew.MouseClick
        TxtEntryNo.Focus()
        TxtEntryNo.SelectAll()
    End Sub
    Private Sub TxtID_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtID.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtEntryNo.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Makes the last grid row current by placing CurrentCell on its first column; an empty grid is
    ''' left alone.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim rowint = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE.Item(0, rowint)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A click in the Delete column, while BtnSave is enabled, asks for confirmation, removes that
    ''' row and re-totals. A click in any other column loads the row into the entry controls.
    ''' GetCountDoc runs afterwards unless the delete is declined.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            DeleteROW = ""
            ' The row index is kept as text, for example "2", and RemoveAt converts it back to the
            ' integer 2.
            DeleteROW = e.RowIndex.ToString()
            If e.ColumnIndex = DGVINVOICE.CurrentRow.Cells("Delete").ColumnIndex Then
                If BtnSave.Enabled = True Then
                    Dim S As String
                    S = MessageBox.Show(Clsmain.GetMsg("DeleteAccN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
                    If S = vbYes Then
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        DeleteROW = ""
                        ClearText()
                        CmbAccountNameTo.Focus()
                        SUMTotal()
                    ElseIf S = vbNo Then
                        Exit Sub
                    End If
                End If
            Else
                TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString
                If currentLanguage = "ar-Sa" Then
                    CmbAccountNameFrom.Text = Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", DGVINVOICE.CurrentRow.Cells("ToAccID").Value.ToString)
                ElseIf currentLanguage = "en-Us" Then
                    CmbAccountNameFrom.Text = Clsmain.GetEnter4("TreeAccount", "AccNameEng", "AccID", DGVINVOICE.CurrentRow.Cells("ToAccID").Value.ToString)
                End If
                TxtAccountNo.Text = DGVINVOICE.CurrentRow.Cells("ToAccID").Value.ToString
                ' Math.Round uses banker's rounding, so a stored 7.125 shows as 7.12.
                TxtAmount.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("VoucherAmount").Value.ToString), 2)
                TxtCheckNo.Text = DGVINVOICE.CurrentRow.Cells("CheckNo").Value.ToString
                TxtNoteDescriptions.Text = DGVINVOICE.CurrentRow.Cells("VoucherDescriptions").Value.ToString
                DtCheck.Text = DGVINVOICE.CurrentRow.Cells("CheckDate").Value.ToString
                CmbTypeStats.SelectedValue = DGVINVOICE.CurrentRow.Cells("StatsPay").Value.ToString
                ' BankID is applied as a list position through SelectedIndex, not through
                ' SelectedValue like the other combos.
                CmbBank.SelectedIndex = DGVINVOICE.CurrentRow.Cells("BankID").Value.ToString
                CmbCostCenter.SelectedValue = DGVINVOICE.CurrentRow.Cells("CostCenterID").Value.ToString
                CmbAccountNameFrom.Focus()
            End If
            GetCountDoc()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Having any DataError handler stops the grid from showing its default error dialog for bad
    ''' cell values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' After every add, the S column is renumbered 1, 2, 3 and so on over all rows except the
    ''' new-row placeholder, so numbers stay contiguous in grid order.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.IsNewRow = False Then
                    row.Cells("S").Value = i
                    i = i + 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DGVINVOICE_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVINVOICE.RowPostPaint
        Try
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick
    End Sub
End Class
