' Handles printing, keyboard navigation, detail-line editing and validation for a composite
' payment voucher form whose lines are held in the DGVINVOICE grid. Clicking a grid row copies its
' cells into the entry fields, and EditInvoice writes those fields back into a row using the same
' column mapping. SUMTotal adds the VoucherAmount cells into TxtNet. The TxtNet change handler
' turns that total into words in LblLetterAmount, which BTNPRINTED passes to the report. Edits
' such as bank switching, balance lookup and row deletion happen only while BtnSave is enabled.
' Banks are stored and restored by their list position, not by a key value.
Imports System.Drawing.Printing
Imports BasicData.Clsmain

Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Reports.ClsReport
Imports System.Math

Partial Public Class FrmPaymentVouchersComposite
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the voucher and raises the copy counter. The report file depends on the grid: more
    ''' than one row uses the composite layout, otherwise the single-voucher layout, with an Arabic
    ''' or English variant chosen by currentLanguage. If the language is neither, Pathreport stays
    ''' empty. Any exception is swallowed.
    ''' </summary>
    Public Sub BTNPRINTED()


        Try

            Dim FRP As New FrmOptionsPrint
            ' The options dialog appears only when the PrintOptionDoc setting is on. Closing it
            ' with no print type cancels the print before the copy counter changes. When the
            ' setting is off, FRP is never shown and its TypePrint is passed to the report
            ' unchanged.
            If GetEnter2("SettingSystem", "PrintOptionDoc") = True Then
                FRP.ShowDialog()
                If FRP.TypePrint = "" Then
                    Exit Sub

                End If

            End If
            ' The counter goes up before the report is built, so the report receives the new copy
            ' number, for example 0 becoming 1 on the first print. UpdateCopayVoNo then records it
            ' against the entry number and branch.
            LblCopyNo.Text = Val(LblCopyNo.Text) + 1

            BtnPrint.Enabled = False

            Dim sqlstr As String = ""
            Dim ds As New Reports.DSReport
            ' The voucher ID is forced through Val and CLng, so non-numeric text in TxtID becomes
            ' 0 instead of breaking the SQL text.
            sqlstr = "Select " + "VouNo" + " as VoucherCode ,* from ViewAllVouchers_VouchersDetails where VoucherID=" & CLng(Val(TxtID.Text)) & ""
            Dim Pathreport As String = ""
            If DGVINVOICE.Rows.Count > 1 Then
                If currentLanguage = "ar-Sa" Then
                    Pathreport = Application.StartupPath & ("\PaymentVouchersCom.rpt")
                ElseIf currentLanguage = "en-Us" Then
                    Pathreport = Application.StartupPath & ("\PaymentVouchersComEng.rpt")
                End If
            Else
                If currentLanguage = "ar-Sa" Then
                    Pathreport = Application.StartupPath & ("\PaymentVouchers.rpt")
                ElseIf currentLanguage = "en-Us" Then
                    Pathreport = Application.StartupPath & ("\PaymentVouchersEng.rpt")
                End If
            End If

            Dim r As New Reports.ClsReport()
            r.SetvaluesForReport(sqlstr, ds, Pathreport, "ViewAllVouchers_VouchersDetails")
            Dim re As New Reports.FrmMainReport()
            re.CopyNo = Val(LblCopyNo.Text)
            re.GetValue(16, LblLetterAmount.Text, FRP.TypePrint, "", "")
            re.Show()
            UpdateCopayVoNo(TxtEntryNo.Text, BranchID, "0")

            BtnPrint.Enabled = True
            ' Without permission 789, printing is allowed only once. The counter was just raised
            ' to at least 1, so the button is disabled again right after the first print.
            If ClsPer.HasPermission(PermissionString, 789) = False Then
                If Val(LblCopyNo.Text) > 0 Then
                    BtnPrint.Enabled = False
                End If
            End If


        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Enter is suppressed on KeyDown so the box does not react to it itself. The matching KeyUp
    ''' handler then uses Enter to move focus. The other KeyDown handlers below follow the same
    ''' pattern.
    ''' </summary>
    Private Sub TxtEntryNo_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtEntryNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Shared by the entry, check and tax number boxes. It lets through only digits, Enter (13),
    ''' backspace (8) and the null character (0), and discards every other key press.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtEntryNo.KeyPress, TxtCheckNo.KeyPress, TxtTaxNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub CmbAccountName_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbAccountNameTo.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Enter moves on to the note. Ctrl opens the account search, and its result is applied only
    ''' when it is not "0", which the search returns when nothing was chosen.
    ''' </summary>
    Private Sub CmbAccountName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbAccountNameTo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

                TxtNote.Focus()


            Case Keys.ControlKey
                Dim FRP As New BasicData.FrmSearchData
                FRP.Frm = "2"
                FRP.ShowDialog()

                If FRP.NOR <> "0" Then
                    CmbAccountNameTo.SelectedValue = FRP.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Enter goes to the date picker when it is enabled, otherwise it skips straight to the account
    ''' number.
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
    Private Sub TxtNet_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtNet.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the total in words each time TxtNet changes. GetDisNo reads the display-formatted
    ''' number back before conversion. If parsing fails, the previous wording is left in place.
    ''' </summary>
    Private Sub TxtNet_TextChanged(sender As Object, e As EventArgs) Handles TxtNet.TextChanged
        Try


            If currentLanguage = "ar-Sa" Then
                LblLetterAmount.Text = tafketArb(CDbl(GetDisNo(TxtNet.Text)), CurrName, PartCurr)
            ElseIf currentLanguage = "en-Us" Then
                LblLetterAmount.Text = tafketEng(CDbl(GetDisNo(TxtNet.Text)), CurrName, PartCurr)
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtNote_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtNote.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Ctrl opens the stored-descriptions picker for "VouP". Its text replaces the note only when
    ''' something was picked.
    ''' </summary>
    Private Sub TxtNote_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtNote.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbAccountNameFrom.Focus()

            Case Keys.ControlKey

                Dim FRP As New BasicData.FrmDetailsDocments
                FRP.Frm = "VouP"
                FRP.ShowDialog()

                If FRP.Des <> "" Then
                    TxtNote.Text = FRP.Des
                End If
        End Select
    End Sub
    Private Sub CmbType_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbType.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Type 1 has no bank (PaymentBank disables the bank box for it), so Enter jumps to the check
    ''' number. Any other type goes to the bank first.
    ''' </summary>
    Private Sub CmbType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbType.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbType.SelectedValue <> 1 Then

                    CmbBank.Focus()

                Else
                    TxtCheckNo.Focus()

                End If
        End Select
    End Sub


    ''' <summary>
    ''' Enables the bank box for every payment type except 1, and only while the form is editable.
    ''' </summary>
    Public Sub PaymentBank()
        If BtnSave.Enabled = True Then
            If CmbType.SelectedValue <> 1 Then

                CmbBank.Enabled = True

            Else
                CmbBank.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' For any type other than 1, the bank is reset to the first entry and a check number is
    ''' regenerated for it. Type 2 triggers that regeneration a second time. PaymentBank then syncs
    ''' the bank box's enabled state.
    ''' </summary>
    Private Sub CmbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbType.SelectedIndexChanged
        Try

            If BtnSave.Enabled = True Then
                If CmbType.SelectedValue <> 1 Then
                    CmbBank.SelectedIndex = 0
                    CmbBank_SelectionChangeCommitted(sender, e)
                End If
                If CmbType.SelectedValue = 2 Then
                    CmbBank_SelectionChangeCommitted(sender, e)
                End If
                PaymentBank()
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub TxtEntryNo_TextChanged(sender As Object, e As EventArgs) Handles TxtEntryNo.TextChanged

    End Sub

    Private Sub CmbAccountName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbAccountNameTo.SelectedIndexChanged
        Try

            If BtnSave.Enabled = True Then
                GetBalanceAcc()
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Clears any mask first, so an account the user may see does not inherit the '*' from a
    ''' previous one. The balance text is filled in either way; for a restricted account it is only
    ''' hidden by the password character. The call is qualified as Clsmain.GetBalanceAcc so it
    ''' reaches the module function instead of this method.
    ''' </summary>
    Public Sub GetBalanceAcc()

        TxtBalanceFrom.PasswordChar = vbNullChar
        If Clsmain.GetBalanceAcc(CmbAccountNameTo.SelectedValue, PermissionStringAcc) Then
            TxtBalanceFrom.PasswordChar = "*"
        End If
        TxtBalanceFrom.Text = GetDis(Val(GetBalanceCurrent(CmbAccountNameTo.SelectedValue)))

    End Sub
    ''' <summary>
    ''' With type 3, Enter skips the check number and goes to the line description.
    ''' </summary>
    Private Sub CmbBank_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBank.KeyUp
        If CmbType.SelectedValue = 3 Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    TxtNoteDescriptions.Focus()
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    TxtCheckNo.Focus()
            End Select
        End If
    End Sub

    Private Sub CmbBank_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbBank.SelectedIndexChanged

    End Sub

    Private Sub TxtCheckNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtCheckNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbCostCenter.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Proposes a check number from MaxRecord10, filtered by bank, branch and document type 2. The
    ''' bank is identified by CmbBank.SelectedIndex, matching how EditInvoice stores BankID.
    ''' </summary>
    Private Sub CmbBank_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbBank.SelectionChangeCommitted
        Try

            TxtCheckNo.Text = MaxRecord10("ViewAllVouchers_VouchersDetails", "CheckNo", "BankID", CmbBank.SelectedIndex, "BranchID", BranchID, "TypeDoc", "2", "FrmValueVoucher", "0")

        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnNew_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtID.Focus()
        End Select
    End Sub
    Private Sub BtnNew_MouseClick(sender As Object, e As MouseEventArgs) Handles BtnNew.MouseClick
        TxtEntryNo.Focus()
        TxtEntryNo.SelectAll()
    End Sub
    Private Sub TxtID_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtID.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtEntryNo.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Unlike the account search, the cost-center search result is assigned as returned, including
    ''' "0". ValidationsData treats "0" as no cost center selected.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

                DtCheck.Focus()

            Case Keys.ControlKey
                Dim FRP As New BasicData.FrmSearchData
                FRP.Frm = "1"
                FRP.ShowDialog()
                CmbCostCenter.SelectedValue = FRP.NOR
        End Select
    End Sub

    Private Sub BtnBrowseAcc_Click(sender As Object, e As EventArgs) Handles BtnBrowseAcc.Click
        Dim FRP As New BasicData.FrmSearchData
        FRP.Frm = "1"
        FRP.ShowDialog()
        CmbCostCenter.SelectedValue = FRP.NOR
        CmbCostCenter.Focus()
    End Sub

    ''' <summary>
    ''' Moves the current cell to the first column of the last grid row. It does nothing when the
    ''' grid is empty.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)
        Try

            If DGVINVOICE.Rows.Count > 0 Then
                Dim index As Integer = DGVINVOICE.Rows.Count() - 1
                DGVINVOICE.CurrentCell = DGVINVOICE.Item(0, index)
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' DeleteROW keeps the clicked row's index after a normal click and is cleared only after a
    ''' deletion. A click in the Delete column removes the row, but only while editing and after
    ''' confirmation. Any other click loads the row into the entry fields.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try

            DeleteROW = ""


            DeleteROW = e.RowIndex.ToString

            If e.ColumnIndex = DGVINVOICE.CurrentRow.Cells("Delete").ColumnIndex Then
                If BtnSave.Enabled = True Then
                    Dim result As String
                    result = MessageBox.Show(GetMsg("DeleteAccN"), GetMsg("HeaderRepN"),
               MessageBoxButtons.YesNo, MessageBoxIcon.Question,
               MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
                    If result = vbYes Then

                        ' After removal, the entry fields are cleared and the total is recomputed,
                        ' so TxtNet and its wording no longer include the deleted amount.
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        DeleteROW = ""
                        ClearText()
                        CmbAccountNameTo.Focus()
                        SUMTotal()

                    End If
                End If
            Else


                TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString

                If currentLanguage = "ar-Sa" Then
                    ' The account name shown comes from TreeAccount by the row's ToAccID, using
                    ' the Arabic or English name column to match the current language.
                    CmbAccountNameFrom.Text = GetEnter4("TreeAccount", "AccName", "AccID", DGVINVOICE.CurrentRow.Cells("ToAccID").Value.ToString)

                ElseIf currentLanguage = "en-Us" Then
                    CmbAccountNameFrom.Text = GetEnter4("TreeAccount", "AccNameEng", "AccID", DGVINVOICE.CurrentRow.Cells("ToAccID").Value.ToString)
                End If
                TxtAccountNo.Text = DGVINVOICE.CurrentRow.Cells("ToAccID").Value.ToString
                TxtAmount.Text = Round(Val(DGVINVOICE.CurrentRow.Cells("VoucherAmount").Value.ToString), 2)


                TxtCheckNo.Text = DGVINVOICE.CurrentRow.Cells("CheckNo").Value.ToString
                TxtNoteDescriptions.Text = DGVINVOICE.CurrentRow.Cells("VoucherDescriptions").Value.ToString
                DtCheck.Text = DGVINVOICE.CurrentRow.Cells("CheckDate").Value.ToString
                CmbCostCenter.SelectedValue = DGVINVOICE.CurrentRow.Cells("CostCenterID").Value.ToString

                CmbType.SelectedValue = DGVINVOICE.CurrentRow.Cells("TypeDoc").Value.ToString
                ' BankID holds a list position, so it is restored through SelectedIndex instead of
                ' SelectedValue.
                CmbBank.SelectedIndex = DGVINVOICE.CurrentRow.Cells("BankID").Value.ToString
                TxtInvoceNo.Text = DGVINVOICE.CurrentRow.Cells("InvoiceNo").Value.ToString

                TxtPerTax.Text = Round(Val(DGVINVOICE.CurrentRow.Cells("PerTaxExp").Value.ToString), 2)
                TxtNetTax.Text = Round(Val(DGVINVOICE.CurrentRow.Cells("TaxAmountExp").Value.ToString), 2)
                TxtTaxNo.Text = DGVINVOICE.CurrentRow.Cells("TaxNo").Value.ToString

                ' This must run after TxtAccountNo is set just above. BalanceAccountTo checks
                ' permission on its argument but reads the balance from TxtAccountNo.
                BalanceAccountTo(DGVINVOICE.CurrentRow.Cells("ToAccID").Value.ToString)


                ' The add-tax box is ticked only when the stored tax amount is positive. A tax
                ' percentage with a zero amount leaves it unticked.
                If Val(TxtNetTax.Text) > 0 Then
                    ChAddTax.Checked = True
                Else

                    ChAddTax.Checked = False
                End If

            End If



            PaymentBank()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shows "***" instead of the balance when Clsmain.GetBalanceAcc flags the account for the
    ''' current permissions. Otherwise it shows the formatted current balance of TxtAccountNo.
    ''' </summary>
    Public Function BalanceAccountTo(ByVal AccID As String)
        Try

            If Clsmain.GetBalanceAcc(AccID, PermissionStringAcc) = True Then
                LblBalance.Text = "***"
            Else

                LblBalance.Text = GetDis(Val(GetBalanceCurrent(TxtAccountNo.Text)))

            End If

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Handling DataError stops DataGridView from showing its default error dialog for bad cell
    ''' values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Renumbers the S column from 1 across every real row, skipping the new-row placeholder. For
    ''' example, three data rows get 1, 2 and 3.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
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
    Private Sub DGVINVOICE_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVINVOICE.RowPostPaint
        Try

        Catch ex As Exception

        End Try
    End Sub
    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Checks run in a fixed order, and only the first failure shows a message and takes focus. The
    ''' result is True only when every check passes.
    ''' </summary>
    Public Function ValidationsData() As Boolean
        ValidationsData = True

        If TxtAccountNo.Text.Trim() = "" Then

            MessageBox.Show(GetMsg("TxtAccountNameN"), GetMsg("HeaderRepN"))
            TxtAccountNo.Focus()
            ValidationsData = False

        ElseIf TxtAccountNo.Text = CmbAccountNameTo.SelectedValue Then
            MessageBox.Show(GetMsg("SameAccN"), GetMsg("HeaderRepN"))
            TxtAccountNo.Focus()
            ValidationsData = False


        ElseIf GetEnter8("ProviderCustomers", "PcStatus", "AccID", TxtAccountNo.Text, "BranchID", BranchID, "FrmValueCust", "1") = "False" Then
            MessageBox.Show(GetMsg("ProviderNotActive"), GetMsg("HeaderRepN"))
            CmbAccountNameFrom.Focus()


            ValidationsData = False

        Else

            If CmbType.SelectedValue = 2 Then
                If TxtCheckNo.Text = "" Then
                    MessageBox.Show(GetMsg("AddCheckN"), GetMsg("HeaderRepN"))
                    TxtCheckNo.Focus()
                    ValidationsData = False
                    Exit Function
                End If
            End If
            ' The amount is rounded before comparing, so for example 0.004 rounds to 0 and is
            ' rejected as non-positive.
            If Round(Val(TxtAmount.Text), 2) <= 0 Then
                MessageBox.Show(GetMsg("AddAmounDocN"), GetMsg("HeaderRepN"))
                TxtAmount.Focus()
                ValidationsData = False
            ElseIf ChAddTax.Checked = True And TxtTaxNo.Text.Trim = "" Then
                MessageBox.Show(GetMsg("TaxVat15"), GetMsg("HeaderRepN"))
                TxtTaxNo.Focus()
                ValidationsData = False
            ElseIf SelectCostCenterID = "True" And CmbCostCenter.SelectedValue = "0" Then

                MessageBox.Show(GetMsg("SelectCostCenter"), GetMsg("HeaderRepN"))
                CmbCostCenter.Focus()

                ValidationsData = False
            Else
            End If
        End If

    End Function
    ''' <summary>
    ''' Builds the running sum in TxtNet's own text, so each pass raises TextChanged and refreshes
    ''' the wording. Val stops at the first character it cannot read, so the text stays plain digits
    ''' inside the loop and GetDis formatting is applied only once at the end. For example, rows of
    ''' 100.5 and 49.25 give 149.75. The placeholder row's empty cell adds 0.
    ''' </summary>
    Private Sub SUMTotal()
        TxtNet.Text = 0
        For Each rowr As System.Windows.Forms.DataGridViewRow In DGVINVOICE.Rows
            TxtNet.Text = Val(rowr.Cells("VoucherAmount").Value) + Val(TxtNet.Text)

        Next

        TxtNet.Text = Round(Val(TxtNet.Text), 2)
        TxtNet.Text = GetDis((Val(TxtNet.Text)))
    End Sub

    ''' <summary>
    ''' Writes the entry fields back into row ROW, the reverse of the CellClick mapping. Check
    ''' number, amount and tax values are stored as numbers through Val, and the bank as its list
    ''' index. If ROW is out of range, the first assignment throws, the exception is swallowed and
    ''' the grid is unchanged.
    ''' </summary>
    Public Function EditInvoice(ByVal ROW As Integer)
        Try


            DGVINVOICE.Rows(ROW).Cells("ID").Value = TxtIDDe.Text
            DGVINVOICE.Rows(ROW).Cells("ToAccID").Value = TxtAccountNo.Text
            DGVINVOICE.Rows(ROW).Cells("CheckNo").Value = Val(TxtCheckNo.Text)
            DGVINVOICE.Rows(ROW).Cells("CheckDate").Value = DtCheck.Text
            DGVINVOICE.Rows(ROW).Cells("VoucherAmount").Value = Val(TxtAmount.Text)
            DGVINVOICE.Rows(ROW).Cells("VoucherDescriptions").Value = TxtNoteDescriptions.Text

            DGVINVOICE.Rows(ROW).Cells("CostCenterID").Value = CmbCostCenter.SelectedValue

            DGVINVOICE.Rows(ROW).Cells("TypeDoc").Value = CmbType.SelectedValue
            DGVINVOICE.Rows(ROW).Cells("BankID").Value = CmbBank.SelectedIndex
            DGVINVOICE.Rows(ROW).Cells("InvoiceNo").Value = TxtInvoceNo.Text

            DGVINVOICE.Rows(ROW).Cells("PerTaxExp").Value = Val(TxtPerTax.Text)
            DGVINVOICE.Rows(ROW).Cells("TaxAmountExp").Value = Val(TxtNetTax.Text)
            DGVINVOICE.Rows(ROW).Cells("TaxNo").Value = TxtTaxNo.Text
        Catch ex As Exception

        End Try
    End Function
End Class
