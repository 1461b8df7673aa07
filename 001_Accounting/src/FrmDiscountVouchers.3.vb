' Drives the discount-voucher form: it switches the form between browse mode and edit mode, sets
' up new records, and deletes saved ones. Browse mode is BTNENABLEDTRUE followed by
' SetThisFormPermissions. Edit mode is BtnEnableFalse. NEWRECORD clears the form, numbers the new
' voucher, enters edit mode and refreshes the title through PostGaid. DeleteRecord removes the
' voucher and its journal movement inside one SQL transaction. Voucher rows carry FrmValueVoucher
' 2, and document type 17 is used in every journal lookup here.
Imports System.Data.SqlClient

Partial Public Class FrmDiscountVouchers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after buttons have been switched on, so a missing permission turns a button back off.
    ''' Once a copy has been printed (LblCopyNo above 0), printing again needs permission 791 as
    ''' well.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim permissions As Classes.ClsPermissions = New Classes.ClsPermissions()
        BtnNew.Enabled = permissions.HasPermission(PermissionString, 314)
        BtnEdit.Enabled = permissions.HasPermission(PermissionString, 315)
        BtnDelete.Enabled = permissions.HasPermission(PermissionString, 316)
        BtnPrint.Enabled = permissions.HasPermission(PermissionString, 317)
        BtnArchive.Enabled = permissions.HasPermission(PermissionString, 695)
        BtnFind.Enabled = permissions.HasPermission(PermissionString, 318)
        '-----------------------------------------------------------
        If Not permissions.HasPermission(PermissionString, 791) Then
            If Val(LblCopyNo.Text) > 0 Then BtnPrint.Enabled = False
        End If
        '-----------------------------------------------------------
    End Sub
    ''' <summary>
    ''' Stores both arguments in the form fields adjuR and DocNoR for other code to read, and
    ''' returns nothing.
    ''' </summary>
    Public Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
    End Function
    ''' <summary>
    ''' Maps function keys to toolbar actions, and each key acts only while its button is enabled.
    ''' Keyboard shortcuts therefore follow the same mode and permission rules as the buttons.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If (keyData = Keys.F8) Then
            If BtnDelete.Enabled = True Then
                DELETERECORDmESSGE()
            End If
        End If
        If (keyData = Keys.F2) Then
            If BtnNew.Enabled = True Then
                NEWRECORD()
            End If
        End If
        If (keyData = Keys.F6) Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            End If
        End If
        If (keyData = Keys.F7) Then
            If BtnFind.Enabled = True Then
                BTNFINDRECORD()
            End If
        End If
        If (keyData = Keys.F3) Then
            If BtnEdit.Enabled = True Then
                BTNEDITRECORD()
            End If
        End If
        If (keyData = Keys.F4) Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            End If
        End If
        If (keyData = Keys.F5) Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            End If
        End If
        If (keyData = Keys.Escape) Then
            If BtnExit.Enabled = True Then
                Me.Close()
            End If
        End If
        If (keyData = Keys.F11) Then
            If BtnArchive.Enabled = True Then
                BTNARCHIVERECORED()
            End If
        End If
    End Function
    ''' <summary>
    ''' Puts the form into browse mode by enabling every action and then locking the inputs.
    ''' SetThisFormPermissions must run after the blanket enables, because it is what disables the
    ''' buttons the user lacks rights to.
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
        EnableFalseTextBox(Me)
        BTNCONTRALTRUE()
        g.GetValType("NS")
        SetThisFormPermissions()
        TxtTime.Enabled = False
        TxtEntryNo.ReadOnly = True
        Panel2.Enabled = False
        BtnBrowseAcc.Enabled = False
        BtnBrowse.Enabled = False
    End Sub
    ''' <summary>
    ''' Puts the form into edit mode: only Save and Undo stay active, and the inputs become
    ''' editable. Changing the invoice date needs permission 697.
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
        BtnArchive.Enabled = False
        EnableTrueTextBox(Me)
        BTNCONTRALFALSE()
        g.GetValType("")
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 697)
        '----------------------------
        TxtTime.Enabled = False
        '----------------------------
        Panel2.Enabled = True
        ' When the user is tied to a salesman (SalesmanPosID is not "0"), that salesman is
        ' preselected and locked.
        If BtnSave.Enabled = True Then
            If SalesmanPosID <> "0" Then
                CmbNameSalesman.SelectedValue = SalesmanPosID
                CmbNameSalesman.Enabled = False
            End If
        End If
        '-------------------------------------------------------------
        If CostCenterPosID <> "0" Then
            If Not X Then
                CmbCostCenter.SelectedValue = CostCenterPosID
            End If
            CmbCostCenter.Enabled = False
            BtnBrowseAcc.Enabled = False ' ----------------------- pos
        Else
            If Not X Then
                CmbCostCenter.SelectedValue = 0
            End If
        End If
        '-------------------------------------------------------------
    End Sub
    ''' <summary>
    ''' Recursive, so text boxes and combo boxes nested inside panels or group boxes are reached
    ''' too.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each t As Control In root.Controls
            EnableFalseTextBox(t)
            If TypeOf t Is TextBox Then CType(t, TextBox).Enabled = False
            If TypeOf t Is ComboBox Then CType(t, ComboBox).Enabled = False
        Next
    End Sub
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each t As Control In root.Controls
            EnableTrueTextBox(t)
            If TypeOf t Is TextBox Then CType(t, TextBox).Enabled = True
            If TypeOf t Is ComboBox Then CType(t, ComboBox).Enabled = True
        Next
    End Sub
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        NEWRECORD()
    End Sub

    ''' <summary>
    ''' Sets the lock level for a loaded voucher. Edit and Delete are switched off when the date
    ''' window has passed, or when the voucher already has a journal posting and the user lacks
    ''' permission 342. The label then shows the strongest remaining right: pink if Delete is still
    ''' enabled, khaki if only Edit is, green otherwise.
    ''' </summary>
    Public Sub PostDone()
        LblCountNo.Text = 2
        '---------------------------------
        Dim DateNowR = Format(Now, "yyyy/MM/dd")
        ' The invoice date plus PostDayNo days gives the last day the voucher can be changed. Both
        ' dates are formatted and then compared as text.
        Dim DateSalesR = Format(DateAdd(DateInterval.Day, CInt(PostDayNo), CDate(DTInvoice.Text)), "yyy/MM/dd")
        '---------------------------------
        If DateNowR > DateSalesR Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
        '---------------------------------
        If Not ClsPer.HasPermission(PermissionString, 342) Then
            If Clsmain.DocmentPost(BranchID, FinancialID, TxtEntryNo.Text, 17) <> 0 Then
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
            End If
        End If
        '---------------------------------
        If BtnDelete.Enabled Then
            LblSecurityInNo.Text = Clsmain.GetMsg("LewSe")
            LblSecurityInNo.BackColor = Color.Pink
        ElseIf BtnEdit.Enabled Then
            LblSecurityInNo.Text = Clsmain.GetMsg("MidSe")
            LblSecurityInNo.BackColor = Color.Khaki
        Else
            LblSecurityInNo.Text = Clsmain.GetMsg("HiSe")
            LblSecurityInNo.BackColor = Color.GreenYellow
        End If
        '---------------------------------
    End Sub

    ''' <summary>
    ''' Any exception is swallowed, so a failure part-way leaves the form as far as it got.
    ''' </summary>
    Private Sub NEWRECORD()
        Try
            X = False
            CLEARDATA()
            Tb.Clear()
            '---------------------------
            TxtID.Text = Clsmain.MaxRecord2("AllVouchers", "VoucherID")
            TxtEntryNo.Text = Clsmain.MaxRecord8("AllVouchers", "VoucherCode", "BranchID", BranchID, "FinancialID", FinancialID, "FrmValueVoucher", 2)
            '-------------------------------------------------------------------------
            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            DTSalesman.Text = Format(Now, "yyyy/MM/dd")
            '------------------------------------------------------------------
            BtnEnableFalse()
            TxtID.Focus()
            TxtBalanceFrom.Text = 0
            TxtEntryNo.SelectAll()
            '--------------------------posation
            ChAddTax.Checked = False
            CmbTypeDoc.SelectedIndex = 0
            ' TypeDoc runs after the document-type combo is reset to its first entry, and PostGaid
            ' runs last so the title shows the new entry number.
            TypeDoc()
            PostGaid(UserLoginID)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Writes the journal-posting state into the window title. A non-zero result from DocmentPost
    ''' is the journal number, which is shown and also enables the journal browse button. If the
    ''' entry number is empty, nothing is changed.
    ''' </summary>
    Sub PostGaid(ByVal UserIDR As String)
        Try
            If TxtEntryNo.Text <> "" Then
                Dim k As String = Clsmain.DocmentPost(BranchID, FinancialID, TxtEntryNo.Text, 17)
                If k <> 0 Then
                    Me.Text = Clsmain.GetMsg("VochersDiscount") & " | " & Clsmain.GetMsg("PostVochers") & " : " & k & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = True
                Else
                    Me.Text = Clsmain.GetMsg("VochersDiscount") & " | " & Clsmain.GetMsg("NotPostVochers") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = False
                End If
                LblGaidNo.Text = k
                LblUserNo.Text = UserIDR
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only direct children of the form are cleared. Boxes inside panels are not, which is why
    ''' TxtAccountNo is reset separately.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
        Next
        TxtAccountNo.Text = "" ' ----------------- Pos
        LblID.Text = 0
        LblCountNo.Text = 0
        LblCopyNo.Text = 0
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            SaveRecord()
        End If
    End Sub
    ''' <summary>
    ''' Deletion stops early if a matching voucher is already cleared and uploaded (ClearanceStatus
    ''' and UploadGAZT both 'True'). Otherwise the user must confirm with Yes. Without permission
    ''' 581, the PIN dialog must also return a non-zero P.
    ''' </summary>
    Private Sub DELETERECORDmESSGE()
        If TxtID.Text <> "" Then
            If Clsmain.MaxAccount("Select Count(*) from AllVouchers Where FrmValueVoucher=2 and BranchID=" & BranchID & " and VoucherCode=" & Val(TxtEntryNo.Text) & " and ClearanceStatus='True' and UploadGAZT='True'") > 0 Then
                MessageBox.Show(Clsmain.GetMsg("ApprovedZacat"), Clsmain.GetMsg("HeaderRepN"))
                Return
            End If
            Dim AnswerString As String
            AnswerString = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            Select Case AnswerString
                Case DialogResult.Yes
                    If Not ClsPer.HasPermission(PermissionString, 581) Then
                        Dim frm As New Classes.FrmConfimPasswordPIN
                        frm.ShowDialog()
                        If frm.P = 0 Then Exit Sub
                    End If
                    DeleteRecord()
                Case Else
                    Exit Sub
            End Select
        Else
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
    Private Sub DeleteRecord()
        ' Both values are looked up before the transaction opens. MoveIDR is the journal movement
        ' for this entry and is empty if none exists. CountGaidR decides whether the whole
        ' movement or only this document's lines are removed.
        Dim MoveIDR As String = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtEntryNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 17).ToString
        Dim CountGaidR As String = Clsmain.GetCountGaid(MoveIDR, BranchID, FinancialID, TxtEntryNo.Text, 17)
        '---------------------------------------------------------
        Dim r As Integer
        Dim Cn As New SqlConnection
        Cn.ConnectionString = SqlConstring
        Cn.Open()
        Dim Cm As New SqlCommand
        Cm.Connection = Cn
        Dim xTrans As SqlTransaction = Cn.BeginTransaction
        '-------------------------------------------
        Cm.Transaction = xTrans
        '-------------------------------------------
        Cm.CommandType = CommandType.StoredProcedure
        Try

            '--------------------------------------
            Cm.Parameters.Clear()
            Cm.CommandText = "Delete_Vouchaers"
            Cm.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cm.Parameters(0).Value = CInt(TxtID.Text)
            r = Cm.ExecuteNonQuery()
            ' A count of "0" deletes the whole journal movement. Any other count deletes only the
            ' detail lines for this entry number and type 17, so the rest of the movement is kept.
            If MoveIDR <> "" Then
                If CountGaidR = "0" Then
                    Cm.Parameters.Clear()
                    Cm.CommandText = "Delete_MoveGaid"
                    Cm.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    Cm.Parameters(0).Value = CInt(MoveIDR)
                    r = Cm.ExecuteNonQuery()
                Else
                    Cm.Parameters.Clear()
                    Cm.CommandText = "Delete_MoveGaidDetail"
                    Cm.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    Cm.Parameters.Add("@DocNo ", SqlDbType.Int).Direction = ParameterDirection.Input
                    Cm.Parameters.Add("@GT ", SqlDbType.Int).Direction = ParameterDirection.Input
                    Cm.Parameters(0).Value = CInt(MoveIDR)
                    Cm.Parameters(1).Value = TxtEntryNo.Text
                    Cm.Parameters(2).Value = 17
                    r = Cm.ExecuteNonQuery()
                End If
            End If
            ' The commit covers the voucher delete and the journal delete together. Any exception
            ' before it rolls both back.
            xTrans.Commit()
            '-----------------------------------------------------
            If MoveIDR <> "" Then
                ' After a partial delete, the remaining movement's debit and credit totals are
                ' recalculated outside the transaction.
                If CountGaidR <> "0" Then ClsPoAcc.UPDATERECORDGAIDDEBITORCREDIT(MoveIDR)
            End If
            '-----------------------------------------------------
            Clsmain.SaveAllTransferDoc("حذف سند خصم", 34, 2, TxtEntryNo.Text, BranchID, Clsmain.GetDisNo(TxtNet.Text), 0, 2, 0, DTInvoice.Text, "")
            '-----------------------------------------------------
            Clsmain.FILLCOMBOBOXUSER8("AllVouchers", "VoucherCode", "VoucherID", "BranchID", BranchID, "FrmValueVoucher", "2", LisNo, "", PermissionString)
            BTNLASTRECORD()
            Beep()
        Catch ex As Exception
            xTrans.Rollback()
        End Try
        Cm.Dispose()
        Cn.Close()
    End Sub
    ''' <summary>
    ''' Builds a one-row table describing the voucher as a single discount line. Price is net minus
    ''' tax: for example, a TxtNet of 115 with a TxtNetTax of 15 gives a Price of 100, with Quantity
    ''' 1.
    ''' </summary>
    Public Function AddData()
        Dim Tb As New DataTable
        Tb.Columns.Add("CmbItemNameD", GetType(String))
        Tb.Columns.Add("Quantity", GetType(Double))
        Tb.Columns.Add("Price", GetType(Decimal))
        Tb.Columns.Add("DiscountDetails", GetType(Decimal))
        Tb.Columns.Add("TaxPerItem", GetType(Double))
        Tb.Columns.Add("TaxCode", GetType(String))
        Tb.Columns.Add("ItemID", GetType(String))
        Tb.Columns.Add("InvCountType", GetType(String))
        '--------------------------------------------
        Dim dr As DataRow
        dr = Tb.NewRow
        dr("CmbItemNameD") = "Credit Notes Discount"
        dr("Quantity") = 1
        dr("Price") = Clsmain.GetDisNo(TxtNet.Text) - Clsmain.GetDisNo(TxtNetTax.Text)
        dr("DiscountDetails") = 0
        dr("TaxPerItem") = TxtPerTax.Text
        ' The tax code follows the add-tax checkbox: "S" when it is checked, "O" when it is not.
        If ChAddTax.Checked = True Then
            dr("TaxCode") = "S"
        Else
            dr("TaxCode") = "O"
        End If
        dr("ItemID") = ""
        dr("InvCountType") = TxtCountNo.Text
        Tb.Rows.Add(dr)
        '-----------------------------------------------------------------------------
        Return Tb
    End Function
End Class
