' Displays, navigates and edits receipt vouchers, which are the AllVouchers rows with
' FrmValueVoucher=1, plus their detail lines in AllVouchersDetails. When the form is shown it
' loads the user's permission strings, switches to browse mode and fills LisNo with voucher codes.
' It then opens a requested voucher, starts a new one prefilled from promissory notes, or jumps to
' the last voucher. Every navigation sets LisNo's index and calls GetInvoiceShow, which loads the
' header, the detail grid, permissions, posting locks and record-count buttons, in that order.
' BTNENABLEDTRUE and BtnEnableFalse switch between browse and edit mode, while TxtID, Tb, Ad and X
' are shared across these steps.
Imports System
Imports System.Data
Imports System.Data.DataTable
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Drawing

Imports Classes.ClsMain.ClsMain
Partial Public Class FrmReceiptVouchersComposite
    Inherits Form

    ''' <summary>
    ''' Loads the salesman, cost-center and card-type combos from the database, reusing one DataSet
    ''' for all three and scoping the first two to the current BranchID.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim Comm As String
        Dim ds As New DataSet

        Comm = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where  BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, ds, Comm, "2")
        CmbNameSalesman.SelectedValue = 0


        ' Keeps only cost centers whose MDCode does not appear as any PerNo in the same branch, so
        ' a code that other rows reference through PerNo is excluded.
        Comm = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " )"
        Clsmain.filldataset(CmbCostCenter, ds, Comm, "2")
        CmbCostCenter.SelectedValue = 0

        Comm = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue=10"
        Clsmain.filldataset(CmbTypeCard, ds, Comm, "2")
        CmbTypeCard.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Mirrors the horizontal layout of each direct child of every top-level Panel, using new Left
    ''' = panel width − (Left + Width). For example, in an 800-wide panel a control at Left 10 with
    ''' Width 100 moves to Left 690. Nested children and controls outside panels are not moved.
    ''' </summary>
    Sub flipflop()
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is Panel Then
                For Each SCtl As Control In ctl.Controls
                    With SCtl
                        .Location = New Point(CInt(Val(ctl.Width - (.Left + .Width))), .Top)
                    End With
                Next
            End If
        Next
        ' The grid is forced back to left-to-right after the panels are mirrored.
        DGVINVOICE.RightToLeft = RightToLeft.No
    End Sub

    ''' <summary>
    ''' BtnSave is enabled only in edit mode, so the close prompt appears only while a voucher is
    ''' being entered or changed. Any answer other than Yes cancels the close.
    ''' </summary>
    Private Sub FrmReceiptVouchersComposite_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If BtnSave.Enabled Then
            Dim msgT As String
            msgT = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If msgT = vbYes Then
            Else
                e.Cancel = True


            End If
        End If
    End Sub

    Private Sub FrmReceiptVouchersComposite_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Both permission strings must be loaded before BTNENABLEDTRUE, because
        ' SetThisFormPermissions and GetBalanceAcc read them.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        ' Fills LisNo with this branch's receipt voucher codes, filtered by PermissionString, so
        ' the navigation procedures below work over this list.
        Clsmain.FILLCOMBOBOXUSER8("AllVouchers", "VoucherCode", "VoucherID", "BranchID", BranchID, "FrmValueVoucher", "1", LisNo, DocNoR, PermissionString)

        ' DocNoR is set from outside through GetTypeAddj and requests that a specific voucher be
        ' opened.
        If DocNoR.ToString <> "" Then
            LisNo.Text = DocNoR
            TxtID.Text = LisNo.SelectedValue
            ' Assigning Text does not guarantee a match, so the voucher is shown only if LisNo
            ' really selected that code and produced an ID. Otherwise the user is warned and the
            ' last voucher is shown instead.
            If LisNo.Text.ToString = DocNoR.ToString And TxtID.Text <> "" Then
                GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                BTNLASTRECORD()
            End If
        ElseIf PromID <> "" Then
            BTNLASTRECORD()
            NEWRECORD()
            Call g.GetValType("NS")
            FillGridPormissiVou()
            TxtAccountNo.Enabled = False
        Else
            BTNLASTRECORD()
        End If
        ' Clearing DocNoR stops the same request from being reused later.
        DocNoR = ""
    End Sub
    ''' <summary>
    ''' For a closed financial year (FYear True), all editing buttons are disabled. GetInvoiceShow
    ''' calls this last, so it overrides the permission results.
    ''' </summary>
    Sub ArchiveFiles()
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    Private Sub SetThisFormPermissions()

        ' Each toolbar button is enabled only if PermissionString grants the matching receipt
        ' permission. BtnRepuet follows the NewReceipts permission.
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.NewReceipts)
        BtnRepuet.Enabled = ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.NewReceipts)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.EditReceipts)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.DeleteReceipts)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.PrintReceipts)
        BtnArchive.Enabled = ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.ArchiveReceipts)
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.ReportReceipt)
        ' Without the reprint permission, printing is blocked once LblCopyNo is above zero. In
        ' this numeric comparison False converts to 0, so a voucher printed once cannot be printed
        ' again.
        If Not ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.PrintDocOnesReciveVou) Then
            If Val(LblCopyNo.Text) > False Then
                BtnPrint.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stores the adjustment type and requested document number in shared fields. The Shown handler
    ''' reads DocNoR, so this must be called before the form is shown.
    ''' </summary>
    Function GetTypeAddj(Addj As String, DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
    End Function
    ''' <summary>
    ''' Reads the voucher header for TxtID within the current branch, financial year and receipt
    ''' type, then refreshes the details and the locks. If no header row matches, the header fields
    ''' keep their previous values but the detail grid is still reloaded. Any exception is swallowed
    ''' silently.
    ''' </summary>
    Private Sub LoadDispayInvoices()
        Try
            Dim InvoiceTotalTime As String = ""
            Dim Mycon As New SqlConnection
            Mycon.ConnectionString = SqlConstring
            Mycon.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Mycon
            Dim BranchIDR As Short = 0
            cmd.CommandText = "Select * from AllVouchers where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValueVoucher=1 and VoucherID=@VoucherID"
            cmd.Parameters.AddWithValue("@VoucherID", TxtID.Text)
            Dim MyDataReader As SqlDataReader = cmd.ExecuteReader()
            If MyDataReader.Read Then

                LblID.Text = MyDataReader.Item("VoucherID").ToString
                TxtID.Text = MyDataReader.Item("VoucherID").ToString
                TxtEntryNo.Text = MyDataReader.Item("VoucherCode").ToString
                TxtTime.Text = MyDataReader.Item("DateVoucher").ToString
                CmbAccountNameTo.SelectedValue = MyDataReader.Item("FromAccID").ToString
                TxtNote.Text = MyDataReader.Item("VoucherDetails").ToString
                TxtNet.Text = Clsmain.GetDis(Val(MyDataReader.Item("VoucherTotal").ToString))
                DTInvoice.Text = MyDataReader.Item("DateGr").ToString
                CmbNameSalesman.SelectedValue = MyDataReader.Item("SalesManCode").ToString
                TxtSalesmanNo.Text = MyDataReader.Item("RefDocNo").ToString
                DTSalesman.Text = MyDataReader.Item("RefDocDate").ToString
                LblCopyNo.Text = Val(MyDataReader.Item("PrintCopyNo").ToString)
                UserOldNo = MyDataReader.Item("UserID").ToString
                ' PostGaid and GetBalanceAcc depend on TxtEntryNo and CmbAccountNameTo, which are
                ' set just above, so these two calls must follow those assignments.
                PostGaid(MyDataReader.Item("UserID").ToString)
                GetBalanceAcc()
            End If
            MyDataReader.Close()
            FillGridAdju()
            FillData()
            ' SetThisFormPermissions runs after LblCopyNo is loaded because its reprint check
            ' reads that label. PostDone runs after it so the posting and date locks can narrow
            ' the permission result further.
            SetThisFormPermissions()
            PostDone()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub FillGridPormissiVou()

        Dim DocPromValues() As String = DocPromID.Split(","c)
        Dim DocPromNames(DocPromValues.Length - 1) As String
        For i As Integer = 0 To DocPromValues.Length - 1
            DocPromNames(i) = "@DocPromissoryID" & i
        Next
        ' Each note line is shaped like an AllVouchersDetails row, with ID and VoucherID set to 0,
        ' today's check date, TypeDoc 1 and InvPromID as the invoice number. This lets the same
        ' grid and adapter handle these lines.
        Ad = New SqlDataAdapter("Select 0 as ID,0 as VoucherID,ToAccID,VoucherDescriptions,0 as CheckNo,'" & Format(Now, "yyyy/MM/dd") & "' as CheckDate,VoucherAmount,1 as TypeDoc," & Val(InvPromID) & " as InvoiceNo,0 as CostCenterID,0 as BankID,0 as PerTaxExp,0 as TaxAmountExp,PromissoryID,DocPromissoryID,0 as BankCardTypeID,0 as ComissCard,TaxNo from ViewAllVouchers_VouchersDetails where FrmValueVoucher =3 and BranchID=" & BranchID & " and PromissoryID=@PromissoryID and DocPromissoryID in (" & String.Join(",", DocPromNames) & ") and PromissoryStats='False'", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@PromissoryID", PromID)
        For i As Integer = 0 To DocPromValues.Length - 1
            Ad.SelectCommand.Parameters.AddWithValue(DocPromNames(i), DocPromValues(i).Trim().Trim("'"c))
        Next
        ' The SqlCommandBuilder derives insert, update and delete commands for Ad from its select
        ' query.
        cmd = New SqlCommandBuilder(Ad)
        Tb.Clear()
        Ad.Fill(Tb)
        DGVINVOICE.DataSource = Tb
        SUMTotal()
        FillData()
        MoveRow(1)
        LblCountNo.Text = DGVINVOICE.Rows.Count
    End Sub
    ''' <summary>
    ''' Loads every detail line of the current voucher into Tb for the grid. The first line's values
    ''' are also copied into the single-line edit fields.
    ''' </summary>
    Private Sub FillGridAdju()
        Ad = New SqlDataAdapter("Select ID,VoucherID,ToAccID,VoucherDescriptions,CheckNo,CheckDate,VoucherAmount,TypeDoc,InvoiceNo,CostCenterID,BankID,PerTaxExp,TaxAmountExp,PromissoryID,DocPromissoryID,BankCardTypeID,ComissCard,TaxNo,ComissPerTax,ComissTax from AllVouchersDetails where VoucherID =@VoucherID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@VoucherID", TxtID.Text)
        cmd = New SqlCommandBuilder(Ad)
        Tb.Clear()
        Ad.Fill(Tb)
        DGVINVOICE.DataSource = Tb
        LblCountNo.Text = DGVINVOICE.Rows.Count
        If Tb.Rows.Count > 0 Then
            TxtIDDe.Text = Tb.Rows(0).Item("ID").ToString
            ' The account name is taken from the Arabic or English column depending on
            ' currentLanguage. Any other language leaves the combo text unchanged.
            If currentLanguage = "ar-Sa" Then
                CmbAccountNameFrom.Text = Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", Tb.Rows(0).Item("ToAccID").ToString)
            ElseIf currentLanguage = "en-Us" Then
                CmbAccountNameFrom.Text = Clsmain.GetEnter4("TreeAccount", "AccNameEng", "AccID", Tb.Rows(0).Item("ToAccID").ToString)
            End If
            TxtAmount.Text = Round(Val(Tb.Rows(0).Item("VoucherAmount").ToString), 2)
            CmbType.SelectedValue = Tb.Rows(0).Item("TypeDoc").ToString
            If Tb.Rows(0).Item("BankID").ToString <> "" Then
                CmbBank.SelectedIndex = Tb.Rows(0).Item("BankID").ToString
            End If
            TxtCheckNo.Text = Tb.Rows(0).Item("CheckNo").ToString
            DtCheck.Text = Tb.Rows(0).Item("CheckDate").ToString
            CmbCostCenter.SelectedValue = Tb.Rows(0).Item("CostCenterID").ToString
            TxtNoteDescriptions.Text = Tb.Rows(0).Item("VoucherDescriptions").ToString
            TxtInvoceNo.Text = Tb.Rows(0).Item("InvoiceNo").ToString
            TxtNetTax.Text = Round(Val(Tb.Rows(0).Item("TaxAmountExp").ToString), 2)
            TxtPerTax.Text = Round(Val(Tb.Rows(0).Item("PerTaxExp").ToString), 2)
            TxtTaxNo.Text = Tb.Rows(0).Item("TaxNo").ToString
            CmbTypeCard.SelectedValue = Val(Tb.Rows(0).Item("BankCardTypeID").ToString)
            TxtCommAmount.Text = Round(Val(Tb.Rows(0).Item("ComissCard").ToString), 2)
            TxtPromissoryID.Text = Val(Tb.Rows(0).Item("PromissoryID").ToString)
            TxtDocPromissoryID.Text = Val(Tb.Rows(0).Item("DocPromissoryID").ToString)
            ' The commission tax values are rounded to 4 decimals, while the other amounts are
            ' rounded to 2.
            TxtPerCommTax.Text = Round(Val(Tb.Rows(0).Item("ComissPerTax").ToString), 4)
            TxtCommTax.Text = Round(Val(Tb.Rows(0).Item("ComissTax").ToString), 4)

            LblPorNo.Text = TxtPromissoryID.Text
            LblDocPorNo.Text = TxtDocPromissoryID.Text
            ' The tax checkbox is derived from the stored tax amount. For example, a TaxAmountExp
            ' of 15 checks it, and 0 leaves it unchecked.
            If Val(TxtNetTax.Text) > 0 Then
                ChAddTax.Checked = True
            Else
                ChAddTax.Checked = False
            End If
            BalanceAccountTo(Tb.Rows(0).Item("ToAccID").ToString)
        End If
    End Sub
    ''' <summary>
    ''' Shows the current balance of the voucher's account. The mask is reset first, so the balance
    ''' is hidden only when Clsmain.GetBalanceAcc returns True for this account and
    ''' PermissionStringAcc. The text is still filled either way.
    ''' </summary>
    Sub GetBalanceAcc()
        TxtBalanceFrom.PasswordChar = ""
        If Clsmain.GetBalanceAcc(CmbAccountNameTo.SelectedValue, PermissionStringAcc) = True Then
            TxtBalanceFrom.PasswordChar = "*"
        End If
        TxtBalanceFrom.Text = Clsmain.GetDis(Val(Clsmain.GetBalanceCurrent(CmbAccountNameTo.SelectedValue)))
    End Sub
    ''' <summary>
    ''' This is the single path every navigation takes. It copies the selected ID, loads the
    ''' voucher, updates the position label and buttons, and applies the archive lock last. Errors
    ''' are swallowed.
    ''' </summary>
    Sub GetInvoiceShow()
        Try

            TxtID.Text = LisNo.SelectedValue
            LoadDispayInvoices()
            RecordCount()
            ArchiveFiles()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        GetInvoiceShow()
    End Sub
    Private Sub BTNPREVIETRECORD()
        ' From index 0 this sets -1, which clears the selection, so the procedure relies on
        ' RecordCount having disabled Previous at the first item.
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNLASTRECORD()
        ' On an empty list this sets -1, and RecordCount then clears the form because the total is
        ' 0.
        LisNo.SelectedIndex = (LisNo.Items.Count - 1)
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
    ''' <summary>
    ''' Shows the position as FromN + position + ToN + total. For example, index 4 of 10 shows
    ''' position 5 with all four buttons enabled, while index 9 disables Next and Last. Despite
    ''' their names, the two flags hold the enabled state.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim CurrentPosition As Integer
            Dim TotaltRecord As Integer
            Dim DisableFirstandPrevious As Boolean = False
            Dim DisableNextandLast As Boolean = False
            TotaltRecord = LisNo.Items.Count
            CurrentPosition = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & CurrentPosition.ToString & Clsmain.GetMsg("ToN") & TotaltRecord.ToString
            If LisNo.SelectedIndex > 0 Then
                DisableFirstandPrevious = True
            Else
                DisableFirstandPrevious = False
            End If
            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then
                DisableNextandLast = True
            Else
                DisableNextandLast = False
            End If
            BtnFirst.Enabled = DisableFirstandPrevious
            BtnPrevious.Enabled = DisableFirstandPrevious
            BtnNext.Enabled = DisableNextandLast
            BtnLast.Enabled = DisableNextandLast
            ' With no vouchers at all, the form fields are cleared.
            If TotaltRecord = 0 Then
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

    ''' <summary>
    ''' Maps function keys to the toolbar actions: F2 new, F3 edit, F4 print, F5 save, F6 undo, F7
    ''' find, F8 delete, F11 archive and Esc close. Each key works only while its button is enabled.
    ''' The function never assigns a result, so it returns False and the key continues through
    ''' normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETERECORDmESSGE()
            Else
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                NEWRECORD()
            Else
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
            End If
        End If
        If keyData = Keys.F7 Then
            If BtnFind.Enabled = True Then
                BTNFINDRECORD()
            Else
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNEDITRECORD()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
            End If
        End If
        If keyData = Keys.F11 Then
            If BtnArchive.Enabled = True Then
                BTNARCHIVERECORED()
            Else
            End If
        End If
    End Function
    ''' <summary>
    ''' Switches to browse mode by enabling navigation and record actions, locking every text box
    ''' and combo, and hiding the invoice panel.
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
        BtnBrowseAcc.Enabled = False
        BtnBrowse.Enabled = False
        BtnAddItem.Enabled = False
        BtnArchive.Enabled = True
        EnableFalseTextBox(Me)
        BTNCONTRALTRUE()
        Call g.GetValType("NS")
        ' Permissions are applied after the buttons are turned on so that they can only narrow
        ' them.
        SetThisFormPermissions()
        PInvoice.Visible = False
        TxtTime.Enabled = False
        TxtEntryNo.ReadOnly = True
        ' This runs after SetThisFormPermissions, so in browse mode BtnRepuet ends up enabled
        ' whatever the permission result was.
        BtnRepuet.Enabled = True
        BtnBrowseInvoice.Visible = False
    End Sub
    ''' <summary>
    ''' Switches to edit mode by enabling Save and Undo and the field editors, and disabling
    ''' navigation and the record actions.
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
        BtnBrowseAcc.Enabled = True
        BtnBrowse.Enabled = True
        BtnAddItem.Enabled = True
        BtnArchive.Enabled = False
        BtnBrowseInvoice.Visible = False
        EnableTrueTextBox(Me)
        BTNCONTRALFALSE()
        Call g.GetValType("")
        ' The document number stays read-only unless the user holds EditDocNoReceipts.
        If ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.EditDocNoReceipts) = "False" Then
            TxtEntryNo.ReadOnly = True
        End If
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.EditDocDateReceipts)
        TxtTime.Enabled = False
        BtnRepuet.Enabled = False
        ' When a fixed cost center is configured, it is forced into the combo and both the combo
        ' and the account browser are locked. If X is True, the cost center already loaded is kept
        ' instead.
        If CostCenterPosID <> "0" Then
            If X = False Then
                CmbCostCenter.SelectedValue = CostCenterPosID
            End If
            CmbCostCenter.Enabled = False
            BtnBrowseAcc.Enabled = False
        Else
            If X = False Then
                CmbCostCenter.SelectedValue = 0
            End If

        End If
        DGVINVOICE.Dock = DockStyle.Bottom
    End Sub
    ''' <summary>
    ''' Walks every descendant depth-first and disables each TextBox and ComboBox. Panel1 is
    ''' re-enabled at every level so that it stays usable.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each Ctrol As Control In root.Controls()
            EnableFalseTextBox(Ctrol)
            If TypeOf Ctrol Is TextBox Then
                CType(Ctrol, TextBox).Enabled = False
            End If
            If TypeOf Ctrol Is ComboBox Then
                CType(Ctrol, ComboBox).Enabled = False
            End If
        Next
        Panel1.Enabled = True
    End Sub
    ''' <summary>
    ''' The mirror of EnableFalseTextBox, which enables every nested TextBox and ComboBox.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each Ctrol As Control In root.Controls()
            EnableTrueTextBox(Ctrol)
            If TypeOf Ctrol Is TextBox Then
                CType(Ctrol, TextBox).Enabled = True
            End If
            If TypeOf Ctrol Is ComboBox Then
                CType(Ctrol, ComboBox).Enabled = True
            End If
        Next
        Panel1.Enabled = True
    End Sub

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub

    ''' <summary>
    ''' Pressing Enter on Save moves focus to New for quick consecutive entry.
    ''' </summary>
    Private Sub BtnSave_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnSave.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnNew.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Applies time and posting locks and then shows a security level. The date strings are
    ''' fixed-width year/month/day, so comparing them as strings orders them chronologically. "yyy"
    ''' prints the full four-digit year.
    ''' </summary>
    Sub PostDone()
        Dim DateDayNow As String = Format(Now, "yyyy/MM/dd")
        Dim DateDue As String = Format(DateAdd(DateInterval.Day, CInt(PostDayNo), CDate(DTInvoice.Text)), "yyy/MM/dd")
        ' For example, with PostDayNo = 30, a voucher dated 31 days ago has a due string earlier
        ' than today's, so Edit and Delete are disabled.
        If DateDayNow > DateDue Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
        ' Users without EditDocAfterPost cannot edit or delete a voucher whose entry number has a
        ' nonzero posting result for type 15.
        If Not ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.EditDocAfterPost) Then
            If Clsmain.DocmentPost(BranchID, FinancialID, TxtEntryNo.Text, 15) <> 0 Then
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
            End If
        End If
        ' The label shows LewSe in pink if delete is still allowed, MidSe in khaki if only edit is
        ' allowed, and HiSe in green-yellow otherwise.
        If BtnDelete.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("LewSe")
            LblSecurityInNo.BackColor = Color.Pink
        ElseIf BtnEdit.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("MidSe")
            LblSecurityInNo.BackColor = Color.Khaki
        Else
            LblSecurityInNo.Text = Clsmain.GetMsg("HiSe")
            LblSecurityInNo.BackColor = Color.GreenYellow
        End If
    End Sub
    ''' <summary>
    ''' Looks up the posting number for the entry and puts it in the title, along with the user's
    ''' name and a posted or not-posted message. BtnBrowseGaid is enabled only when that number is
    ''' nonzero. With an empty entry number nothing changes, and errors are swallowed.
    ''' </summary>
    Sub PostGaid(UserIDR As String)
        Try
            If TxtEntryNo.Text <> "" Then
                Dim Val1 As String = Clsmain.DocmentPost(BranchID, FinancialID, TxtEntryNo.Text, 15)
                If Val1 <> 0 Then
                    Me.Text = Clsmain.GetMsg("VochersRecipet") & " | " & Clsmain.GetMsg("PostVochers") & " : " & Val1 & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = True
                Else
                    Me.Text = Clsmain.GetMsg("VochersRecipet") & " | " & Clsmain.GetMsg("NotPostVochers") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = False
                End If
                LblGaidNo.Text = Val1
                LblUserNo.Text = UserIDR
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Starts a new voucher by clearing fields and lines, generating the next ID and the next code
    ''' for this branch, year and type, and defaulting all dates to today before switching to edit
    ''' mode.
    ''' </summary>
    Private Sub NEWRECORD()
        Try
            X = False
            CLEARDATA()
            Tb.Clear()
            ' VoucherID comes from MaxRecord2 over the whole table, while VoucherCode comes from
            ' MaxRecord8, numbered separately per branch, financial year and receipt type.
            TxtID.Text = Clsmain.MaxRecord2("AllVouchers", "VoucherID")
            TxtEntryNo.Text = Clsmain.MaxRecord8("AllVouchers", "VoucherCode", "BranchID", BranchID, "FinancialID", FinancialID, "FrmValueVoucher", 1)
            TxtEntryNo.ReadOnly = False
            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            DTSalesman.Text = Format(Now, "yyyy/MM/dd")
            DtCheck.Text = Format(Now, "yyyy/MM/dd")
            ' Edit mode is entered only after the defaults are set, because BtnEnableFalse then
            ' applies the fixed cost center using X = False.
            BtnEnableFalse()
            CmbAccountNameFrom.Text = ""
            CmbAccountNameFrom.SelectedValue = "0"
            TxtID.Focus()
            TxtEntryNo.SelectAll()
            TxtInvoceNo.Text = ""
            ' The inner Try lets a failure in setting the type or reading the balance leave the
            ' rest of the setup running.
            Try
                CmbType.SelectedValue = 1
                GetBalanceAcc()
            Catch ex As Exception

            End Try
            CmbNameSalesman.SelectedValue = 0
            SalesManEnab()
            PaymentBank()
            PostGaid(UserLoginID)
            ChAddTax.Checked = False
            GetChAddTax()
            ' The default receiving account is the MAccID of the top MainData row with MFrmValue=0
            ' for this branch.
            CmbAccountNameTo.SelectedValue = Clsmain.MaxAccount("Select ToP 1 MAccID from MainData where MFrmValue=0 and MBranchID=" & BranchID & "")
        Catch ex As Exception

        End Try

    End Sub

End Class
