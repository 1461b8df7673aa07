' Handles loading, navigating, locking and deleting saved payment vouchers on the voucher form.
' LisNo holds the voucher list, and its selected value drives GetInvoiceShow, which runs
' LoadDispayInvoices, then RecordCount, then ArchiveFiles. LoadDispayInvoices reads the header row
' from AllVouchers, and FillGridAdju reads the first row from AllVouchersDetails. Button states
' are then narrowed in layers: first permission codes, then the posting window and posted state,
' and finally the archive flag. BTNENABLEDTRUE and BtnEnableFalse switch between browse and edit
' modes. DeleteRecord removes the voucher and its journal lines in one transaction.
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Resources
Imports System
Imports System.Data.SqlClient
Partial Public Class FrmPaymentVouchers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after the record is loaded and the permissions are applied, so when FYear is set it
    ''' overrides them and leaves only viewing, printing and navigation possible.
    ''' </summary>
    Public Sub ArchiveFiles()
        If FYear Then
            Me.BtnUndo.Enabled = False
            Me.BtnSave.Enabled = False
            Me.BtnNew.Enabled = False
            Me.BtnEdit.Enabled = False
            Me.BtnDelete.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Each toolbar button is enabled only if PermissionString holds its permission code, so
    ''' anything enabled earlier is narrowed again here.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Me.BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 207)
        Me.BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 208)
        Me.BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 209)
        Me.BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 210)
        Me.BtnArchive.Enabled = ClsPer.HasPermission(PermissionString, 698)
        Me.BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 77)
        ' A voucher that has already been printed (LblCopyNo above zero) can be reprinted only
        ' with code 789. LblCopyNo must therefore be loaded before this runs.
        If ClsPer.HasPermission(PermissionString, 789) = False Then
            If Val(Me.LblCopyNo.Text) > 0 Then
                Me.BtnPrint.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stores the two arguments in the form fields adjuR and DocNoR. No value is returned.
    ''' </summary>
    Public Function GetTypeAddj(ByVal Addj As String, DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
    End Function
    ''' <summary>
    ''' Fills the form from the voucher whose VoucherID is in TxtID, limited to the current branch
    ''' and financial year. Errors are caught and ignored, so a failure partway leaves the fields
    ''' that were already set.
    ''' </summary>
    Private Sub LoadDispayInvoices()
        Try
            Dim MsgNoV As String = ""
            Dim ConnectionSer As New SqlClient.SqlConnection
            ConnectionSer.ConnectionString = SqlConstring
            ConnectionSer.Open()
            Dim Command As New SqlClient.SqlCommand
            Command.Connection = ConnectionSer
            Dim Rdr As SqlDataReader
            Dim M As Short = 0


            ' FrmValueVoucher=0 restricts the query to this form's kind of voucher. The same
            ' filter is used when NEWRECORD numbers a voucher and when the list is refilled after
            ' a delete.
            Command.CommandText = "Select * from AllVouchers where BranchID=@BranchID and FinancialID=@FinancialID and FrmValueVoucher=0 and VoucherID=@VoucherID"
            Command.Parameters.AddWithValue("@BranchID", BranchID)
            Command.Parameters.AddWithValue("@FinancialID", FinancialID)
            Command.Parameters.AddWithValue("@VoucherID", TxtID.Text)
            Rdr = Command.ExecuteReader
            If Rdr.Read Then
                LblID.Text = Rdr("VoucherID").ToString
                TxtID.Text = Rdr("VoucherID").ToString
                TxtEntryNo.Text = Rdr("VoucherCode").ToString
                TxtTime.Text = Rdr("DateVoucher").ToString


                Me.CmbAccountName.SelectedValue = Rdr("FromAccID").ToString
                Me.CmbAccountNameD.SelectedValue = Rdr("FromAccID").ToString
                FromAccountBalance()
                TxtNote.Text = Rdr("VoucherDetails").ToString
                ' TxtNet gets the header total rounded to a whole number here. FillGridAdju below
                ' overwrites it with the detail amount rounded to 2 decimals.
                TxtNet.Text = Math.Round(Val(Rdr("VoucherTotal").ToString))
                DTInvoice.Text = Rdr("DateGr").ToString
                DTSalesman.Text = Rdr("RefDocDate").ToString
                LblCopyNo.Text = Val(Rdr("PrintCopyNo").ToString)
                UserOldNo = Rdr("UserID").ToString
                PostGaid(Rdr("UserID").ToString)
            End If
            ' The reader must be closed before FillGridAdju and the balance lookups run. The order
            ' of the calls that follow matters: permissions first, then PostDone, which can only
            ' disable edit and delete further.
            Rdr.Close()
            FillGridAdju()
            SetThisFormPermissions()

            ' If PostDone ran before SetThisFormPermissions, the permission step could re-enable
            ' edit and delete on a voucher that is locked or outside the posting window.
            PostDone()

            FromAccountBalance()

        Catch EX As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Only the first detail row is shown, even if the voucher has several. Ad and cmd are
    ''' form-level fields, so the adapter and its builder remain available after this method
    ''' returns.
    ''' </summary>
    Private Sub FillGridAdju()
        Dim tab As New DataTable
        Ad = New SqlDataAdapter("Select [ID], [ToAccID], [TypeDoc], [VoucherAmount],BankID,CheckNo,CheckDate,CostCenterID,PerTaxExp,TaxAmountExp,InvoiceNo,TaxNo from AllVouchersDetails where VoucherID = @VoucherID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@VoucherID", TxtID.Text)
        ' The command builder attached to Ad can generate insert, update and delete commands from
        ' this single-table select.
        cmd = New SqlCommandBuilder(Ad)
        tab.Clear()
        Ad.Fill(tab)

        ' If no detail row exists, the detail fields keep their previous contents and the account
        ' balance is not refreshed.
        If tab.Rows.Count > 0 Then
            Me.TxtIDDe.Text = tab.Rows(0)("ID").ToString
            Me.TxtAccountNo.Text = tab.Rows(0)("ToAccID").ToString
            Me.TxtNet.Text = Math.Round(Val(tab.Rows(0)("VoucherAmount").ToString), 2)
            Me.TxtNetTax.Text = Math.Round(Val(tab.Rows(0)("TaxAmountExp").ToString), 2)
            Me.TxtPerTax.Text = Math.Round(Val(tab.Rows(0)("PerTaxExp").ToString), 2)
            Me.CmbType.SelectedValue = tab.Rows(0)("TypeDoc").ToString

            ' An empty BankID leaves the bank combo as it was. Otherwise the stored text is
            ' converted implicitly and used as a list position, not as a value.
            If tab.Rows(0)("BankID").ToString <> "" Then

                Me.CmbBank.SelectedIndex = tab.Rows(0)("BankID").ToString
            End If
            Me.TxtCheckNo.Text = tab.Rows(0)("CheckNo").ToString
            Me.DtCheck.Text = tab.Rows(0)("CheckDate").ToString
            Me.TxtInvoceNo.Text = tab.Rows(0)("InvoiceNo").ToString
            Me.CmbCostCenter.SelectedValue = tab.Rows(0)("CostCenterID").ToString
            If Val(Me.TxtNetTax.Text) > 0 Then Me.ChAddTax.Checked = True Else Me.ChAddTax.Checked = False
            Me.TxtTaxNo.Text = tab.Rows(0)("TaxNo").ToString

            GetBalanceAcc()

        End If
    End Sub
    ''' <summary>
    ''' Shows the current balance of TxtAccountNo, clearing any earlier mask first. If
    ''' ClsMain.GetBalanceAcc returns true for this account and PermissionStringAcc, the box is
    ''' masked with '*' so the figure is hidden.
    ''' </summary>
    Public Sub GetBalanceAcc()
        Try
            Me.TxtBalanceFrom.PasswordChar = (vbNullString)
            Me.TxtBalanceFrom.Text = ClsMain.GetDis(Val(ClsMain.GetBalanceCurrent(Me.TxtAccountNo.Text)))
            ' The mask is cleared at the top of the method so that a hidden balance from the
            ' previous account does not carry over.
            If ClsMain.GetBalanceAcc(Me.TxtAccountNo.Text, PermissionStringAcc) Then
                Me.TxtBalanceFrom.PasswordChar = "*"
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Common entry point for every navigation button: the list's selected value becomes the
    ''' voucher ID to load.
    ''' </summary>
    Public Sub GetInvoiceShow()

        Try

            TxtID.Text = LisNo.SelectedValue

            LoadDispayInvoices()
            RecordCount()
            ' Called last so the archive lock wins over the states set by permissions and posting.
            ArchiveFiles()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        GetInvoiceShow()
    End Sub
    Private Sub BTNPREVIETRECORD()
        ' RecordCount disables Previous at index 0, so pressing the button cannot move the index
        ' below zero.
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNLASTRECORD()
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetInvoiceShow()
    End Sub
    Private Sub BtnPrevious_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()
    End Sub
    Private Sub BtnNext_Click(sender As System.Object, e As System.EventArgs) Handles BtnNext.Click
        BTNNEXTRECORD()
    End Sub
    Private Sub BtnLast_Click(sender As System.Object, e As System.EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()
    End Sub
    ''' <summary>
    ''' Builds the position label and enables the navigation buttons from the list index. With 5
    ''' items and index 0: cursor is 1, fBack is False and fForward is True, so First and Previous
    ''' are disabled and Next and Last are enabled.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim recCount As Integer
            Dim cursor As Integer
            Dim fBack As Boolean = False
            Dim fForward As Boolean = False
            recCount = LisNo.Items.Count
            cursor = LisNo.SelectedIndex + 1
            ' The label text comes from the FromN and ToN messages joined with the 1-based
            ' position and the total count.
            RECORDSLABEL.Text = ClsMain.GetMsg("FromN") & cursor.ToString & ClsMain.GetMsg("ToN") & recCount.ToString
            If LisNo.SelectedIndex > 0 Then
                fBack = True
            End If
            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then
                fForward = True
            End If

            BtnFirst.Enabled = fBack
            BtnPrevious.Enabled = fBack
            BtnNext.Enabled = fForward
            BtnLast.Enabled = fForward
            ' An empty list gives cursor 0 and disables all four navigation buttons, and the form
            ' is then cleared.
            If recCount = 0 Then
                Call CLEARDATA()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnFirst_Click(sender As System.Object, e As System.EventArgs) Handles BtnFirst.Click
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
    ''' Function keys trigger the same actions as the toolbar buttons, but only while the matching
    ''' button is enabled, so a key for a disabled action is ignored.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                Call DELETERECORDmESSGE()
            Else : Exit Function
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                Call NEWRECORD()
            Else : Exit Function
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                Call BTNUNDORECORD()
            Else : Exit Function
            End If
        End If
        If keyData = Keys.F7 Then
            If BtnFind.Enabled = True Then
                Call BTNFINDRECORD()
            Else : Exit Function
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                Call BTNEDITRECORD()
            Else : Exit Function
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            Else : Exit Function
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                Call BTNSAVEANDUPDATERECORD()

            Else : Exit Function
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else : Exit Function

            End If
        End If
        If keyData = Keys.F11 Then
            If BtnArchive.Enabled = True Then
                Call BTNARCHIVERECORED()
            Else : Exit Function
            End If
        End If
    End Function
    ''' <summary>
    ''' Browse mode: Save and Undo are off, the other buttons are on, and every text box and combo
    ''' box is locked.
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
        BtnArchive.Enabled = True
        EnableFalseTextBox(Me)
        BTNCONTRALTRUE()
        g.GetValType("NS")
        ' Runs after the buttons are turned on so that the permission codes can switch them back
        ' off.
        SetThisFormPermissions()
        Me.DataGridView2.Visible = False
        Me.TxtTime.Enabled = False
        Me.TxtEntryNo.ReadOnly = True
        Me.Panel1.Enabled = False
    End Sub
    ''' <summary>
    ''' Edit mode: the reverse of BTNENABLEDTRUE. Inputs are unlocked and navigation is disabled so
    ''' the record cannot change while it is being edited.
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
        BtnArchive.Enabled = False
        Call EnableTrueTextBox(Me)
        Call BTNCONTRALFALSE()
        g.GetValType("")
        If ClsPer.HasPermission(PermissionString, 699) = CBool("False") Then Me.TxtEntryNo.ReadOnly = True
        Me.DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 700)
        Me.TxtTime.Enabled = False
        Me.Panel1.Enabled = True
        ' When a fixed CostCenterPosID is set, the cost center is locked to it. X is cleared by
        ' NEWRECORD, so a new voucher gets the default cost center, while a record loaded with X
        ' set keeps its own value.
        If CostCenterPosID <> "0" Then
            If Not X Then
                Me.CmbCostCenter.SelectedValue = CostCenterPosID
            End If
            Me.CmbCostCenter.Enabled = False
            Me.BtnBrowseAcc.Enabled = False
        Else
            If Not X Then
                Me.CmbCostCenter.SelectedValue = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Recurses into every child first, so text boxes and combos inside panels and group boxes are
    ''' reached at any depth.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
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
    Public Sub EnableTrueTextBox(ByVal root As Control)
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
    Private Sub BtnNew_Click(sender As System.Object, e As System.EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub
    ''' <summary>
    ''' Pressing Enter on Save moves focus to New, ready for the next voucher.
    ''' </summary>
    Private Sub BtnSave_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles BtnSave.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnNew.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Sets how locked the loaded voucher is, both from its age and from whether it is posted, and
    ''' shows the result as a colored label.
    ''' </summary>
    Public Sub PostDone()

        LblCountNo.Text = 2

        Dim MovePoostDate As String
        Dim EEDate As String
        MovePoostDate = Format(Now(), "yyyy/MM/dd")
        ' The voucher date plus PostDayNo days gives the last day edits are allowed. For example,
        ' with PostDayNo 5, a voucher dated 6 days ago gives a limit that falls before today, so
        ' edit and delete are disabled. Both dates are compared as formatted text.
        EEDate = Format(DateAdd(DateInterval.Day, CInt(PostDayNo), CDate(DTInvoice.Text)), "yyy/MM/dd")
        If MovePoostDate > EEDate Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
        ' A voucher that ClsMain.DocmentPost reports as posted under type 14 is locked, unless the
        ' user holds code 342.
        If ClsPer.HasPermission(PermissionString, 342) = False Then
            If ClsMain.DocmentPost(BranchID, FinancialID, TxtEntryNo.Text, 14) <> 0 Then
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
            End If
        End If
        ' Delete enabled shows LewSe on pink; only edit enabled shows MidSe on khaki; neither
        ' enabled shows HiSe on green-yellow.
        If BtnDelete.Enabled = True Then
            LblSecurityInNo.Text = (ClsMain.GetMsg("LewSe"))
            LblSecurityInNo.BackColor = Color.Pink
        Else
            If BtnEdit.Enabled = True Then
                LblSecurityInNo.Text = (ClsMain.GetMsg("MidSe"))
                LblSecurityInNo.BackColor = Color.Khaki
            Else
                LblSecurityInNo.Text = (ClsMain.GetMsg("HiSe"))
                LblSecurityInNo.BackColor = Color.GreenYellow
            End If
        End If
    End Sub

    ''' <summary>
    ''' Puts the posting state and the user's name in the window title. Nothing happens when
    ''' TxtEntryNo is empty.
    ''' </summary>
    Public Sub PostGaid(ByVal UserIDR As String)
        Try

            If TxtEntryNo.Text <> "" Then
                Dim invoce As String = ClsMain.DocmentPost(BranchID, FinancialID, TxtEntryNo.Text, 14)
                ' The text result is compared with 0 numerically. A nonzero value is the posting
                ' reference, and only then can BtnBrowseGaid open it.
                If invoce <> 0 Then
                    Me.Text = ClsMain.GetMsg("VochersPayment") + " | " + ClsMain.GetMsg("PostVochers") + " : " + invoce + " | " + ClsMain.GetMsg("UserName") + " : " & ClsMain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    Me.BtnBrowseGaid.Enabled = True
                Else
                    Me.Text = (ClsMain.GetMsg("VochersPayment") & " | " + ClsMain.GetMsg("NotPostVochers") & " | " + ClsMain.GetMsg("UserName") & " : " & ClsMain.GetEnter4("UsersData", "UserName", "UserID", UserIDR))
                    Me.BtnBrowseGaid.Enabled = False
                End If
                LblGaidNo.Text = invoce
                LblUserNo.Text = UserIDR
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Prepares a blank voucher: it clears the form, gets a new ID and entry code from ClsMain,
    ''' sets today's date and time, and switches to edit mode.
    ''' </summary>
    Private Sub NEWRECORD()
        Try
            X = False
            CLEARDATA()
            Tb.Clear()
            ' VoucherID is taken over the whole AllVouchers table, while VoucherCode is scoped to
            ' branch, financial year and FrmValueVoucher 0.
            TxtID.Text = ClsMain.MaxRecord2("AllVouchers", "VoucherID")
            TxtEntryNo.Text = ClsMain.MaxRecord8("AllVouchers", "VoucherCode", "BranchID", BranchID, "FinancialID", FinancialID, "FrmValueVoucher", 0)

            TxtEntryNo.ReadOnly = False
            TxtTime.Text = Format(Now(), "HH:mm")
            DTInvoice.Text = Format(Now(), "yyyy/MM/dd")
            DtCheck.Text = Format(Now(), "yyyy/MM/dd")
            BtnEnableFalse()

            Me.CmbType.SelectedValue = 1
            Me.TxtBalanceFrom.Text = 0

            TxtID.Focus()
            TxtEntryNo.SelectAll()
            ' Has its own Try so that an empty account list, where index 0 throws, does not stop
            ' the remaining defaults from being set.
            Try
                Me.CmbAccountName.SelectedIndex = 0
                CmbAccountNameD.SelectedValue = CmbAccountName.SelectedValue
            Catch ex As Exception

            End Try
            Me.TxtInvoceNo.Text = ""
            Me.ChAddTax.Checked = False
            PostGaid(UserLoginID)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Only text boxes and combos placed directly on the form are cleared by the loop. Controls
    ''' nested in containers are reset only when named below, and the counter labels go back to 0.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
        Next
        CmbAccountName.Text = ""
        TxtAccountNo.Text = ""
        Me.TxtCheckNo.Text = ""

        LblID.Text = 0
        LblCountNo.Text = 0
        LblCopyNo.Text = 0
        LblBalance.Text = 0
    End Sub
    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' The record is not saved when Validations returns False.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = False Then
            Exit Sub
        End If
        SaveRecord()
    End Sub
    Private Sub DELETERECORDmESSGE()
        If TxtID.Text <> "" Then
            Dim A As String = System.Windows.Forms.MessageBox.Show(ClsMain.GetMsg("DeleteDocN"), ClsMain.GetMsg("HeaderRepN"),
            MessageBoxButtons.YesNo, MessageBoxIcon.Question,
            MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            ' 6 is DialogResult.Yes. Any other answer cancels.
            If A = 6 Then
                ' Users without code 581 must also pass the PIN dialog. A P value of 0 from that
                ' dialog aborts the delete.
                If ClsPer.HasPermission(PermissionString, 581) = False Then
                    Dim F As New Classes.FrmConfimPasswordPIN
                    F.ShowDialog()
                    If F.P = 0 Then
                        Exit Sub
                    End If
                End If
                DeleteRecord()
            Else
                Exit Sub

            End If
        Else
            System.Windows.Forms.MessageBox.Show(ClsMain.GetMsg("SelectDeleteDocN"), ClsMain.GetMsg("HeaderRepN"))
        End If
    End Sub
    Private Sub BtnDelete_Click(sender As System.Object, e As System.EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
    ''' <summary>
    ''' Deletes the voucher and its journal movement. ACI is the MoveID of the entry with this
    ''' document number and type 14, and YY decides whether the whole movement or only this
    ''' document's lines are removed.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim ACI As String = ClsMain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtEntryNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 14).ToString
        Dim YY As String = ClsMain.GetCountGaid(ACI, BranchID, FinancialID, TxtEntryNo.Text, 14)
        Dim ConnectionSequelDelete As New SqlClient.SqlConnection
        ConnectionSequelDelete.ConnectionString = SqlConstring
        ConnectionSequelDelete.Open()
        Dim CmdDelete As New SqlClient.SqlCommand
        Dim RowsAffected As Integer
        Dim tran As SqlTransaction
        CmdDelete.Connection = ConnectionSequelDelete
        ' The voucher delete and the journal delete share one transaction, so either both are
        ' applied or neither is.
        tran = ConnectionSequelDelete.BeginTransaction
        CmdDelete.Transaction = tran
        CmdDelete.CommandType = CommandType.StoredProcedure
        Try
            CmdDelete.Parameters.Clear()
            CmdDelete.CommandText = "Delete_Vouchaers"
            CmdDelete.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmdDelete.Parameters(0).Value = CInt(TxtID.Text)
            RowsAffected = CmdDelete.ExecuteNonQuery()
            ' With no linked movement (empty ACI) only the voucher is deleted. When YY is "0" the
            ' whole movement goes; otherwise only the lines for this DocNo and type 14 are
            ' removed.
            If ACI <> "" Then
                If YY = "0" Then
                    CmdDelete.Parameters.Clear()
                    CmdDelete.CommandText = "Delete_MoveGaid"
                    CmdDelete.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    CmdDelete.Parameters(0).Value = CInt(ACI)
                    RowsAffected = CmdDelete.ExecuteNonQuery()
                Else
                    CmdDelete.Parameters.Clear()
                    CmdDelete.CommandText = "Delete_MoveGaidDetail"
                    CmdDelete.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    CmdDelete.Parameters.Add("@DocNo ", SqlDbType.Int).Direction = ParameterDirection.Input
                    CmdDelete.Parameters.Add("@GT ", SqlDbType.Int).Direction = ParameterDirection.Input
                    CmdDelete.Parameters(0).Value = CInt(ACI)
                    CmdDelete.Parameters(1).Value = TxtEntryNo.Text
                    CmdDelete.Parameters(2).Value = 14
                    RowsAffected = CmdDelete.ExecuteNonQuery()
                End If

            End If
            tran.Commit()
            ' When only some lines were removed, the movement's debit and credit totals are
            ' recalculated. This runs after the commit, outside the transaction.
            If ACI <> "" Then
                If YY <> "0" Then
                    ClsPoAcc.UPDATERECORDGAIDDEBITORCREDIT(ACI)
                End If
            End If

            ' Logs the deletion with the voucher number and net amount, refills LisNo, and moves
            ' to the last voucher so the form never shows the deleted one.
            ClsMain.SaveAllTransferDoc("حذف سند صرف", 32, 2, TxtEntryNo.Text, BranchID, ClsMain.GetDisNo(TxtNet.Text), 0, 2, 0, DTInvoice.Text, "")
            ClsMain.FILLCOMBOBOXVOUVHAERSUSER8("AllVouchers", "VoucherCode", "VoucherID", "BranchID", BranchID, "FrmValueVoucher", "0", Me.LisNo, "", PermissionString)
            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
            ' Any failure before the commit undoes both deletes together.
            tran.Rollback()
        End Try
        CmdDelete.Dispose()
        ConnectionSequelDelete.Close()
    End Sub

End Class
