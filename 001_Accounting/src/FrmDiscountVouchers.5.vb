' Handles the discount voucher form's editing, validation, printing and keyboard flow for customer
' and supplier discount vouchers. The form-level flag X drives the flow: BTNEDITRECORD sets it
' True, and BTNUNDORECORD sets it back to False. Validations and SendMobile then branch on it to
' tell an edit from a new voucher. BTNEDITRECORD also records DateBefer and AmountBefer before
' editing starts, and Validations reads DateBefer back when e-invoicing clearance is active.
' Printing counts copies on the form and in the database, and the key handlers pass focus from
' field to field in a fixed order.
Imports Reports

Partial Public Class FrmDiscountVouchers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends an SMS for the voucher only when the MainDataDefault row for code Frm has its auto-SMS
    ''' flag set. The add flag is checked for new vouchers and the update flag for edits. The text
    ''' goes to the branch mobile number. The function has no other return statement, so it returns
    ''' Nothing on every path, and the empty Catch discards any failure.
    ''' </summary>
    Function SendMobile(Frm As String, Ty As String)

        Try
            Dim Add As String = ""
            Dim Msg As String = ""
            Dim Tx As String = ""
            ' X is False for a new voucher and True after BTNEDITRECORD, so it decides which
            ' setting column is checked.
            If X = False Then
                Add = Clsmain.GetCount5("MainDataDefault", "AddSMSAuto", "True", "MDDCode", Frm)
            ElseIf X = True Then
                Add = Clsmain.GetCount5("MainDataDefault", "UpdateSMSAuto", "True", "MDDCode", Frm)
            End If
            ' A zero count means auto-SMS is off for this action, so nothing is sent.
            If Val(Add) = 0 Then
                Return Nothing
            End If

            ' The branch mobile comes from the BranchsAndWarehouse row for the current BranchID
            ' with BWType 0. If there is no number, no message is sent.
            Tx = Clsmain.GetEnter6("BranchsAndWarehouse", "BWMobile", "BWType", "0", "BWCode", BranchID)
            If Tx <> "" Then
                ' Ty "1" and "2" each pick one of two fixed message prefixes, depending on X. Any
                ' other Ty leaves Msg empty, but the send below still runs.
                If Ty = "1" Then
                    If X = False Then
                        Msg = "إضافة سند خصم عميل :" & vbCrLf & Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", TxtAccountNo.Text) & vbCrLf & " مبلغ السند " & TxtNet.Text & " " & CurrCode
                    ElseIf X = True Then
                        Msg = "تعديل سند خصم عميل :" & vbCrLf & Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", TxtAccountNo.Text) & vbCrLf & " مبلغ السند " & TxtNet.Text & " " & CurrCode

                    End If
                ElseIf Ty = "2" Then
                    If X = False Then
                        Msg = "إضافة سند خصم مورد :" & vbCrLf & Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", TxtAccountNo.Text) & vbCrLf & " مبلغ السند " & TxtNet.Text & " " & CurrCode
                    ElseIf X = True Then
                        Msg = "تعديل سند خصم مورد :" & vbCrLf & Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", TxtAccountNo.Text) & vbCrLf & " مبلغ السند " & TxtNet.Text & " " & CurrCode

                    End If
                End If
                ' The number is passed through CheckMobileCustomer before sending.
                Clsmain.SendMobile(Clsmain.CheckMobileCustomer(Tx), Msg, "C")
            End If


        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Reloads the displayed invoice list first and then refreshes the record count shown for it.
    ''' </summary>
    Sub ListNoShow()
        LoadDispayInvoices()
        RecordCount()
    End Sub
    ''' <summary>
    ''' Puts the current voucher into edit mode after three gates. A voucher number must be present.
    ''' The voucher must not already be cleared and uploaded, checked against a FrmValueVoucher=2
    ''' voucher row for this branch and code. Users without permission 581 must pass the PIN dialog.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If TxtEntryNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            ' A count above zero means the voucher was cleared and uploaded, so editing is refused
            ' before any permission check.
            If Clsmain.MaxAccount("Select Count(*) from AllVouchers Where FrmValueVoucher=2 and BranchID=" & BranchID & " and VoucherCode=" & Val(TxtEntryNo.Text) & " and ClearanceStatus='True' and UploadGAZT='True'") > 0 Then
                MessageBox.Show(Clsmain.GetMsg("ApprovedZacat"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
            If ClsPer.HasPermission(PermissionString, 581) = False Then
                Dim ConfirmpasswordPIN As New Classes.FrmConfimPasswordPIN
                ConfirmpasswordPIN.ShowDialog()
                ' A P of 0 from the PIN dialog means it was not confirmed, so the form stays out
                ' of edit mode.
                If ConfirmpasswordPIN.P = 0 Then
                    Exit Sub
                End If
            End If
            X = True
            BtnEnableFalse()
            ' The original date and amount are kept before the user changes them. Validations
            ' restores DateBefer when clearance is active.
            DateBefer = DTInvoice.Text
            AmountBefer = TxtNet.Text
            ' The document type is locked during an edit, so a customer voucher cannot be switched
            ' to the supplier branch of Validations.
            CmbTypeDoc.Enabled = False

        End If
    End Sub
    ''' <summary>
    ''' Checks the form in a fixed order and stops at the first failure, after showing a message and
    ''' usually focusing the bad field. Every Exit Function leaves the function's implicit return
    ''' value at its default, False, so only a full pass reaches the final Return. CmbTypeDoc index
    ''' 0 takes the customer checks (FrmValueCust "0", account post 17). Any other index takes the
    ''' supplier checks (FrmValueCust "1", account post 18). The financial year and e-invoicing
    ''' checks follow.
    ''' </summary>
    Function Validations() As Boolean
        Dim TxtContainNumber As String
        Dim TxtContainString As String

        Dim IsValidated As Boolean = True
        If IsDate(DTInvoice.Text) = False Then
            DTInvoice.Focus()
            IsValidated = False
            Exit Function
        End If

        If (IsNumeric(TxtEntryNo.Text)) = False Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtEntryNo.Focus()
            IsValidated = False
            Exit Function
        End If
        If TxtAccountNo.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("TxtAccountNameN"), Clsmain.GetMsg("HeaderRepN"))
            IsValidated = False
            Exit Function
        End If
        ' The amount is rounded before the check. For example, 0.004 rounds to 0 and is rejected.
        If Math.Round(Val(TxtNet.Text), 2) <= 0 Then
            MessageBox.Show(Clsmain.GetMsg("AddAmounDocN"), Clsmain.GetMsg("HeaderRepN"))

            TxtNet.Focus()
            IsValidated = False
            Exit Function
        End If

        If CmbCostCenter.Visible = True Then
            If CmbCostCenter.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectCostCenter"), Clsmain.GetMsg("HeaderRepN"))
                CmbCostCenter.Focus()
                IsValidated = False
                Exit Function
            End If
        End If

        ' This holds even when the combo is hidden: if cost centers are required, a SelectedValue
        ' of "0" fails.
        If SelectCostCenterID = "True" And CmbCostCenter.SelectedValue = "0" Then
            MessageBox.Show(Clsmain.GetMsg("SelectCostCenter"), Clsmain.GetMsg("HeaderRepN"))
            CmbCostCenter.Focus()
            IsValidated = False
            Exit Function
        End If
        If CmbTypeDoc.SelectedIndex = 0 Then
            If Val(TxtInvoiceNo.Text) = 0 Then
                MessageBox.Show(Clsmain.GetMsg("SelectDiscountSalesInvoicesNo"), Clsmain.GetMsg("HeaderRepN"))
                TxtInvoiceNo.Focus()
                IsValidated = False
                Exit Function
            End If
            If Clsmain.GetEnter8("ProviderCustomers", "PcStatus", "AccID", TxtAccountNo.Text, "BranchID", BranchID, "FrmValueCust", "0") = "False" Then
                MessageBox.Show(Clsmain.GetMsg("CustomerNotActive"), Clsmain.GetMsg("HeaderRepN"))
                TxtAccountNo.Focus()
                IsValidated = False
                Exit Function
            End If
            If Clsmain.GetAccountPost(17) = 0 Then
                MessageBox.Show(Clsmain.GetMsg("DiscoutCuN"), Clsmain.GetMsg("HeaderRepN"))
                IsValidated = False
                Exit Function
            End If

            ' A customer discount may not exceed the net of the linked sales invoice. For example,
            ' 600 against an invoice net of 500 is rejected.
            If Val(TxtNet.Text) > Val(TxtNetInvoice.Text) Then
                MessageBox.Show(Clsmain.GetMsg("DiscoutMoreThanSalesInvoice"), Clsmain.GetMsg("HeaderRepN"))
                IsValidated = False
                Exit Function
            End If
        Else
            If Clsmain.GetEnter8("ProviderCustomers", "PcStatus", "AccID", TxtAccountNo.Text, "BranchID", BranchID, "FrmValueCust", "1") = "False" Then
                MessageBox.Show(Clsmain.GetMsg("ProviderNotActive"), Clsmain.GetMsg("HeaderRepN"))
                TxtAccountNo.Focus()
                IsValidated = False
                Exit Function
            End If
            If Clsmain.GetAccountPost(18) = 0 Then
                MessageBox.Show(Clsmain.GetMsg("DiscoutPuN"), Clsmain.GetMsg("HeaderRepN"))
                IsValidated = False
                Exit Function
            End If

        End If

        ' Loads the current financial year into CLsYear. The date-range check at the end depends
        ' on it.
        CLsYear.GetFinancialYear(FinancialID)

        If CmbTypeDoc.SelectedIndex = 0 Then
            ClsZCsr.GetSettingZacat(BranchID)
            ' The clearance checks run only when the year has clearance enabled and the branch has
            ' a production onboarding token.
            If CLsYear.ClearnanceZacat = "True" And ClsZCsr.ProdOnboardToken <> "" Then
                If CmbTypeDoc.SelectedIndex = 0 Then
                    ' A new voucher is stamped with the current date and time. An edit keeps the
                    ' date it had before editing.
                    If X = False Then
                        DTInvoice.Text = Format(Now, "yyyy/MM/dd")
                        TxtTime.Text = Format(Now, "HH:mm")
                    Else
                        DTInvoice.Text = DateBefer
                    End If
                    ' Both sides are yyyy/MM/dd strings, so the comparison follows date order when
                    ' the certificate dates are stored in that format. Dates outside the
                    ' certificate window block saving.
                    If Format(Now, "yyyy/MM/dd") > ClsZCsr.CerExpiredDate Or Format(Now, "yyyy/MM/dd") < ClsZCsr.CerStartedDate Then
                        MessageBox.Show(Clsmain.GetMsg("CsidExpired"), Clsmain.GetMsg("HeaderRepN"))
                        IsValidated = False
                        Exit Function
                    End If
                End If


                ' Every listed company field must be filled. One empty field is enough to stop.
                If ClsCom.CompanyName = "" Or ClsCom.CompStreet = "" Or ClsCom.CompBuildingNo = "" Or ClsCom.CompPlotIdNo = "" Or ClsCom.CompCitySubName = "" Or ClsCom.CompCityName = "" Or ClsCom.CompPostalZone = "" Or ClsCom.CompVatNo = "" Or ClsCom.CompCRNNo = "" Then
                    MessageBox.Show(Clsmain.GetMsg("CompanyData") & vbNewLine & Clsmain.GetMsg("AllDataCompany"), Clsmain.GetMsg("HeaderRepN"))
                    IsValidated = False
                    Exit Function
                End If
                ClsCust.GetAccountsTreeByAccountID(TxtAccountNo.Text, "0", BranchID)
                ' Only tax type "010000" needs full buyer data. A customer found in the account
                ' tree needs an address, a VAT number different from the company's, and an
                ' identity type and number. Without a customer record, the typed tax number must
                ' not equal the company's.
                If TxtTypeTax.Text = "010000" Then
                    If ClsCust.CustomerName = "" Then
                        MessageBox.Show(Clsmain.GetMsg("CustomerData") & vbNewLine & Clsmain.GetMsg("CmbCustomerN"), Clsmain.GetMsg("HeaderRepN"))
                        IsValidated = False
                        Exit Function
                    End If
                    If ClsCust.CustomerID <> 0 Then
                        If ClsCust.CustomerAddress = "" Then
                            MessageBox.Show(Clsmain.GetMsg("CustomerData") & vbNewLine & Clsmain.GetMsg("Address"), Clsmain.GetMsg("HeaderRepN"))
                            IsValidated = False
                            Exit Function

                        ElseIf ClsCust.CustomerTaxNo = ClsCom.CompVatNo Then
                            MessageBox.Show(Clsmain.GetMsg("CustomerData") & vbNewLine & Clsmain.GetMsg("SameVatNo"), Clsmain.GetMsg("HeaderRepN"))
                            IsValidated = False
                            Exit Function
                        ElseIf ClsCust.CustomerTyIdNo = "---" Or ClsCust.CustomerIdnNo = "" Then
                            MessageBox.Show(Clsmain.GetMsg("EnterIndentifyCustomer"), Clsmain.GetMsg("HeaderRepN"))
                            IsValidated = False
                            Exit Function
                        End If
                    Else
                        If TxtTaxNo.Text = ClsCom.CompVatNo Then
                            MessageBox.Show(Clsmain.GetMsg("SameVatNo"), Clsmain.GetMsg("HeaderRepN"))
                            IsValidated = False
                            Exit Function
                        End If
                    End If
                End If
            End If
        End If
        ' Whenever ClsCust holds a nonzero CustomerID, its tax number replaces whatever the user
        ' typed.
        If ClsCust.CustomerID <> 0 Then
            TxtTaxNo.Text = ClsCust.CustomerTaxNo
        End If

        ' A non-empty tax number must be exactly 15 characters and start and end with the digit 3.
        ' For example, 300000000000003 passes, and 310000000000002 fails on its last digit.
        If TxtTaxNo.Text.Trim <> "" Then
            If Not Len(TxtTaxNo.Text.Trim) = 15 Then
                MessageBox.Show(Clsmain.GetMsg("TaxVat15"), Clsmain.GetMsg("HeaderRepN"))
                TxtTaxNo.Focus()
                IsValidated = False
                Exit Function
            Else
                TxtContainString = TxtTaxNo.Text.Substring(0, 1)
                TxtContainNumber = TxtTaxNo.Text.Substring(Len(TxtTaxNo.Text) - 1, 1)
                If Not (Val(TxtContainString) = 3 And Val(TxtContainNumber) = 3) Then
                    MessageBox.Show(Clsmain.GetMsg("TaxNoStartEnd"), Clsmain.GetMsg("HeaderRepN"))
                    TxtTaxNo.Focus()
                    IsValidated = False
                    Exit Function
                End If
            End If
        End If
        ' A date outside the financial year only sets the flag; there is no early exit, so the
        ' final Return yields False.
        If DTInvoice.Text > CLsYear.DateEndYear Or DTInvoice.Text < CLsYear.DateStartYear Then
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
            DTInvoice.Focus()
            IsValidated = False
        End If
        Return IsValidated
    End Function
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub
    ''' <summary>
    ''' After a Yes answer, clears the edit flag, re-enables the buttons and reloads the last
    ''' record, which drops any unsaved changes. Any other answer leaves the form as it is.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim r As String = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If r = vbYes Then
            X = False
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        Else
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
    ''' Opens the voucher search report with argument "1" under the same MDI parent. The parent is
    ''' read before this form closes.
    ''' </summary>
    Sub BTNFINDRECORD()
        Dim INVFIND As New FrmReportOfVouchersDiscount
        INVFIND.GetTypeAddjR("1")
        INVFIND.MdiParent = Me.MdiParent
        Me.Close()
        INVFIND.Show()
    End Sub

    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Prints the voucher given by TxtID. The copy counter goes up before the report is built, so
    ''' the report receives the new copy number. The report file depends on the UI language, and the
    ''' report also gets the amount in words from LblLetterAmount. The stored copy number is then
    ''' updated with the same "2" type used in the edit check.
    ''' </summary>
    Sub BTNPRINTED()
        Try
            Dim str As String = ""
            Dim Rpt As New DSReport
            LblCopyNo.Text = Val(LblCopyNo.Text) + 1
            BtnPrint.Enabled = False
            str = "Select  VouNo as VoucherCode ,* from ViewAllVouchers_VouchersDetails where VoucherID=" & Val(TxtID.Text) & ""
            Dim source As String = ""
            If currentLanguage = "ar-Sa" Then
                source = Application.StartupPath & "\DiscountVouchers.rpt"
            ElseIf currentLanguage = "en-Us" Then
                source = Application.StartupPath & "\DiscountVouchersEng.rpt"
            End If

            Dim Report As New ClsReport
            Report.SetvaluesForReport(str, Rpt, source, "ViewAllVouchers_VouchersDetails")
            Dim result As New FrmMainReport
            result.CopyNo = Val(LblCopyNo.Text)
            result.GetValue(13, LblLetterAmount.Text, "", "", "")
            result.Show()
            Clsmain.UpdateCopayVoNo(TxtEntryNo.Text, BranchID, "2")
            BtnPrint.Enabled = True

            ' Without permission 791, the print button stays disabled once at least one copy has
            ' been counted, which allows only one print.
            If ClsPer.HasPermission(PermissionString, 791) = False Then
                If Val(LblCopyNo.Text) > 0 Then
                    BtnPrint.Enabled = False
                End If
            End If



        Catch ex As Exception


        End Try
    End Sub


    ''' <summary>
    ''' Suppressing Enter here stops it from reaching the text box. The KeyUp handler still moves
    ''' focus.
    ''' </summary>
    Private Sub TxtEntryNo_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtEntryNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Allows only numeric characters, Enter, the null character and Backspace in the entry and tax
    ''' number boxes.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtEntryNo.KeyPress, TxtTaxNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> Keys.Back Then
            If IsNumeric(e.KeyChar) = False Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TxtEntryNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtEntryNo.KeyUp
        ' If the date field is disabled, Enter skips it and goes straight to the account number.
        If DTInvoice.Enabled = False Then
            On Error Resume Next
            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.Enter
                    TxtAccountNo.Focus()
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.Enter
                    DTInvoice.Focus()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' The account balance is refreshed only while Save is enabled, meaning a voucher is being
    ''' added or edited.
    ''' </summary>
    Private Sub TxtNet_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNet.GotFocus
        Try
            If BtnSave.Enabled = True Then
                GetBalanceAcc()
            End If

        Catch ex As Exception


        End Try

    End Sub
    Private Sub TxtNet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNet.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If

    End Sub
    ''' <summary>
    ''' Allows digits, the decimal point and Backspace. Every other key, Enter included, is
    ''' discarded.
    ''' </summary>
    Private Sub TxtNet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNet.KeyPress, TxtPerTax.KeyPress, TxtNetTax.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TxtPerTax_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPerTax.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                If TxtTaxNo.Visible Then
                    TxtTaxNo.Focus()
                Else
                    If CmbNameSalesman.Visible = False Then
                        TxtNote.Focus()
                    Else
                        CmbNameSalesman.Focus()
                    End If
                End If
        End Select
    End Sub

    Private Sub TxtTaxNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTaxNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                If CmbNameSalesman.Visible = False Then
                    TxtNote.Focus()
                Else
                    CmbNameSalesman.Focus()
                End If
        End Select
    End Sub

    Private Sub TxtNet_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNet.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            ' Ctrl toggles tax: it checks ChAddTax when the tax amount is hidden and unchecks it
            ' when the amount is shown.
            Case System.Windows.Forms.Keys.ControlKey
                If TxtNetTax.Visible = False Then
                    ChAddTax.Checked = True
                Else
                    ChAddTax.Checked = False
                End If
                Exit Sub
            Case System.Windows.Forms.Keys.Enter
                ' Enter with a zero amount keeps focus on the amount field, so the user cannot
                ' move on without a value.
                If Val(TxtNet.Text.Trim) = 0 Then
                    TxtNet.Focus()
                Else
                    ChAddTax.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Rounds the amount to two decimals, for example 10.126 becomes 10.13. While Save is enabled,
    ''' it also selects the salesman stored on the customer's record for this branch, or 0 when none
    ''' is set.
    ''' </summary>
    Private Sub TxtNet_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNet.Leave
        Try
            TxtNet.Text = Math.Round(Val(TxtNet.Text), 2)
            If BtnSave.Enabled = True Then
                Dim salemanID As String = Clsmain.GetEnter8("ProviderCustomers", "SalemanID", "BranchID", BranchID, "AccID", TxtAccountNo.Text, "FrmValueCust", 0)
                If salemanID = "" Then
                    CmbNameSalesman.SelectedValue = 0
                Else
                    CmbNameSalesman.SelectedValue = salemanID
                End If
            End If


        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Keeps the amount-in-words label in step with each change, in Arabic or English. BTNPRINTED
    ''' passes that label to the report.
    ''' </summary>
    Private Sub TxtNet_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNet.TextChanged
        Try

            If currentLanguage = "ar-Sa" Then
                LblLetterAmount.Text = Clsmain.tafketArb(Val(TxtNet.Text), CurrName, PartCurr)
            ElseIf currentLanguage = "en-Us" Then
                LblLetterAmount.Text = Clsmain.tafketEng(Val(TxtNet.Text), CurrName, PartCurr)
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
    ''' Enter moves to Save. Ctrl opens the documents details dialog for "VouD", and a non-empty
    ''' selection replaces the note.
    ''' </summary>
    Private Sub TxtNote_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNote.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                BtnSave.Focus()
            Case System.Windows.Forms.Keys.ControlKey
                Dim Results As New BasicData.FrmDetailsDocments
                Results.Frm = "VouD"

                Results.ShowDialog()
                If Results.Des <> "" Then
                    TxtNote.Text = Results.Des
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Enter on Save moves to New, then TxtID, then TxtEntryNo, which closes the keyboard loop back
    ''' to the start of the form.
    ''' </summary>
    Private Sub BtnSave_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnSave.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                BtnNew.Focus()
        End Select
    End Sub

    Private Sub TxtID_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtID.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                TxtEntryNo.Focus()
        End Select
    End Sub
    Private Sub BtnNew_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Enter
                TxtID.Focus()
        End Select
    End Sub

    Private Sub BtnNew_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnNew.MouseClick
        TxtEntryNo.Focus()
    End Sub

End Class
