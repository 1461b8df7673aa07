' Validates, prints and handles keyboard navigation for the payment voucher form. The type combo
' CmbType drives the rest. Type 5 uses the visible CmbAccountNameD directly. Every other type
' copies CmbAccountName into the hidden CmbAccountNameD, so later checks always read
' CmbAccountNameD. Type 2 additionally shows the check and bank panels and requires check details.
' Printing has two paths chosen by a registry flag: direct printing to a configured printer, or a
' preview form. Both record the print through UpdateCopayVoNo and use a permission to decide
' whether the print button stays enabled for reprints.
Imports System.Data.SqlClient
Partial Public Class FrmPaymentVouchers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first failure. Each failure shows a
    ''' message, moves focus to the offending control and returns False. The account sync on the
    ''' next lines must come first, because every later account check reads CmbAccountNameD.
    ''' </summary>
    Public Function Validations() As Boolean
        Dim Str As Boolean = True
        ' For any type other than 5, CmbAccountNameD is mirrored from CmbAccountName, so both
        ' account paths end in one combo.
        If CmbType.SelectedValue <> 5 Then
            CmbAccountNameD.SelectedValue = CmbAccountName.SelectedValue
        End If
        If IsNumeric(TxtEntryNo.Text) = False Then
            MessageBox.Show(GetMsg("SelectDocNoN"), GetMsg("HeaderRepN"))
            TxtEntryNo.Focus()
            Return False
        End If
        If CmbAccountNameD.Text.Trim = "" Then
            MessageBox.Show(GetMsg("CashFundN"), GetMsg("HeaderRepN"))
            ' Focus goes to whichever account combo is visible for the current type:
            ' CmbAccountName normally, CmbAccountNameD for type 5.
            If CmbType.SelectedValue <> 5 Then
                CmbAccountName.Focus()
            Else
                CmbAccountNameD.Focus()
            End If

            Return False
        End If
        ' Non-empty text with a selected value of 0 is rejected separately from empty text.
        If CmbAccountNameD.SelectedValue = 0 Then
            MessageBox.Show(GetMsg("AccFundNotN"), GetMsg("HeaderRepN"))
            If CmbType.SelectedValue <> 5 Then
                CmbAccountName.Focus()
            Else
                CmbAccountNameD.Focus()
            End If

            Return False
        End If

        If TxtAccountNo.Text.Trim = "" Then
            MessageBox.Show(GetMsg("TxtAccountNameN"), GetMsg("HeaderRepN"))
            TxtAccountNo.Focus()
            Return False
        End If
        ' Rejects a voucher whose counter account in TxtAccountNo is the same account as the one
        ' in CmbAccountNameD.
        If TxtAccountNo.Text = CmbAccountNameD.SelectedValue Then
            MessageBox.Show(GetMsg("SameAccN"), GetMsg("HeaderRepN"))
            TxtAccountNo.Focus()
            Return False
        End If
        ' The amount is rounded to two decimals before the test, so "0.004" becomes 0 and is
        ' rejected; non-numeric text gives Val 0 and is rejected too.
        If Math.Round(Val(TxtNet.Text), 2) <= 0 Then
            MessageBox.Show(GetMsg("AddAmounDocN"), GetMsg("HeaderRepN"))
            TxtNet.Focus()
            Return False

        End If
        ' The account is blocked when the PcStatus lookup in ProviderCustomers, keyed by AccID and
        ' the current BranchID, returns the text "False".
        If GetEnter8("ProviderCustomers", "PcStatus", "AccID", TxtAccountNo.Text, "BranchID", BranchID, "FrmValueCust", "1") = "False" Then
            MessageBox.Show(GetMsg("ProviderNotActive"), GetMsg("HeaderRepN"))
            TxtAccountNo.Focus()
            Return False
        End If
        If CmbType.SelectedValue = 2 Then

            If TxtCheckNo.Text = "" Then
                MessageBox.Show(GetMsg("AddCheckN"), GetMsg("HeaderRepN"))
                TxtCheckNo.Focus()
                Return False
            End If
        End If
        If CmbType.SelectedValue = 2 Then

            ' A DtCheck text of only the separators "/  /" means no check date was typed.
            If DtCheck.Text.Trim = "/  /" Then
                MessageBox.Show(GetMsg("AddCheckDateN"), GetMsg("HeaderRepN"))
                DtCheck.Focus()
                Return False
            End If
        End If
        ' An unparsable invoice date fails without any message; only the focus moves.
        If Not IsDate(DTInvoice.Text) Then
            DTInvoice.Focus()
            Return False
        End If
        ' The invoice date must fall between BeginingFYGr and EndingFYGr of the current
        ' FinancialID record in FinancialYear.
        If DTInvoice.Text > GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or DTInvoice.Text < GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
            MessageBox.Show(GetMsg("DateNotInYearN"), GetMsg("HeaderRepN"))
            DTInvoice.Focus()
            Return False
        End If
        If CmbCostCenter.Visible = True Then
            If CmbCostCenter.Text = "" Then
                MessageBox.Show(GetMsg("SelectCostCenter"), GetMsg("HeaderRepN"))
                CmbCostCenter.Focus()
                Return False
            End If
        End If
        'Edit
        If TxtEntryNo.ReadOnly = False Then
            ' When the entry number is editable, a count of "0" for this VoucherCode in the same
            ' branch and financial year lets validation continue; any other count rejects the
            ' number.
            If GetCount9("AllVouchers", "FrmValueVoucher", "0", "BranchID", BranchID, "FinancialID", FinancialID, "VoucherCode", TxtEntryNo.Text) = "0" Then
            Else
                MessageBox.Show(GetMsg("NoFoundDocN"), GetMsg("HeaderRepN"))
                TxtEntryNo.Focus()
                Return False
            End If
        End If
        'Check First Accounts For Creditor
        If CmbType.SelectedValue <> 5 Then
            ' A True result from Clsmain.GetBalanceAcc blocks the account, and the message shows
            ' it as id=name. The account checked is CmbAccountName for normal types and
            ' CmbAccountNameD for type 5.
            If Clsmain.GetBalanceAcc(CmbAccountName.SelectedValue, PermissionStringAcc) Then
                MessageBox.Show(GetMsg("AccountBlock") + vbNewLine & CmbAccountName.SelectedValue & "=" & CmbAccountName.Text, GetMsg("HeaderRepN"))
                CmbAccountName.Focus()
                Return False
            End If
        Else
            If Clsmain.GetBalanceAcc(CmbAccountNameD.SelectedValue, PermissionStringAcc) Then
                MessageBox.Show(GetMsg("AccountBlock") + vbNewLine & CmbAccountNameD.SelectedValue & "=" & CmbAccountNameD.Text, GetMsg("HeaderRepN"))
                CmbAccountNameD.Focus()
                Return False
            End If
        End If
        ' This check runs even when CmbCostCenter is hidden, unlike the visibility-guarded check
        ' above. With SelectCostCenterID set to "True", a cost center value of "0" is always
        ' rejected.
        If SelectCostCenterID = "True" And CmbCostCenter.SelectedValue = "0" Then 'ByProject
            MessageBox.Show(GetMsg("SelectCostCenter"), GetMsg("HeaderRepN"))
            CmbCostCenter.Focus()
            Return False
        End If
        ' Reached only when no check returned early, so Str is still True.
        Return Str
    End Function
    Private Sub BtnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub
    ''' <summary>
    ''' Asks for confirmation first. On Yes it sets X to 0, re-enables the buttons through
    ''' BTNENABLEDTRUE and reloads the last record with BTNLASTRECORD. Any other answer leaves the
    ''' form untouched.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim IntMsg As String
        IntMsg = MessageBox.Show(GetMsg("UndoDocNo"), GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If IntMsg = vbYes Then
            X = 0
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        Else

        End If
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    Private Sub BtnExit_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Sub BTNFINDRECORD()
        ' The report form is created and given this form's MDI parent before this form closes, so
        ' the new form can still be shown afterwards.
        Dim Frm As New FrmReportOfVouchersPayment
        Frm.GetTypeAddjR("1")
        Frm.MdiParent = Me.MdiParent
        Me.Close()
        Frm.Show()
    End Sub
    Private Sub BtnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Direct print path. It fills DSReport with the voucher rows and company data, loads the
    ''' report file, sets its parameters and sends one copy to the printer named in the registry
    ''' value "printcashier". Any exception is caught and the method simply ends.
    ''' </summary>
    Public Function BTNPRINTEDC()
        Try
            Dim Str As String = ""
            Dim Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Dim Rpt As String = ""
            Dim Ds As New Reports.DSReport
            Str = "Select VouNo as VoucherCode ,* from ViewAllVouchers_VouchersDetails where VoucherID=@VoucherID"
            Dim da As New SqlDataAdapter(Str, Cn)
            ' The voucher rows are selected by a parameterised VoucherID taken from TxtID.
            da.SelectCommand.Parameters.AddWithValue("@VoucherID", TxtID.Text)
            da.Fill(Ds, "ViewAllVouchers_VouchersDetails")
            ' Company data is overridden per branch. Phone and fax get the branch's BWPhone and
            ' BWFax appended after " - ". The image uses BWImage when it is not null, otherwise
            ' CIImage. The VAT number uses BWVatNo unless that is an empty string, in which case
            ' CIVATNo is used.
            Str = "SELECT CompanyCode,CountryID,CityID,Phone +' - '+ (Select BWPhone from BranchsAndWarehouse where BWCode=" & BranchID & ") as Phone,Fax +' - ' +(Select BWFax from BranchsAndWarehouse where BWCode=" & BranchID & ") as Fax,Emails,PBox,Case when (Select BWImage from BranchsAndWarehouse where BWCode=" & BranchID & ") IS NOT Null then (Select BWImage from BranchsAndWarehouse where BWCode=" & BranchID & ") else CIImage End  as CIImage,CityNameArb,CityNameEng,CINameArb,CINameEng as CINameEng,CIAddressEng,CConNameEng,CConNameArb,CIAddressArb,Case When (Select BWVatNo from BranchsAndWarehouse where BWCode=" & BranchID & ")='' then CIVATNo else (Select BWVatNo from BranchsAndWarehouse where BWCode=" & BranchID & ") End as CIVATNo FROM ViewCompanyData"
            Dim da1 As New SqlDataAdapter(Str, Cn)
            da1.Fill(Ds, "ViewCompanyData")
            Dim Where As String = ""
            Dim rptdot As String = ""
            ' Both languages load the same PaymentVouchersCash.rpt; any other language leaves Rpt
            ' empty.
            If currentLanguage = "ar-Sa" Then
                Rpt = Application.StartupPath & "\PaymentVouchersCash.rpt"
            ElseIf currentLanguage = "en-Us" Then
                Rpt = Application.StartupPath & "\PaymentVouchersCash.rpt"
            End If
            ' The footer text comes from the registry value "CashierFooter" and is passed as
            ' report parameter Per2.
            rptdot = GetRegValue(GetApplicationName, "CashierFooter")


            Report.Load(Rpt)
            Report.SetDataSource(Ds)
            paramFields = Report.DataDefinition.ParameterFields
            SetParameter(paramFields, "Per", 0)
            SetParameter(paramFields, "Per1", NameComPrint)
            SetParameter(paramFields, "Per2", rptdot)
            SetParameter(paramFields, "Letter", LblLetterAmount.Text)
            Report.PrintOptions.NoPrinter = False
            Report.PrintOptions.PrinterName = GetRegValue(GetApplicationName, "printcashier")
            Report.PrintToPrinter(1, True, 0, 0)
            UpdateCopayVoNo(TxtEntryNo.Text, BranchID, 0)
            BtnPrint.Enabled = True
            ' Without permission 790, the print button is disabled once LblCopyNo is above zero.
            ' This path does not change LblCopyNo itself.
            If ClsPer.HasPermission(PermissionString, 790) = False Then
                If Val(LblCopyNo.Text) > 0 Then
                    BtnPrint.Enabled = False
                End If
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Chooses the print path. When the registry value "ChPaymentCashier" is "True" it prints
    ''' directly through BTNPRINTEDC; otherwise it opens a preview through Reports.FrmMainReport.
    ''' </summary>
    Sub BTNPRINTED()
        Try
            If GetRegValue(GetApplicationName, "ChPaymentCashier") = "True" Then
                BTNPRINTEDC()
            Else


                Dim Frm As New FrmOptionsPrint
                ' The print options dialog appears only when PrintOptionDoc in SettingSystem is
                ' True. An empty TypePrint after the dialog cancels before the copy count changes.
                If GetEnter2("SettingSystem", "PrintOptionDoc") = True Then
                    Frm.ShowDialog()
                    If Frm.TypePrint = "" Then Exit Sub
                End If
                ' The copy count is raised before the preview so the viewer receives the new
                ' number. For example, "0" becomes "1", and without permission 789 the button then
                ' ends up disabled because 1 > 0.
                LblCopyNo.Text = Val(LblCopyNo.Text) + 1
                BtnPrint.Enabled = False
                Dim Str As String = ""
                Dim Ds As New Reports.DSReport
                Str = "Select VouNo as VoucherCode ,* from ViewAllVouchers_VouchersDetails where VoucherID=" & Val(TxtID.Text) & ""
                Dim Rpt As String = ""
                ' Arabic uses PaymentVouchers.rpt and English uses PaymentVouchersEng.rpt; any
                ' other language leaves Rpt empty.
                If currentLanguage = "ar-Sa" Then
                    Rpt = Application.StartupPath & "\PaymentVouchers.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    Rpt = Application.StartupPath & "\PaymentVouchersEng.rpt"
                End If
                Dim Report As New Reports.ClsReport
                Report.SetvaluesForReport(Str, Ds, Rpt, "ViewAllVouchers_VouchersDetails")
                Dim ReportView As New Reports.FrmMainReport
                ReportView.CopyNo = Val(LblCopyNo.Text)
                ReportView.GetValue(16, LblLetterAmount.Text, Frm.TypePrint, "", "")
                ReportView.Show()
                UpdateCopayVoNo(TxtEntryNo.Text, BranchID, 0)
                BtnPrint.Enabled = True
                ' Same reprint rule as the direct path, but gated by permission 789 instead of
                ' 790.
                If ClsPer.HasPermission(PermissionString, 789) = False Then
                    If Val(LblCopyNo.Text) > 0 Then
                        BtnPrint.Enabled = False
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TxtEntryNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtEntryNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtEntryNo.KeyPress, TxtCheckNo.KeyPress, TxtTaxNo.KeyPress
        ' Lets through Enter (13), NUL (0), Backspace (8) and digits, and swallows every other
        ' character. It is shared by the entry, check and tax number boxes.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub CmbAccountName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbAccountName.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen row's InvoiceID, DateGr and NetTotal into the form, with NetTotal rounded
    ''' to two decimals. It then hides the grid and moves on to the amount. Errors such as having no
    ''' current row are swallowed.
    ''' </summary>
    Private Sub DataGridView2_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        Try
            TxtInvoceNo.Text = DataGridView2.CurrentRow.Cells("InvoiceID").Value
            DTSalesman.Text = DataGridView2.CurrentRow.Cells("DateGr").Value
            TxtNet.Text = Math.Round(Val(DataGridView2.CurrentRow.Cells("NetTotal").Value), 2)
            DataGridView2.Visible = False
            TxtNet.Focus()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Renumbers the Sr column from 1 over the whole grid after each addition, skipping the new-row
    ''' placeholder, so three data rows read 1, 2, 3.
    ''' </summary>
    Private Sub DataGridView2_RowsAdded(sender As Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView2.RowsAdded
        Dim Numbering As Integer
        Numbering = 1
        For Each dvr As DataGridViewRow In DataGridView2.Rows
            If dvr.IsNewRow = False Then
                dvr.Cells("Sr").Value = Numbering
                Numbering += 1
            End If
        Next
    End Sub

    Private Sub TxtNet_GotFocus(sender As Object, e As System.EventArgs) Handles TxtNet.GotFocus
        DataGridView2.Visible = False
    End Sub

    ''' <summary>
    ''' Normalises the amount to two decimals on leave, so "abc" becomes "0". The balance is
    ''' refreshed only while BtnSave is enabled.
    ''' </summary>
    Private Sub TxtNet_Leave(sender As Object, e As System.EventArgs) Handles TxtNet.Leave
        Try
            TxtNet.Text = Math.Round(Val(TxtNet.Text), 2)
            If BtnSave.Enabled = True Then
                GetBalanceAcc()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbAccountName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbAccountName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter goes to the bank combo for types 2 and 3 and to the note for all other
                ' types.
                If CmbType.SelectedValue = 2 Or CmbType.SelectedValue = 3 Then
                    CmbBank.Focus()
                Else
                    TxtNote.Focus()
                End If
            Case Keys.ControlKey
                ' Ctrl reloads the account list from MainData, using MName or MNameEng by
                ' language, then restores the previous selection by value. The LastCode capture
                ' must happen before the reload replaces the items.
                Dim LastCode As Integer = CmbAccountName.SelectedValue
                If currentLanguage = "ar-Sa" Then
                    FILLCOMBOBOX8("MainData", "MName", "MAccID", "MFrmValue", "0", "MBranchID", BranchID, CmbAccountName)
                ElseIf currentLanguage = "en-Us" Then
                    FILLCOMBOBOX8("MainData", "MNameEng", "MAccID", "MFrmValue", "0", "MBranchID", BranchID, CmbAccountName)
                End If
                CmbAccountName.SelectedValue = LastCode

        End Select
    End Sub

    Private Sub TxtEntryNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtEntryNo.KeyUp
        ' Enter skips the date and goes to the account number when the date is disabled; otherwise
        ' it goes to the date.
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

    Private Sub TxtNet_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtNet.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub TxtNet_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNet.KeyPress, TxtNetTax.KeyPress, TxtPerTax.KeyPress
        ' Allows digits (48 to 57), the period (46) and Backspace (8); every other character is
        ' swallowed. It is shared by the amount and both tax boxes.
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then

        Else
            If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Else
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' While BtnSave is enabled, checking sets the tax rate from PerAm, unchecking sets it to 0,
    ''' and the tax number is reloaded from TreeAccount for TxtAccountNo. The field visibility below
    ''' follows the check state in every mode.
    ''' </summary>
    Private Sub ChAddTax_CheckedChanged(sender As Object, e As System.EventArgs) Handles ChAddTax.CheckedChanged
        If BtnSave.Enabled = True Then
            If ChAddTax.Checked = True Then
                TxtPerTax.Text = Val(PerAm)
            Else
                TxtPerTax.Text = 0
            End If
            TxtTaxNo.Text = GetEnter4("TreeAccount", "TaxNo", "AccID", TxtAccountNo.Text)
        End If
        If ChAddTax.Checked = True Then
            Label14.Visible = True
            TxtNetTax.Visible = True
            TxtPerTax.Visible = True
            Label15.Visible = True
            LblTaxNo.Visible = True
            TxtTaxNo.Visible = True
        Else
            Label14.Visible = False
            TxtNetTax.Visible = False
            TxtPerTax.Visible = False
            Label15.Visible = False
            LblTaxNo.Visible = False
            TxtTaxNo.Visible = False
        End If
    End Sub
    Private Sub TxtNet_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtNet.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                ' Ctrl toggles the tax check box. TxtNetTax visibility is used as the current
                ' state because the CheckedChanged handler keeps it in step with the check box.
                If TxtNetTax.Visible = False Then
                    ChAddTax.Checked = True
                Else
                    ChAddTax.Checked = False
                End If
            Case Keys.Enter
                ' Enter keeps the focus on a zero amount and moves to the tax check box otherwise.
                If Val(TxtNet.Text.Trim) = 0 Then
                    TxtNet.Focus()
                Else
                    ChAddTax.Focus()
                End If
        End Select
    End Sub
    Private Sub TxtNet_Enter(sender As Object, e As System.EventArgs) Handles TxtNet.Enter
        Try
            ' Entering the amount refreshes the balance, as leaving it does, but only while
            ' BtnSave is enabled.
            If BtnSave.Enabled = True Then
                GetBalanceAcc()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TxtNet_TextChanged(sender As Object, e As System.EventArgs) Handles TxtNet.TextChanged
        Try
            ' LblLetterAmount is rebuilt from Val of the amount, with CurrName and PartCurr, on
            ' every change. It feeds the "Letter" report parameter and the viewer call. Languages
            ' other than the two shown leave it unchanged.
            If currentLanguage = "ar-Sa" Then
                LblLetterAmount.Text = tafketArb(Val(TxtNet.Text), CurrName, PartCurr)
            ElseIf currentLanguage = "en-Us" Then
                LblLetterAmount.Text = tafketEng(Val(TxtNet.Text), CurrName, PartCurr)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtNote_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtNote.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub TxtNote_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtNote.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
            ' Ctrl opens FrmDetailsDocments modally with Frm set to "VouP". Only a non-empty Des
            ' replaces the note, so cancelling keeps the typed text.
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmDetailsDocments
                Frm.Frm = "VouP"
                Frm.ShowDialog()
                If Frm.Des <> "" Then
                    TxtNote.Text = Frm.Des
                End If
        End Select
    End Sub

    Private Sub TxtNote_TextChanged(sender As Object, e As System.EventArgs) Handles TxtNote.TextChanged

    End Sub


    Private Sub CmbType_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbType.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub CmbType_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbType.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbAccountName.Focus()
        End Select
    End Sub

    Private Sub CmbType_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CmbType.SelectedIndexChanged
        Try
            ' Panel4 is shown for types 2 and 3, and Panel2 for type 2 only.
            If CmbType.SelectedValue = 2 Or CmbType.SelectedValue = 3 Then
                Panel4.Visible = True
            Else
                Panel4.Visible = False
            End If
            If CmbType.SelectedValue = 2 Then
                Panel2.Visible = True
                Panel4.Visible = True
                ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, which
                ' fires only for user changes, so the handler is called directly to apply the
                ' first bank.
                CmbBank.SelectedIndex = 0
                CmbBank_SelectionChangeCommitted(sender, e)
            Else
                Panel2.Visible = False
            End If
            ' Type 5 swaps which account combo is shown. Other types reset CmbAccountName to its
            ' first item, but only while BtnSave is enabled.
            If CmbType.SelectedValue = 5 Then
                CmbAccountName.Visible = False
                CmbAccountNameD.Visible = True
            Else
                CmbAccountName.Visible = True
                CmbAccountNameD.Visible = False
                If BtnSave.Enabled = True Then
                    CmbAccountName.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtEntryNo_TextChanged(sender As Object, e As System.EventArgs) Handles TxtEntryNo.TextChanged

    End Sub
    ''' <summary>
    ''' Recomputes the account balance on every selection change, including ones made in code such
    ''' as the reset in CmbType_SelectedIndexChanged and the restore after a reload.
    ''' </summary>
    Private Sub CmbAccountName_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CmbAccountName.SelectedIndexChanged
        FromAccountBalance()
    End Sub
End Class
