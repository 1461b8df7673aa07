' This partial form class prints receipt vouchers and drives keyboard navigation, input filtering
' and dependent controls on the voucher entry form. Printing takes one of two paths, chosen by a
' registry flag: a direct print to a configured printer, or a preview window. Enter is swallowed
' in KeyDown handlers and acted on in KeyUp handlers, so Enter moves the focus from field to
' field. The Browse button fills a grid of open invoices for the current account, and
' double-clicking a row copies that invoice's number and remaining amount into the form. Many
' handlers only change values while BtnSave is enabled.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmReceiptVouchers
    Inherits Form

    ''' <summary>
    ''' Prints the voucher whose id is in TxtID. Both paths use the same report file and the same
    ''' footer and amount-in-words values. Any exception in either path is caught by the outer Try,
    ''' and nothing else happens.
    ''' </summary>
    Function BTNPRINTEDC() As Object

        Try
            Dim Frm As String = ""
            Dim ArbFooter As String = ""
            Dim EngFooter As String = ""

            ' A true "Chprintvouchars" registry value sends the report straight to a printer.
            ' Otherwise the query is handed to a preview form.
            If GetRegValue(GetApplicationName(), "Chprintvouchars") Then
                Dim Qr As String = ""
                Dim Cnn As New SqlConnection
                Cnn.ConnectionString = SqlConstring
                ' Fills two tables of the typed report dataset. The tables are named to match the
                ' report's data sources: the voucher lines and the company header.
                Dim dt As New Reports.DSReport

                Qr = "Select VouNo as VoucherCode ,* from ViewAllVouchers_VouchersDetails where VoucherID=@VoucherID"

                Dim ComBehind As New SqlDataAdapter(Qr, Cnn)
                ComBehind.SelectCommand.Parameters.AddWithValue("@VoucherID", If(TxtID.Text, ""))
                ComBehind.Fill(dt, "ViewAllVouchers_VouchersDetails")

                ' Branch data overrides company data here. Phone and fax join the company value to
                ' the BWCode = BranchID value with " - ". The branch image replaces CIImage when
                ' it is not NULL. The branch VAT number replaces CIVATNo unless it is an empty
                ' string.
                Qr = "SELECT CompanyCode,CountryID,CityID,Phone +' - '+ (Select BWPhone from BranchsAndWarehouse where BWCode=" & BranchID & ") as Phone,Fax +' - ' +(Select BWFax from BranchsAndWarehouse where BWCode=" & BranchID & ") as Fax,Emails,PBox,Case when (Select BWImage from BranchsAndWarehouse where BWCode=" & BranchID & ") IS NOT Null then (Select BWImage from BranchsAndWarehouse where BWCode=" & BranchID & ") else CIImage End  as CIImage,CityNameArb,CityNameEng,CINameArb,CINameEng as CINameEng,CIAddressEng,CConNameEng,CConNameArb,CIAddressArb,Case When (Select BWVatNo from BranchsAndWarehouse where BWCode=" & BranchID & ")='' then CIVATNo else (Select BWVatNo from BranchsAndWarehouse where BWCode=" & BranchID & ") End as CIVATNo FROM ViewCompanyData"

                ComBehind = New SqlDataAdapter(Qr, Cnn)
                ComBehind.Fill(dt, "ViewCompanyData")

                ' Both languages load the same report file. For any other currentLanguage value,
                ' Frm stays empty, Report.Load throws, and the Catch ends the print.
                If currentLanguage = "ar-Sa" Then
                    Frm = Application.StartupPath & "\ReveiptVouchersCash.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    Frm = Application.StartupPath & "\ReveiptVouchersCash.rpt"
                End If
                ' ArbFooter starts empty, so it ends up holding only the "CashierFooter" registry
                ' text.
                ArbFooter = ArbFooter & GetRegValue(GetApplicationName(), "CashierFooter")

                Report.Load(Frm)
                Report.SetDataSource(dt)
                ' The report parameters are set after SetDataSource. "Letter" carries the amount
                ' in words that TxtNet_TextChanged last wrote.
                paramFields = Report.DataDefinition.ParameterFields
                SetParameter(paramFields, "Per", 0)
                SetParameter(paramFields, "Per1", NameComPrint)
                SetParameter(paramFields, "Per2", ArbFooter)
                SetParameter(paramFields, "Letter", LblLetterAmount.Text)

                ' The printer name comes from the "printcashier" registry value. The report is
                ' printed without a dialog.
                With Report.PrintOptions
                    .NoPrinter = False
                    .PrinterName = GetRegValue(GetApplicationName(), "printcashier")
                End With

                ' Prints one collated copy. A start page and end page of 0 print every page.
                Report.PrintToPrinter(1, True, 0, 0)
                ' Runs only after PrintToPrinter returns, so a print that throws skips this copy
                ' update.
                UpdateCopayVoNo(TxtEntryNo.Text, BranchID, "1")
                BtnPrint.Enabled = True

                ' Users without permission 790 lose the print button once LblCopyNo shows a value
                ' above 0. This method does not change that label itself.
                If HasPermission(PermissionString, 790) = False Then
                    If Val(LblCopyNo.Text) > 0 Then
                        BtnPrint.Enabled = False
                    End If
                End If
            Else
                Dim Qr As String = ""

                Dim dt As New Reports.DSReport

                ' The preview path builds the query text directly, with each single quote in TxtID
                ' doubled. For example, 12'3 becomes '12''3'.
                Qr = "Select VouNo as VoucherCode ,* from ViewAllVouchers_VouchersDetails where VoucherID='" & If(TxtID.Text, "").Replace("'", "''") & "'"

                If currentLanguage = "ar-Sa" Then
                    Frm = Application.StartupPath & "\ReveiptVouchersCash.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    Frm = Application.StartupPath & "\ReveiptVouchersCash.rpt"
                End If
                ArbFooter = ArbFooter + GetRegValue(GetApplicationName(), "CashierFooter")

                ' ClsReport receives the query, the dataset, the report path and the target table
                ' name, and performs the fill and load.
                Dim [MyClass] As New Reports.ClsReport
                [MyClass].SetvaluesForReport(Qr, dt, Frm, "ViewAllVouchers_VouchersDetails")

                ' The preview form gets the copy count shown on this form, plus the same company
                ' name, footer and words text used by the direct path.
                Dim FFH As New Reports.FrmMainReport
                FFH.CopyNo = Val(LblCopyNo.Text)
                FFH.GetValue(11, NameComPrint, ArbFooter, LblLetterAmount.Text, "")
                FFH.Show()

            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Suppressing the key press stops the Enter character from reaching the box. KeyUp still fires
    ''' and moves the focus.
    ''' </summary>
    Private Sub TxtEntryNo_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtEntryNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Lets through only digits, Enter (13), code 0 and Backspace (8). Shared by four number boxes
    ''' despite the handler's name.
    ''' </summary>
    Private Sub TxtAdjuNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtEntryNo.KeyPress, TxtCheckNo.KeyPress, TxtSalesmanNo.KeyPress, TxtTaxNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub CmbAccountName_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbAccountName.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Enter goes to the date picker when it is enabled. Otherwise the date is skipped and the
    ''' focus jumps to the account number.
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
    ''' <summary>
    ''' Closes the invoice grid as soon as the amount box takes focus.
    ''' </summary>
    Private Sub TxtNet_GotFocus(sender As Object, e As EventArgs) Handles TxtNet.GotFocus

        DataGridView2.Visible = False
    End Sub

    Private Sub TxtNet_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtNet.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Accepts digits (48–57), '.' (46) and Backspace (8) only. Enter, the minus sign and letters
    ''' are blocked, so "12.5" can be typed but "-3" cannot.
    ''' </summary>
    Private Sub TxtNet_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtNet.KeyPress, TxtNetTax.KeyPress, TxtPerTax.KeyPress, TxtCommAmount.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then

        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then

        Else

            e.Handled = True

        End If
    End Sub
    ''' <summary>
    ''' While saving is possible, checking the box loads the tax rate from PerAm and unchecking sets
    ''' it to 0. In both cases the tax number is reloaded from TreeAccount for the current account.
    ''' </summary>
    Private Sub ChAddTax_CheckedChanged(sender As Object, e As EventArgs) Handles ChAddTax.CheckedChanged

        If BtnSave.Enabled = True Then
            If ChAddTax.Checked Then

                TxtPerTax.Text = Val(PerAm)
            Else

                TxtPerTax.Text = 0

            End If
            TxtTaxNo.Text = GetEnter4("TreeAccount", "TaxNo", "AccID", TxtAccountNo.Text)
        End If
        ' Visibility follows the box even when saving is disabled, so a loaded voucher still shows
        ' its tax fields.
        If ChAddTax.Checked Then

            Label19.Visible = True
            TxtNetTax.Visible = True
            TxtPerTax.Visible = True
            Label18.Visible = True
            LblTaxNo.Visible = True
            TxtTaxNo.Visible = True

        Else

            Label19.Visible = False
            TxtNetTax.Visible = False
            TxtPerTax.Visible = False
            Label18.Visible = False
            LblTaxNo.Visible = False
            TxtTaxNo.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Ctrl toggles tax. TxtNetTax visibility mirrors ChAddTax, so reading it flips the current
    ''' state.
    ''' </summary>
    Private Sub TxtNet_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtNet.KeyUp

        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                If TxtNetTax.Visible = False Then
                    ChAddTax.Checked = True
                Else

                    ChAddTax.Checked = False
                End If
            ' Enter with a zero or non-numeric amount keeps the focus here. For example, "abc"
            ' gives Val 0.
            Case Keys.Enter
                If Val(TxtNet.Text.Trim) = 0 Then

                    TxtNet.Focus()
                    Exit Sub

                End If

                ChAddTax.Focus()

        End Select
    End Sub
    ''' <summary>
    ''' Rounds the amount to two decimals (150.456 becomes 150.46). While saving is possible, it
    ''' then refreshes the balance, picks a salesman and recalculates the commission.
    ''' </summary>
    Private Sub TxtNet_Leave(sender As Object, e As EventArgs) Handles TxtNet.Leave
        Try
            TxtNet.Text = Math.Round(Val(TxtNet.Text), 2)
            If BtnSave.Enabled = True Then
                GetBalanceAcc()
                ' Only when no invoice is linked is the salesman taken from the account's
                ' ProviderCustomers row for this branch. A linked invoice sets the salesman
                ' through LoadDispayInvoices instead. An empty lookup selects value 0.
                If TxtInvoceNo.Text = "" Then
                    Dim Resulat As String = GetEnter8("ProviderCustomers", "SalemanID", "BranchID", BranchID, "AccID", TxtAccountNo.Text, "FrmValueCust", 0)

                    If Resulat = "" Then

                        CmbNameSalesman.SelectedValue = 0

                    Else

                        CmbNameSalesman.SelectedValue = Resulat

                    End If

                End If

                ShowComm()
            End If

        Catch exc As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Shows the current balance of TxtAccountNo in TxtBalanceFrom. PasswordChar is cleared first,
    ''' so a mask left from an earlier account does not persist. The text is masked with "*" only
    ''' when Clsmain.GetBalanceAcc returns True for this account and PermissionStringAcc.
    ''' </summary>
    Sub GetBalanceAcc()
        Try
            TxtBalanceFrom.PasswordChar = Nothing
            TxtBalanceFrom.Text = GetDis(Val(GetBalanceCurrent(TxtAccountNo.Text)))
            If Clsmain.GetBalanceAcc(TxtAccountNo.Text, PermissionStringAcc) = True Then
                TxtBalanceFrom.PasswordChar = "*"
            End If

        Catch exc As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Rewrites the amount in words on every edit, using the current currency names. The print
    ''' methods read this label.
    ''' </summary>
    Private Sub TxtNet_TextChanged(sender As Object, e As EventArgs) Handles TxtNet.TextChanged

        Try
            If currentLanguage = "ar-Sa" Then
                LblLetterAmount.Text = tafketArb(Val(TxtNet.Text), CurrName, PartCurr)
            ElseIf currentLanguage = "en-Us" Then
                LblLetterAmount.Text = tafketEng(Val(TxtNet.Text), CurrName, PartCurr)

            End If

        Catch exc As Exception

        End Try

    End Sub

    Private Sub TxtNote_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtNote.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Ctrl opens a details picker for "VouR". Returning an empty Des keeps the existing note.
    ''' </summary>
    Private Sub TxtNote_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtNote.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
            Case Keys.ControlKey
                Dim FF As New BasicData.FrmDetailsDocments
                FF.Frm = "VouR"
                FF.ShowDialog()
                If FF.Des <> "" Then

                    TxtNote.Text = FF.Des

                End If

        End Select
    End Sub
    Private Sub TxtNote_TextChanged(sender As Object, e As EventArgs) Handles TxtNote.TextChanged

    End Sub

    Private Sub CmbType_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbType.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Ctrl opens search form "2". A result of "0" leaves the selection unchanged.
    ''' </summary>
    Private Sub CmbAccountNameD_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbAccountNameD.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

                TxtNote.Focus()

            Case Keys.ControlKey

                Dim FF As New BasicData.FrmSearchData
                FF.Frm = "2"
                FF.ShowDialog()
                If FF.NOR <> "0" Then

                    CmbAccountNameD.SelectedValue = FF.NOR

                End If

        End Select
    End Sub
    ''' <summary>
    ''' Value 2 shows Panel2 and resets the bank to the first item. Values 2 and 3 show Panel4, hide
    ''' Panel5, and clear the card type and commission. Value 4 shows only Panel5 and keeps the card
    ''' fields. Any other value hides all three panels and clears the card fields.
    ''' </summary>
    Private Sub CmbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbType.SelectedIndexChanged
        Try
            If CmbType.SelectedValue = 2 Or CmbType.SelectedValue = 3 Then

                If CmbType.SelectedValue = 2 Then
                    Panel2.Visible = True
                    CmbBank.SelectedIndex = 0
                Else
                    Panel2.Visible = False
                End If

                Panel4.Visible = True
                Panel5.Visible = False
                CmbTypeCard.SelectedValue = 0
                TxtCommAmount.Text = 0
            ElseIf CmbType.SelectedValue = 4 Then
                Panel4.Visible = False
                Panel2.Visible = False
                Panel5.Visible = True
            Else
                Panel4.Visible = False
                Panel2.Visible = False
                Panel5.Visible = False
                CmbTypeCard.SelectedValue = 0
                TxtCommAmount.Text = 0
            End If
            ' Value 5 swaps in the second account combo. For other values the first combo resets
            ' to its first item, but only while saving is possible, so a loaded voucher keeps its
            ' account.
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

        Catch exc As Exception

        End Try

    End Sub

    Private Sub TxtEntryNo_TextChanged(sender As Object, e As EventArgs) Handles TxtEntryNo.TextChanged

    End Sub

    ''' <summary>
    ''' The Enter route follows the panels shown by CmbType: bank fields for types 2 and 3, card
    ''' type for 4, otherwise the note.
    ''' </summary>
    Private Sub CmbAccountName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbAccountName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

                If CmbType.SelectedValue = 2 Or CmbType.SelectedValue = 3 Then
                    CmbBank.Focus()
                Else
                    If CmbType.SelectedValue = 4 Then
                        CmbTypeCard.Focus()
                        CmbTypeCard.SelectedValue = 0
                    Else
                        TxtNote.Focus()
                    End If
                End If
            ' Ctrl reloads the account list in the current language for this branch. It then puts
            ' back the value that was selected before the reload.
            Case Keys.ControlKey

                Dim BB As Integer = CmbAccountName.SelectedValue
                If currentLanguage = "ar-Sa" Then

                    FILLCOMBOBOX8("MainData", "MName", "MAccID", "MFrmValue", 0, "MBranchID", BranchID, CmbAccountName)

                ElseIf currentLanguage = "en-Us" Then
                    FILLCOMBOBOX8("MainData", "MNameEng", "MAccID", "MFrmValue", 0, "MBranchID", BranchID, CmbAccountName)

                End If

                CmbAccountName.SelectedValue = BB
        End Select
    End Sub
    Private Sub CmbAccountName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbAccountName.SelectedIndexChanged
        FromAccountBalance()

    End Sub

    ''' <summary>
    ''' Type 3 has no cheque fields, so Enter jumps from the bank straight to the note. Other types
    ''' continue to the cheque number.
    ''' </summary>
    Private Sub CmbBank_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBank.KeyUp

        If CmbType.SelectedValue = 3 Then

            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    TxtNote.Focus()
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
                DtCheck.Focus()
        End Select
    End Sub

    Private Sub TxtCheckNo_TextChanged(sender As Object, e As EventArgs) Handles TxtCheckNo.TextChanged

    End Sub

    Private Sub DtCheck_ValueChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub BtnSave_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnSave.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnNew.Focus()

        End Select
    End Sub

    Private Sub TxtID_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtID.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtEntryNo.Focus()
        End Select
    End Sub
    Private Sub TxtID_TextChanged(sender As Object, e As EventArgs) Handles TxtID.TextChanged

    End Sub

    Private Sub BtnNew_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtID.Focus()
        End Select
    End Sub

    Private Sub BtnNew_MouseClick(sender As Object, e As MouseEventArgs) Handles BtnNew.MouseClick
        TxtEntryNo.Focus()
    End Sub

    Private Sub CmbNameSalesman_KeyUp(sender As Object, e As KeyEventArgs)
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbType.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' With no argument, LoadDispayInvoices looks for InvoiceID equal to an empty string before
    ''' RecordCount runs.
    ''' </summary>
    Sub ListNoShow()
        LoadDispayInvoices()
        RecordCount()
    End Sub
    Private Sub CmbNameSalesman_KeyUp1(sender As Object, e As KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtSalesmanNo.Focus()

            ' Ctrl opens search form "26". A result of "0" leaves the salesman unchanged.
            Case Keys.ControlKey
                Dim FF As New BasicData.FrmSearchData
                FF.Frm = "26"
                FF.ShowDialog()
                If FF.NOR <> "0" Then

                    CmbNameSalesman.SelectedValue = FF.NOR

                End If

        End Select
    End Sub
    Private Sub CmbNameSalesman_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbNameSalesman.SelectedIndexChanged
        If BtnSave.Enabled = True Then
            SalesManEnab()
        End If
    End Sub
    ''' <summary>
    ''' Salesman value 0 disables the salesman's document number and date. Any other value enables
    ''' them.
    ''' </summary>
    Sub SalesManEnab()

        If CmbNameSalesman.SelectedValue = 0 Then
            TxtSalesmanNo.Enabled = False
            DTSalesman.Enabled = False
        Else

            TxtSalesmanNo.Enabled = True
            DTSalesman.Enabled = True

        End If

    End Sub

    Private Sub TxtSalesmanNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtSalesmanNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                DTSalesman.Focus()

        End Select
    End Sub

    ''' <summary>
    ''' Toggles the grid, then refills it in both cases, so the data is rebuilt even when the grid
    ''' is being hidden.
    ''' </summary>
    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click

        If DataGridView2.Visible = True Then
            DataGridView2.Visible = False
        Else
            DataGridView2.Visible = True

        End If
        FillGridInvoice(TxtAccountNo.Text)
    End Sub
    ''' <summary>
    ''' Lists FrmValue 9 invoices of the account in this branch and financial year whose remaining
    ''' amount is above 0, oldest first. The remaining amount is NetTotal minus the vouchers that
    ''' have FrmValueVoucher 2 and TypeDoc 1 and match on invoice, branch and year. For example,
    ''' 1000 with 400 paid shows 600, and 1000 fully paid is left out.
    ''' </summary>
    Private Sub FillGridInvoice(ByVal AccID As String)
        Dim str As String = ""
        If currentLanguage = "ar-Sa" Then
            str = "PCName"
        ElseIf currentLanguage = "en-Us" Then

            str = "PCNameEng"
        End If

        Dim SumVou As String = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewDueDate.InvoiceID and FrmValueVoucher=2 and ViewAllVouchers_VouchersDetails.BranchID=ViewDueDate.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewDueDate.FinancialID And TypeDoc=1),0)"

        Ad1 = New SqlClient.SqlDataAdapter("Select  InvoiceID,DateGr," & str & " as PCName,Round((NetTotal-" & SumVou & "),2) as NetTotal from ViewDueDate where AccID =@AccID and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=9 and Round((NetTotal-" & SumVou & "),2)>0 Order By DateGr", SqlConstring)
        Ad1.SelectCommand.Parameters.AddWithValue("@AccID", If(AccID, ""))
        ' The command builder is tied to the adapter in case Tb1 edits are sent back through Ad1.
        cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
        ' Tb1 is cleared only before the first fill. The second query below appends to the same
        ' table.
        Tb1.Clear()
        Ad1.Fill(Tb1)
        DataGridView2.DataSource = Tb1
        ' For the account stored under AccountValue "19" in MainAccCompany, FrmValue 9 invoices
        ' with PayType 0 in this branch and year are added without an AccID filter.
        If AccID = GetEnter4("MainAccCompany", "AccountID", "AccountValue", "19") Then

            Dim SumVou2 As String = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewAllInvoice.InvoiceID and FrmValueVoucher=2 and ViewAllVouchers_VouchersDetails.BranchID=ViewAllInvoice.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewAllInvoice.FinancialID And ViewAllVouchers_VouchersDetails.TypeDoc=1),0)"
            Dim SumVou1 As String = "isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewAllInvoice.InvoiceID and FrmValueVoucher=1 and ViewAllVouchers_VouchersDetails.BranchID=ViewAllInvoice.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewAllInvoice.FinancialID),0)"

            Dim SumReturninv As String = "isnull((Select sum(NetInv) from AllInvoices where  AllInvoices.ReturnInvoiceID=ViewAllInvoice.InvoiceID and FrmValue=10 and AllInvoices.BranchID=ViewAllInvoice.BranchID and AllInvoices.FinancialID=ViewAllInvoice.FinancialID and AllInvoices.PayType =0),0)"
            Dim SumTotalReturninv As String = "isnull((Select sum(NetInv) from AllInvoices where  AllInvoices.ReturnInvoiceID=ViewAllInvoice.InvoiceID and FrmValue=10 and AllInvoices.BranchID=ViewAllInvoice.BranchID and AllInvoices.FinancialID=ViewAllInvoice.FinancialID),0)"

            ' The remaining amount is RemainInv − all returns − FrmValueVoucher 1 sums + PayType 0
            ' returns − FrmValueVoucher 2 sums. For example, 500 − 100 − 50 + 60 − 200 = 210, so
            ' only returns that are not PayType 0 reduce the amount.
            Ad1 = New SqlClient.SqlDataAdapter("Select  InvoiceID,DateGr," & str & " as PCName,Round((RemainInv-" & SumTotalReturninv & "-" & SumVou1 & "+" & SumReturninv & "-" & SumVou2 & "),2) as NetTotal from ViewAllInvoice where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=9 and PayType=0 and Round((RemainInv-" & SumTotalReturninv & "-" & SumVou1 & "+" & SumReturninv & "-" & SumVou2 & "),2)>0 Order By DateGr", SqlConstring)
            cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
            Ad1.Fill(Tb1)
            DataGridView2.DataSource = Tb1

        End If

    End Sub
    ''' <summary>
    ''' Reads the first FrmValue 9 invoice with this id in the current branch and year. It copies
    ''' that invoice's salesman, provider invoice number and date into the form. If no row matches,
    ''' the fields are left unchanged. The function never assigns a return value.
    ''' </summary>
    Function LoadDispayInvoices(Optional ByVal InvID As String = Nothing) As Object

        Try
            Dim CmpCode As String = ""

            Dim Cnn As New SqlConnection
            Cnn.ConnectionString = SqlConstring
            Cnn.Open()

            Dim cmd2 As New SqlCommand
            cmd2.Connection = Cnn

            Dim Index As Int16 = 0

            cmd2.CommandText = "Select * from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue=9 and InvoiceID=@InvID"
            cmd2.Parameters.AddWithValue("@InvID", If(InvID, ""))
            Dim dr6 As SqlDataReader
            dr6 = cmd2.ExecuteReader
            If dr6.Read Then

                CmbNameSalesman.SelectedValue = dr6("SalesManCode").ToString
                TxtSalesmanNo.Text = dr6("ProvInvNo").ToString
                DTSalesman.Text = dr6("ProvInvDate").ToString

            End If
            dr6.Close()
            Cnn.Close()

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Links the chosen invoice. The amount is copied only when no promissory id is set (Val gives
    ''' 0), so an existing promissory amount is kept. LoadDispayInvoices runs last and overrides the
    ''' salesman fields that TxtNet_Leave may fill.
    ''' </summary>
    Private Sub DataGridView2_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick

        Try
            TxtInvoceNo.Text = DataGridView2.CurrentRow.Cells("InvoiceID").Value
            If Val(TxtPromissoryID.Text) = 0 Then
                TxtNet.Text = Math.Round(Val(DataGridView2.CurrentRow.Cells("NetTotal").Value), 2)
            End If
            DataGridView2.Visible = False
            TxtNet.Focus()

            LoadDispayInvoices(TxtInvoceNo.Text)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Renumbers the "Sr" column from 1 across the whole grid, skipping the new-row placeholder.
    ''' Because every added batch triggers a full pass, three rows read 1, 2, 3 even after the
    ''' second query appends rows.
    ''' </summary>
    Private Sub DataGridView2_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DataGridView2.RowsAdded

        Dim Index As Integer = 1
        For Each Row As DataGridViewRow In DataGridView2.Rows
            If Not Row.IsNewRow Then
                Row.Cells("Sr").Value = Index
                Index += 1
            End If
        Next
    End Sub

End Class
