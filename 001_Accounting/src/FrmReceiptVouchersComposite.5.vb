' Runs the add and edit cycle of a composite receipt voucher and the printing of it, driving it
' through keyboard navigation, search dialogs and checks against the database. The form-level flag
' X separates the two modes: it is True while an existing voucher is being edited and False after
' an undo, and it picks both the SMS setting and the message wording. Editing starts in
' BTNEDITRECORD, is checked by Validations before saving, and is left by BTNUNDORECORD, which
' reloads the last record. Payment type, bank, card commission and cost center fields depend on
' each other through CmbType, PaymentBank and ShowComm. Printing chooses a single-account or
' multi-account report from the number of grid rows and counts each copy.
Imports System.Data.SqlClient
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms.DataVisualization.Charting 'تضميف مكتبة الرسم البياني
Imports Reports
Imports BasicData

Partial Public Class FrmReceiptVouchersComposite
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends an SMS about the voucher to the current branch's mobile number. It exits quietly when
    ''' the add or edit auto-SMS setting for form code Frm evaluates to zero, or when the branch has
    ''' no mobile number. Any exception is caught and ignored, so a failed send never reaches the
    ''' caller.
    ''' </summary>
    Public Function SendMobile(Frm As String)
        Try
            Dim IsSendMSIUnDo = ""
            Dim Msg = ""
            Dim Mobile = ""
            ' X False reads the add setting (AddSMSAuto) and X True reads the edit setting
            ' (UpdateSMSAuto) of the same MainDataDefault row.
            If X = False Then

                IsSendMSIUnDo = (GetCount5("MainDataDefault", "AddSMSAuto", "True", "MDDCode", Frm))

            ElseIf X = True Then
                IsSendMSIUnDo = (GetCount5("MainDataDefault", "UpdateSMSAuto", "True", "MDDCode", Frm))
            End If


            ' Val turns an empty or non-numeric result into 0, so a missing setting also stops the
            ' send.
            If Val(IsSendMSIUnDo) = 0 Then
                Exit Function
            End If


            Mobile = GetEnter6("BranchsAndWarehouse", "BWMobile", "BWType", "0", "BWCode", BranchID)
            If Mobile = "" Then
                Exit Function
            End If
            ' With more than one grid row, the text names no single account and says the voucher
            ' covers several accounts. Otherwise it names the account in CmbAccountNameFrom. Both
            ' forms end with the net amount and the currency code.
            If DGVINVOICE.Rows.Count > 1 Then
                If X = False Then
                    Msg = ("إضافة سند قبض :" & vbCrLf & " متعدد الحسابات " & vbCrLf & " مبلغ السند " & TxtNet.Text & " " & CurrCode)
                ElseIf X = True Then
                    Msg = ("تعديل سند قبض :" & vbCrLf & " متعدد الحسابات " & vbCrLf & " مبلغ السند " & TxtNet.Text & " " & CurrCode)

                End If
            Else
                If X = False Then
                    Msg = ("إضافة سند قبض :" & vbCrLf & CmbAccountNameFrom.Text & vbCrLf & " مبلغ السند " & TxtNet.Text & " " & CurrCode)
                ElseIf X = True Then
                    Msg = ("تعديل سند قبض :" & vbCrLf & CmbAccountNameFrom.Text & vbCrLf & " مبلغ السند " & TxtNet.Text & " " & CurrCode)

                End If
            End If
            Clsmain.SendMobile(CheckMobileCustomer(Mobile), Msg, "C")
        Catch ex As Exception
        End Try
    End Function
    Private Sub TxtSalesmanNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtSalesmanNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                DTSalesman.Focus()

        End Select
    End Sub
    Private Sub CmbNameSalesman_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter
                ' A salesman value of 0 skips the salesman reference field and goes straight to
                ' the invoice number.
                If CmbNameSalesman.SelectedValue = 0 Then
                    TxtInvoceNo.Focus()
                Else
                    TxtSalesmanNo.Focus()
                End If
            Case Keys.ControlKey
                ' Ctrl opens the search dialog in mode 26. A returned NOR of "0" means nothing was
                ' chosen, so the current selection is kept.
                Dim Search As New FrmSearchData
                Search.Frm = 26
                Search.ShowDialog()
                If Search.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = Search.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Reloads the displayed voucher list first and then refreshes the record counter, so the count
    ''' reflects the fresh list.
    ''' </summary>
    Public Sub ListNoShow()
        LoadDispayInvoices()
        RecordCount()
    End Sub
    ''' <summary>
    ''' Switches the loaded voucher into edit mode. A voucher number must be present, and users
    ''' without the OperationPIN permission must pass the PIN dialog (P = 0 cancels).
    ''' </summary>
    Private Sub BTNEDITRECORD()
        If TxtEntryNo.Text = "" Then
            MessageBox.Show(GetMsg("SelectEditDocN"), GetMsg("HeaderRepN"))
            Exit Sub

        End If
        If Not HasPermission(PermissionString, Classes.ClsPermissions.Permissions.OperationPIN) Then
            Dim Pass As New Classes.FrmConfimPasswordPIN
            Pass.ShowDialog()
            If Pass.P = 0 Then
                Exit Sub

            End If
        End If
        ' From here on SendMobile and the rest of the form treat the voucher as an edit rather
        ' than an addition.
        X = True ' حفظ او تعديل

        Call BtnEnableFalse()
        ClearText() ' تفريغ المدخلات
        DeleteROW = ""
        PaymentBank()
        CmbAccountNameFrom.Focus()
        ' Keeps the date, net amount and grid row count as they stood when editing began, in form
        ' fields.
        DateBefer = DTInvoice.Text
        AmountBefer = TxtNet.Text
        RecordBefer = DGVINVOICE.Rows.Count


    End Sub
    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first failure, focusing the offending
    ''' control and returning False. The result starts as True, so a voucher that passes every check
    ''' returns True.
    ''' </summary>
    Public Function Validations() As Boolean
        Validations = True
        If Not IsNumeric(TxtEntryNo.Text) Then
            MessageBox.Show(GetMsg("SelectDocNoN"), GetMsg("HeaderRepN"))
            TxtEntryNo.Focus()
            Return False
        End If


        If CmbAccountNameTo.Text.Trim = "" Then
            MessageBox.Show(GetMsg("CashFundN"), GetMsg("HeaderRepN"))
            CmbAccountNameTo.Focus()
            Return False
        End If
        If CmbAccountNameTo.SelectedValue = 0 Then
            MessageBox.Show(GetMsg("AccFundNotN"), GetMsg("HeaderRepN"))
            CmbAccountNameTo.Focus()
            Return False

        End If
        ' Val makes an empty or non-numeric net amount 0, which is rejected along with negatives.
        If Val(TxtNet.Text) <= 0 Then
            MessageBox.Show(GetMsg("AddAmounDocN"), GetMsg("HeaderRepN"))
            TxtNet.Focus()
            Return False

        End If
        If IsDate(DTInvoice.Text) Then
        Else
            DTInvoice.Focus()
            Return False
        End If

        ' The date must fall between the financial year's beginning and ending dates read from
        ' FinancialYear for the current FinancialID.
        If DTInvoice.Text > GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or DTInvoice.Text < GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
            MessageBox.Show(GetMsg("DateNotInYearN"), GetMsg("HeaderRepN"))
            DTInvoice.Focus()
            Return False
        End If
        ' A voucher with no salesman (value 0) is allowed only for users holding the
        ' SalesmanNoReceipt permission.
        If CmbNameSalesman.SelectedValue = 0 Then 'الأفتراضى

            If Not HasPermission(PermissionString, Classes.ClsPermissions.Permissions.SalesmanNoReceipt) Then

                MessageBox.Show(GetMsg("SelectSalesmanN"), GetMsg("HeaderRepN"))
                CmbNameSalesman.Focus()
                Return False
            End If

        End If
        If TxtSalesmanNo.Text.Trim <> "" Then
            ' The salesman reference number must be unique among receipt vouchers (FrmValueVoucher
            ' = 1) in the same branch and financial year. The current voucher is excluded by its
            ' code so that re-saving an edit does not clash with itself. Quotes are doubled before
            ' the value is placed in the SQL text.
            If MaxAccount("Select Count(*) from  AllVouchers where FinancialID=" & FinancialID & " and BranchID=" & BranchID & "  and VoucherCode<>" & TxtEntryNo.Text & " and RefDocNo='" & TxtSalesmanNo.Text.Replace("'", "''") & "' and FrmValueVoucher=1") > 0 Then
                MessageBox.Show(GetMsg("RefDocNo"), GetMsg("HeaderRepN"))
                TxtSalesmanNo.Focus()
                Return False
            End If

        End If

        ' The voucher number can be typed only when the field is editable, and then it must not
        ' already exist for this branch, year and voucher kind. A count of "0" means the number is
        ' free.
        If TxtEntryNo.ReadOnly = False Then
            If GetCount9("AllVouchers", "FrmValueVoucher", 1, "BranchID", BranchID, "FinancialID", FinancialID, "VoucherCode", TxtEntryNo.Text) = "0" Then

            Else
                MessageBox.Show(GetMsg("NoFoundDocN"), GetMsg("HeaderRepN"))
                TxtEntryNo.Focus()
                Return False

            End If

        End If

        ' Rejects the cash or fund account when GetBalanceAcc returns True for it, and shows the
        ' account's id and name in the message.
        If Clsmain.GetBalanceAcc(CmbAccountNameTo.SelectedValue, PermissionStringAcc) = True Then
            MessageBox.Show(GetMsg("AccountBlock") & vbCrLf & CmbAccountNameTo.SelectedValue & "=" & CmbAccountNameTo.Text, GetMsg("HeaderRepN"))
            CmbAccountNameTo.Focus()
            Return False

        Else


        End If


    End Function

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub

    ''' <summary>
    ''' Asks for confirmation. Yes leaves edit mode (X = False), re-enables the buttons and reloads
    ''' the last record. No leaves the form unchanged.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim Y As String
        Y = MessageBox.Show(GetMsg("UndoDocNo"), GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If Y = Windows.Forms.DialogResult.Yes Then
            X = False
            Call BTNENABLEDTRUE() ' دالة تشغيل الازرار
            BTNLASTRECORD()

        Else
            Exit Sub
        End If

    End Sub

    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub


    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click

        Me.Close()
    End Sub
    ''' <summary>
    ''' Opens the receipt voucher browser under the same MDI parent and then closes this form. The
    ''' parent is read from Me before Close is called.
    ''' </summary>
    Public Sub BTNFINDRECORD()

        Dim FrmBrowse As New FrmReportOfVouchersReceipt
        FrmBrowse.GetTypeAddjR(1)
        FrmBrowse.MdiParent = Me.MdiParent
        Me.Close()
        FrmBrowse.Show()

    End Sub
    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        BTNFINDRECORD()

    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()

    End Sub
    ''' <summary>
    ''' Prints the current voucher. When the PrintOptionDoc system setting is on, the options dialog
    ''' runs first, and an empty TypePrint cancels before the copy counter changes.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim FrmOptionsPrint As New FrmOptionsPrint
            If GetEnter2("SettingSystem", "PrintOptionDoc") = True Then
                FrmOptionsPrint.ShowDialog()
                If FrmOptionsPrint.TypePrint = "" Then
                    Exit Function
                End If
            End If

            ' The copy counter rises before the report opens, so the report gets the new number.
            ' For example, a label of 0 passes CopyNo 1.
            LblCopyNo.Text = Val(LblCopyNo.Text) + 1
            BtnPrint.Enabled = False
            Dim SQLDisplay = ""

            Dim Rpt As New Reports.DSReport
            ' The report data is selected by the voucher's internal ID (TxtID), not by its visible
            ' number.
            SQLDisplay = "Select VouNo as VoucherCode ,* from ViewAllVouchers_VouchersDetails where VoucherID=" & Val(TxtID.Text) & ""

            Dim ReportName As String = ""


            ' More than one grid row selects the composite layout, and otherwise the
            ' single-account layout is used. Only the ar-Sa and en-Us languages set a file name.
            If DGVINVOICE.Rows.Count > 1 Then
                If currentLanguage = "ar-Sa" Then
                    ReportName = Application.StartupPath & "\ReveiptVouchersCom.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    ReportName = Application.StartupPath & "\ReveiptVouchersComEng.rpt"
                End If
            Else
                If currentLanguage = "ar-Sa" Then
                    ReportName = Application.StartupPath & "\ReveiptVouchers.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    ReportName = Application.StartupPath & "\ReveiptVouchersEng.rpt"
                End If
            End If

            Dim Report As New ClsReport
            Report.SetvaluesForReport(SQLDisplay, Rpt, ReportName, "ViewAllVouchers_VouchersDetails")
            Dim F As New FrmMainReport
            F.CopyNo = Val(LblCopyNo.Text)
            ' Passes the amount in words from LblLetterAmount together with the print type chosen
            ' in the options dialog.
            F.GetValue(16, LblLetterAmount.Text, FrmOptionsPrint.TypePrint, "", "")
            F.Show()

            UpdateCopayVoNo(TxtEntryNo.Text, BranchID, 1)
            BtnPrint.Enabled = True

            ' Users without the PrintDocOnesReciveVou permission get the print button disabled
            ' once the copy counter is above zero, which limits them to one print.
            If HasPermission(PermissionString, Classes.ClsPermissions.Permissions.PrintDocOnesReciveVou) = False Then
                If Val(LblCopyNo.Text) > 0 Then
                    BtnPrint.Enabled = False

                End If
            End If


        Catch EX As Exception

        End Try

    End Function

    ''' <summary>
    ''' Suppresses Enter on key down so the key produces no keystroke, while the KeyUp handler moves
    ''' the focus.
    ''' </summary>
    Private Sub TxtEntryNo_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtEntryNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True

        End If
    End Sub
    Private Sub TxtAdjuNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtEntryNo.KeyPress, TxtCheckNo.KeyPress, TxtInvoceNo.KeyPress, TxtSalesmanNo.KeyPress, TxtTaxNo.KeyPress
        ' Shared by the five number fields. It lets through Enter (13), the null character (0),
        ' Backspace (8) and digits, and blocks everything else, including decimal points and minus
        ' signs.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub CmbAccountName_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbAccountNameTo.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True

        End If

    End Sub
    Private Sub CmbAccountName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbAccountNameTo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter
                TxtNote.Focus()
            ' Ctrl opens account search mode "2". A NOR of "0" means the dialog was closed without
            ' a choice.
            Case Keys.ControlKey
                Dim Search As New FrmSearchData
                Search.Frm = "2"
                Search.ShowDialog()
                If Search.NOR <> "0" Then
                    CmbAccountNameTo.SelectedValue = Search.NOR
                End If
        End Select
    End Sub

    Private Sub TxtEntryNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtEntryNo.KeyUp
        ' When the date control is disabled, Enter jumps to the account number field instead of
        ' the date.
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
    ''' Rewrites the amount in words in the current language after each change. GetDisNo prepares
    ''' the text and the currency name and its sub-unit name are added. Conversion errors leave the
    ''' previous wording in place.
    ''' </summary>
    Private Sub TxtNet_TextChanged(sender As Object, e As EventArgs) Handles TxtNet.TextChanged
        Try


            If currentLanguage = "ar-Sa" Then


                LblLetterAmount.Text = tafketArb(GetDisNo(TxtNet.Text), CurrName, PartCurr)

            ElseIf currentLanguage = "en-Us" Then
                LblLetterAmount.Text = tafketEng(GetDisNo(TxtNet.Text), CurrName, PartCurr)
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
    ''' Enter continues to the salesman combo. Ctrl opens the saved descriptions dialog for receipt
    ''' vouchers ("VouR"), and an empty result keeps the note unchanged.
    ''' </summary>
    Private Sub TxtNote_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtNote.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter
                CmbNameSalesman.Focus()
            Case Keys.ControlKey
                Dim Search As New FrmDetailsDocments
                Search.Frm = "VouR"
                Search.ShowDialog()
                If Search.Des <> "" Then
                    TxtNote.Text = Search.Des
                End If
        End Select
    End Sub

    Private Sub CmbType_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbType.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True

        End If
    End Sub
    Private Sub CmbTypeCard_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbTypeCard.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter
                CmbCostCenter.Focus()


        End Select
    End Sub
    Private Sub CmbTypeCard_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbTypeCard.SelectionChangeCommitted
        ShowComm()
    End Sub
    ''' <summary>
    ''' Works out the card commission and its tax from the ComissionBank row matching the card type,
    ''' branch and fund account. Commission is charged only up to the ToAmount ceiling. For example,
    ''' ToAmount 1000, Comiss 2 and PerTax 15 on an amount of 500 give 500 × 2 × 0.01 = 10
    ''' commission and 1.5 tax. An amount of 1500 is capped to 1000 × 2 × 0.01 = 20 with 3 tax.
    ''' </summary>
    Public Sub ShowComm()
        Try


            ' Card type "0" means no card, so all three commission fields are reset to 0.
            If CmbTypeCard.SelectedValue <> "0" Then
                Dim ToAmount = "0"
                Dim Comiss = "0"
                Dim PerTax = "0"

                Dim SqlConnection1 As New SqlConnection()
                Dim cmd As New SqlCommand
                SqlConnection1.ConnectionString = SqlConstring
                cmd.Connection = SqlConnection1
                SqlConnection1.Open()
                cmd.CommandText = "Select * from ComissionBank where TypeCash =@TypeCash and BranchID=@BranchID and AccID=@AccID"
                cmd.Parameters.AddWithValue("@TypeCash", CmbTypeCard.SelectedValue)
                cmd.Parameters.AddWithValue("@BranchID", BranchID)
                cmd.Parameters.AddWithValue("@AccID", CStr(CmbAccountNameTo.SelectedValue))
                Dim reader As SqlDataReader = cmd.ExecuteReader()
                ' When no matching row exists, every rate stays "0", so the commission and tax
                ' both come out 0.
                If reader.Read Then
                    ToAmount = Math.Round(Val(reader("ToAmount").ToString), 2)
                    Comiss = Math.Round(Val(reader("Comiss").ToString), 2)
                    PerTax = Val(reader("PerTax").ToString)
                End If
                reader.Close()
                SqlConnection1.Close()
                If Val(TxtAmount.Text) <= Val(ToAmount) Then
                    TxtCommAmount.Text = Math.Round(Val(TxtAmount.Text) * Val(Comiss) * 0.01, 4)
                Else
                    TxtCommAmount.Text = Math.Round(Val(ToAmount) * Val(Comiss) * 0.01, 4)
                End If

                TxtPerCommTax.Text = Val(PerTax)

                TxtCommTax.Text = Math.Round(Val(TxtCommAmount.Text) * Val(PerTax) * 0.01, 4)
            Else
                TxtCommAmount.Text = 0
                TxtPerCommTax.Text = 0
                TxtCommTax.Text = 0

            End If
            ' The card panel is hidden whatever the outcome, even when the calculation throws
            ' partway through.
            Panel5.Visible = False
        Catch ex As Exception

        End Try


    End Sub
    Private Sub CmbType_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbType.KeyUp


        On Error Resume Next
        ' Enter follows the payment type: types 2 and 3 go to the bank, type 4 goes to the card
        ' type (reset to no card), and any other type goes to the check number.
        If (CmbType.SelectedValue = 2) Or (CmbType.SelectedValue = 3) Then
            Select Case e.KeyCode
                Case Keys.Enter
                    CmbBank.Focus()

            End Select
        ElseIf CmbType.SelectedValue = 4 Then
            Select Case e.KeyCode
                Case Keys.Enter
                    CmbTypeCard.Focus()
                    CmbTypeCard.SelectedValue = 0
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode

                Case Keys.Enter
                    TxtCheckNo.Focus()

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Adjusts the dependent fields when the payment type changes. Types 2 and 3 hide the card
    ''' panel and clear the card and commission, type 2 also resets the bank to its first entry,
    ''' type 4 shows the card panel, and the rest hide it and clear the card fields. PaymentBank
    ''' then sets whether the bank combo is enabled.
    ''' </summary>
    Private Sub CmbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbType.SelectedIndexChanged
        Try



            If (CmbType.SelectedValue = 2) Or (CmbType.SelectedValue = 3) Then
                If CmbType.SelectedValue = 2 Then
                    CmbBank.SelectedIndex = 0
                Else

                End If
                Panel5.Visible = False
                CmbTypeCard.SelectedValue = 0
                TxtCommAmount.Text = 0
            ElseIf CmbType.SelectedValue = 4 Then
                Panel5.Visible = True

            Else
                Panel5.Visible = False
                CmbTypeCard.SelectedValue = 0
                TxtCommAmount.Text = 0
            End If
            CmbType.Focus()

            PaymentBank()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtEntryNo_TextChanged(sender As Object, e As EventArgs) Handles TxtEntryNo.TextChanged

    End Sub

    ''' <summary>
    ''' Refreshes the account balance only while the save button is enabled. While it is disabled,
    ''' changing the selection skips the lookup.
    ''' </summary>
    Private Sub CmbAccountName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbAccountNameTo.SelectedIndexChanged
        Try


            If BtnSave.Enabled Then
                GetBalanceAcc()

            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbBank_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBank.KeyUp
        ' For type 3, Enter skips the check number and goes to the description field.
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

    Private Sub BtnNew_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnNew.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter
                TxtID.Focus()


        End Select
    End Sub
    ''' <summary>
    ''' Selecting the whole voucher number means the next typed digits replace it.
    ''' </summary>
    Private Sub BtnNew_MouseClick(sender As Object, e As MouseEventArgs) Handles BtnNew.MouseClick
        TxtEntryNo.Focus()
        TxtEntryNo.SelectAll()
    End Sub

    Private Sub TxtID_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtID.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter
                TxtEntryNo.Focus()


        End Select

    End Sub

    ''' <summary>
    ''' Has an effect only while the save button is enabled. Every payment type except 1 enables the
    ''' bank combo, and type 1 disables it.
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

    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode

            Case Keys.Enter
                DtCheck.Focus()
            ' Ctrl opens search mode "1" and assigns whatever NOR it returns, including "0",
            ' without the check the other search handlers make.
            Case Keys.ControlKey
                Dim Search As New FrmSearchData
                Search.Frm = "1"
                Search.ShowDialog()

                CmbCostCenter.SelectedValue = Search.NOR

        End Select
    End Sub


    ''' <summary>
    ''' Uses the same cost center search as the Ctrl key on CmbCostCenter, and returns focus to the
    ''' combo afterwards.
    ''' </summary>
    Private Sub BtnBrowseAcc_Click(sender As Object, e As EventArgs) Handles BtnBrowseAcc.Click
        Dim Search As New FrmSearchData
        Search.Frm = "1"
        Search.ShowDialog()

        CmbCostCenter.SelectedValue = Search.NOR
        CmbCostCenter.Focus()
    End Sub

    ''' <summary>
    ''' Places the current cell on the first column of the last grid row. It does nothing on an
    ''' empty grid, and errors are ignored.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)

        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim intRow = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE.Item(0, intRow)
            End If
        Catch ex As Exception

        End Try
    End Sub


End Class
