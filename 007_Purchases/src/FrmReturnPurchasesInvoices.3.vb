' Purchase-return invoice form: Load fills the lookup combos in the current language, reads system
' settings and the local currency, and resets the type combos. Shown then reads the user's
' permission string, fills the invoice list, and opens the invoice requested through GetTypeAddj
' or else the last record. LoadDispayInvoices copies one invoice header from AllInvoices into the
' controls and then runs the grid, totals, unit-summary, permission and posting steps in a fixed
' order. State is shared through form-level variables such as PermissionString, DocNoR, Price3D
' and Tb2, so the order of calls matters.
#Region "Imports"
Imports System
Imports System.Data.SqlClient
Imports System.Math
Imports System.String
Imports Classes.ClsMain
Imports DGVPrinterHelper
Imports System.Drawing
#End Region
Partial Public Class FrmReturnPurchasesInvoices
    Inherits System.Windows.Forms.Form

#Region "ReturnPurchases"

    ''' <summary>
    ''' Runs before Shown, so PermissionString is not read yet; that is why PerPrice and the invoice
    ''' list wait for the Shown handler.
    ''' </summary>
    Private Sub FrmReturnPurchasesInvoices_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BGCOLOR()
        LblBrCode.Text = BranchCodeNo
        LblBrCodeR.Text = BranchCodeNo
        'languages
        If currentLanguage = "ar-Sa" Then
            ' Only "ar-Sa" and "en-Us" are handled; any other language value leaves these four
            ' combos unfilled.
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCName", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 1, CmbNameProvider)
            Clsmain.FILLCOMBOBOX8("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CmbWare)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 1, CmbNameProvider)
            Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CmbWare)
            ' Only the English layout is mirrored, since the form's default layout is
            ' right-to-left.
            flipflop()
        End If
        ' GetSetting must run before any invoice loads, because it sets Price3D, which gives the
        ' grid's number formats.
        GetSetting()
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, BranchID)
        FillComboBoxes()
        FillGridUnit()
        GetCyrrency()
        CmbTypeInvoice.SelectedIndex = 0
        CmbTypeReturn.SelectedIndex = 0
    End Sub

    Private Sub FrmReturnPurchasesInvoices_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The permission string is per user and per branch; the invoice list, PerPrice and
        ' SetThisFormPermissions all read it, so it must be set first.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "13", LisNo, DocNoR, PermissionString)
        ' DocNoR is set by GetTypeAddj before the form opens; if that code is not in the list, or
        ' the list has no value for it, a message is shown and the last record opens instead.
        If (DocNoR.ToString <> "") Then
            LisNo.Text = DocNoR
            TxtID.Text = LisNo.SelectedValue
            If LisNo.Text.ToString = DocNoR.ToString And TxtID.Text <> "" Then
                GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                BTNLASTRECORD()
            End If
        Else
            BTNLASTRECORD()
        End If
        ' Cleared so that a later reopen of the form does not jump back to the same document.
        DocNoR = ""
        PerPrice()
    End Sub

    'GET SETTING SYSTEM
    Sub GetSetting()
        Dim Con As New SqlConnection
        Con.ConnectionString = SqlConstring
        Dim Cmd As New SqlCommand
        Cmd.Connection = Con
        Con.Open()
        Cmd.CommandText = "SELECT * FROM  SettingSystem"
        Dim Dr As SqlDataReader
        Dr = Cmd.ExecuteReader
        ' Only the first settings row is read; if none exists, the shared variables keep their
        ' earlier values.
        If Dr.Read Then
            CalnderID = Val(Dr.Item("TypeCalendarNo"))
            PostDayNo = Val(Dr.Item("DayNoEditInvoice").ToString)
            ChangeUserNo = Dr.Item("ChangeUserDoc")
            SelectCostCenterID = Dr.Item("ChCostCenter")
            Price3 = Dr.Item("PriceDeci")
            ' Decimal places come from the length of PriceDeci minus two, e.g. "0.000" has length
            ' 5, giving 3 and the format "N3".
            Price3D = Val(Len(Price3)) - 2
        End If
        Cmd.Dispose()
        Dr.Close()
        Con.Close()

        ' The four money columns share one precision, taken from the settings above.
        DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("DiscountDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("TaxDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D
    End Sub

    'Get Local Currency
    Sub GetCyrrency()
        Dim Con As New SqlConnection
        Con.ConnectionString = SqlConstring
        Dim Cmd As New SqlCommand
        Cmd.Connection = Con
        Con.Open()
        ' The local currency is the row with LocalOrForiegn=0; only the first match is used.
        Cmd.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        Dim Dr As SqlDataReader
        Dr = Cmd.ExecuteReader
        If Dr.Read Then
            If currentLanguage = "ar-Sa" Then
                CurrName = Dr.Item("CurrencyName")
                PartCurr = Dr.Item("CurrencyPart")
                CurrCode = Dr.Item("CurrencyCode")
            ElseIf currentLanguage = "en-Us" Then
                CurrName = Dr.Item("CurrencyNameEng")
                PartCurr = Dr.Item("CurrencyPartEng")
                CurrCode = Dr.Item("CurrencyCodeEng")
            End If
        End If
        Cmd.Dispose()
        Dr.Close()
        Con.Close()
    End Sub

    'Form Back Color
    Sub BGCOLOR()
        Try
            Dim Conv As New ColorConverter
            ' A missing row or an invalid colour name throws, and the empty catch keeps the
            ' default back colour.
            Me.BackColor = Conv.ConvertFromString(Clsmain.GetEnter4("SettingColor", "NameColor", "ID", "6"))
        Catch ex As Exception
        End Try
    End Sub

    'Fillcombobox Boxes
    Sub FillComboBoxes()
        Dim sqlstr As String
        Dim ds As New DataSet
        ' Lists this branch's cost centres (MFrmValue=5) but leaves out any code that another row
        ' of the same branch names as its PerNo.
        sqlstr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " )"
        Clsmain.filldataset(CmbCostCenter, ds, sqlstr, 2)
        ' Starts the combo at value 0 rather than at the first cost centre.
        CmbCostCenter.SelectedValue = 0

        ' Return reasons are the InvoiceVatOption rows with InvOpType=3.
        sqlstr = "SELECT InvOpTypeCode,InvOpNameArb,InvOpNameEng FROM InvoiceVatOption where InvOpType=3"
        Clsmain.filldataset(CmbWhyRet, ds, sqlstr, 2)
        CmbWhyRet.SelectedValue = 0
    End Sub
    'Flipt Controle
    Public Sub flipflop()
        ' Mirrors layout horizontally: each moved control's new Left is its container width minus
        ' its right edge, e.g. width 800, Left 10, Width 100 gives Left 690. Only children of
        ' top-level panels, children of tab pages, and children of panels on those tab pages are
        ' moved; top-level controls keep their place.
        Dim ctl As Control
        For Each ctl In Me.Controls
            Dim next_ctl As Control = ctl
            next_ctl = Nothing
            For Each ctly As Control In ctl.Controls
                If TypeOf ctly Is TabPage Then
                    For Each ctlTab As Control In ctly.Controls
                        Dim ct = ctlTab
                        ct.Location = New System.Drawing.Point(Val(ctly.Width - (ctlTab.Left + ctlTab.Width)), ctlTab.Top)
                        ct = Nothing
                        If TypeOf ctlTab Is Panel Then
                            For Each ctlpan As Control In ctlTab.Controls
                                Dim cty = ctlpan
                                cty.Location = New System.Drawing.Point(Val(ctlTab.Width - (ctlpan.Left + ctlpan.Width)), ctlpan.Top)
                                cty = Nothing
                            Next
                        End If

                    Next
                End If
            Next
            If TypeOf ctl Is Panel Then
                For Each cty As Control In ctl.Controls
                    Dim ack = cty
                    ack.Location = New System.Drawing.Point(Val(ctl.Width - (cty.Left + cty.Width)), cty.Top)
                    ack = Nothing
                Next
            End If
        Next
    End Sub

    Private Sub FrmReturnSalesInvoices_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The confirmation only appears while BtnSave is enabled; any answer other than Yes
        ' cancels the close.
        If BtnSave.Enabled = True Then
            Dim Message As String = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            Select Case Message
                Case DialogResult.Yes
                Case Else
                    e.Cancel = True
            End Select
        End If
    End Sub
    Private Sub TxtInvoiceNo_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtInvoiceNo.KeyDown, CmbNameProvider.KeyDown, CmbTypeInvoice.KeyDown, CmbFund.KeyDown, TxtInvoiceSalesNo.KeyDown, CmbTypeReturn.KeyDown
        ' Suppressing Enter stops the key from reaching these fields and combos.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    'Get Invoice Show
    Sub GetInvoiceShow()
        ' Any failure while loading is swallowed, so the form simply shows whatever was filled
        ' before the error.
        Try
            TxtID.Text = LisNo.SelectedValue
            LoadDispayInvoices()
            RecordCount()
            ArchiveFiles()
        Catch ex As Exception
        End Try
    End Sub

    Sub ArchiveFiles()
        ' Runs after LoadDispayInvoices has applied permissions, so when FYear is set the lock
        ' overrides any buttons the permissions enabled.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub


    Public Sub PerPrice()
        Dim clspermission As New Classes.ClsPermissions
        ' Permission 285 controls whether the return type can be changed; nothing here enables the
        ' combo again once it is disabled.
        If clspermission.HasPermission(PermissionString, 285) = True Then

        Else
            CmbTypeReturn.Enabled = False
        End If
    End Sub

    Private Sub SetThisFormPermissions()
        ' Each button is tied to its own permission number; 608 allows editing TxtNetItems.
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 191)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 192)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 193)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 194)
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 71)
        If ClsPer.HasPermission(PermissionString, 608) = True Then
            TxtNetItems.ReadOnly = False
        Else
            TxtNetItems.ReadOnly = True
        End If
        ' Without permission 786, an invoice whose CopyNo is above zero cannot be printed again.
        If ClsPer.HasPermission(PermissionString, 786) = False Then
            If Val(LblCopyNo.Text) > 0 Then
                BtnPrint.Enabled = False
            End If
        End If
    End Sub


    ''' <summary>
    ''' Must be called before the form is shown, since Shown reads DocNoR and then clears it; the
    ''' return value is always Nothing.
    ''' </summary>
    Public Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
        Return Nothing

    End Function

    'Load Display invoice
    Private Sub LoadDispayInvoices()
        Try
            Dim GroupNo As String = ""
            Dim conn As New SqlConnection
            conn.ConnectionString = SqlConstring
            conn.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = conn
            ' The query is parameterised and limited to this branch, the current FinancialID and
            ' FrmValue 13, the same type used by the invoice list and by PostGaid.
            cmd.CommandText = "Select * from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=13 and InvoiceCode=@InvoiceCode"
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            ' TxtID holds the InvoiceCode chosen in LisNo, while TxtInvoiceNo receives the
            ' InvoiceID.
            cmd.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            Dim Dr As SqlDataReader
            Dr = cmd.ExecuteReader
            If Dr.Read Then
                LblID.Text = Dr.Item("InvoiceCode").ToString
                TxtID.Text = Dr.Item("InvoiceCode").ToString
                TxtInvoiceNo.Text = Dr.Item("InvoiceID").ToString
                DTInvoice.Text = Dr.Item("DateGr").ToString
                TxtNote.Text = Dr.Item("Note").ToString
                TxtTime.Text = Dr.Item("TimeIN").ToString
                CmbTypeInvoice.SelectedIndex = Dr.Item("PayType").ToString
                CmbNameProvider.SelectedValue = Dr.Item("PrCuID").ToString
                ' A nonzero PrCuID takes name, balance and contact data from the provider's
                ' account. Zero means the details stored on the invoice are used, with balance 0
                ' and ProTax "1".
                If Dr.Item("PrCuID").ToString <> 0 Then
                    ClsCust.GetAccountsTree(Dr.Item("PrCuID").ToString, "1", BranchID)
                    CmbNameProvider.Text = ClsCust.CustomerName
                    ProTax = ClsCust.CustomerTypeTax
                    LblProviderBalance.Text = Val(ClsCust.CustomerBal)
                    ' The balance label's colour follows the result of GetBalanceAcc for the
                    ' provider's account.
                    If Clsmain.GetBalanceAcc(ClsCust.CustomerAccID, PermissionStringAcc) = True Then
                        LblProviderBalance.ForeColor = Color.White
                    Else
                        LblProviderBalance.ForeColor = Color.Navy
                    End If
                    TxtMobielNo.Text = ClsCust.CustomerMobileNo
                    TxtAddress.Text = ClsCust.CustomerAddress
                    TxtTaxNo.Text = ClsCust.CustomerTaxNo
                Else
                    CmbNameProvider.Text = Dr.Item("CustomerName").ToString
                    TxtMobielNo.Text = Dr.Item("MobileCustomer").ToString
                    TxtAddress.Text = Dr.Item("AddressCustomer").ToString
                    TxtTaxNo.Text = Dr.Item("PCTaxNo").ToString
                    LblProviderBalance.Text = 0
                    ProTax = "1"
                End If
                CmbFund.SelectedValue = Dr.Item("CashierID").ToString
                ' Total and net are rounded to two places and formatted by GetDis; discount and
                ' tax are only rounded.
                TxtTotals.Text = Clsmain.GetDis(CStr(Round(Val(Dr.Item("TotalInv").ToString), 2)))
                TxtDiscountAmount.Text = (Round(Val(Dr.Item("DiscountInv").ToString), 2))
                TxtTaxTotal.Text = (Round(Val(Dr.Item("TaxAmount").ToString), 2))
                TxtNet.Text = Clsmain.GetDis(CStr(Round(Val(Dr.Item("NetInv").ToString), 2)))
                CmbCostCenter.SelectedValue = Dr.Item("CostCenterID").ToString
                ' The stored UpdatePrice value is used directly as the index into CmbTypeReturn.
                CmbTypeReturn.SelectedIndex = Dr.Item("UpdatePrice").ToString
                TxtInvoiceSalesNo.Text = Dr.Item("ReturnInvoiceID").ToString
                TxtCardNo.Text = Dr.Item("CardNoCustomer").ToString
                TxtRefNo.Text = Dr.Item("ReferenceNo").ToString
                TxtContractNo.Text = Dr.Item("ContractNo").ToString
                TxtContractDetail.Text = Dr.Item("ContractDetails").ToString
                CmbWhyRet.SelectedValue = Dr.Item("InvoiceOptionReturnID").ToString
                LblCopyNo.Text = Val(Dr.Item("CopyNo").ToString)
                LblSalesInNo.Text = Dr.Item("ReturnInvoiceID").ToString
                ' The invoice's user is kept in UserOldNo and passed to PostGaid for the title
                ' bar.
                UserOldNo = Dr.Item("UserID").ToString
                PostGaid(Dr.Item("UserID").ToString)
            End If
            ' The follow-up steps still run when no row matched, working on whatever the controls
            ' already hold.
            Dr.Close()
            cmd.Dispose()
            conn.Close()


            ' SumUnitItems reads the grid, so it must follow FillGridAdju. SetThisFormPermissions
            ' reads LblCopyNo, so it must follow the header load.
            FillGridAdju()
            SUMTotal()
            FillData()
            SumUnitItems()
            SetThisFormPermissions()
            PostDone()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FillGridUnit()
        Try
            Dim SqlStr As String = ""
            ' Tb2 caches unit codes and names (MFrmValue=1) for SumUnitItems; clearing it first
            ' stops a reload from adding duplicate rows.
            Ad2 = New SqlDataAdapter("Select MDCode,MName from MainData where MFrmValue= 1", SqlConstring)
            cmd2 = New SqlCommandBuilder(Ad2)
            Tb2.Clear()
            Ad2.Fill(Tb2)
        Catch ex As Exception
        End Try
    End Sub

    'Sum Unit Items
    Public Sub SumUnitItems()
        Try
            Dim SqlStr As String = ""
            ' Adds up grid quantities per UnitID into Integer totals, so fractional quantities are
            ' rounded. E.g. unit 3 with quantities 2 and 1 and unit 5 with 4 give "3 name" and "4
            ' name" on separate lines.
            Dim CountedCombination As New Dictionary(Of String, Integer)
            Dim Unit As Integer
            Dim Qty As Decimal

            For Ro As Integer = 0 To DGVINVOICE.Rows.Count - 1
                ' An empty or non-numeric UnitID cell throws, and the catch then leaves LblQtyUnit
                ' showing its previous text.
                Unit = DGVINVOICE.Rows(Ro).Cells("UnitID").Value
                Qty = Val(DGVINVOICE.Rows(Ro).Cells("Quantity").Value)

                If Not CountedCombination.ContainsKey(Unit) Then
                    CountedCombination.Add(Unit, CInt(Qty))
                Else
                    CountedCombination(Unit) += Qty
                End If
            Next
            For i As Int16 = 0 To CountedCombination.Count - 1
                If SqlStr = "" Then
                    ' The unit name is looked up in Tb2 by code; a code missing from Tb2 gives an
                    ' empty name after the number.
                    SqlStr = CountedCombination.Values.ElementAtOrDefault(i) & " " & Tb2.Compute("Min(MName)", "MDCode='" & CountedCombination.Keys.ElementAtOrDefault(i) & "'").ToString
                Else

                    SqlStr = SqlStr & vbNewLine & CountedCombination.Values.ElementAtOrDefault(i) & " " & Tb2.Compute("Min(MName)", "MDCode='" & CountedCombination.Keys.ElementAtOrDefault(i) & "'").ToString
                End If
            Next
            LblQtyUnit.Text = SqlStr
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing when TxtInvoiceNo is empty. Otherwise DocmentPost returns the posting number
    ''' for this invoice of type 13; a nonzero value shows that number in the title and enables
    ''' BtnBrowseGaid.
    ''' </summary>
    Public Sub PostGaid(ByVal UserIDR As String)
        Try
            If TxtInvoiceNo.Text <> "" Then
                Dim PostGaidNo As String = Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 13)
                If PostGaidNo <> 0 Then
                    Me.Text = Clsmain.GetMsg("RPurchaseInvoice") & " | " & Clsmain.GetMsg("PostInvoice") & " : " & PostGaidNo & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = True
                Else
                    Me.Text = Clsmain.GetMsg("RPurchaseInvoice") & " | " & Clsmain.GetMsg("NotPostInvoice") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = False
                End If
                ' The posting number and user ID are kept in labels for later steps on this form.
                LblGaidNo.Text = PostGaidNo
                LblUserNo.Text = UserIDR
            End If

        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
