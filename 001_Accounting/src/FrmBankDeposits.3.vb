' Shows bank deposit vouchers, which are AllVouchers rows with FrmValueVoucher 4, one at a time,
' and switches the toolbar between browse and edit modes. Load fills the combo boxes for the
' current language, reads system settings and the local currency into shared variables, and Shown
' loads the permission strings and the voucher list. GetInvoiceShow is the single display path:
' LoadDispayInvoices reads the header, FillGridAdju loads the detail rows into the bound table Tb,
' PostDone limits editing, and RecordCount and ArchiveFiles then fix the navigation buttons.
' Shared variables such as BranchID, FinancialID, PermissionString, PostDayNo and DocNoR carry
' state between these steps.
Imports System.Data.SqlClient

Partial Public Class FrmBankDeposits
    Inherits System.Windows.Forms.Form

    Private Sub FrmBankDeposits_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BGCOLOR()
        LblBrCode.Text = BranchCodeNo
        ' Only "ar-Sa" and "en-Us" are handled. For any other language value the combo boxes stay
        ' empty and the layout is not mirrored.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDName", "MDDValueNo", "MDDFrmValue", "12", "Order by MDDValueNo", CmbTypeStats)
            Clsmain.FILLCOMBOBOX10("ViewChartOfAccount", "AccName", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, AccountName)
            Clsmain.FILLCOMBOBOX10("ViewChartOfAccount", "AccName", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, CmbAccountNameFrom)
            Clsmain.FILLCOMBOBOX8("MainData", "MName", "MAccID", "MFrmValue", "0", "MBranchID", BranchID, "Order by MAccID", CmbAccountNameTo)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDNameEng", "MDDValueNo", "MDDFrmValue", "12", "Order by MDDValueNo", CmbTypeStats)
            Clsmain.FILLCOMBOBOX10("ViewChartOfAccount", "AccNameEng", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, AccountName)
            Clsmain.FILLCOMBOBOX10("ViewChartOfAccount", "AccNameEng", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, CmbAccountNameFrom)
            Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MAccID", "MFrmValue", "0", "MBranchID", BranchID, "Order by MAccID", CmbAccountNameTo)
            ' Runs only for English, so the panels designed for right-to-left are mirrored into
            ' left-to-right.
            flipflop()
        End If
        ' Must run before any record is shown, because PostDone uses PostDayNo to decide whether a
        ' voucher is still editable.
        GetSetting()
        FillComboBoxes()
        GetCyrrency()
    End Sub
    Sub GetSetting()
        ' A failed read is swallowed. CalnderID, PostDayNo and the other settings then keep
        ' whatever values they already had.
        Try

            Dim Custconn As New SqlConnection
            Custconn.ConnectionString = (SqlConstring)
            Dim CustCmd As SqlCommand
            Dim CustDr As SqlDataReader
            CustCmd = New SqlCommand
            CustCmd.Connection = Custconn
            Custconn.Open()
            CustCmd.CommandText = "SELECT * FROM  SettingSystem"
            CustDr = CustCmd.ExecuteReader
            ' Only the first row of SettingSystem is used.
            If CustDr.Read Then
                CalnderID = Val(CustDr("TypeCalendarNo"))
                PostDayNo = Val(CustDr("DayNoEditInvoice").ToString)
                PerAm = Val(CustDr("PerSalesTax"))
                ChangeUserNo = (CustDr("ChangeUserDoc"))
                SelectCostCenterID = (CustDr("ChCostCenter"))
            End If
            CustCmd.Dispose()
            CustDr.Close()
            Custconn.Close()
        Catch ex As Exception

        End Try
    End Sub
    Sub GetCyrrency()


        Dim Custconn As New SqlConnection
        Custconn.ConnectionString = (SqlConstring)
        Dim CustCmd As SqlCommand
        Dim CustDr As SqlDataReader
        CustCmd = New SqlCommand
        CustCmd.Connection = Custconn
        Custconn.Open()
        ' Takes the first currency flagged LocalOrForiegn = 0. There is no Try here, so a
        ' connection or column error surfaces in the Load handler.
        CustCmd.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        CustDr = CustCmd.ExecuteReader
        If CustDr.Read Then


            If currentLanguage = "ar-Sa" Then
                CurrName = CustDr("CurrencyName")
                PartCurr = CustDr("CurrencyPart")
                CurrCode = CustDr("CurrencyCode")
            ElseIf currentLanguage = "en-Us" Then
                CurrName = CustDr("CurrencyNameEng")
                PartCurr = CustDr("CurrencyPartEng")
                CurrCode = CustDr("CurrencyCodeEng")
            End If
        End If
        CustCmd.Dispose()
        CustDr.Close()
        Custconn.Close()
    End Sub
    Public Sub BGCOLOR()

        Try
            Dim converter As New ColorConverter()
            ' The colour text stored in SettingColor row 16 is parsed by ColorConverter, which
            ' accepts names and hex forms. If parsing fails, the form keeps its designer colour.
            Me.BackColor = CType(converter.ConvertFromString(Clsmain.GetEnter4("SettingColor", "NameColor", "ID", "16")), Drawing.Color)

        Catch ex As System.Exception
        End Try
    End Sub
    Private Sub FillData()
        ' Copies the stored account and cost-center IDs into the display columns AccountName and
        ' CostCenter. The grid's blank new-entry row is skipped because it has no data.
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            If Not row.IsNewRow Then
                row.Cells("AccountName").Value = row.Cells("ToAccID").Value
                row.Cells("CostCenter").Value = row.Cells("CostCenterID").Value
            End If
        Next
    End Sub
    Public Sub FillComboBoxes()
        Dim ds As New DataSet
        Dim SsSql As String
        ' BranchID is joined into the SQL text rather than passed as a parameter, so it must hold
        ' a plain numeric value.
        SsSql = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where  BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, ds, SsSql, "2")
        CmbNameSalesman.SelectedValue = 0

        ' Keeps only cost-center codes that no other cost-center row of this branch names in its
        ' PerNo column. The same DataSet is reused for both fills.
        SsSql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & ")"
        Clsmain.filldataset(CmbCostCenter, ds, SsSql, "2")
        CmbCostCenter.SelectedValue = 0

    End Sub
    Public Sub flipflop()
        ' Mirrors every direct child of each top-level Panel horizontally as new Left = panel
        ' width − (Left + Width). For example, a panel 500 wide with a control at Left 20 and
        ' Width 100 moves that control to Left 380. Controls nested deeper are not moved.
        For Each D As Control In Me.Controls
            If TypeOf D Is Panel Then
                For Each B As Control In D.Controls
                    With B
                        .Location = New Point(Val(D.Width - (B.Left + B.Width)), B.Top)
                    End With
                Next
            End If
        Next
        DGVINVOICE.RightToLeft = Windows.Forms.RightToLeft.No
    End Sub

    Private Sub FrmBankDeposits_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' An enabled Save button means the form is in edit mode. Closing then needs confirmation,
        ' and any answer except Yes cancels the close.
        If BtnSave.Enabled = True Then
            Dim MGS As String = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If MGS = vbYes Then
            Else
                e.Cancel = True
            End If
        End If
    End Sub
    Private Sub FrmBankDeposits_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The permission strings must be loaded before BTNENABLEDTRUE. It calls
        ' SetThisFormPermissions, which reads PermissionString.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        Clsmain.FILLCOMBOBOXUSER8("AllVouchers", "VoucherCode", "VoucherID", "BranchID", BranchID, "FrmValueVoucher", "4", LisNo, DocNoR, PermissionString)
        ' DocNoR is set beforehand through GetTypeAddj when another screen asks for a specific
        ' voucher. The voucher is shown only if the list accepted that text and produced a
        ' non-empty ID; otherwise a message appears and the last voucher is shown instead.
        If Not (DocNoR.ToString = "") Then
            LisNo.Text = DocNoR
            TxtID.Text = LisNo.SelectedValue

            If LisNo.Text.ToString = DocNoR.ToString And Not (TxtID.Text = "") = True Then
                GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                BTNLASTRECORD()
            End If
        Else
            BTNLASTRECORD()
        End If
        ' Clearing DocNoR keeps a later opening of the form from jumping to the same voucher
        ' again.
        DocNoR = ""
    End Sub

    Sub ArchiveFiles()
        ' FYear True locks every editing button. This runs after PostDone and RecordCount, so it
        ' overrides them.
        If FYear = (True) Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        ' Each button is enabled only when PermissionString grants its numeric right. Calling this
        ' again after BTNENABLEDTRUE narrows the buttons that method switched on unconditionally.
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 770)
        BtnRepuet.Enabled = ClsPer.HasPermission(PermissionString, 770)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 77)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 772)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 773)
        BtnArchive.Enabled = ClsPer.HasPermission(PermissionString, 774)
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 777)
    End Sub
    ''' <summary>
    ''' Only stores the adjustment type and the requested voucher code in shared variables for Shown
    ''' to use. It returns no value.
    ''' </summary>
    Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
    End Function
    Private Sub LoadDispayInvoices()

        Dim Custconn As New SqlConnection
        Dim CustCmd As SqlCommand
        Dim CustDr As SqlDataReader
        Dim SSQL As String = ""
        Try
            Custconn.ConnectionString = (SqlConstring)
            Custconn.Open()
            CustCmd = New SqlCommand
            CustCmd.Connection = Custconn
            Dim X As Short = 0
            ' Filtering by branch, financial year, voucher type 4 and ID keeps a voucher from
            ' another branch or year from loading.
            CustCmd.CommandText = "Select * from AllVouchers where BranchID=@BranchID and FinancialID=@FinancialID and FrmValueVoucher=4 and VoucherID=@VoucherID"
            CustCmd.Parameters.AddWithValue("@BranchID", BranchID)
            CustCmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            CustCmd.Parameters.AddWithValue("@VoucherID", TxtID.Text)
            CustDr = CustCmd.ExecuteReader
            If CustDr.Read Then
                LblID.Text = CustDr("VoucherID").ToString()
                TxtID.Text = CustDr("VoucherID").ToString()
                TxtEntryNo.Text = CustDr("VoucherCode").ToString()
                TxtTime.Text = CustDr("DateVoucher").ToString()
                ' The header's FromAccID is shown in CmbAccountNameTo. CmbAccountNameFrom is
                ' filled later from the first detail row.
                CmbAccountNameTo.SelectedValue = CustDr("FromAccID").ToString()
                TxtNote.Text = CustDr("VoucherDetails").ToString()
                ' The total is passed through Clsmain.GetDis before it is displayed.
                TxtNet.Text = Clsmain.GetDis(Val(CustDr("VoucherTotal").ToString()))
                DTInvoice.Text = CustDr("DateGr").ToString()
                CmbNameSalesman.SelectedValue = CustDr("SalesManCode").ToString()
                LblCopyNo.Text = Val(CustDr("PrintCopyNo").ToString())
                UserOldNo = CustDr("UserID").ToString()
                ' PostGaid reads TxtEntryNo, so it must come after TxtEntryNo is filled above.
                PostGaid(CustDr("UserID").ToString())
                GetBalanceAcc()
            End If
            CustCmd.Dispose()
            CustDr.Close()
            Custconn.Close()
            ' The detail load runs only after the header reader is closed.
            FillGridAdju()
            FillData()
            ' Permissions are applied before PostDone on purpose. PostDone can only disable Edit
            ' and Delete, so swapping the order would re-enable buttons for a posted or expired
            ' voucher. Any exception in this method is swallowed and leaves the form partly
            ' filled.
            SetThisFormPermissions()
            PostDone()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FillGridAdju()

        ' Ad, cmd and Tb are form-level fields. The SqlCommandBuilder generates insert, update and
        ' delete commands from this select, so later changes to Tb can be written back through Ad.
        Ad = New SqlDataAdapter("Select ID,VoucherID,ToAccID,VoucherDescriptions,CheckNo,CheckDate,VoucherAmount,TypeDoc,InvoiceNo,CostCenterID,BankID,PerTaxExp,TaxAmountExp,PromissoryID,DocPromissoryID,BankCardTypeID,ComissCard,StatsPay from AllVouchersDetails where VoucherID =@VoucherID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@VoucherID", TxtID.Text)
        cmd = New SqlCommandBuilder(Ad)
        ' Without clearing Tb first, the rows of earlier vouchers would pile up in the grid.
        Tb.Clear()
        Ad.Fill(Tb)
        DGVINVOICE.DataSource = Tb

        ' Only the first detail row fills the single-deposit fields. An empty result leaves them
        ' holding the previous voucher's values.
        If Tb.Rows.Count > 0 Then
            TxtIDDe.Text = Tb.Rows(0).Item("ID").ToString
            If currentLanguage = "ar-Sa" Then
                CmbAccountNameFrom.Text = Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", Tb.Rows(0).Item("ToAccID").ToString)
            ElseIf currentLanguage = "en-Us" Then
                CmbAccountNameFrom.Text = Clsmain.GetEnter4("TreeAccount", "AccNameEng", "AccID", Tb.Rows(0).Item("ToAccID").ToString)
            End If
            TxtAmount.Text = Math.Round(Val(Tb.Rows(0).Item("VoucherAmount").ToString), 2)
            CmbTypeStats.SelectedValue = Tb.Rows(0).Item("StatsPay").ToString
            If Not Tb.Rows(0).Item("BankID").ToString = "" Then
                ' The stored BankID is assigned as a list position of CmbBank, not as a
                ' SelectedValue.
                CmbBank.SelectedIndex = (Tb.Rows(0).Item("BankID").ToString)
            End If
            TxtCheckNo.Text = Tb.Rows(0).Item("CheckNo").ToString
            DtCheck.Text = Tb.Rows(0).Item("CheckDate").ToString
            TxtNoteDescriptions.Text = Tb.Rows(0).Item("VoucherDescriptions").ToString

        End If
        GetCountDoc()
    End Sub
    Public Sub GetInvoiceShow()
        Try
            ' Syncs TxtID with the list selection, because LoadDispayInvoices and FillGridAdju
            ' both query by TxtID.
            TxtID.Text = LisNo.SelectedValue
            LoadDispayInvoices()
            RecordCount()
            ArchiveFiles()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BTNFIRSTRECORD()
        Me.LisNo.SelectedIndex = 0
        GetInvoiceShow()
    End Sub
    Private Sub BTNPREVIETRECORD()
        ' Nothing here checks for going below zero. It relies on RecordCount having disabled
        ' Previous and First when the first voucher is selected.
        Me.LisNo.SelectedIndex -= 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNNEXTRECORD()
        ' Likewise relies on RecordCount disabling Next and Last at the final item.
        Me.LisNo.SelectedIndex += 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNLASTRECORD()
        Me.LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetInvoiceShow()
    End Sub
    Private Sub BtnPrevious_Click(sender As Object, e As EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()
    End Sub
    Private Sub BtnNext_Click(sender As Object, e As EventArgs) Handles BtnNext.Click
        BTNNEXTRECORD()
    End Sub
    Private Sub BtnLast_Click(sender As Object, e As EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()
    End Sub
    Private Sub RecordCount()
        Try

            Dim CurruntRec As Integer
            Dim RecCount As Integer
            Dim EnableMovePrevious As Boolean = False
            Dim EnableMoveNext As Boolean = False
            RecCount = LisNo.Items.Count
            ' Shows a 1-based position. With 5 vouchers and index 0 the label reads FromN 1 ToN 5,
            ' Previous and First are disabled, and Next and Last are enabled. At index 4 the
            ' reverse applies.
            CurruntRec = Me.LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & CurruntRec.ToString & Clsmain.GetMsg("ToN") & RecCount.ToString
            If Me.LisNo.SelectedIndex > 0 Then EnableMovePrevious = True
            If Me.LisNo.SelectedIndex < LisNo.Items.Count - 1 Then EnableMoveNext = True
            BtnFirst.Enabled = EnableMovePrevious
            BtnPrevious.Enabled = EnableMovePrevious
            BtnNext.Enabled = EnableMoveNext
            BtnLast.Enabled = EnableMoveNext
            ' With an empty list the index is −1, the position shows 0 and all four navigation
            ' buttons are off. CLEARDATA then blanks the form.
            If RecCount = 0 Then
                CLEARDATA()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnFirst_Click(sender As Object, e As EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub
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
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' Every shortcut fires only when its button is enabled, so keyboard use follows the same
        ' permissions and mode as the mouse. The function never sets a return value, so it returns
        ' False and the key still reaches normal processing.
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETERECORDmESSGE()
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                NEWRECORD()
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            End If
        End If
        If keyData = Keys.F7 Then
            If BtnFind.Enabled = True Then
                BTNFINDRECORD()
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNEDITRECORD()
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            End If
        End If
        If keyData = Keys.F11 Then
            If BtnArchive.Enabled = True Then
                BTNARCHIVERECORED()
            End If
        End If
    End Function
    ''' <summary>
    ''' Browse mode: Save, Undo, Browse and Add Item are off, and the text and combo boxes are
    ''' disabled. The other actions are switched on first and then trimmed by
    ''' SetThisFormPermissions.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnFind.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        BtnBrowse.Enabled = False
        BtnAddItem.Enabled = False
        BtnArchive.Enabled = True
        EnableFalseTextBox(Me)
        BTNCONTRALTRUE()
        g.GetValType("NS")
        SetThisFormPermissions()
        TxtTime.Enabled = False
        TxtEntryNo.ReadOnly = True

    End Sub
    ''' <summary>
    ''' Edit mode, the mirror of BTNENABLEDTRUE: only saving and undoing are allowed, and navigation
    ''' is locked.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnFind.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        BtnBrowse.Enabled = True
        BtnAddItem.Enabled = True
        BtnArchive.Enabled = False
        EnableTrueTextBox(Me)
        BTNCONTRALFALSE()
        g.GetValType("")
        ' Without right 775 the entry number cannot be typed over. Without right 776 the voucher
        ' date cannot be changed.
        If ClsPer.HasPermission(PermissionString, 775) = "False" Then
            TxtEntryNo.ReadOnly = True
        End If
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 776)
        ' A non-zero CostCenterPosID fixes the cost center and locks the combo box. Otherwise the
        ' selection is reset to 0, but only while X is False.
        If CostCenterPosID <> "0" Then
            If X = False Then
                CmbCostCenter.SelectedValue = CostCenterPosID
            End If
            CmbCostCenter.Enabled = False
        Else
            If X = False Then
                CmbCostCenter.SelectedValue = 0
            End If
        End If
        TxtTime.Enabled = False
    End Sub
    Public Sub EnableFalseTextBox(ByVal root As Control)
        ' Recurses first, so controls inside panels and group boxes are reached at every depth.
        ' Panel1 is re-enabled at each level, so the panel itself stays usable while its inputs
        ' are disabled.
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = False
            End If
        Next
        Panel1.Enabled = True
    End Sub
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableTrueTextBox(ctl)

            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = True
            End If
        Next
        Panel1.Enabled = True
    End Sub
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub
    Private Sub BtnSave_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnSave.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Pressing Enter on Save moves focus to New, ready for the next voucher.
                BtnNew.Focus()

        End Select
    End Sub
    Sub PostDone()
        Dim dDateSt As String
        Dim PostDayStr As String
        dDateSt = Format(Now, "yyyy/MM/dd")
        ' The edit deadline is the voucher date plus PostDayNo days. Both dates are formatted as
        ' year/month/day text and compared as strings. For example, with PostDayNo = 3, a check
        ' four days after the voucher date compares greater, so Edit and Delete are turned off.
        PostDayStr = Format(DateAdd(DateInterval.Day, CInt(PostDayNo), CDate(DTInvoice.Text)), "yyy/MM/dd")
        If dDateSt > PostDayStr Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
        ' Users holding right 342 may still change posted vouchers. For others, a non-zero posting
        ' number for document type 37 locks Edit and Delete.
        If Not ClsPer.HasPermission(PermissionString, 342) Then
            If Not Clsmain.DocmentPost(BranchID, FinancialID, TxtEntryNo.Text, 37) = 0 Then
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
            End If
        End If
        ' The label summarises the result: Delete allowed gives low security (pink), Edit only
        ' gives medium (khaki), and neither gives high (green-yellow).
        If BtnDelete.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("LewSe")
            LblSecurityInNo.BackColor = Drawing.Color.Pink
        ElseIf BtnEdit.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("MidSe")
            LblSecurityInNo.BackColor = Drawing.Color.Khaki
        Else
            LblSecurityInNo.Text = Clsmain.GetMsg("HiSe")
            LblSecurityInNo.BackColor = Drawing.Color.GreenYellow
        End If
    End Sub
    Sub PostGaid(ByVal UserIDR As String)
        Dim PostNumber As String
        Try

            ' Nothing is done for a voucher without an entry number. Otherwise the title shows the
            ' posting number, or a not-posted note, together with the user who created the
            ' voucher.
            If Not TxtEntryNo.Text = "" Then
                PostNumber = Clsmain.DocmentPost(BranchID, FinancialID, TxtEntryNo.Text, 37)
                ' A posting number of 0 means not posted. Browsing the journal entry is possible
                ' only when a number exists.
                If Not PostNumber = 0 Then
                    Me.Text = Clsmain.GetMsg("BankDeposits") & " | " & Clsmain.GetMsg("PostVochers") & " : " & PostNumber & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = True
                Else
                    Me.Text = Clsmain.GetMsg("BankDeposits") & " | " & Clsmain.GetMsg("NotPostVochers") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = False
                End If
                LblGaidNo.Text = PostNumber
                LblUserNo.Text = UserIDR
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
