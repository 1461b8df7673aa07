' Shows saved vouchers whose FrmValueVoucher is 2 one at a time: it reads the header from
' AllVouchers and the first row from AllVouchersDetails into the form's controls. Load sets the
' colour, settings, lookup combos and currency. Shown then loads the user's permission strings,
' fills LisNo with the allowed voucher codes and opens either the requested document or the last
' one. Every navigation button moves LisNo.SelectedIndex and then calls GetInvoiceShow, so LisNo's
' selected value is the voucher ID that all reads use. Much state is shared through globals such
' as BranchID, FinancialID, DocNoR and PermissionString.
Imports System.Data.SqlClient
Partial Public Class FrmDiscountVouchers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The combos must be filled here, before Shown, because loading a record sets SelectedValue on
    ''' CmbNameSalesman and CmbCostCenter.
    ''' </summary>
    Private Sub FrmDiscountVouchers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BGCOLOR()
        LblBrCode.Text = BranchCodeNo

        Call ClsCom.GetCompanyInfo(BranchID)
        Call GetSetting()


        Call FillComboBoxes()


        Call GetCyrrency()

    End Sub
    ''' <summary>
    ''' Reads the first Currency row with LocalOrForiegn=0 into the CurrName, PartCurr and CurrCode
    ''' globals, using Arabic or English columns by currentLanguage; any other language leaves them
    ''' unchanged. It has no Try, so a database error reaches the Load handler.
    ''' </summary>
    Sub GetCyrrency()
        Dim Cn As New SqlConnection
        Cn.ConnectionString = SqlConstring
        Dim Cm As New SqlCommand
        Cm.Connection = Cn
        Cn.Open()
        Cm.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        Dim dr As SqlDataReader = Cm.ExecuteReader
        If dr.Read Then

            If currentLanguage = "ar-Sa" Then

                CurrName = dr("CurrencyName")
                PartCurr = dr("CurrencyPart")
                CurrCode = dr("CurrencyCode")
            ElseIf currentLanguage = "en-Us" Then

                CurrName = dr("CurrencyNameEng")
                PartCurr = dr("CurrencyPartEng")
                CurrCode = dr("CurrencyCodeEng")
            End If
        End If
        Cm.Dispose()
        dr.Close()
        Cn.Close()
    End Sub
    ''' <summary>
    ''' Copies the first SettingSystem row into shared globals; any exception is swallowed and the
    ''' earlier values stay. Val turns non-numeric text into 0.
    ''' </summary>
    Sub GetSetting()
        Try
            Dim Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Dim Cm As New SqlCommand
            Cm.Connection = Cn
            Cn.Open()
            Cm.CommandText = "SELECT * FROM  SettingSystem"
            Dim dr As SqlDataReader = Cm.ExecuteReader
            If dr.Read Then
                CalnderID = Val(dr("TypeCalendarNo"))
                PostDayNo = Val(dr("DayNoEditInvoice").ToString)
                PerAm = Val(dr("PerSalesTax"))
                ChangeUserNo = dr("ChangeUserDoc")
                SelectCostCenterID = dr("ChCostCenter")

            End If
            Cm.Dispose()
            dr.Close()
            Cn.Close()
        Catch ex As Exception
        End Try
    End Sub

    Sub BGCOLOR()

        Try
            Dim ColorConverter As New Drawing.ColorConverter


            ' The colour name stored in the SettingColor row with ID 13 is converted to a Color;
            ' if the lookup or conversion fails, the form keeps its default background.
            Me.BackColor = ColorConverter.ConvertFromString(Clsmain.GetEnter4("SettingColor", "NameColor", "ID", "13"))
        Catch ex As Exception
        End Try

    End Sub
    Sub FillComboBoxes()
        Dim MyString As String
        Dim dt As New DataSet

        MyString = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where  BranchID=" & BranchID & ""
        Call Clsmain.filldataset(CmbNameSalesman, dt, MyString, "2")

        ' Selects the salesman whose value is 0, if the list has one.
        CmbNameSalesman.SelectedValue = 0

        ' Cost centres whose code appears as a PerNo in the same branch's MainData rows are left
        ' out of the list; the same DataSet is reused for both combos.
        MyString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " )"
        Call Clsmain.filldataset(CmbCostCenter, dt, MyString, "2")
        CmbCostCenter.SelectedValue = 0

    End Sub
    ''' <summary>
    ''' While BtnSave is enabled, closing asks the user to confirm; any answer other than Yes
    ''' cancels the close.
    ''' </summary>
    Private Sub FrmReturnSalesInvoices_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If BtnSave.Enabled = True Then
            Dim MSGSave As String
            MSGSave = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If MSGSave = vbYes Then

            Else
                e.Cancel = True

            End If
        End If
    End Sub
    Private Sub FrmDiscountVouchers_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Both permission strings are read per user and branch; PermissionString filters the codes
        ' in LisNo, and PermissionStringAcc is used later to mask balances.
        PermissionString = CStr(Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID))
        PermissionStringAcc = CStr(Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID))
        Call BTNENABLEDTRUE()

        Clsmain.FILLCOMBOBOXUSER8("AllVouchers", "VoucherCode", "VoucherID", "BranchID", BranchID, "FrmValueVoucher", "2", LisNo, DocNoR, PermissionString)
        If DocNoR.ToString <> "" Then

            ' Setting Text selects the matching code; if there is no match, the comparison below
            ' fails and the last record is shown.
            LisNo.Text = DocNoR


            TxtID.Text = LisNo.SelectedValue
            If LisNo.Text.ToString = DocNoR.ToString And TxtID.Text <> "" Then


                Call GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                Call BTNLASTRECORD()
            End If
        Else
            Call BTNLASTRECORD()


        End If
        ' Cleared so the next opening of the form starts at the last record again.
        DocNoR = ""
    End Sub
    ''' <summary>
    ''' Single refresh point for the current selection; any error is swallowed and the form keeps
    ''' what it has already shown.
    ''' </summary>
    Sub GetInvoiceShow()

        Try

            TxtID.Text = LisNo.SelectedValue

            Call LoadDispayInvoices()
            Call RecordCount()
            Call ArchiveFiles()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' During an archived year the editing buttons are locked, but navigation stays enabled.
    ''' </summary>
    Sub ArchiveFiles()
        If FYear = True Then
            Me.BtnUndo.Enabled = False
            Me.BtnSave.Enabled = False
            Me.BtnNew.Enabled = False
            Me.BtnEdit.Enabled = False
            Me.BtnDelete.Enabled = False

        End If


    End Sub
    Private Sub LoadDispayInvoices()
        Try
            Dim ch As String = ""
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            cn.Open()
            Dim cm1 As New SqlCommand
            cm1.Connection = cn

            Dim HStatus As Short = 0
            ' Filters by the current branch and financial year, so an ID from another year shows
            ' nothing.
            cm1.CommandText = "Select * from AllVouchers where BranchID=@BranchID and FinancialID=@FinancialID and FrmValueVoucher=2 and VoucherID=@VoucherID"
            cm1.Parameters.AddWithValue("@BranchID", BranchID)
            cm1.Parameters.AddWithValue("@FinancialID", FinancialID)
            cm1.Parameters.AddWithValue("@VoucherID", TxtID.Text)
            Dim dr As SqlDataReader = cm1.ExecuteReader()
            If dr.Read Then

                LblID.Text = dr("VoucherID").ToString

                TxtID.Text = dr("VoucherID").ToString
                TxtEntryNo.Text = dr("VoucherCode").ToString
                TxtTime.Text = dr("DateVoucher").ToString
                TxtNote.Text = dr("VoucherDetails").ToString
                ' Rounded to a whole number here; FillGridAdju overwrites it with two decimals
                ' when a detail row exists, so 12.4 becomes 12 and then 12.4 again.
                TxtNet.Text = Math.Round(Val(dr("VoucherTotal").ToString))
                DTInvoice.Text = dr("DateGr").ToString
                TxtSalesmanNo.Text = dr("RefDocNo").ToString
                DTSalesman.Text = dr("RefDocDate").ToString
                CmbNameSalesman.SelectedValue = dr("SalesManCode").ToString
                LblUUID.Text = dr("UUID").ToString
                TxtCountNo.Text = Val(dr("InvCountType").ToString)
                TxtTypeTax.Text = dr("InvoiceTypeTax").ToString
                LblCopyNo.Text = Val(dr("PrintCopyNo").ToString)

                UserOldNo = dr("UserID").ToString
                Call PostGaid(dr("UserID").ToString)
            End If
            dr.Close()
            cn.Close()
            ' Runs after the reader and connection are closed; the detail load uses its own
            ' connection through the adapter.
            FillGridAdju()
            SetThisFormPermissions()
            PostDone()

            ' Runs only after FillGridAdju has set TxtInvoiceNo and CmbTypeDoc, so this order must
            ' be kept.
            If CmbTypeDoc.SelectedIndex = 0 Then Call LoadDispayInvoices(TxtInvoiceNo.Text)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Only the first detail row is shown. Ad and cmd are kept in fields, and SqlCommandBuilder
    ''' creates the insert, update and delete commands for Ad.
    ''' </summary>
    Private Sub FillGridAdju()
        Dim st As String
        Dim dt As New DataTable
        st = "Select ID, ToAccID, TypeDoc, VoucherAmount,BankID,CheckNo,CheckDate,InvoiceNo,PerTaxExp,TaxAmountExp,TaxNo,CostCenterID from AllVouchersDetails where VoucherID =@VoucherID"
        Ad = New SqlClient.SqlDataAdapter(st, SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@VoucherID", TxtID.Text)
        cmd = New SqlClient.SqlCommandBuilder(Ad)
        dt.Clear()
        Ad.Fill(dt)

        If dt.Rows.Count > 0 Then
            TxtIDDe.Text = dt.Rows(0)("ID").ToString
            TxtAccountNo.Text = dt.Rows(0)("ToAccID").ToString
            TxtNet.Text = Math.Round(Val(dt.Rows(0)("VoucherAmount").ToString), 2)
            TxtNetTax.Text = Math.Round(Val(dt.Rows(0)("TaxAmountExp").ToString), 2)
            TxtPerTax.Text = Math.Round(Val(dt.Rows(0)("PerTaxExp").ToString), 2)
            TxtInvoiceNo.Text = dt.Rows(0)("InvoiceNo").ToString

            ' The tax check box is derived from the stored tax amount, not from a stored flag.
            If Val(TxtNetTax.Text) > 0 Then
                ChAddTax.Checked = True
            Else
                ChAddTax.Checked = False

            End If

            ' TypeDoc is stored 1-based and SelectedIndex is 0-based: TypeDoc 1 gives index 0. An
            ' empty value gives Val 0, so the index is -1 and nothing is selected.
            CmbTypeDoc.SelectedIndex = Val(dt.Rows(0)("TypeDoc").ToString) - 1

            TxtTaxNo.Text = dt.Rows(0)("TaxNo").ToString

            CmbCostCenter.SelectedValue = dt.Rows(0)("CostCenterID").ToString

            Call GetBalanceAcc()
        End If

    End Sub

    Sub GetBalanceAcc()
        Try
            ' Reset first so that a mask from the previously shown account does not carry over.
            TxtBalanceFrom.PasswordChar = Nothing
            TxtBalanceFrom.Text = Clsmain.GetDis(CStr(Val(Clsmain.GetBalanceCurrent(TxtAccountNo.Text))))

            ' The balance is hidden with '*' when Clsmain.GetBalanceAcc returns True for this
            ' account and the user's account permissions.
            If Clsmain.GetBalanceAcc(TxtAccountNo.Text, PermissionStringAcc) = True Then
                TxtBalanceFrom.PasswordChar = "*"c
            End If


        Catch ex As Exception

        End Try

    End Sub
    Private Sub BtnPrevious_Click(sender As Object, e As EventArgs) Handles BtnPrevious.Click
        Call BTNPREVIETRECORD()
    End Sub
    Private Sub BtnNext_Click(sender As Object, e As EventArgs) Handles BtnNext.Click
        Call BTNNEXTRECORD()
    End Sub

    Private Sub BtnLast_Click(sender As Object, e As EventArgs) Handles BtnLast.Click
        Call BTNLASTRECORD()
    End Sub

    Private Sub BtnFirst_Click(sender As Object, e As EventArgs) Handles BtnFirst.Click
        Call BTNFIRSTRECORD()
    End Sub
    ''' <summary>
    ''' Moving outside the list's range would throw, so RecordCount disables First/Previous at the
    ''' start and Next/Last at the end.
    ''' </summary>
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        Call GetInvoiceShow()
    End Sub
    Private Sub BTNPREVIETRECORD()
        LisNo.SelectedIndex -= 1
        Call GetInvoiceShow()
    End Sub
    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex += 1
        Call GetInvoiceShow()
    End Sub
    Private Sub BTNLASTRECORD()
        ' On an empty list this sets the index to -1, which is allowed, and RecordCount then
        ' clears the form.
        LisNo.SelectedIndex = LisNo.Items.Count - 1

        Call GetInvoiceShow()

    End Sub

    Private Sub RecordCount()
        Try
            Dim ENBLE As Boolean = False
            Dim ENBLELAST As Boolean = False
            Dim X As Integer
            Dim I As Integer
            X = LisNo.Items.Count
            I = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & I.ToString & Clsmain.GetMsg("ToN") & X.ToString
            If Me.LisNo.SelectedIndex > 0 Then
                ENBLE = True

            End If
            If Me.LisNo.SelectedIndex < Me.LisNo.Items.Count - 1 Then
                ENBLELAST = True

            End If
            Me.BtnFirst.Enabled = ENBLE
            Me.BtnPrevious.Enabled = ENBLE
            Me.BtnNext.Enabled = ENBLELAST
            Me.BtnLast.Enabled = ENBLELAST
            If X = 0 Then CLEARDATA()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Turns all four navigation buttons off together; BTNCONTRALTRUE below turns them all back on.
    ''' </summary>
    Private Sub BTNCONTRALFALSE()

        BtnNext.Enabled = False
        BtnLast.Enabled = False
        BtnPrevious.Enabled = False
        BtnFirst.Enabled = False
    End Sub
    Private Sub BTNCONTRALTRUE()

        BtnNext.Enabled = True
        BtnLast.Enabled = True
        BtnPrevious.Enabled = True
        BtnFirst.Enabled = True
    End Sub
End Class
