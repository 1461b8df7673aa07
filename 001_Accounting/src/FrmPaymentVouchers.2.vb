' Prepares the payment voucher form when it loads and when it is first shown. On load it paints
' the background from a stored colour, then fills the lookup combo boxes in Arabic or English. It
' also builds the company header text used for printing and reads system settings and the local
' currency into shared variables. When shown it loads the user's permission strings and fills the
' voucher number list. It then opens either the voucher named in DocNoR or the last record, and
' clears DocNoR afterwards. While BtnSave is enabled, closing the form asks for confirmation
' first.
Partial Public Class FrmPaymentVouchers
    Inherits System.Windows.Forms.Form

    Private Sub FrmPaymentVouchers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BGCOLOR()
        LblBrCode.Text = BranchCodeNo
        ClsCom.GetCompanyInfo(BranchID)
        ' Only "ar-Sa" and "en-Us" are handled; any other language value leaves these combos
        ' unfilled and NameComPrint unchanged.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDName", "MDDValueNo", "MDDFrmValue", "1", "Order by MDDValueNo", CmbType)
            Clsmain.FILLCOMBOBOX8("MainData", "MName", "MAccID", "MFrmValue", "0", "MBranchID", BranchID, "Order by MAccID", CmbAccountName)
            Clsmain.FILLCOMBOBOX10("ViewChartOfAccount", "AccName", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, CmbAccountNameD)
            NameComPrint = ClsCom.CompNameArb + vbNewLine + ClsCom.ComBranchNameArb + vbNewLine + ClsCom.ComBranchAddress + vbNewLine + "رقم السجل الضريبي : " + ClsCom.CompVatNo + vbNewLine + "رقم السجل التجاري : " + ClsCom.CompCRNNo

        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDNameEng", "MDDValueNo", "MDDFrmValue", "1", "Order by MDDValueNo", CmbType)
            Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MAccID", "MFrmValue", "0", "MBranchID", BranchID, "Order by MAccID", CmbAccountName)
            Clsmain.FILLCOMBOBOX10("ViewChartOfAccount", "AccNameEng", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, CmbAccountNameD)
            NameComPrint = ClsCom.CompNameEng + vbNewLine + ClsCom.ComBranchNameEng + vbNewLine + ClsCom.ComBranchAddress + vbNewLine + "VAT No : " + ClsCom.CompVatNo + vbNewLine + "CRN No : " + ClsCom.CompCRNNo
            ' Runs only in the English branch, mirroring every panel's child controls
            ' horizontally.
            flipflop()
        End If
        ' Settings and cost centres load after the language-specific combos; CmbType is reset to 0
        ' only once it has been filled.
        GetSetting()
        FillComboBoxes()
        CmbType.SelectedValue = 0
        GetCyrrency()
    End Sub

    Sub GetSetting()
        Try


            Dim conn1 As New SqlClient.SqlConnection
            conn1.ConnectionString = SqlConstring
            Dim com1 As New SqlClient.SqlCommand
            com1.Connection = conn1
            conn1.Open()
            com1.CommandText = "SELECT * FROM  SettingSystem"
            Dim dr1 As SqlClient.SqlDataReader
            dr1 = com1.ExecuteReader
            ' Only the first SettingSystem row is read; with no row, the shared variables keep
            ' their earlier values.
            If dr1.Read Then
                ' If any assignment throws, the empty Catch ends the method silently and the
                ' fields after it stay unassigned.
                CalnderID = Val(dr1("TypeCalendarNo"))
                ' ToString turns a DBNull into an empty string, so Val yields 0 for a missing
                ' value.
                PostDayNo = Val(dr1("DayNoEditInvoice").ToString)
                PerAm = Val(dr1("PerSalesTax"))
                ChangeUserNo = dr1("ChangeUserDoc")
                PrintBranch = dr1("PrintHeaderBranch")
                SelectCostCenterID = dr1("ChCostCenter")
            End If
            com1.Dispose()
            dr1.Close()
            conn1.Close()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Unlike GetSetting this has no Try, so a connection or read error propagates to the Load
    ''' handler.
    ''' </summary>
    Sub GetCyrrency()

        Dim conn1 As New SqlClient.SqlConnection
        conn1.ConnectionString = SqlConstring
        Dim com1 As New SqlClient.SqlCommand
        com1.Connection = conn1
        conn1.Open()
        com1.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        Dim dr1 As SqlClient.SqlDataReader
        dr1 = com1.ExecuteReader
        ' Takes the first currency marked local (LocalOrForiegn=0) and picks Arabic or English
        ' name, part and code to match currentLanguage.
        If dr1.Read Then
            If currentLanguage = "ar-Sa" Then
                CurrName = dr1("CurrencyName")
                PartCurr = dr1("CurrencyPart")
                CurrCode = dr1("CurrencyCode")
            ElseIf currentLanguage = "en-Us" Then
                CurrName = dr1("CurrencyNameEng")
                PartCurr = dr1("CurrencyPartEng")
                CurrCode = dr1("CurrencyCodeEng")
            End If

        End If
        com1.Dispose()
        dr1.Close()
        conn1.Close()
    End Sub
    '==========================FUNCTION==================
    Public Sub BGCOLOR()
        Try

            Dim value As New System.Drawing.ColorConverter

            ' Reads the colour name stored for ID 11; a name ColorConverter cannot parse throws
            ' and the colour stays unchanged.
            Me.BackColor = value.ConvertFromString(Clsmain.GetEnter4("SettingColor", "NameColor", "ID", "11"))

        Catch ex As Exception

        End Try
    End Sub
    Public Sub FillComboBoxes()
        Dim ds As DataSet
        ds = New DataSet
        Dim sql As String
        ' Lists only branch cost centres (MFrmValue=5) whose code is not any other cost centre's
        ' PerNo; e.g. if B has PerNo equal to A's MDCode, A is left out and B kept.
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " )"
        Clsmain.filldataset(CmbCostCenter, ds, sql, "2")
        CmbCostCenter.SelectedValue = 0
    End Sub


    Public Sub flipflop() ' reverse TextBox Position in Panel
        Dim p As Control
        For Each p In Me.Controls
            If TypeOf p Is Panel Then
                For Each c As Control In p.Controls
                    With c
                        ' New Left is the panel width minus the control's right edge; in a
                        ' 400-wide panel, a control at Left 10 and Width 100 moves to Left 290.
                        .Location = New Point(Val(p.Width - (c.Left + c.Width)), c.Top)
                    End With
                Next
            End If
        Next
    End Sub
    Private Sub FrmReturnSalesInvoices_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Answering No cancels the close; Yes lets it proceed without saving.
        If BtnSave.Enabled = True Then
            Dim x As String
            x = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If x = vbYes Then

            Else
                e.Cancel = True
            End If
        End If
    End Sub
    Private Sub FrmPaymentVouchers_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        Clsmain.FILLCOMBOBOXVOUVHAERSUSER8("AllVouchers", "VoucherCode", "VoucherID", "BranchID", BranchID, "FrmValueVoucher", "0", LisNo, DocNoR, PermissionString)
        ' A non-empty DocNoR requests a specific voucher; setting the list's text selects it and
        ' TxtID takes the selected value.
        If DocNoR.ToString() <> "" Then
            LisNo.Text = DocNoR
            TxtID.Text = LisNo.SelectedValue

            ' If the text did not land on a matching entry or no ID came back, a message is shown
            ' and the last record is opened instead.
            If LisNo.Text.ToString() = DocNoR.ToString() And TxtID.Text <> "" Then
                GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                BTNLASTRECORD()
            End If
        Else
            BTNLASTRECORD()
        End If
        DocNoR = ""

    End Sub

End Class
