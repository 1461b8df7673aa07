' Runs the browse, new and delete cycle of a form for promissory vouchers, stored as AllVouchers
' rows with FrmValueVoucher 3 plus their AllVouchersDetails installment lines. On Shown it loads
' the user's permission strings, fills the LisNo combo through Clsmain.FILLCOMBOBOXUSER8, and
' opens either the document passed in through GetTypeAddj or the last one. Each navigation path
' sets LisNo.SelectedIndex and then calls GetInvoiceShow, which copies the selected value into
' TxtID and runs LoadDispayInvoices, RecordCount and ArchiveFiles. The enabled states of the
' buttons act as the form's mode: BTNENABLEDTRUE sets browse mode and BtnEnableFalse sets edit
' mode, and PostDone, the grid formatting and ProcessCmdKey read those states back.
Imports System.Data.SqlClient
Imports Classes

Partial Public Class FrmPromissoryVouchers
    Inherits System.Windows.Forms.Form

    Private Sub FrmPromissoryVouchers_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Both permission strings must be loaded before BTNENABLEDTRUE, because it calls
        ' SetThisFormPermissions, which reads PermissionString.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        Clsmain.FILLCOMBOBOXUSER8("AllVouchers", "VoucherCode", "VoucherID", "BranchID", BranchID, "FrmValueVoucher", "3", LisNo, DocNoR, PermissionString)
        ' DocNoR holds a document number set through GetTypeAddj before the form is shown.
        ' Assigning it to LisNo.Text selects a matching item, and the check below confirms the
        ' match and that a VoucherID came back. Otherwise the user is told, and the form falls
        ' back to the last record.
        If Not DocNoR.ToString() = "" Then
            LisNo.Text = DocNoR
            TxtID.Text = LisNo.SelectedValue
            If LisNo.Text.ToString() = DocNoR.ToString() And Not TxtID.Text = "" Then
                Call GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                Call BTNLASTRECORD()
            End If
        Else
            Call BTNLASTRECORD()
        End If
        ' Cleared so the requested document is applied only on this first display.
        DocNoR = ""
    End Sub
    ''' <summary>
    ''' When FYear is set, all editing buttons are locked. GetInvoiceShow calls this after
    ''' LoadDispayInvoices, so it overrides whatever SetThisFormPermissions enabled.
    ''' </summary>
    Sub ArchiveFiles()
        If FYear Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Each toolbar button is enabled only if its own numbered permission is present in
    ''' PermissionString.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 680)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 681)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 682)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 683)
        BtnArchive.Enabled = ClsPer.HasPermission(PermissionString, 704)
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 684)
        BtnPayDone.Enabled = ClsPer.HasPermission(PermissionString, 212)
        ' A voucher that has already been printed (LblCopyNo above 0) also needs permission 792 to
        ' be printed again. LblCopyNo must therefore be loaded before this runs, which
        ' LoadDispayInvoices does.
        If Not ClsPer.HasPermission(PermissionString, 792) Then
            If Val(LblCopyNo.Text) > 0 Then
                BtnPrint.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only stores the adjustment type and document number in form fields. To take effect in the
    ''' Shown handler, it has to be called before the form is displayed.
    ''' </summary>
    Public Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
    End Function
    ''' <summary>
    ''' Reads the header row for TxtID, limited to the current branch, financial year and
    ''' FrmValueVoucher 3, then refreshes the grid and the dependent labels. If no row matches, the
    ''' header controls keep their old values but the follow-on calls still run. Any exception skips
    ''' all remaining steps.
    ''' </summary>
    Private Sub LoadDispayInvoices()
        Try
            Dim i As String = ""
            Dim con As SqlConnection
            con = New SqlConnection
            con.ConnectionString = SqlConstring
            con.Open()
            Dim CMD As SqlCommand
            CMD = New SqlCommand
            CMD.Connection = con
            Dim controlno As Short = 0
            CMD.CommandText = "Select * from AllVouchers where BranchID=@BranchID and FinancialID=@FinancialID and FrmValueVoucher=3 and VoucherID=@VoucherID"
            CMD.Parameters.AddWithValue("@BranchID", BranchID)
            CMD.Parameters.AddWithValue("@FinancialID", FinancialID)
            CMD.Parameters.AddWithValue("@VoucherID", TxtID.Text)
            Dim reader As SqlDataReader = CMD.ExecuteReader
            If reader.Read Then
                LblID.Text = reader("VoucherID").ToString
                TxtID.Text = reader("VoucherID").ToString
                TxtAccountNo.Text = reader("FromAccID").ToString
                TxtEntryNo.Text = reader("VoucherCode").ToString
                TxtTime.Text = reader("DateVoucher").ToString
                TxtNote.Text = reader("VoucherDetails").ToString
                DTInvoice.Text = reader("DateGr").ToString
                DtStartInstall.Text = reader("RefDocDate").ToString
                ' Val reads the leading number, and non-numeric text gives 0. The result is
                ' rounded to two places, for example 1234.567 shows as 1234.57.
                TxtNet.Text = Math.Round(Val(reader("VoucherTotal").ToString), 2)
                LblCopyNo.Text = Val(reader("PrintCopyNo").ToString)
                UserOldNo = reader("UserID").ToString
                TxtInvoceNo.Text = reader("RefDocNo").ToString
                Call PostGaid(reader("UserID").ToString)
            End If
            reader.Close()
            ' The order matters here. FillGridAdju fills Tb and replaces TxtAccountNo with the
            ' first detail's ToAccID before FromAccountBalance reads it. SetThisFormPermissions
            ' needs LblCopyNo already set. PostDone reads the button states that
            ' SetThisFormPermissions has just set.
            Call FillGridAdju()
            Call FillData()
            Call SetThisFormPermissions()
            Call PostDone()
            Call FromAccountBalance()
            Call CountInstallPayment()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shows the current balance of TxtAccountNo formatted by Clsmain.GetDis. When GetBalanceAcc
    ''' returns True for that account under PermissionStringAcc, the figure is replaced with "***".
    ''' </summary>
    Function FromAccountBalance()
        Try
            LblBalance.Text = Clsmain.GetDis(Val(Clsmain.GetBalanceCurrent(TxtAccountNo.Text)))
            If Clsmain.GetBalanceAcc(TxtAccountNo.Text, PermissionStringAcc) = True Then
                LblBalance.Text = "***"
            End If
        Catch ex As Exception

        End Try
    End Function
    Private Sub FillGridAdju()
        Try
            ' The CASE turns PromissoryStats into a localized paid or unpaid caption in the
            ' BtnPayment column and adds a constant print caption in BtnPrintPay. The captions are
            ' passed as parameters, and If(..., "") gives each one a non-null value when GetMsg
            ' returns Nothing.
            Ad = New SqlDataAdapter("Select ID,VoucherID,ToAccID,CostCenterID,VoucherDescriptions,CheckNo,CheckDate,VoucherAmount,Case When PromissoryStats='True' then @VochPay else @VochNotPay End as BtnPayment,@Print as BtnPrintPay,PromissoryStats  from AllVouchersDetails where VoucherID =@VoucherID", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@VochPay", If(Clsmain.GetMsg("VochPay"), ""))
            Ad.SelectCommand.Parameters.AddWithValue("@VochNotPay", If(Clsmain.GetMsg("VochNotPay"), ""))
            Ad.SelectCommand.Parameters.AddWithValue("@Print", If(Clsmain.GetMsg("Print"), ""))
            Ad.SelectCommand.Parameters.AddWithValue("@VoucherID", TxtID.Text)
            ' The command builder derives insert, update and delete commands from the select, so
            ' changes in Tb can be written back through Ad.
            cmd = New SqlCommandBuilder(Ad)
            ' Cleared before Fill so rows from the previously shown voucher do not build up in the
            ' shared table.
            Tb.Clear()
            Ad.Fill(Tb)
            DGVINVOICE.DataSource = Tb
            ' This reads row 0. A voucher with no detail rows throws here, and the catch then
            ' leaves TxtInstallNo and CmbCostCenter unchanged.
            TxtAccountNo.Text = Tb.Rows(0)("ToAccID").ToString
            ' The installment count is the number of detail rows, so six rows show "6".
            TxtInstallNo.Text = Val(Tb.Rows.Count)
            CmbCostCenter.SelectedValue = Tb.Rows(0)("CostCenterID").ToString
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The payment cell is green when its caption equals the VochPay message and red otherwise.
    ''' Paid rows keep PromissoryStats read-only. Unpaid rows are editable only in browse mode
    ''' (BtnSave disabled) and read-only while a record is being edited. The test compares caption
    ''' text, so it depends on GetMsg returning the same string used in FillGridAdju.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If DGVINVOICE.Rows(e.RowIndex).Cells("BtnPayment").Value = Clsmain.GetMsg("VochPay") Then
                DGVINVOICE(DGVINVOICE.Columns("BtnPayment").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(192, 255, 192)
                DGVINVOICE(DGVINVOICE.Columns("PromissoryStats").Index, DGVINVOICE.Rows(e.RowIndex).Index).ReadOnly = True
            Else
                DGVINVOICE(DGVINVOICE.Columns("BtnPayment").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 129, 129)
                If BtnSave.Enabled = False Then
                    DGVINVOICE(DGVINVOICE.Columns("PromissoryStats").Index, DGVINVOICE.Rows(e.RowIndex).Index).ReadOnly = False
                Else
                    DGVINVOICE(DGVINVOICE.Columns("PromissoryStats").Index, DGVINVOICE.Rows(e.RowIndex).Index).ReadOnly = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The total comes from the grid rows, the paid count comes from the database, and unpaid is
    ''' the difference. For example, 10 rows with 4 paid gives 6 unpaid.
    ''' </summary>
    Sub CountInstallPayment()
        LblCountNo.Text = Val(DGVINVOICE.Rows.Count)
        LblPayCountNo.Text = Val(Clsmain.MaxAccount("Select Count(*) from	AllVouchersDetails where VoucherID=" & Val(TxtID.Text) & " and PromissoryStats='True'"))
        LblNotPayCountNo.Text = Val(LblCountNo.Text) - Val(LblPayCountNo.Text)
    End Sub
    ''' <summary>
    ''' Every record display goes through this routine.
    ''' </summary>
    Sub GetInvoiceShow()
        Try
            TxtID.Text = LisNo.SelectedValue
            Call LoadDispayInvoices()
            Call RecordCount()
            Call ArchiveFiles()
            ' BtnPayDone is shown only when CountRecord("1") returns a non-empty value.
            If CountRecord("1") = "" Then
                BtnPayDone.Visible = False
            Else
                BtnPayDone.Visible = True
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BTNFIRSTRECORD()
        ' A ComboBox rejects index 0 when it has no items. RecordCount disables First and Previous
        ' at the start of the list, so the button path is not reached there.
        LisNo.SelectedIndex = 0
        Call GetInvoiceShow()
    End Sub
    Private Sub BTNPREVIETRECORD()
        ' Previous and Next rely on RecordCount disabling them at the ends of the list, which
        ' keeps the index within 0 to Count-1.
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        Call GetInvoiceShow()
    End Sub
    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        Call GetInvoiceShow()
    End Sub
    Private Sub BTNLASTRECORD()
        ' With an empty list this sets -1, which clears the selection. GetInvoiceShow then finds
        ' no value, and RecordCount clears the form.
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        Call GetInvoiceShow()
    End Sub
    Private Sub BtnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrevious.Click
        Call BTNPREVIETRECORD()
    End Sub
    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        Call BTNNEXTRECORD()
    End Sub
    Private Sub BtnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLast.Click
        Call BTNLASTRECORD()
    End Sub
    ''' <summary>
    ''' Shows the position as a one-based "from n to m" text. For example, index 2 of 5 items shows
    ''' 3 of 5 with all four navigation buttons enabled. Index 0 leaves only Next and Last enabled,
    ''' and index 4 leaves only First and Previous. With no items the position is 0 and the form is
    ''' cleared.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim b1 As Boolean = False
            Dim b2 As Boolean = False
            Dim numRecords As Integer = LisNo.Items.Count
            Dim currentRecord As Integer = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") + currentRecord.ToString + Clsmain.GetMsg("ToN") + numRecords.ToString
            If LisNo.SelectedIndex > 0 Then
                b1 = True
            End If
            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then
                b2 = True
            End If
            BtnFirst.Enabled = b1
            BtnPrevious.Enabled = b1
            BtnNext.Enabled = b2
            BtnLast.Enabled = b2
            If numRecords = 0 Then
                CLEARDATA()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFirst.Click
        Call BTNFIRSTRECORD()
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
    ''' Each function key runs its toolbar action only while the matching button is enabled, so the
    ''' keyboard follows the same mode and permission rules as the buttons.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                Call DELETERECORDmESSGE()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                Call NEWRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                Call BTNUNDORECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F7 Then
            If BtnFind.Enabled = True Then
                Call BTNFINDRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                Call BTNEDITRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                Call BTNSAVEANDUPDATERECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F11 Then
            If BtnArchive.Enabled = True Then
                Call BTNARCHIVERECORED()
            Else
                Exit Function
            End If
        End If
    End Function
    ''' <summary>
    ''' Browse mode. Every button except Save and Undo is first enabled, and SetThisFormPermissions
    ''' then narrows that set, so it must run after the blanket enabling. Text boxes and combos are
    ''' disabled across all nested containers.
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
        BtnArchive.Enabled = True
        Call EnableFalseTextBox(Me)
        Call BTNCONTRALTRUE()
        Call g.GetValType("NS")
        Call SetThisFormPermissions()
        TxtTime.Enabled = False
        TxtEntryNo.ReadOnly = True
        DGVINVOICE.Columns("VoucherAmount").ReadOnly = True
        DGVINVOICE.Columns("CheckDate").ReadOnly = True
        DGVINVOICE.Columns("VoucherDescriptions").ReadOnly = True
    End Sub
    ''' <summary>
    ''' Edit mode. Only Save and Undo stay enabled, the input controls and grid value columns are
    ''' unlocked, and navigation is disabled so the record cannot change while it is being edited.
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
        BtnArchive.Enabled = False
        Call EnableTrueTextBox(Me)
        Call BTNCONTRALFALSE()
        Call g.GetValType("")
        ' NEWRECORD makes the entry number writable before calling this. Without permission 705
        ' that is undone here.
        If ClsPer.HasPermission(PermissionString, 705) = "False" Then
            TxtEntryNo.ReadOnly = True
        End If
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 706)
        TxtTime.Enabled = False
        ' When a point-of-sale cost center is configured, the combo is locked to it. The value is
        ' assigned only while X is False, as NEWRECORD leaves it, so a selection already in place
        ' is otherwise kept.
        If Not CostCenterPosID = "0" Then
            If X = False Then
                CmbCostCenter.SelectedValue = CostCenterPosID
            End If
            CmbCostCenter.Enabled = False
        Else
            If X = False Then
                CmbCostCenter.SelectedValue = 0
            End If
        End If
        DGVINVOICE.Columns("VoucherAmount").ReadOnly = False
        DGVINVOICE.Columns("CheckDate").ReadOnly = False
        DGVINVOICE.Columns("VoucherDescriptions").ReadOnly = False
    End Sub
    ''' <summary>
    ''' The recursion runs before the type checks, so controls inside panels and group boxes are
    ''' reached as well as the form's direct children.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                DirectCast(ctrl, TextBox).Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                DirectCast(ctrl, ComboBox).Enabled = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' This mirrors EnableFalseTextBox, with the same depth-first walk through nested containers.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                DirectCast(ctrl, TextBox).Enabled = True
            End If
            If TypeOf ctrl Is ComboBox Then
                DirectCast(ctrl, ComboBox).Enabled = True
            End If
        Next
    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Call NEWRECORD()
    End Sub
    Private Sub BtnSave_KeyUp(sender As Object, e As KeyEventArgs) Handles BtnSave.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Pressing Enter on Save moves focus to New, ready for the next record.
                BtnNew.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' The security label reflects the most powerful action still available. Delete enabled gives
    ''' the low level in pink, otherwise Edit enabled gives the mid level in khaki, otherwise the
    ''' high level. It reads button states, so it must run after SetThisFormPermissions.
    ''' </summary>
    Sub PostDone()
        LblGaidNo.Text = "0"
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
    ''' The window title shows the user name of the given user ID only when an entry number is
    ''' present. LblUserNo is set in either case.
    ''' </summary>
    Sub PostGaid(ByVal UserIDR As String)
        Try
            If Not TxtEntryNo.Text = "" Then
                Me.Text = Clsmain.GetMsg("PromissoryVouchers") + " | " + Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
            End If
            LblUserNo.Text = UserIDR
        Catch ex As Exception
        End Try
    End Sub
    Private Sub NEWRECORD()
        Try
            ' X is reset first so that BtnEnableFalse applies the default cost center.
            X = False
            CLEARDATA()
            Tb.Clear()
            ' The VoucherID comes from Clsmain.MaxRecord2 over the whole table. The VoucherCode
            ' comes from MaxRecord8, limited to this branch, financial year and FrmValueVoucher 3.
            TxtID.Text = Clsmain.MaxRecord2("AllVouchers", "VoucherID")
            TxtEntryNo.Text = Clsmain.MaxRecord8("AllVouchers", "VoucherCode", "BranchID", BranchID, "FinancialID", FinancialID, "FrmValueVoucher", CStr(3))
            TxtEntryNo.ReadOnly = False
            TxtTime.Text = Format(Now, ("HH:mm"))
            DTInvoice.Text = Format(Now, ("yyyy/MM/dd"))
            Call BtnEnableFalse()
            TxtID.Focus()
            TxtEntryNo.SelectAll()
            DtStartInstall.Text = Format(Now, ("yyyy/MM/dd"))
            Call PostGaid(UserLoginID)
            ' This has its own Try because an empty account list rejects index 0. That failure
            ' then does not skip anything in the outer block.
            Try
                CmbAccountName.SelectedIndex = 0
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Only the form's direct children are blanked here, unlike the recursive enable routines.
    ''' TxtAccountNo is reset explicitly, and the numeric labels are set to 0.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
        Next
        TxtAccountNo.Text = ""
        LblBalance.Text = 0
        LblID.Text = 0
        LblCountNo.Text = 0
        LblCopyNo.Text = 0
        LblPayCountNo.Text = 0
        LblNotPayCountNo.Text = 0
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Call BTNSAVEANDUPDATERECORD()
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()
        ' SaveRecord runs only when Validations returns True.
        If Validations() = True Then
            Call SaveRecord()
        End If
    End Sub
    Private Sub DELETERECORDmESSGE()
        ' The grid and counts are reloaded from the database first, so the paid check uses current
        ' data. Any paid installment blocks the deletion.
        If TxtID.Text <> "" Then
            Call FillGridAdju()
            Call CountInstallPayment()
            If Not (Val(LblPayCountNo.Text) = 0) Then
                MessageBox.Show(Clsmain.GetMsg("DeletePromissTransfer"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
            Dim xx As String = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If xx = vbYes Then
                ' Users without permission 581 must pass the PIN dialog, and a P value of 0
                ' cancels the delete.
                If Not ClsPer.HasPermission(PermissionString, 581) Then
                    Dim FrmConPwd = New Classes.FrmConfimPasswordPIN
                    FrmConPwd.ShowDialog()
                    If FrmConPwd.P = 0 Then
                        Exit Sub
                    End If
                End If
                Call DeleteRecord()
            Else
                Exit Sub
            End If
        Else
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Call DELETERECORDmESSGE()
    End Sub
    ''' <summary>
    ''' Runs the Delete_Vouchaers stored procedure for TxtID inside a transaction and commits it. It
    ''' then logs the deletion through SaveAllTransferDoc with the entry number, net total, grid row
    ''' count and date, reloads LisNo and moves to the last record.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim i As Integer
        Dim Tran As SqlTransaction
        Dim con As SqlConnection
        con = New SqlConnection
        con.ConnectionString = SqlConstring
        con.Open()
        Dim m As SqlCommand
        m = New SqlCommand
        m.Connection = con
        Tran = con.BeginTransaction
        m.Transaction = Tran
        m.CommandType = CommandType.StoredProcedure
        Try
            m.Parameters.Clear()
            m.CommandText = "Delete_Vouchaers"
            m.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' CInt fails on an empty or non-numeric ID, which sends control to the rollback branch
            ' before anything runs.
            m.Parameters(0).Value = CInt(TxtID.Text)
            i = m.ExecuteNonQuery
            Tran.Commit()
            Call Clsmain.SaveAllTransferDoc("حذف سند أمر", 217, 2, TxtEntryNo.Text, BranchID, Clsmain.GetDisNo(TxtNet.Text), 0, DGVINVOICE.Rows.Count, 0, DTInvoice.Text, "")
            Clsmain.FILLCOMBOBOXUSER8("AllVouchers", "VoucherCode", "VoucherID", "BranchID", BranchID, "FrmValueVoucher", "3", LisNo, "", PermissionString)
            Call BTNLASTRECORD()
            Beep()
        Catch ex As Exception
            Tran.Rollback()
        End Try
        ' Reached on both the success and the failure path, so the command and connection are
        ' always released.
        m.Dispose()
        con.Close()
    End Sub
End Class
