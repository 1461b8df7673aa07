' Runs a payment-voucher form. On load it fills the combo boxes with names in the current
' language, reads system settings and the local currency, and mirrors panel layouts when the
' language is English. When the form is shown it loads the user's permission strings and the
' voucher list. It then opens the voucher code passed in earlier through GetTypeAddj, or falls
' back to the last record. Loading a voucher reads its header from AllVouchers, binds its detail
' lines to the grid through a fillable adapter, copies the first detail line into the edit fields,
' and reapplies button permissions.
Imports System.Data.SqlClient

Partial Public Class FrmPaymentVouchersComposite
    Inherits System.Windows.Forms.Form

    Private Sub FrmPaymentVouchersComposite_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BGCOLOR()
        LblBrCode.Text = BranchCodeNo
        ' Only "ar-Sa" and "en-Us" are handled; any other value leaves these combos unfilled and
        ' skips flipflop.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDName", "MDDValueNo", "MDDFrmValue", "1", "Order by MDDValueNo", CmbType)
            Clsmain.FILLCOMBOBOX10("ViewChartOfAccount", "AccName", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, AccountName)
            Clsmain.FILLCOMBOBOX10("ViewChartOfAccount", "AccName", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, CmbAccountNameFrom)
            Clsmain.FILLCOMBOBOX10("ViewChartOfAccount", "AccName", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, CmbAccountNameTo)
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "5", CostCenter)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDNameEng", "MDDValueNo", "MDDFrmValue", "1", "Order by MDDValueNo", CmbType)
            Clsmain.FILLCOMBOBOX10("ViewChartOfAccount", "AccNameEng", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, AccountName)
            Clsmain.FILLCOMBOBOX10("ViewChartOfAccount", "AccNameEng", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, CmbAccountNameFrom)
            Clsmain.FILLCOMBOBOX10("ViewChartOfAccount", "AccNameEng", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, CmbAccountNameTo)
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "5", CostCenter)
            ' English layouts are produced by mirroring the Arabic positions at runtime, so this
            ' runs only after the English names are loaded.
            flipflop()
        End If
        ' Settings are read before the remaining combos and currency so that values such as
        ' SelectCostCenterID are already set when those run.
        GetSetting()
        FillComboBoxes()
        GetCyrrency()
        CmbType.SelectedValue = 0
    End Sub

    Sub GetSetting()
        ' Any failure here is swallowed, including a null in ChangeUserDoc or ChCostCenter, and
        ' the setting variables keep whatever values they held before.
        Try
            Dim Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Dim Cmd As New SqlCommand
            Cmd.Connection = Cn
            Cn.Open()
            Cmd.CommandText = "SELECT * FROM  SettingSystem"
            Dim sdr As SqlDataReader = Cmd.ExecuteReader()
            ' Only the first SettingSystem row is used; if the table is empty, nothing is
            ' assigned.
            If sdr.Read Then
                CalnderID = Val(sdr("TypeCalendarNo"))
                ' ToString turns a DBNull into an empty string, which Val reads as 0.
                PostDayNo = Val(sdr("DayNoEditInvoice").ToString)
                PerAm = Val(sdr("PerSalesTax"))
                ChangeUserNo = sdr("ChangeUserDoc")
                SelectCostCenterID = sdr("ChCostCenter")
            End If
            Cmd.Dispose()
            sdr.Close()
            Cn.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' There is no Try here, so a connection or query failure escapes into the Load handler. If no
    ''' currency has LocalOrForiegn=0, the currency variables stay unchanged.
    ''' </summary>
    Sub GetCyrrency()
        Dim Cn As New SqlConnection
        Cn.ConnectionString = SqlConstring
        Dim Cmd As New SqlCommand
        Cmd.Connection = Cn
        Cn.Open()
        Cmd.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        Dim sdr As SqlDataReader = Cmd.ExecuteReader()
        If sdr.Read Then
            If currentLanguage = "ar-Sa" Then

                CurrName = sdr("CurrencyName")
                PartCurr = sdr("CurrencyPart")
                CurrCode = sdr("CurrencyCode")
            ElseIf currentLanguage = "en-Us" Then
                CurrName = sdr("CurrencyNameEng")
                PartCurr = sdr("CurrencyPartEng")
                CurrCode = sdr("CurrencyCodeEng")
            End If

        End If
        Cmd.Dispose()
        sdr.Close()
        Cn.Close()
    End Sub

    Sub BGCOLOR()
        Try
            Dim bgcolor As New ColorConverter
            ' The colour is stored as a name string in SettingColor row 11; if it is unreadable,
            ' the form keeps its designer colour.
            Me.BackColor = CType(bgcolor.ConvertFromString(Clsmain.GetEnter4("SettingColor", "NameColor", "ID", "11")), Color)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the stored account and cost-center IDs into the display columns so those cells show
    ''' the matching entries. The grid's new-entry row is skipped because it holds no data.
    ''' </summary>
    Private Sub FillData()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If Not row.IsNewRow Then
                With row
                    .Cells("AccountName").Value = .Cells("ToAccID").Value
                    .Cells("CostCenter").Value = .Cells("CostCenterID").Value
                End With
            End If
        Next
    End Sub

    Sub FillComboBoxes()
        Dim sql As String
        Dim DSK As New DataSet
        ' Keeps only the cost centers whose code is not used as another entry's PerNo in the same
        ' branch. For example, if entry B has PerNo equal to A's code, then A is left out.
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " )"
        Clsmain.filldataset(CmbCostCenter, DSK, sql, "2")
        CmbCostCenter.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Mirrors each direct child of a top-level panel horizontally: new Left = panel width - (Left
    ''' + Width). For example, with a panel width of 800, Left 10 and Width 100, the new Left is
    ''' 690. Controls nested deeper than one level are not moved.
    ''' </summary>
    Sub flipflop()
        For Each c As Control In Controls
            If TypeOf c Is Panel Then
                For Each ctrl As Control In c.Controls
                    With ctrl
                        .Location = New Point(CInt(Val(c.Width - (.Left + .Width))), .Top)
                    End With
                Next
            End If
        Next
        DGVINVOICE.RightToLeft = RightToLeft.No
    End Sub

    Private Sub FrmPaymentVouchersComposite_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If BtnSave.Enabled Then

            ' MessageBox.Show returns a DialogResult, which is stored here as a string and
            ' compared with vbYes. The prompt appears only while BtnSave is enabled; otherwise the
            ' form closes without asking.
            Dim result As String = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If result = vbYes Then
            Else
                ' Any answer other than Yes keeps the form open.
                e.Cancel = True
            End If
        End If

    End Sub

    Private Sub FrmPaymentVouchersComposite_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Both permission strings are fetched per user and branch, and SetThisFormPermissions
        ' later checks codes against them.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        btnenabledtrue()
        Clsmain.FILLCOMBOBOXUSER8("AllVouchers", "VoucherCode", "VoucherID", "BranchID", BranchID, "FrmValueVoucher", "0", LisNo, DocNoR, PermissionString)
        ' DocNoR is set by GetTypeAddj before the form is shown; when it is empty, the form just
        ' shows the last record.
        If DocNoR.ToString <> "" Then
            LisNo.Text = DocNoR
            TxtID.Text = LisNo.SelectedValue
            ' If the typed code matched no list item, TxtID stays empty and the code falls back to
            ' the last record after a message.
            If LisNo.Text.ToString = DocNoR.ToString And TxtID.Text <> "" Then
                GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                btnlastrecord()
            End If
        Else
            btnlastrecord()
        End If
        ' Cleared so that a later showing does not reopen the same voucher.
        DocNoR = ""
    End Sub

    Sub ArchiveFiles()
        ' When FYear is true, every editing button is disabled; print, find and archive keep their
        ' permission-based state.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False

        End If
    End Sub

    Private Sub SetThisFormPermissions()
        ' The numbers are permission codes looked up in PermissionString; New and BtnRepuet share
        ' code 207.
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 207)
        BtnRepuet.Enabled = ClsPer.HasPermission(PermissionString, 207)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 208)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 209)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 210)
        BtnArchive.Enabled = ClsPer.HasPermission(PermissionString, 698)
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 77)

        ' Without permission 789, a voucher already printed at least once (LblCopyNo above 0)
        ' cannot be printed again.
        If ClsPer.HasPermission(PermissionString, 789) = False Then
            If Val(LblCopyNo.Text) > 0 Then BtnPrint.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Must be called before the form is shown, since the Shown handler reads and then clears
    ''' DocNoR. It returns nothing.
    ''' </summary>
    Public Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        adjuR = Addj
        DocNoR = DocNo

    End Function

    Private Sub LoadDispayInvoices()
        Try
            Dim str As String = ""

            Dim Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Cn.Open()
            Dim Cmd As New SqlCommand
            Dim PageSize As Short
            Cmd.Connection = Cn
            PageSize = 0
            ' The voucher is matched on branch, financial period, FrmValueVoucher=0 and the ID in
            ' TxtID, so TxtID must be set first.
            Cmd.CommandText = "Select * from AllVouchers where BranchID=@BranchID and FinancialID=@FinancialID and FrmValueVoucher=0 and VoucherID=@VoucherID"
            Cmd.Parameters.AddWithValue("@BranchID", BranchID)
            Cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            Cmd.Parameters.AddWithValue("@VoucherID", TxtID.Text)

            Dim DR As SqlDataReader
            DR = Cmd.ExecuteReader
            If DR.Read Then
                LblID.Text = DR("VoucherID").ToString
                TxtID.Text = DR("VoucherID").ToString
                TxtEntryNo.Text = DR("VoucherCode").ToString
                TxtTime.Text = DR("DateVoucher").ToString
                ' The header's FromAccID goes into CmbAccountNameTo, while FillGridAdju puts the
                ' first detail line's ToAccID into CmbAccountNameFrom.
                CmbAccountNameTo.SelectedValue = DR("FromAccID").ToString
                TxtNote.Text = DR("VoucherDetails").ToString

                TxtNet.Text = Clsmain.GetDis(Val(DR("VoucherTotal").ToString))
                DTInvoice.Text = DR("DateGr").ToString
                LblCopyNo.Text = Val(DR("PrintCopyNo").ToString)
                UserOldNo = DR("UserID").ToString
                PostGaid(DR("UserID").ToString)
                GetBalanceAcc()
            End If
            ' The grid refresh, permissions and PostDone run even when no header row was found.
            ' Any exception on this path is swallowed.
            DR.Close()
            FillGridAdju()
            filldata()
            SetThisFormPermissions()
            PostDone()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FillGridAdju()

        ' Ad, cmd and tb are form-level. The command builder derives insert, update and delete
        ' commands from this select, so edits to tb can be written back through Ad.
        Ad = New SqlDataAdapter("Select ID,VoucherID,ToAccID,VoucherDescriptions,CheckNo,CheckDate,VoucherAmount,TypeDoc,InvoiceNo,CostCenterID,BankID,PerTaxExp,TaxAmountExp,TaxNo from AllVouchersDetails where VoucherID =@VoucherID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@VoucherID", TxtID.Text)
        cmd = New SqlCommandBuilder(Ad)
        ' Clearing first stops the detail lines of a previous voucher from piling up in tb.
        tb.Clear()
        Ad.Fill(tb)
        DGVINVOICE.DataSource = tb
        ' This counts the grid rows, which can include the grid's new-entry row.
        LblCountNo.Text = DGVINVOICE.Rows.Count
        ' Only the first detail line fills the single-entry fields; the other lines appear only in
        ' the grid.
        If tb.Rows.Count > 0 Then
            TxtIDDe.Text = tb.Rows(0)("ID").ToString
            If currentLanguage = "ar-Sa" Then
                CmbAccountNameFrom.Text = Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", tb.Rows(0)("ToAccID").ToString)
            ElseIf currentLanguage = "en-Us" Then
                CmbAccountNameFrom.Text = Clsmain.GetEnter4("TreeAccount", "AccNameEng", "AccID", tb.Rows(0)("ToAccID").ToString)
            End If
            TxtAmount.Text = Math.Round(Val(tb.Rows(0)("VoucherAmount").ToString), 2)
            CmbType.SelectedValue = tb.Rows(0)("TypeDoc").ToString
            ' BankID is applied as a list position, not as a value, so it depends on the order of
            ' items in CmbBank.
            If tb.Rows(0)("BankID").ToString <> "" Then CmbBank.SelectedIndex = tb.Rows(0)("BankID").ToString
            TxtCheckNo.Text = tb.Rows(0)("CheckNo").ToString
            DtCheck.Text = tb.Rows(0)("CheckDate").ToString
            CmbCostCenter.SelectedValue = tb.Rows(0)("CostCenterID").ToString
            TxtNoteDescriptions.Text = tb.Rows(0)("VoucherDescriptions").ToString
            TxtInvoceNo.Text = tb.Rows(0)("InvoiceNo").ToString
            TxtNetTax.Text = Math.Round(Val(tb.Rows(0)("TaxAmountExp").ToString), 2)
            TxtPerTax.Text = Math.Round(Val(tb.Rows(0)("PerTaxExp").ToString), 2)
            TxtTaxNo.Text = tb.Rows(0)("TaxNo").ToString
            LblPorNo.Text = 0
            LblDocPorNo.Text = 0
            ' The tax checkbox follows the loaded tax amount: it is ticked when the amount is
            ' above zero and cleared when it is zero, empty or negative.
            If Val(TxtNetTax.Text) > 0 Then
                ChAddTax.Checked = True
            Else
                ChAddTax.Checked = False
            End If
            ' The balance shown is for the first detail line's account.
            Call BalanceAccountTo(tb.Rows(0)("ToAccID").ToString)
        End If
    End Sub

End Class
