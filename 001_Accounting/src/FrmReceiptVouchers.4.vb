' Drives a receipt-voucher form. It reads system settings and the local currency, fills the lookup
' combos, moves between vouchers listed in LisNo, and loads a voucher's header from AllVouchers
' plus its first detail row from AllVouchersDetails. It switches the form between a browse mode
' (BTNENABLEDTRUE) and an edit mode (BtnEnableFalse), then narrows the buttons by permission
' codes. On Shown the form opens the voucher code passed in DocNoR, or prefills a new voucher from
' the promissory values in PromID, or goes to the last voucher. State is shared through fields
' such as BranchID, SqlConstring, DocNoR, X, Ad and cmd.
Imports System.Data.SqlClient
Imports Classes

Partial Public Class FrmReceiptVouchers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the first SettingSystem row into the shared setting fields and ignores any further
    ''' rows. Val turns non-numeric text into 0, so a DayNoEditInvoice of "7" gives PostDayNo "7"
    ''' and an empty value gives "0". Any exception is swallowed, and the fields keep their earlier
    ''' values.
    ''' </summary>
    Public Sub GetSetting()
        Try
            Dim conn1 As SqlConnection = New SqlConnection()
            conn1.ConnectionString = SqlConstring
            Dim command1 As SqlCommand = New SqlCommand()
            command1.Connection = conn1
            conn1.Open()
            command1.CommandText = "SELECT * FROM  SettingSystem"
            Dim dr1 As SqlDataReader = command1.ExecuteReader()
            If dr1.Read Then
                CalnderID = CInt(Val(dr1("TypeCalendarNo")))
                PostDayNo = CStr(Val(dr1("DayNoEditInvoice").ToString))
                PerAm = CStr(Val(dr1("PerSalesTax")))
                ChangeUserNo = dr1("ChangeUserDoc")
                PrintBranch = dr1("PrintHeaderBranch")
                SelectCostCenterID = dr1("ChCostCenter")
            End If
            command1.Dispose()
            dr1.Close()
            conn1.Close()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the voucher detail with FrmValueVoucher 3 for this branch and the two promissory
    ''' numbers typed on the form. An empty result changes nothing.
    ''' </summary>
    Private Sub FillGridPormissiVou()
        Dim tbl As New DataTable
        Ad = New SqlClient.SqlDataAdapter("Select ToAccID,CostCenterID,VoucherAmount,PromissoryID,DocPromissoryID,VoucherDescriptions,PromissoryStats from ViewAllVouchers_VouchersDetails where FrmValueVoucher =3 and BranchID=@BranchID and PromissoryID=@PromissoryID and DocPromissoryID=@DocPromissoryID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        Ad.SelectCommand.Parameters.AddWithValue("@PromissoryID", TxtPromissoryID.Text)
        Ad.SelectCommand.Parameters.AddWithValue("@DocPromissoryID", TxtDocPromissoryID.Text)
        cmd = New SqlCommandBuilder(Ad)
        tbl.Clear()
        Ad.Fill(tbl)
        If tbl.Rows.Count > 0 Then
            ' The status column is compared as text. A Boolean False gives "False", but a null
            ' gives "", which takes the repeat branch.
            If tbl.Rows(0).Item("PromissoryStats").ToString = "False" Then
                TxtAccountNo.Text = tbl.Rows(0).Item("ToAccID").ToString
                ' Rounds to two places, so 150.456 shows as 150.46.
                TxtNet.Text = Math.Round(Val(tbl.Rows(0).Item("VoucherAmount").ToString), 2)
                TxtPromissoryID.Text = tbl.Rows(0).Item("PromissoryID").ToString
                TxtDocPromissoryID.Text = tbl.Rows(0).Item("DocPromissoryID").ToString
                TxtNote.Text = tbl.Rows(0).Item("VoucherDescriptions").ToString
                CmbCostCenter.SelectedValue = tbl.Rows(0).Item("CostCenterID").ToString
                ' Runs after TxtAccountNo is filled, because it works from the account just set.
                GetBalanceAcc()
            Else
                ' Clearing X here makes a later BtnEnableFalse reset the cost center selection.
                X = False
                BTNENABLEDTRUE()
                BTNLASTRECORD()
                MessageBox.Show(Clsmain.GetMsg("TransferPromissRepet"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads the Currency row with LocalOrForiegn 0 and picks the Arabic or English columns by
    ''' currentLanguage. Any other language value leaves CurrName, PartCurr and CurrCode unchanged.
    ''' Without a Try block, errors reach the caller.
    ''' </summary>
    Public Sub GetCyrrency()
        Dim conn1 As SqlConnection = New SqlConnection()
        conn1.ConnectionString = SqlConstring
        Dim command1 As SqlCommand = New SqlCommand()
        command1.Connection = conn1
        conn1.Open()
        command1.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        Dim dr1 As SqlDataReader = command1.ExecuteReader()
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
        command1.Dispose()
        dr1.Close()
        conn1.Close()
    End Sub
    Public Sub BGCOLOR()
        Try
            Dim c As New ColorConverter
            ' The color name comes from Clsmain.GetEnter4 with these arguments. An unknown name
            ' makes the conversion throw, which is swallowed, so the back color stays as it was.
            Me.BackColor = c.ConvertFromString(Clsmain.GetEnter4("SettingColor", "NameColor", "ID", "12"))

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fills the salesman, cost center and card-type combos through Clsmain.filldataset, reusing
    ''' one DataSet, and sets each selection to 0 afterwards.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim ds As New DataSet
        Dim SQLQ As String
        SQLQ = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where  BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, ds, SQLQ, "2")
        CmbNameSalesman.SelectedValue = 0
        ' Leaves out any cost center code that appears as a PerNo in the same branch's FrmValue 5
        ' rows.
        SQLQ = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " )"
        Clsmain.filldataset(CmbCostCenter, ds, SQLQ, "2")
        CmbCostCenter.SelectedValue = 0
        SQLQ = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue=10"
        Clsmain.filldataset(CmbTypeCard, ds, SQLQ, "2")
        CmbTypeCard.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Mirrors the direct children of each top-level Panel horizontally: new Left = panel width -
    ''' (Left + Width). With a panel 500 wide, a control at Left 20 and Width 100 moves to 380.
    ''' Running it twice restores the layout. Controls nested deeper than a Panel's children are not
    ''' moved.
    ''' </summary>
    Public Sub flipflop()
        For Each C As Control In Me.Controls
            If TypeOf (C) Is Panel Then
                For Each con2 As Control In C.Controls
                    With con2
                        Dim var As Object
                        var = (C.Width - (.Left + .Width))
                        .Location = New Point(Val(var), .Top)
                    End With
                Next
            End If
        Next
    End Sub
    Private Sub FrmReturnSalesInvoices_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Asks only while Save is enabled, that is, in edit mode. Yes lets the close go on, and
        ' any other answer cancels it.
        If Me.BtnSave.Enabled = True Then
            Dim YesNo As String = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If YesNo = vbYes Then
                Exit Sub
            Else
                e.Cancel = True
            End If
        End If
    End Sub
    Private Sub FrmReceiptVouchers_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Both permission strings are read before BTNENABLEDTRUE runs, since that call applies
        ' permissions.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)
        Call BTNENABLEDTRUE()
        ' Fills LisNo with the voucher codes for this branch and FrmValueVoucher 1, the list that
        ' all navigation indexes into.
        Clsmain.FILLCOMBOBOXVOUVHAERSUSER8("AllVouchers", "VoucherCode", "VoucherID", "BranchID", BranchID, "FrmValueVoucher", "1", LisNo, DocNoR, PermissionString)
        If DocNoR.ToString <> "" Then
            LisNo.Text = DocNoR
            TxtID.Text = LisNo.SelectedValue
            ' Confirms that the list accepted the requested code and produced an id. Otherwise the
            ' user is told and the last voucher is shown.
            If LisNo.Text.ToString = DocNoR.ToString And TxtID.Text <> "" Then
                GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                BTNLASTRECORD()
            End If
        Else
            ' Promissory path: start a new voucher, then fill the promissory and invoice numbers
            ' and load the matching detail. The account box is locked so the account comes from
            ' that detail.
            If PromID <> "" Then
                BTNLASTRECORD()
                NEWRECORD()
                g.GetValType("NS")
                TxtPromissoryID.Text = PromID
                TxtDocPromissoryID.Text = DocPromID
                TxtInvoceNo.Text = InvPromID
                FillGridPormissiVou()
                DirectCast(TxtAccountNo, Control).Enabled = False
            Else
                BTNLASTRECORD()
            End If
        End If
        ' Cleared so that a later showing does not reopen the same voucher.
        DocNoR = ""
    End Sub
    Public Sub ArchiveFiles()
        ' Only disables the buttons. When FYear is False nothing is re-enabled here.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Asks Clsmain.DocmentPost about the voucher code, passing the branch, the financial year and
    ''' 15. A non-zero result is shown in the title as the posted number and enables BtnBrowseGaid,
    ''' while 0 marks the voucher as not posted. An empty TxtEntryNo leaves the title and labels
    ''' unchanged.
    ''' </summary>
    Public Sub PostGaid(ByVal UserIDR As String)
        Try
            If TxtEntryNo.Text <> "" Then
                ' This local X hides the form's X field for the rest of this method.
                Dim X As String = Clsmain.DocmentPost(BranchID, FinancialID, TxtEntryNo.Text, 15)
                If X <> 0 Then
                    Me.Text = Clsmain.GetMsg("VochersRecipet") & " | " & Clsmain.GetMsg("PostVochers") & " : " & X & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = True
                Else
                    Me.Text = Clsmain.GetMsg("VochersRecipet") & " | " & Clsmain.GetMsg("NotPostVochers") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = False
                End If
                Me.LblGaidNo.Text = X
                Me.LblUserNo.Text = UserIDR
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads the voucher header whose id is in TxtID, limited to this branch, this financial year
    ''' and FrmValueVoucher 1. If no row matches, the fields keep their old values, but the detail
    ''' load, permissions and PostDone still run.
    ''' </summary>
    Private Sub LoadDispayInvoices()
        Try
            Dim I As String = ""
            Dim conn1 As SqlConnection = New SqlConnection()
            conn1.ConnectionString = SqlConstring
            conn1.Open()
            Dim command1 As SqlCommand = New SqlCommand()
            command1.Connection = conn1
            Dim Counter As Short = 0
            command1.CommandText = "Select * from AllVouchers where BranchID=@BranchID and FinancialID=@FinancialID and FrmValueVoucher=1 and VoucherID=@VoucherID"
            command1.Parameters.AddWithValue("@BranchID", BranchID)
            command1.Parameters.AddWithValue("@FinancialID", FinancialID)
            command1.Parameters.AddWithValue("@VoucherID", TxtID.Text)
            Dim dr2 As SqlDataReader = command1.ExecuteReader()
            If dr2.Read Then
                LblID.Text = dr2("VoucherID").ToString
                TxtID.Text = dr2("VoucherID").ToString
                TxtEntryNo.Text = dr2("VoucherCode").ToString
                TxtTime.Text = dr2("DateVoucher").ToString
                CmbAccountName.SelectedValue = dr2("FromAccID").ToString
                ' Both account combos get the same account before FromAccountBalance, which reads
                ' the D combo.
                CmbAccountNameD.SelectedValue = dr2("FromAccID").ToString
                FromAccountBalance()
                CmbNameSalesman.SelectedValue = dr2("SalesManCode").ToString
                TxtSalesmanNo.Text = dr2("RefDocNo").ToString
                DTSalesman.Text = dr2("RefDocDate").ToString
                TxtNote.Text = dr2("VoucherDetails").ToString
                ' Rounded to a whole number, but FillGridAdju later overwrites it with the detail
                ' amount at two places. A total of 150.75 briefly shows 151 and then 150.75.
                TxtNet.Text = Math.Round(Val(dr2("VoucherTotal").ToString))
                DTInvoice.Text = dr2("DateGr").ToString
                ' Set before SetThisFormPermissions below, which reads the copy count to decide
                ' printing.
                LblCopyNo.Text = Val(dr2("PrintCopyNo").ToString)
                UserOldNo = dr2("UserID").ToString
                PostGaid(dr2("UserID").ToString)
            End If
            dr2.Close()
            conn1.Close()
            ' Runs after the reader and connection close, because the detail load opens its own
            ' adapter.
            Call FillGridAdju()
            SetThisFormPermissions()
            PostDone()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Unless CmbType is 5, the D combo mirrors the main account combo. The balance of the D
    ''' account is formatted through Clsmain.GetDis. When Clsmain.GetBalanceAcc returns True for
    ''' that account and PermissionStringAcc, the label shows "***" instead. Nothing is returned,
    ''' and errors are swallowed.
    ''' </summary>
    Public Function FromAccountBalance()
        Try
            If Me.CmbType.SelectedValue <> 5 Then
                Me.CmbAccountNameD.SelectedValue = Me.CmbAccountName.SelectedValue
            End If
            Me.LblBalance.Text = Clsmain.GetDis(Val(Clsmain.GetBalanceCurrent(CmbAccountNameD.SelectedValue)))
            If Clsmain.GetBalanceAcc(CmbAccountNameD.SelectedValue, ModAccounting.PermissionStringAcc) = True Then
                Me.LblBalance.Text = "***"
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Loads the detail rows of the voucher in TxtID. Only the first row fills the form, and an
    ''' empty result leaves the fields as they were.
    ''' </summary>
    Private Sub FillGridAdju()
        Dim tbl As New DataTable
        Ad = New SqlClient.SqlDataAdapter("Select ID, ToAccID, TypeDoc, VoucherAmount,BankID,CheckNo,CheckDate,CostCenterID,InvoiceNo,PerTaxExp,TaxAmountExp,TaxNo,DocPromissoryID,PromissoryID,BankCardTypeID,ComissCard,ComissPerTax,ComissTax from AllVouchersDetails where VoucherID =@VoucherID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@VoucherID", TxtID.Text)
        cmd = New SqlCommandBuilder(Ad)
        tbl.Clear()
        Ad.Fill(tbl)
        If tbl.Rows.Count > 0 Then
            TxtIDDe.Text = tbl.Rows(0).Item("ID").ToString
            TxtAccountNo.Text = tbl.Rows(0).Item("ToAccID").ToString
            TxtNet.Text = Math.Round(Val(tbl.Rows(0).Item("VoucherAmount").ToString), 2)
            TxtNetTax.Text = Math.Round(Val(tbl.Rows(0).Item("TaxAmountExp").ToString), 2)
            TxtPerTax.Text = Math.Round(Val(tbl.Rows(0).Item("PerTaxExp").ToString), 2)
            CmbType.SelectedValue = tbl.Rows(0).Item("TypeDoc").ToString
            ' BankID is used as a list position, not a value, so "2" selects the third bank entry.
            If tbl.Rows(0).Item("BankID").ToString <> "" Then CmbBank.SelectedIndex = tbl.Rows(0).Item("BankID").ToString
            TxtCheckNo.Text = tbl.Rows(0).Item("CheckNo").ToString
            DtCheck.Text = tbl.Rows(0).Item("CheckDate").ToString
            TxtInvoceNo.Text = tbl.Rows(0).Item("InvoiceNo").ToString
            CmbCostCenter.SelectedValue = tbl.Rows(0).Item("CostCenterID").ToString
            ' The tax check box follows the stored tax: 15 checks it, while 0 or empty clears it.
            If Val(TxtNetTax.Text) > 0 Then
                ChAddTax.Checked = True
            Else
                ChAddTax.Checked = False
            End If
            TxtTaxNo.Text = tbl.Rows(0).Item("TaxNo").ToString
            TxtPromissoryID.Text = tbl.Rows(0).Item("PromissoryID").ToString
            TxtDocPromissoryID.Text = tbl.Rows(0).Item("DocPromissoryID").ToString
            ' Val turns an empty card type into 0, matching the 0 default set in FillComboBoxes.
            CmbTypeCard.SelectedValue = Val(tbl.Rows(0).Item("BankCardTypeID").ToString)
            TxtCommAmount.Text = Math.Round(Val(tbl.Rows(0).Item("ComissCard").ToString), 2)
            TxtPerCommTax.Text = Math.Round(Val(tbl.Rows(0).Item("ComissPerTax").ToString), 4)
            ' Commission rate and tax keep four decimals, while the amounts above keep two.
            TxtCommTax.Text = Math.Round(Val(tbl.Rows(0).Item("ComissTax").ToString), 4)
            GetBalanceAcc()
        End If
    End Sub
    Private Sub BtnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrevious.Click
        Call BTNPREVIETRECORD()
    End Sub
    ''' <summary>
    ''' Each move sets the LisNo index and then reloads through GetInvoiceShow. RecordCount enables
    ''' First/Previous only above index 0 and Next/Last only below the last index, which keeps
    ''' button moves in range.
    ''' </summary>
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        Call GetInvoiceShow()
    End Sub
    Private Sub BTNPREVIETRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        Call GetInvoiceShow()
    End Sub
    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        Call GetInvoiceShow()
    End Sub
    Private Sub BTNLASTRECORD()
        ' With an empty list this sets -1, which clears the selection.
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        Call GetInvoiceShow()
    End Sub
    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        Call BTNNEXTRECORD()
    End Sub
    Private Sub BtnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLast.Click
        Call BTNLASTRECORD()
    End Sub
    ''' <summary>
    ''' Shows the position as from/to text: index 4 of 10 items shows 5 and 10 with all four buttons
    ''' enabled, while index 0 disables First and Previous. A count of 0 clears the form.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim RecordNumber, RecordsCount As Integer
            Dim Previous As Boolean = False
            Dim Nexts As Boolean = False
            RecordsCount = LisNo.Items.Count
            RecordNumber = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & RecordNumber.ToString & Clsmain.GetMsg("ToN") & RecordsCount.ToString
            If LisNo.SelectedIndex > 0 Then
                Previous = True
            End If
            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then
                Nexts = True
            End If
            BtnFirst.Enabled = Previous
            BtnPrevious.Enabled = Previous
            BtnNext.Enabled = Nexts
            BtnLast.Enabled = Nexts
            If RecordsCount = 0 Then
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
    ''' Each button follows one permission code and overrides whatever browse mode enabled. Without
    ''' code 790, printing is blocked once the copy count is above 0, so a voucher already printed
    ''' once cannot be printed again.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim Per As New ClsPermissions
        BtnNew.Enabled = Per.HasPermission(ModAccounting.PermissionString, 212)
        BtnEdit.Enabled = Per.HasPermission(ModAccounting.PermissionString, 213)
        BtnDelete.Enabled = Per.HasPermission(ModAccounting.PermissionString, 214)
        BtnPrint.Enabled = Per.HasPermission(ModAccounting.PermissionString, 215)
        BtnArchive.Enabled = Per.HasPermission(ModAccounting.PermissionString, 701)
        BtnFind.Enabled = Per.HasPermission(ModAccounting.PermissionString, 76)
        If Per.HasPermission(ModAccounting.PermissionString, 790) = False Then
            If Val(LblCopyNo.Text) > 0 Then
                BtnPrint.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stores the values for later use: DocNoR is read by the Shown handler. Nothing is returned.
    ''' </summary>
    Public Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
    End Function
    ''' <summary>
    ''' Maps F2–F8, F11 and Escape to the same actions as the buttons, acting only when that button
    ''' is enabled. The base method is never called and the result is always the default False.
    ''' Because BtnEnableFalse disables BtnExit, Escape does nothing while editing.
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
                BTNPRINTED()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F11 Then
            If BtnArchive.Enabled = True Then
                BTNARCHIVERECORED()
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
    End Function
    ''' <summary>
    ''' Browse mode: every button is enabled first, then SetThisFormPermissions narrows them, so the
    ''' order matters. All text boxes and combos are disabled recursively, and the grid and Panel3
    ''' are hidden or locked.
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
        SetThisFormPermissions()
        DataGridView2.Visible = False
        TxtTime.Enabled = False
        TxtEntryNo.ReadOnly = True
        Panel3.Enabled = False
    End Sub
    ''' <summary>
    ''' Edit mode: all text boxes and combos are enabled first, then specific fields are locked
    ''' below, so the later lines must stay after EnableTrueTextBox.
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
        EnableTrueTextBox(Me)
        BTNCONTRALFALSE()
        g.GetValType("")
        ' HasPermission is compared as text, so a Boolean False matches "False".
        If ClsPer.HasPermission(ModAccounting.PermissionString, 702) = "False" Then
            TxtEntryNo.ReadOnly = True
        End If
        DirectCast(DTInvoice, Control).Enabled = ClsPer.HasPermission(ModAccounting.PermissionString, 703)
        TxtTime.Enabled = False
        Panel3.Enabled = True
        ' A non-zero CostCenterPosID forces that cost center (for example "4") and locks the combo
        ' and BtnBrowseAcc. While X is True, the current selection is kept instead.
        If ModAccounting.CostCenterPosID <> "0" Then
            If X <> True Then CmbCostCenter.SelectedValue = ModAccounting.CostCenterPosID
            CmbCostCenter.Enabled = False
            BtnBrowseAcc.Enabled = False
        Else
            If X <> True Then CmbCostCenter.SelectedValue = 0
        End If
        ' A voucher tied to a promissory note keeps its amount, account and note from that note,
        ' so those fields stay locked.
        If Val(TxtPromissoryID.Text) > 0 Then
            TxtNet.Enabled = False
            DirectCast(TxtAccountNo, Control).Enabled = False
            TxtNote.Enabled = False
        Else
            DirectCast(TxtAccountNo, Control).Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Walks the whole control tree depth-first, so text boxes and combos inside nested panels are
    ''' reached too, unlike flipflop. The same holds for EnableTrueTextBox below.
    ''' </summary>
    Public Sub EnableFalseTextBox(root As Control)
        For Each c As Control In root.Controls
            EnableFalseTextBox(c)
            If TypeOf c Is TextBox Then
                DirectCast(c, TextBox).Enabled = False
            End If
            If TypeOf c Is ComboBox Then
                DirectCast(c, ComboBox).Enabled = False
            End If
        Next
    End Sub
    Public Sub EnableTrueTextBox(root As Control)
        For Each c As Control In root.Controls
            EnableTrueTextBox(c)
            If TypeOf c Is TextBox Then
                DirectCast(c, TextBox).Enabled = True
            End If
            If TypeOf c Is ComboBox Then
                DirectCast(c, ComboBox).Enabled = True
            End If
        Next
    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Call NEWRECORD()
    End Sub
End Class
