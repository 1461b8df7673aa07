' Holds the promissory-voucher form's toolbar, keyboard, grid and printing logic, which share the
' installment grid DGVINVOICE, its table Tb and the form's TxtNet, TxtInstallNo and BtnSave state.
' While BtnSave is enabled (editing), changing the net amount or installment count rebuilds the
' grid as equal monthly notes, and edits to one row's amount or date are spread over the rows
' after it. While BtnSave is disabled (viewing a saved record), grid clicks print single notes or
' open the receipt voucher that paid a note. Reports are picked by currentLanguage, and the amount
' in words comes from Clsmain's Arabic or English converters.
Partial Public Class FrmPromissoryVouchers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for confirmation, then clears X, re-enables the toolbar through BTNENABLEDTRUE and
    ''' reloads the last saved record, which discards the unsaved edit.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim CheckR As String
        CheckR = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo,
       MessageBoxIcon.Question, MessageBoxDefaultButton.Button3,
       MessageBoxOptions.RightAlign)
        If CheckR = vbYes Then
            X = False
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        End If
    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Opens the voucher report form in mode "1" in the same MDI parent; the parent is read before
    ''' Me.Close so it is still available, and this form is closed before the search form is shown.
    ''' </summary>
    Sub BTNFINDRECORD()
        Dim Find As New FrmReportOfVouchersPromissory
        Find.GetTypeAddjR("1")
        Find.MdiParent = Me.MdiParent
        Me.Close()
        Find.Show()
    End Sub
    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Prints one installment note: the query selects only the row whose DocPromissoryID equals
    ''' IntalNo within the current voucher, and LetterNet is converted to words for report parameter
    ''' 16. ToSqlInteger throws on non-integer text, and the Try then swallows it so no report
    ''' opens.
    ''' </summary>
    Function BTNPRINTEDINSTALL(IntalNo As String, LetterNet As String)
        Try
            Dim ReportName As String = ""
            Dim REPORTselQuery As String = ""
            Dim RP1 As New Reports.DSReport
            REPORTselQuery = "Select  VouNo as VoucherCode ,* from ViewAllVouchers_VouchersDetails where VoucherID=" & ToSqlInteger(Me.TxtID.Text) & " and DocPromissoryID=" & ToSqlInteger(IntalNo) & ""
            Dim Path As String = ""
            If currentLanguage = "ar-Sa" Then
                Path = Application.StartupPath & "\PromissoryVouchers.rpt"
            ElseIf currentLanguage = "en-Us" Then
                Path = Application.StartupPath & "\PromissoryVouchersEng.rpt"
            End If

            Dim Rp As New Reports.ClsReport
            Rp.SetvaluesForReport(REPORTselQuery, RP1, Path, "ViewAllVouchers_VouchersDetails")
            Dim FR1 As New Reports.FrmMainReport
            If currentLanguage = "ar-Sa" Then
                FR1.GetValue(16, Clsmain.tafketArb(Clsmain.GetDisNo(LetterNet), CurrName, PartCurr), 0, "", "")
            ElseIf currentLanguage = "en-Us" Then
                FR1.GetValue(16, Clsmain.tafketEng(Clsmain.GetDisNo(LetterNet), CurrName, PartCurr), 0, "", "")
            End If
            FR1.Show()
            ' Records the printed copy against the entry number in the branch, with document kind
            ' "3".
            Clsmain.UpdateCopayVoNo(Me.TxtEntryNo.Text, BranchID, "3")
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Prints the whole voucher with all its notes ordered by note number and bumps the shown copy
    ''' count first, so the report carries the new count; for example a label at 0 prints as copy 1.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim ReportName As String = ""
            Dim REPORTselQuery As String = ""
            Dim RP1 As New Reports.DSReport
            Me.LblCopyNo.Text = Val(Me.LblCopyNo.Text) + 1
            Me.BtnPrint.Enabled = False
            REPORTselQuery = "Select  VouNo as VoucherCode ,* from ViewAllVouchers_VouchersDetails where VoucherID=" & ToSqlInteger(Me.TxtID.Text) & " Order By DocPromissoryID"
            Dim Path As String = ""
            If currentLanguage = "ar-Sa" Then
                Path = Application.StartupPath & "\PromissoryVouchersCom.rpt"
            ElseIf currentLanguage = "en-Us" Then
                Path = Application.StartupPath & "\PromissoryVouchersComEng.rpt"
            End If

            Dim Rp As New Reports.ClsReport
            Rp.SetvaluesForReport(REPORTselQuery, RP1, Path, "ViewAllVouchers_VouchersDetails")
            Dim FR1 As New Reports.FrmMainReport
            FR1.CopyNo = Val(Me.LblCopyNo.Text)
            ' Reuses the words already shown in LblLetterAmount, kept current by
            ' TxtNet_TextChanged, instead of converting again.
            FR1.GetValue(16, Me.LblLetterAmount.Text, 0, "", "")
            FR1.Show()
            Me.BtnPrint.Enabled = True
            ' Users without permission 792 get Print disabled once a copy exists; since the count
            ' was just incremented it is at least 1 here, so they cannot reprint from this screen.
            If ClsPer.HasPermission(PermissionString, 792) = False Then
                If Val(Me.LblCopyNo.Text) > 0 Then
                    Me.BtnPrint.Enabled = False
                End If
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Normalises an integer typed in any spacing into invariant digits before it is joined into
    ''' SQL; text that is not a whole number throws instead of reaching the query, and Long.Parse
    ''' also rejects values beyond the Long range.
    ''' </summary>
    Private Function ToSqlInteger(value As String) As String
        Return Long.Parse(value.Trim, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
    Private Sub TxtEntryNo_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtEntryNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Suppressing Enter on KeyDown stops the beep or newline; the move to the next field
            ' happens in KeyUp.
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub TxtAdjuNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtEntryNo.KeyPress
        ' Lets through digits, Enter (13), NUL (0) and Backspace (8); every other character is
        ' dropped.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter skips the date picker when it is disabled and goes straight to the account; the Enter
    ''' chain continues account, net, installment count, note, cost center.
    ''' </summary>
    Private Sub TxtEntryNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtEntryNo.KeyUp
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
    Private Sub TxtNet_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtNet.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtInstallNo.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' Rewrites the amount in words on every edit; text the converters cannot read is ignored by
    ''' the empty Catch, leaving the old wording.
    ''' </summary>
    Private Sub TxtNet_TextChanged(sender As Object, e As EventArgs) Handles TxtNet.TextChanged
        Try
            If currentLanguage = "ar-Sa" Then
                Me.LblLetterAmount.Text = Clsmain.tafketArb(Clsmain.GetDisNo(Me.TxtNet.Text), CurrName, PartCurr)
            ElseIf currentLanguage = "en-Us" Then
                Me.LblLetterAmount.Text = Clsmain.tafketEng(Clsmain.GetDisNo(Me.TxtNet.Text), CurrName, PartCurr)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtNote_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtNote.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub TxtNote_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtNote.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                Me.CmbCostCenter.Focus()
            ' Pressing Ctrl opens the document-description picker for "VouPS" and copies the
            ' chosen description, keeping the current note when nothing is chosen.
            Case Keys.ControlKey
                Dim U As New BasicData.FrmDetailsDocments
                U.Frm = "VouPS"
                U.ShowDialog()
                If U.Des <> "" Then
                    Me.TxtNote.Text = U.Des
                End If
        End Select
    End Sub


    Private Sub TxtID_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtID.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                Me.TxtEntryNo.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' The argument i is not used; the current cell always moves to the first column of the last
    ''' grid row, and nothing happens on an empty grid.
    ''' </summary>
    Private Sub MoveRow(i As Integer)
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim iRowIndex As Integer = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE.Item(0, iRowIndex)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' With T = "1" returns "1" as soon as any row shows the not-paid text, else "". With another T
    ''' it returns the CheckNo values of not-paid rows whose PromissoryStats is true, comma-joined;
    ''' for example such rows with note numbers 2 and 5 give "2,5".
    ''' </summary>
    Function CountRecord(T As String)
        CountRecord = ""
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If row.Cells("BtnPayment").Value = Clsmain.GetMsg("VochNotPay") Then
                If T = "1" Then
                    CountRecord = "1"
                    Exit For
                Else
                    If row.Cells("PromissoryStats").Value = True Then
                        If CountRecord = "" Then
                            CountRecord = row.Cells("CheckNo").Value
                        Else
                            CountRecord = CountRecord & "," & row.Cells("CheckNo").Value
                        End If
                    End If
                End If
            End If
        Next
    End Function
    Private Sub DGVINVOICE_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            ' Single-note printing works only on a saved record (Save disabled) and only from the
            ' BtnPrintPay column; the amount goes through Val, so a blank amount prints as 0.
            If Not BtnSave.Enabled Then
                If e.ColumnIndex = DGVINVOICE.CurrentRow.Cells("BtnPrintPay").ColumnIndex Then
                    BTNPRINTEDINSTALL(DGVINVOICE.CurrentRow.Cells("CheckNo").Value.ToString, Val(DGVINVOICE.CurrentRow.Cells("VoucherAmount").Value.ToString))
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Having any handler attached keeps the grid from showing its default error dialog for bad
    ''' cell values; the body does nothing with the error.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' Renumbers the S column from 1 over all rows except the new-row placeholder each time rows
    ''' are added, so numbering stays continuous after the grid is rebuilt.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try

            Dim i As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    row.Cells("S").Value = i
                    i += 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    ''' <summary>
    ''' Stops at the first failed rule through GoTo a, so only one message shows and focus lands on
    ''' that field; an account must be entered and the net must be above zero.
    ''' </summary>
    Function ValidationsData() As Boolean
        ValidationsData = True
        If TxtAccountNo.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("TxtAccountNameN"), Clsmain.GetMsg("HeaderRepN"))
            TxtAccountNo.Focus()
            ValidationsData = False
            GoTo a
        End If


        If Val(TxtNet.Text) <= 0 Then
            MessageBox.Show(Clsmain.GetMsg("AddAmounDocN"), Clsmain.GetMsg("HeaderRepN"))
            TxtNet.Focus()
            ValidationsData = False
            GoTo a
        End If
a:
    End Function

    ''' <summary>
    ''' Adds every row's amount with Val, so empty cells count as 0, then rounds to two decimals;
    ''' for example 333.333 and 666.667 give 1000.
    ''' </summary>
    Function SUMTotal()
        SUMTotal = 0
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            SUMTotal = Val(row.Cells("VoucherAmount").Value) + Val(SUMTotal)
        Next
        SUMTotal = Math.Round(Val(SUMTotal), 2)
    End Function
    ''' <summary>
    ''' Returns True when any row's amount is below zero; zero amounts do not set it.
    ''' </summary>
    Function CheckZero() As Boolean
        CheckZero = False
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If row.Cells("VoucherAmount").Value < 0 Then
                CheckZero = True
            End If
        Next
    End Function
    ''' <summary>
    ''' Accepts digits, the decimal point (46) and Backspace (8) for both the net and the
    ''' installment count; other keys are dropped.
    ''' </summary>
    Private Sub TxtAmount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtNet.KeyPress, TxtInstallNo.KeyPress
        If ((Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then

        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub BtnArchive_Click(sender As Object, e As EventArgs) Handles BtnArchive.Click
        BTNARCHIVERECORED()
    End Sub

    ''' <summary>
    ''' Opens the document scanner for this entry number with form code 7, and does nothing until an
    ''' entry number exists.
    ''' </summary>
    Sub BTNARCHIVERECORED()
        If Me.TxtEntryNo.Text <> "" Then
            Dim Frm As New BasicData.FrmScanerDoc
            Frm.DocNoR = Me.TxtEntryNo.Text
            Frm.FrmR = 7
            Frm.ShowDialog()
        End If
    End Sub

    Private Sub TxtEntryNo_TextChanged(sender As Object, e As EventArgs) Handles TxtEntryNo.TextChanged

    End Sub

    Private Sub TxtInstallNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtInstallNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                Me.TxtNote.Focus()
        End Select
    End Sub
    Private Sub TxtAccountNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtAccountNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                Me.TxtNet.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Keeps the grid total equal to TxtNet after row RD is edited: amounts of rows 0..RD are
    ''' summed as they come, and the remainder is split evenly over the rows after RD. Example: net
    ''' 1000, 4 rows, row 0 set to 400 with RD = 0 gives (1000 - 400) / (4 - 0 - 1) = 200 for rows 1
    ''' to 3.
    ''' </summary>
    Function PromissoryAdd(ByVal RD As Int16)

        Try
            Dim Sum As Double = 0
            Dim SumElse As Double = 0
            For Each Row As DataGridViewRow In Me.DGVINVOICE.Rows
                If Row.Index > RD Then
                    ' The share is computed on the first later row only, once Sum holds every
                    ' earlier row, and reused for the rest.
                    If Val(SumElse) = 0 Then
                        SumElse = Math.Round((Val(Me.TxtNet.Text) - Val(Sum)) / (DGVINVOICE.Rows.Count - RD - 1), 2)
                    End If
                    Row.Cells("VoucherAmount").Value = Val(SumElse)
                Else
                    Sum = Val(Row.Cells("VoucherAmount").Value) + Val(Sum)
                End If

            Next
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Runs only while editing: an amount edit rebalances the later rows, and a date edit restarts
    ''' the schedule so each later row falls one month after the row before it.
    ''' </summary>
    Private Sub DGVINVOICE_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellValidated
        Try
            ' Read before the checks so the date chain starts from the current row's date.
            Dim CastingDate As String = Me.DGVINVOICE.CurrentRow.Cells("CheckDate").Value.ToString
            Dim RowIndexChanged As Integer = e.RowIndex

            If Me.BtnSave.Enabled = True Then
                If e.ColumnIndex = Val(DGVINVOICE.Columns("VoucherAmount").Index.ToString) Then

                    PromissoryAdd(RowIndexChanged)
                End If
                If e.ColumnIndex = Val(DGVINVOICE.Columns("CheckDate").Index.ToString) Then
                    For Each row As DataGridViewRow In DGVINVOICE.Rows
                        If row.Index > RowIndexChanged Then
                            ' Advances the running date by a month before each later row, so the
                            ' first later row gets the edited date plus one month.
                            CastingDate = DateAdd("M", 1, CastingDate)
                            row.Cells("CheckDate").Value = Format(DateAdd("M", 0, CastingDate), "yyyy/MM/dd")

                        End If
                    Next
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Locks date and amount on every row whose PromissoryStats tests true, so the schedule cannot
    ''' be changed for those notes.
    ''' </summary>
    Sub ReasOnlyDataGrid()
        For Each Row As DataGridViewRow In Me.DGVINVOICE.Rows
            If Val(Row.Cells("PromissoryStats").Value) = True Then
                Row.Cells("CheckDate").ReadOnly = True
                Row.Cells("VoucherAmount").ReadOnly = True
            End If

        Next
    End Sub

    ''' <summary>
    ''' On a saved record, double-clicking a row with PromissoryStats "True" opens the receipt
    ''' voucher for that note if the user has permission 46; nothing happens when no voucher code is
    ''' found.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If BtnSave.Enabled = False Then
            If DGVINVOICE.CurrentRow.Cells("PromissoryStats").Value.ToString = "True" Then
                If (ClsPer.HasPermission(PermissionString, 46) = True) Then
                    Dim NewVoucherNo As String = Clsmain.GetEnter10("ViewAllVouchers_VouchersDetails", "VoucherCode", "PromissoryID", Me.TxtEntryNo.Text, "DocPromissoryID", DGVINVOICE.CurrentRow.Cells("CheckNo").Value.ToString, "FrmValueVoucher", "1", "BranchID", BranchID)
                    If NewVoucherNo <> "" Then
                        ' Exactly one matching voucher row in this branch and financial year opens
                        ' the simple receipt form; any other count opens the composite receipt
                        ' form.
                        If Clsmain.GetCount9("ViewAllVouchers_VouchersDetails", "VoucherCode", NewVoucherNo, "FrmValueVoucher", "1", "BranchID", BranchID, "FinancialID", FinancialID) = 1 Then
                            Dim Frm As New FrmReceiptVouchers
                            ' A stored width of "0" means keep the form's own width.
                            If Clsmain.GetSizeWForm("Vou") <> "0" Then
                                Frm.Width = Clsmain.GetSizeWForm("Vou")
                            End If
                            Frm.GetTypeAddj(0, NewVoucherNo)
                            Frm.MdiParent = Me.MdiParent
                            Frm.Show()
                        Else
                            Dim Frm As New FrmReceiptVouchersComposite
                            If Clsmain.GetSizeWForm("Vou") <> "0" Then
                                Frm.Width = Clsmain.GetSizeWForm("Vou")
                            End If
                            Frm.GetTypeAddj(0, NewVoucherNo)
                            Frm.MdiParent = Me.MdiParent
                            Frm.Show()
                        End If

                    End If
                End If
            End If
        End If
    End Sub

    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click

        ' Only while editing, each click toggles the invoice list and reloads it for the current
        ' account, then returns focus to the installment count.
        If BtnSave.Enabled = True Then

            If DataGridView2.Visible = True Then
                DataGridView2.Visible = False
            Else
                DataGridView2.Visible = True
            End If
            FillGridInvoice(TxtAccountNo.Text)
            TxtInstallNo.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Lists the account's invoices of kind 9 in this branch and year that still have a balance,
    ''' oldest first. The balance is NetTotal minus the receipts already recorded against the
    ''' invoice (FrmValueVoucher 2, TypeDoc 1), with ISNULL making 0 when none exist, rounded to two
    ''' places.
    ''' </summary>
    Private Sub FillGridInvoice(_AccID As String)
        Try
            Dim StringSum As String
            StringSum = "isnull((Select Sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewDueDate.InvoiceID and FrmValueVoucher=2 and ViewAllVouchers_VouchersDetails.BranchID=ViewDueDate.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewDueDate.FinancialID and ViewAllVouchers_VouchersDetails.TypeDoc=1),0)"
            Ad1 = New SqlClient.SqlDataAdapter("Select  InvoiceID,DateGr,Round((NetTotal-" & StringSum & "),2) as NetTotal,PaymentPolicyID from ViewDueDate where AccID =@AccID and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=9 and Round((NetTotal-" & StringSum & "),2)>0 Order By DateGr", SqlConstring)
            ' The account is passed as a parameter; branch and year come from the shared values
            ' and are joined into the text.
            Ad1.SelectCommand.Parameters.AddWithValue("@AccID", _AccID)
            cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
            ' Clearing before Fill stops rows from a previous account staying in the list.
            Tb1.Clear()
            Ad1.Fill(Tb1)
            DataGridView2.DataSource = Tb1
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Also handles TxtNet, so a new net amount or a new installment count rebuilds the schedule,
    ''' only while editing with the count box enabled; a count of 0 or blank leaves the grid as it
    ''' is.
    ''' </summary>
    Private Sub TxtInstallNo_TextChanged(sender As Object, e As EventArgs) Handles TxtNet.TextChanged, TxtInstallNo.TextChanged
        If BtnSave.Enabled = True Then
            If TxtInstallNo.Enabled = True Then
                If Val(TxtInstallNo.Text) <> 0 Then
                    FillGridInsta()
                    CountInstallPayment()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds Tb with one row per installment, each holding the same rounded share and a due date
    ''' one month after the row before it, starting at DtStartInstall. For example net 1000 over 4
    ''' gives four rows of 250.
    ''' </summary>
    Private Sub FillGridInsta()
        Try
            Dim i As Integer = 1
            ' Each row gets the same share rounded to two places; for example 1000 over 3 gives
            ' 333.33 per row.
            Dim Installment As Double = Math.Round(Val(Me.TxtNet.Text) / Val(Me.TxtInstallNo.Text), 2)
            Dim Startdate As String = Me.DtStartInstall.Text
            ' Tb is cleared and refilled in place, so the grid drops the earlier schedule.
            Tb.Clear()
            While Val(Me.TxtInstallNo.Text) >= i
                Dim rows As DataRow = Tb.NewRow()
                rows("ToAccID") = Me.TxtAccountNo.Text
                rows("CheckNo") = i
                rows("CheckDate") = Format(DateAdd("M", 0, Startdate), "yyyy/MM/dd")
                rows("VoucherAmount") = Math.Round(Val(Installment), 2)
                ' The note description is built from the note number and its due date.
                rows("VoucherDescriptions") = "سند أمر رقم : " & rows("CheckNo") & " , تاريخ إستحقاق السند : " & rows("CheckDate")
                ' New notes start as not paid, with the not-paid text on the payment button and a
                ' print caption on the print button.
                rows("PromissoryStats") = "False"
                rows("BtnPayment") = Clsmain.GetMsg("VochNotPay")
                rows("BtnPrintPay") = Clsmain.GetMsg("Print")
                Tb.Rows.Add(rows)

                i = i + 1
                Startdate = Format(DateAdd("M", 1, Startdate), "yyyy/MM/dd")

            End While

            Me.DGVINVOICE.DataSource = Tb
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Numbers the invoice list's Sr column from 1, skipping the new-row placeholder, each time
    ''' rows are added.
    ''' </summary>
    Private Sub DataGridView2_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DataGridView2.RowsAdded
        Dim i As Integer = 1
        For Each row As DataGridViewRow In DataGridView2.Rows
            If Not row.IsNewRow Then
                row.Cells("Sr").Value = i
                i += 1
            End If
        Next
    End Sub

End Class
