' Covers the receipt-voucher form's notifications, edit mode, pre-save validation, undo, search,
' exit and printing. The shared flag X is the mode switch. BTNEDITRECORD sets it to True, which
' means editing, and BTNUNDORECORD resets it to False, which means adding. SendMobile and
' SendEmails read X to choose between the add and update notification settings and to choose the
' message wording. Validations runs its checks in a fixed order and stops at the first failure.
' BTNPRINTED sends the voucher to the cashier print, straight to a configured printer through
' Crystal Reports, or to a preview form, and then records the new copy count.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class FrmReceiptVouchers
    Inherits System.Windows.Forms.Form

#Region "SendMobile"
    ''' <summary>
    ''' Frm is the MDDCode used to find this form's row of settings. Any exception ends the function
    ''' silently, and no return value is ever assigned.
    ''' </summary>
    Function SendMobile(ByVal Frm As String)
        Try

            Dim Per As String = ""
            Dim MessageMobile As String = ""
            Dim MessageMobile1 As String = ""
            Dim SMSEmail As String = ""
            ' X picks the column that holds the setting: AddSMSAuto for a new voucher,
            ' UpdateSMSAuto for an edited one.
            If X = False Then
                Per = Clsmain.GetCount5("MainDataDefault", "AddSMSAuto", "True", "MDDCode", Frm)
            ElseIf X = True Then
                Per = Clsmain.GetCount5("MainDataDefault", "UpdateSMSAuto", "True", "MDDCode", Frm)
            End If
            ' Val gives 0 for an empty or non-numeric result, so a missing setting means no SMS is
            ' sent.
            If Val(Per) <> 0 Then
                ' The mobile number comes from the current branch's BranchsAndWarehouse row where
                ' BWType is 0. If that number is empty, nothing is sent.
                SMSEmail = Clsmain.GetEnter6("BranchsAndWarehouse", "BWMobile", "BWType", "0", "BWCode", BranchID)
                If SMSEmail <> "" Then
                    If X = False Then
                        ' The text holds the account name looked up from TxtAccountNo, the net
                        ' amount as typed, and CurrCode.
                        MessageMobile = "إضافة سند قيض :" & vbCrLf & Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", TxtAccountNo.Text) & vbCrLf & " مبلغ السند " & TxtNet.Text & " " & CurrCode
                    ElseIf X = True Then
                        MessageMobile = "تعديل سند قبض :" & vbCrLf & Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", TxtAccountNo.Text) & vbCrLf & " مبلغ السند " & TxtNet.Text & " " & CurrCode
                    End If
                    ' The branch number goes through CheckMobileCustomer before it is handed to
                    ' the sender.
                    Clsmain.SendMobile(Clsmain.CheckMobileCustomer(SMSEmail), MessageMobile, "C")
                End If
            End If
        Catch ex As Exception
        End Try
    End Function
#End Region
#Region "SendEmails"
    ''' <summary>
    ''' Builds an HTML summary of the voucher and mails it. A send failure is swallowed, so saving
    ''' is not interrupted.
    ''' </summary>
    Function SendEmails(ByVal Frm As String)
        Try
            If X = False Then
                ' Only the exact text "False" stops the email. Any other value, including an empty
                ' string, lets the email go out. Exit Try jumps straight to End Try.
                If Clsmain.GetEnter4("MainDataDefault", "AddEmailAuto", "MDDCode", Frm) = "False" Then
                    Exit Try
                End If
            ElseIf X = True Then
                If Clsmain.GetEnter4("MainDataDefault", "UpdateEmailAuto", "MDDCode", Frm) = "False" Then
                    Exit Try
                End If
            End If
            Dim MessageDetail As String = ""
            Dim mail As New System.Net.Mail.MailMessage()
            If X = False Then
                mail.Subject = "إضافة سند قبض"
            Else
                mail.Subject = "تعديل سند قبض"
            End If
            ' The body is a two-column table with a label cell and a value cell, one row per
            ' voucher field.
            MessageDetail = MessageDetail & "<table border=1 bgcolor=oldlace   ><tr> <th align=Center  > نوع المستند </th><th align=Center > سند قبض </th></tr>"
            MessageDetail = MessageDetail + "<tr><td align=Center> اسم الفرع </td><td align=Center>" & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", ModAccounting.BranchID) & "</td>"
            MessageDetail = MessageDetail + "<tr><td align=Center> رقم السند </td><td align=Center>" & TxtEntryNo.Text & "</td>"
            MessageDetail = MessageDetail + "<tr><td align=Center> تاريخ السند </td><td align=Center>" & DTInvoice.Text & "  " & TxtTime.Text & "</td>"
            MessageDetail = MessageDetail + "<tr><td align=Center> نوع السند </td><td align=Center>" & CmbType.Text & "</td>"
            MessageDetail = MessageDetail + "<tr><td align=Center> اسم الحساب </td><td align=Center>" & Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", TxtAccountNo.Text) & "</td>"
            MessageDetail = MessageDetail + "<tr><td align=Center> الصندوق او البنك </td><td align=Center>" & CmbAccountNameD.Text & "</td>"
            MessageDetail = MessageDetail + "<tr><td align=Center> اسم المندوب </td><td align=Center>" & CmbNameSalesman.Text & "</td>"
            MessageDetail = MessageDetail + "<tr><td align=Center> التفاصيل </td><td align=Center>" & TxtNote.Text & "</td>"
            ' Val turns non-numeric text into 0 before GetDis formats it, so a blank tax box shows
            ' a formatted zero.
            MessageDetail = MessageDetail + "<tr><td align=Center> مبلغ الضريبة </td><td align=Center>" & Clsmain.GetDis(Val(TxtNetTax.Text)) & "</td>"
            MessageDetail = MessageDetail + "<tr><td align=Center> مبلغ السند </td><td align=Center>" & Clsmain.GetDis(Val(TxtNet.Text)) & "</td>"
            MessageDetail = MessageDetail + "<tr><td align=Center> رصيد الحساب </td><td align=Center>" & TxtBalanceFrom.Text & "</td>"
            MessageDetail = MessageDetail + "<tr><td align=Center> أسم المستخدم </td><td align=Center>" & UserNameEnter & "</td>"
            MessageDetail = MessageDetail & "</table>"
            Dim oview1 As System.Net.Mail.AlternateView
            ' The table is attached as an HTML alternate view. No encoding is given (Nothing).
            oview1 = System.Net.Mail.AlternateView.CreateAlternateViewFromString(MessageDetail, Nothing, System.Net.Mime.MediaTypeNames.Text.Html)
            mail.AlternateViews.Add(oview1)
            Clsmain.SendGoogleEmail(mail, "")
            ' The view is disposed only after SendGoogleEmail has returned.
            oview1.Dispose()
        Catch ex As Exception
        End Try
    End Function
#End Region
#Region "Edit"

    ''' <summary>
    ''' Switches the form into edit mode. A voucher must already be loaded, shown by a non-empty
    ''' TxtEntryNo.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If (TxtEntryNo.Text = "") = True Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If

        ' Users without permission 581 must pass the PIN dialog. A result of P = 0 cancels the
        ' edit.
        If ClsPer.HasPermission(PermissionString, 581) Then
        Else
            Dim FrmConf As New Classes.FrmConfimPasswordPIN
            FrmConf.ShowDialog()
            If FrmConf.P = 0 Then
                Exit Sub
            End If
        End If
        ' X = True makes Validations and the notification methods treat the next save as an
        ' update.
        X = True
        Me.BtnEnableFalse()
        ' The date and amount are kept as they were before editing, so they are still available
        ' after the user changes the fields.
        DateBefer = DTInvoice.Text
        AmountBefer = TxtNet.Text
    End Sub
    ''' <summary>
    ''' Starts as True. Each failed check shows a message, focuses the control at fault, sets the
    ''' result to False and exits, so only the first problem is reported. If every check passes, the
    ''' result stays True.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True
        ' For every type except 5, the fund/bank combo CmbAccountNameD is made to mirror
        ' CmbAccountName, so the checks below on CmbAccountNameD cover both combos. For type 5,
        ' the user picks CmbAccountNameD directly.
        If CmbType.SelectedValue <> 5 Then
            CmbAccountNameD.SelectedValue = CmbAccountName.SelectedValue
        End If
        If IsNumeric(TxtEntryNo.Text) = False Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtEntryNo.Focus()
            Validations = False
            Exit Function
        End If
        If CmbAccountNameD.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("CashFundN"), Clsmain.GetMsg("HeaderRepN"))
            ' Focus goes to whichever combo the user actually edits for the current type.
            If CmbType.SelectedValue <> 5 Then
                CmbAccountName.Focus()
            Else
                CmbAccountNameD.Focus()
            End If
            Validations = False
            Exit Function
        End If
        ' A selected value of 0 is rejected even when the combo shows text.
        If CmbAccountNameD.SelectedValue = 0 Then
            MessageBox.Show(Clsmain.GetMsg("AccFundNotN"), Clsmain.GetMsg("HeaderRepN"))
            If CmbType.SelectedValue <> 5 Then
                CmbAccountName.Focus()
            Else
                CmbAccountNameD.Focus()
            End If
            Validations = False
            Exit Function
        End If

        If TxtAccountNo.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("TxtAccountNameN"), Clsmain.GetMsg("HeaderRepN"))
            TxtAccountNo.Focus()
            Validations = False
            Exit Function
        End If
        If Val(TxtNet.Text) <= 0 Then
            MessageBox.Show(Clsmain.GetMsg("AddAmounDocN"), Clsmain.GetMsg("HeaderRepN"))
            TxtNet.Focus()
            Validations = False
            Exit Function
        End If
        ' The party account cannot be the same account as the fund or bank account on the other
        ' side of the voucher.
        If TxtAccountNo.Text = CmbAccountNameD.SelectedValue Then
            MessageBox.Show(Clsmain.GetMsg("SameAccN"), Clsmain.GetMsg("HeaderRepN"))
            TxtAccountNo.Focus()
            Validations = False
            Exit Function
        End If
        ' An invalid date fails without showing any message; only the focus moves.
        If IsDate(DTInvoice.Text) = True Then
        Else
            DTInvoice.Focus()
            Validations = False
            Exit Function
        End If
        ' Only a stored status of "False" blocks the account. The lookup is limited to the current
        ' branch and to rows where FrmValueCust is 0.
        If Clsmain.GetEnter8("ProviderCustomers", "PcStatus", "AccID", TxtAccountNo.Text, "BranchID", ModAccounting.BranchID, "FrmValueCust", "0") = "False" Then
            MessageBox.Show(Clsmain.GetMsg("CustomerNotActive"), Clsmain.GetMsg("HeaderRepN"))
            TxtAccountNo.Focus()
            Validations = False
            Exit Function
        End If
        ' Type 2 needs both a check number and a check date.
        If CmbType.SelectedValue = 2 Then
            If TxtCheckNo.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("AddCheckN"), Clsmain.GetMsg("HeaderRepN"))
                TxtCheckNo.Focus()
                Validations = False
                Exit Function
            End If
        Else
        End If
        If CmbType.SelectedValue = 2 Then
            ' "/  /" is the text of an empty masked date box, so this test catches an unset check
            ' date.
            If DtCheck.Text.Trim = "/  /" Then
                MessageBox.Show(Clsmain.GetMsg("AddCheckDateN"), Clsmain.GetMsg("HeaderRepN"))
                DtCheck.Focus()
                Validations = False
                Exit Function
            End If
        Else
        End If
        ' The voucher date must lie between the beginning and ending dates stored for the current
        ' FinancialID.
        If DTInvoice.Text > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or DTInvoice.Text < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
            DTInvoice.Focus()
            Validations = False
            Exit Function
        End If

        ' A salesman is required unless the user holds permission 528.
        If CmbNameSalesman.SelectedValue = 0 Then
            If ClsPer.HasPermission(PermissionString, 528) Then
            Else
                MessageBox.Show(Clsmain.GetMsg("SelectSalesmanN"), Clsmain.GetMsg("HeaderRepN"))
                CmbNameSalesman.Focus()
                Validations = False
                Exit Function
            End If
        End If
        If TxtSalesmanNo.Text.Trim <> "" Then
            ' The reference number must be unique among receipt vouchers (FrmValueVoucher = 1) in
            ' the same branch and financial year. VoucherCode<> leaves out the voucher itself, so
            ' saving an edit does not clash with its own number. Single quotes are doubled before
            ' the text goes into the SQL literal.
            If Clsmain.MaxAccount("Select Count(*) from  AllVouchers where FinancialID=" & FinancialID & " and BranchID=" & ModAccounting.BranchID & "  and VoucherCode<>" & TxtEntryNo.Text & " and RefDocNo='" & TxtSalesmanNo.Text.Replace("'", "''") & "' and FrmValueVoucher=1") > 0 Then
                MessageBox.Show(Clsmain.GetMsg("RefDocNo"), Clsmain.GetMsg("HeaderRepN"))
                TxtSalesmanNo.Focus()
                Validations = False
                Exit Function
            End If
        End If
        ' When the entry number can be typed in, that number must not already exist. A count of
        ' "0" passes.
        If TxtEntryNo.ReadOnly = False Then
            If Clsmain.GetCount9("AllVouchers", "FrmValueVoucher", 1, "BranchID", BranchID, "FinancialID", FinancialID, "VoucherCode", TxtEntryNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundDocN"), Clsmain.GetMsg("HeaderRepN"))
                TxtEntryNo.Focus()
                Validations = False
                Exit Function
            End If
        End If
        ' The blocked-account check runs on whichever combo holds the fund account for the current
        ' type, following the same split as the mirroring above.
        If CmbType.SelectedValue <> 5 Then
            If Clsmain.GetBalanceAcc(CmbAccountName.SelectedValue, PermissionStringAcc) = True Then
                MessageBox.Show(Clsmain.GetMsg("AccountBlock") & vbCrLf & CmbAccountName.SelectedValue & "=" & CmbAccountName.Text, Clsmain.GetMsg("HeaderRepN"))
                CmbAccountName.Focus()
                Validations = False
                Exit Function
            End If
        Else
            If Clsmain.GetBalanceAcc(CmbAccountNameD.SelectedValue, PermissionStringAcc) = True Then
                MessageBox.Show(Clsmain.GetMsg("AccountBlock") & vbCrLf & CmbAccountNameD.SelectedValue & "=" & CmbAccountNameD.Text, Clsmain.GetMsg("HeaderRepN"))
                CmbAccountNameD.Focus()
                Validations = False
                Exit Function
            End If
        End If
        ' A cost center is required only when SelectCostCenterID is "True".
        If SelectCostCenterID = "True" And CmbCostCenter.SelectedValue = "0" Then
            MessageBox.Show(Clsmain.GetMsg("SelectCostCenter"), Clsmain.GetMsg("HeaderRepN"))
            CmbCostCenter.Focus()
            Validations = False
            Exit Function
        Else

        End If
    End Function
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub
#End Region
#Region "Undo"
    ''' <summary>
    ''' After a Yes, the form goes back to add mode, the buttons are re-enabled and the last record
    ''' is shown in place of the unsaved changes. A No leaves everything as it was.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim Dev As String = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If Dev = DialogResult.Yes Then
            X = False
            BTNENABLEDTRUE()
            BTNLASTRECORD()
        Else
        End If
    End Sub
#End Region
#Region "GetInvoiceShow"
    ''' <summary>
    ''' Sets TxtID from the list's selected value, then loads the display, the record count and the
    ''' archive files in that order. An exception at any step silently skips the steps after it.
    ''' </summary>
    Public Sub GetInvoiceShow()

        Try
            TxtID.Text = LisNo.SelectedValue
            LoadDispayInvoices()
            RecordCount()
            ArchiveFiles()
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "Undo"
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
#End Region
#Region "Exit"
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
#End Region
#Region "Find"
    ''' <summary>
    ''' Opens the receipt voucher report with type "1" under the same MDI parent. This form is
    ''' closed before the report form is shown.
    ''' </summary>
    Sub BTNFINDRECORD()
        Dim FindRecord As New FrmReportOfVouchersReceipt
        FindRecord.GetTypeAddjR("1")
        FindRecord.MdiParent = Me.MdiParent
        Me.Close()
        FindRecord.Show()
    End Sub
    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()
    End Sub
#End Region
#Region "Print"
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' If the ChReceiptCashier registry value is "True", printing goes to BTNPRINTEDC and nothing
    ''' below runs.
    ''' </summary>
    Public Sub BTNPRINTED()
        Try
            If CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName, "ChReceiptCashier")) = "True" Then
                BTNPRINTEDC()
                Exit Try
            End If
            Dim PrintOption As New FrmOptionsPrint
            ' When print options are turned on, an empty TypePrint cancels the print before the
            ' copy counter changes.
            If Clsmain.GetEnter2("SettingSystem", "PrintOptionDoc") = True Then
                PrintOption.ShowDialog()
                If PrintOption.TypePrint = "" Then
                    Exit Sub
                End If
            End If
            ' The copy counter goes up before printing. For example, 0 becomes 1 on the first
            ' print.
            LblCopyNo.Text = Val(LblCopyNo.Text) + 1
            BtnPrint.Enabled = False
            ' The Chprintvouchars registry value chooses between printing directly to a printer
            ' and opening a preview.
            If CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName, "Chprintvouchars")) Then

                Dim SQLReport As String = ""
                Dim SQLcom As String = ""
                Dim SQLConnection As New SqlConnection
                SQLConnection.ConnectionString = SqlConstring
                Dim objds As New Reports.DSReport

                ' Voucher rows are selected by the internal TxtID, not by the displayed entry
                ' number.
                SQLReport = "Select VouNo as VoucherCode ,* from ViewAllVouchers_VouchersDetails where VoucherID=" & TxtID.Text & ""
                Dim adp As New SqlDataAdapter(SQLReport, SQLConnection)
                adp.Fill(objds, "ViewAllVouchers_VouchersDetails")

                ' When PrintBranch is "True", the branch data is aliased to the company column
                ' names and filled into the same ViewCompanyData table, so the report fields work
                ' for either source.
                If PrintBranch = "True" Then
                    SQLcom = "SELECT 0 as CompanyCode,CountryID,CityID,BWMobile as Phone,BWFax as Fax,(Select Emails from CompanyInformation) as Emails,BWZip as PBox,BWBrWaName as CINameArb,BWBrWaNameEng as CINameEng,BWAddress as CIAddressArb,BWAddressEng as CIAddressEng, BWImage as CIImage, BWVatNo as CIVATNo,CConNameEng,CConNameArb,CityNameArb,CityNameEng,BWBulidNo as CIBulidNo,BWIdnitityNo as TypeDefiNo,BWExtraNo as CIExtraNo,BWIDistrict as CIDistrict from View_BranchData Where BWCode=" & ModAccounting.BranchID & " and BWType=0"
                Else
                    SQLcom = "SELECT CompanyCode,CountryID,CityID,Phone,Fax,Emails,PBox,CIImage,CityNameArb,CityNameEng,CINameArb,CINameEng,CIAddressEng,CConNameEng,CConNameArb,CIAddressArb,CIVATNo,CIBulidNo,TypeDefiNo,CIExtraNo,CIDistrict FROM ViewCompanyData"
                End If
                Dim adp1 As New SqlDataAdapter(SQLcom, SQLConnection)
                adp1.Fill(objds, "ViewCompanyData")

                Dim docpath As String = ""
                ' The report file follows the UI language. Any language other than ar-Sa or en-Us
                ' leaves the path empty.
                If currentLanguage = "ar-Sa" Then
                    docpath = Application.StartupPath & "\ReveiptVouchers.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    docpath = Application.StartupPath & "\ReveiptVouchersEng.rpt"
                End If
                Report.Load(docpath)
                Report.SetDataSource(objds)
                paramFields = Report.DataDefinition.ParameterFields
                SetParameter(paramFields, "Per", 1)
                SetParameter(paramFields, "Per1", LblLetterAmount.Text)
                SetParameter(paramFields, "Per2", PrintOption.TypePrint)
                ' User and CopyNo are each set inside their own Try, so a failure setting either
                ' one does not stop the print.
                Try
                    SetParameter(paramFields, "User", UserNameEnter)
                Catch ex As Exception

                End Try
                Try
                    SetParameter(paramFields, "CopyNo", LblCopyNo.Text)
                Catch ex As Exception

                End Try

                Report.PrintOptions.NoPrinter = False
                ' The printer name comes from the registry, and the paper size is looked up for
                ' that printer.
                Report.PrintOptions.PrinterName = Clsmain.GetRegValue(Clsmain.GetApplicationName, "printvouchars")
                Report.PrintOptions.PaperSize = Clsmain.GetPapersizeID(Report.PrintOptions.PrinterName.ToString, "inventortechR")
                ' Prints one collated copy. Start and end pages of 0 mean all pages.
                Report.PrintToPrinter(1, True, 0, 0)
            Else

                Dim SQLReport As String = ""
                Dim objds As New Reports.DSReport

                SQLReport = "Select VouNo as VoucherCode ,* from ViewAllVouchers_VouchersDetails where VoucherID=" & TxtID.Text & ""
                Dim NmaeFile As String = ""
                If currentLanguage = "ar-Sa" Then
                    NmaeFile = Application.StartupPath & "\ReveiptVouchers.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    NmaeFile = Application.StartupPath & "\ReveiptVouchersEng.rpt"
                End If
                ' The preview path fills the dataset through ClsReport and opens FrmMainReport
                ' with the copy number and the amount in words.
                Dim objp As New Reports.ClsReport
                objp.SetvaluesForReport(SQLReport, objds, NmaeFile, "ViewAllVouchers_VouchersDetails")
                Dim frmrpt As New Reports.FrmMainReport
                frmrpt.CopyNo = Val(LblCopyNo.Text)
                frmrpt.GetValue(16, LblLetterAmount.Text, PrintOption.TypePrint, "", "")
                frmrpt.Show()
            End If
            ' The copy count is stored against the voucher number for this branch.
            Clsmain.UpdateCopayVoNo(TxtEntryNo.Text, ModAccounting.BranchID, "1")
            BtnPrint.Enabled = True
            ' Without permission 790, the print button stays disabled once the counter is above 0.
            ' Because the counter was raised above, this blocks a reprint after the first print.
            If ClsPer.HasPermission(PermissionString, 790) Then
            Else
                If Val(LblCopyNo.Text) > 0 Then
                    BtnPrint.Enabled = False
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region
End Class
