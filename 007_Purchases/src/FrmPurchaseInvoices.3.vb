' Loads and shows purchase invoices, which are AllInvoices rows with FrmValue 12, on a Windows
' form in Arabic or English. Load fills the lookup combos, reads system settings and the local
' currency, and mirrors the layout for English. Shown then loads the user's permissions, fills the
' invoice list and opens a requested document, a purchase order or the last record. Opening an
' invoice runs GetInvoiceShow, which calls LoadDispayInvoices to fill the header from one query,
' recompute totals and apply permissions, and then ArchiveFiles, which can lock the editing
' buttons. A caller passes a document number through GetTypeAddj before the form is shown, and
' Shown clears DocNoR and OrderNo once it has used them.
Imports System.Data.SqlClient
Imports Accounting.ClsPermissionAcc
Imports BasicData.ClsPermissionBas
Imports Classes
Imports Inventory_Stocks
Imports PointOfSales.ClsPermissionPoint

Partial Public Class FrmPurchaseInvoices
    Inherits System.Windows.Forms.Form

    Private Sub FrmPurchaseInvoices_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        BGCOLOR()
        LblBrCode.Text = BranchCodeNo
        ' Each language reads its own name columns (MName or MNameEng, and so on). A language
        ' other than these two fills none of the combos.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", 1, CmbUnitD)
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCName", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 1, CmbNameProvider)
            Clsmain.FILLCOMBOBOX8("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaName", "WarehouseID", "BranchID", BranchID, CmbWarehoseName)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CmbWare)
            Clsmain.FILLCOMBOBOX4("Currency", "CurrencyCode", "CurrencyID", CmbCurr)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", 1, CmbUnitD)
            Clsmain.FILLCOMBOBOX8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", "BranchID", BranchID, "FrmValueCust", 1, CmbNameProvider)
            Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, CmbFund)
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaNameEng", "WarehouseID", "BranchID", BranchID, CmbWarehoseName)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CmbWare)
            Clsmain.FILLCOMBOBOX4("Currency", "CurrencyCodeEng", "CurrencyID", CmbCurr)
            ' Only the English layout is mirrored, so the designer layout is taken to be the
            ' right-to-left one.
            flipflop()
        End If
        ' GetSetting runs before the grid is filled because it sets the number format of the
        ' DGVINVOICE price columns.
        GetSetting()
        FillGridUnit()
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, BranchID)
        FillComboBoxes()
        GetCyrrency()
        ' These defaults are set after every list is filled, so a blank form always starts on the
        ' first entry of each fixed list.
        CmbTypeInvoice.SelectedIndex = 0
        CmbPayments.SelectedIndex = 0
        CmbUpdatePrice.SelectedIndex = 0

    End Sub

    Private Sub FrmPurchaseInvoices_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        ' Permissions are loaded here rather than in Load, so both strings are current before the
        ' invoice list is filtered and buttons are enabled.
        ClsUser.GetDataUser(UserLoginID, BranchID)
        PermissionString = ClsUser.UserPermission
        PermissionStringAcc = ClsUser.UserPermissionAcc
        BTNENABLEDTRUE()
        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "12", LisNo, DocNoR, PermissionString)
        ' DocNoR is set through GetTypeAddj before the form opens. The invoice is loaded only if
        ' that code exists in the permission-filtered list, which shows up when LisNo.Text matches
        ' it and a SelectedValue came back.
        If DocNoR.ToString <> "" Then
            LisNo.Text = DocNoR
            TxtID.Text = LisNo.SelectedValue
            If LisNo.Text.ToString = DocNoR.ToString And TxtID.Text <> "" Then
                GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                BTNLASTRECORD()

            End If

        ElseIf OrderNo <> "" Then
            BTNLASTRECORD()
            NEWRECORD()
            LoadDispalyPuOrder()
        Else
            BTNLASTRECORD()
        End If
        ' Both request values are cleared so a later Shown cannot reopen the same document or
        ' order.
        OrderNo = ""
        DocNoR = ""
    End Sub
    ''' <summary>
    ''' Reads the first Currency row with LocalOrForiegn = 0 into CurrName, PartCurr and CurrCode,
    ''' using the columns for the current language. With no such row, the previous values are kept.
    ''' </summary>
    Sub GetCyrrency()
        Dim MainConnection1 As New SqlConnection
        MainConnection1.ConnectionString = SqlConstring
        Dim COMMENDSELECT1 As New SqlCommand
        COMMENDSELECT1.Connection = MainConnection1
        MainConnection1.Open()
        COMMENDSELECT1.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        Dim DTREADER1 As SqlDataReader
        DTREADER1 = COMMENDSELECT1.ExecuteReader
        If (DTREADER1.Read()) Then
            If currentLanguage = "ar-Sa" Then
                CurrName = DTREADER1("CurrencyName")
                PartCurr = DTREADER1("CurrencyPart")
                CurrCode = DTREADER1("CurrencyCode")
            ElseIf currentLanguage = "en-Us" Then
                CurrName = DTREADER1("CurrencyNameEng")
                PartCurr = DTREADER1("CurrencyPartEng")
                CurrCode = DTREADER1("CurrencyCodeEng")
            End If
        End If
        COMMENDSELECT1.Dispose()
        DTREADER1.Close()
        MainConnection1.Close()
    End Sub

    ''' <summary>
    ''' Copies the first SettingSystem row into shared settings. The grid column formats are applied
    ''' after the connection closes, using the Price3D that was computed last.
    ''' </summary>
    Sub GetSetting()
        Dim MainConnection1 As New SqlConnection
        MainConnection1.ConnectionString = SqlConstring
        Dim COMMENDSELECT1 As New SqlCommand
        COMMENDSELECT1.Connection = MainConnection1
        MainConnection1.Open()
        COMMENDSELECT1.CommandText = "SELECT * FROM  SettingSystem"
        Dim DTREADER1 As SqlDataReader
        DTREADER1 = COMMENDSELECT1.ExecuteReader
        If (DTREADER1.Read()) Then
            CalnderID = Val(DTREADER1("TypeCalendarNo"))
            TypeIn = Val(DTREADER1("TypeIn"))
            UpdatePr = DTREADER1("UpdatePirce")
            PostDayNo = Val(DTREADER1("DayNoEditInvoice").ToString)
            ChangeUserNo = DTREADER1("ChangeUserDoc")
            SelectCostCenterID = DTREADER1("ChCostCenter")
            Price3 = DTREADER1("PriceDeci")
            ' The decimal count is taken as the length of PriceDeci minus 2. For example, a
            ' five-character value such as "0.000" gives 3, so the columns below use format "N3".
            Price3D = Val(Len(Price3)) - 2
            PrintBranch = DTREADER1("PrintHeaderBranch")

        End If
        COMMENDSELECT1.Dispose()
        DTREADER1.Close()
        MainConnection1.Close()
        DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("DiscountDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("TaxDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("PriceF").DefaultCellStyle.Format = "N" & Price3D

    End Sub
    Sub BGCOLOR()
        Try
            Dim cnvrt As New ColorConverter
            ' The color name is stored as text in SettingColor row 5. If the lookup or conversion
            ' throws, the form keeps its designer background.
            Me.BackColor = cnvrt.ConvertFromString(Clsmain.GetEnter4("SettingColor", "NameColor", "ID", "5"))
        Catch ex As Exception
        End Try
    End Sub
    Sub FillComboBoxes()
        Dim str1 As String
        Dim ds As New DataSet
        ' Cost centers are the MainData rows with MFrmValue 5 for this branch, leaving out any
        ' MDCode that also appears in the PerNo column of those same rows.
        str1 = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " )"
        Clsmain.filldataset(CmbCostCenter, ds, str1, "2")
        ' This selects value 0 rather than leaving the first loaded cost center selected.
        CmbCostCenter.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Mirrors controls horizontally: each new Left is the parent width minus the control's right
    ''' edge. For example, with a parent width of 500, a control at Left 20 and Width 100 moves to
    ''' 380. Only children of TabPages inside top-level controls, panels inside those pages, and
    ''' children of top-level panels are moved.
    ''' </summary>
    Sub flipflop()
        For Each ctr As Control In Me.Controls
            For Each childCtr As Control In ctr.Controls
                If TypeOf childCtr Is TabPage Then
                    For Each ctll As Control In childCtr.Controls
                        With ctll
                            .Location = New Point(Val(childCtr.Width - (ctll.Left + ctll.Width)), ctll.Top)
                        End With
                        If TypeOf ctll Is Panel Then
                            For Each ctll1 As Control In ctll.Controls
                                With ctll1
                                    .Location = New Point(Val(ctll.Width - (ctll1.Left + ctll1.Width)), ctll1.Top)
                                End With
                            Next

                        End If
                    Next
                End If
            Next
            If TypeOf ctr Is Panel Then
                For Each ctll As Control In ctr.Controls
                    With ctll
                        .Location = New Point(Val(ctr.Width - (ctll.Left + ctll.Width)), ctll.Top)
                    End With
                Next
            End If
        Next
    End Sub

    Private Sub FrmReturnSalesInvoices_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim antw As String
        ' The question is asked only while Save is enabled, that is, while a record is being
        ' edited. Answering No sets e.Cancel and keeps the form open.
        If BtnSave.Enabled = True Then
            antw = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If antw = vbYes Then
            Else
                e.Cancel = True

            End If
        End If
    End Sub

    ''' <summary>
    ''' Disables every TextBox and ComboBox under root, depth first. CmbPayments is disabled again
    ''' on each recursive call, so it stays disabled whatever its position in the tree.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        Dim ctl As System.Windows.Forms.Control
        For Each ctl In root.Controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is System.Windows.Forms.TextBox Then
                DirectCast(ctl, TextBox).Enabled = False
            End If
            If TypeOf ctl Is System.Windows.Forms.ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = False
            End If

        Next ctl
        CmbPayments.Enabled = False
    End Sub
    ''' <summary>
    ''' This is the reverse of EnableFalseTextBox. Afterwards, CmbPayments is disabled again when X
    ''' is true and the invoice type is at index 1.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        Dim ctl As System.Windows.Forms.Control
        For Each ctl In root.Controls
            EnableTrueTextBox(ctl)
            If TypeOf ctl Is System.Windows.Forms.TextBox Then
                DirectCast(ctl, TextBox).Enabled = True
            End If
            If TypeOf ctl Is System.Windows.Forms.ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = True
            End If

        Next ctl
        If X Then
            If CmbTypeInvoice.SelectedIndex = 1 Then
                CmbPayments.Enabled = False
            End If
        End If
    End Sub


    ''' <summary>
    ''' Swallows Enter in these header fields so the keypress makes no beep and no other action.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyDown, CmbNameProvider.KeyDown, CmbTypeInvoice.KeyDown, CmbFund.KeyDown, TxtProvNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' TxtID is taken from the list selection before loading because LoadDispayInvoices queries by
    ''' TxtID. Any exception stops the sequence and is discarded.
    ''' </summary>
    Sub GetInvoiceShow()
        Try

            TxtID.Text = LisNo.SelectedValue
            LoadDispayInvoices()
            RecordCount()
            ' ArchiveFiles must run after LoadDispayInvoices, because SetThisFormPermissions
            ' inside the load re-enables the buttons that ArchiveFiles turns off.
            ArchiveFiles()
        Catch ex As Exception
        End Try
    End Sub

    Sub ArchiveFiles()
        ' When FYear is true, the shown record becomes view-only: every edit, save, new and delete
        ' control is turned off.
        If FYear Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
            ToolStripMenuItem7.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Each control is enabled only when its numbered permission is present in PermissionString.
    ''' Some numbers, such as 187, drive more than one control.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 187)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 188)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 189)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 190)
        BtnBrows.Enabled = ClsPer.HasPermission(PermissionString, 19)
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 70)
        ToolStripMenuItem13.Enabled = ClsPer.HasPermission(PermissionString, 714)
        ToolStripMenuItem7.Enabled = ClsPer.HasPermission(PermissionString, 187)
        ToolStripMenuItem10.Enabled = ClsPer.HasPermission(PermissionString, 36)
        ToolStripMenuItem9.Enabled = ClsPer.HasPermission(PermissionString, 41)
        ToolStripMenuItem14.Enabled = ClsPer.HasPermission(PermissionString, 33)
        ToolStripMenuItem15.Enabled = ClsPer.HasPermission(PermissionString, 34)
        ToolStripMenuItem16.Enabled = ClsPer.HasPermission(PermissionString, 30)
        ToolStripMenuItem17.Enabled = ClsPer.HasPermission(PermissionString, 31)
        ToolStripMenuItem18.Enabled = ClsPer.HasPermission(PermissionString, 291)
        ToolStripMenuItem8.Enabled = ClsPer.HasPermission(PermissionString, 303)
        ' Permission 608 decides whether the user may type the net amount directly.
        If ClsPer.HasPermission(PermissionString, 608) Then
            TxtNetItems.ReadOnly = False
        Else
            TxtNetItems.ReadOnly = True
        End If
        ' Without permission 785, printing is allowed only while LblCopyNo is 0. This check relies
        ' on LblCopyNo having been loaded from the invoice first.
        If Not (ClsPer.HasPermission(PermissionString, 785)) Then
            If Val(Me.LblCopyNo.Text) > 0 Then
                Me.BtnPrint.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stores the adjustment type and document number for FrmPurchaseInvoices_Shown to act on, so
    ''' it has to be called before the form is shown.
    ''' </summary>
    Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        adjuR = Addj
        DocNoR = DocNo

    End Function

    Private Sub LoadDispayInvoices()
        Try
            Dim StrUnitPrice As String = ""
            Dim MainConnectionSelect As New SqlConnection
            MainConnectionSelect.ConnectionString = SqlConstring
            MainConnectionSelect.Open()
            Dim CommandSelect As New SqlCommand
            CommandSelect.Connection = MainConnectionSelect
            ' ExAm sums Amount plus TaxAmountExp of the purchase expenses for the same invoice
            ' code and branch. With no expense rows the sum is NULL, which the Val call below
            ' turns into 0.
            CommandSelect.CommandText = "Select *,(Select Sum(Amount+TaxAmountExp) as D from ExpensesPurchase_Sales where InvoiceID=AllInvoices.InvoiceCode and BranchID=AllInvoices.BranchID and TypeFrm=12) as ExAm from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=12 and InvoiceCode=@InvoiceCode"
            CommandSelect.Parameters.AddWithValue("@BranchID", BranchID)
            CommandSelect.Parameters.AddWithValue("@FinancialID", FinancialID)
            ' The invoice is looked up by branch, financial period and the code in TxtID, so an
            ' invoice from another period is not found.
            CommandSelect.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            Dim dataread As SqlDataReader
            dataread = CommandSelect.ExecuteReader()
            If dataread.Read() Then
                LblID.Text = dataread("InvoiceCode").ToString
                TxtID.Text = dataread("InvoiceCode").ToString
                TxtInvoiceNo.Text = dataread("InvoiceID").ToString
                DTInvoice.Text = dataread("DateGr").ToString
                TxtNote.Text = dataread("Note").ToString
                TxtTime.Text = dataread("TimeIN").ToString
                ' PayType is stored as the index of the invoice-type combo.
                CmbTypeInvoice.SelectedIndex = dataread("PayType").ToString
                CmbNameProvider.SelectedValue = dataread("PrCuID").ToString
                ' A nonzero PrCuID means a registered provider, whose balance, credit terms,
                ' discount and contact data come from ClsCust. Otherwise the name and contact
                ' fields saved on the invoice are shown, with zero balances and tax type "1".
                If dataread("PrCuID").ToString <> 0 Then
                    ClsCust.GetAccountsTree(dataread("PrCuID").ToString, "1", BranchID)
                    CmbNameProvider.Text = ClsCust.CustomerName
                    ProTax = ClsCust.CustomerTypeTax
                    LblProviderBalance.Text = Val(ClsCust.CustomerBal)
                    TsPeriodProvider.Text = Val(ClsCust.CustomerPeriod)
                    TsMaxCreditProvider.Text = Val(ClsCust.CustomerMaxBal)
                    TxtPerCu.Text = ClsCust.CustomerPerDis
                    ' The balance label color depends on the result of GetBalanceAcc for the
                    ' provider account under the user's accounting permissions.
                    If Clsmain.GetBalanceAcc(ClsCust.CustomerAccID, PermissionStringAcc) Then
                        LblProviderBalance.ForeColor = Color.White
                    Else
                        LblProviderBalance.ForeColor = Color.Navy

                    End If
                    TxtMobielNo.Text = ClsCust.CustomerMobileNo
                    TxtAddress.Text = ClsCust.CustomerAddress
                    TxtTaxNo.Text = ClsCust.CustomerTaxNo
                Else
                    CmbNameProvider.Text = dataread("CustomerName").ToString
                    TxtMobielNo.Text = dataread("MobileCustomer").ToString
                    TxtAddress.Text = dataread("AddressCustomer").ToString
                    TxtTaxNo.Text = dataread("PCTaxNo").ToString
                    LblProviderBalance.Text = 0
                    TsPeriodProvider.Text = 0
                    TsMaxCreditProvider.Text = 0
                    TxtPerCu.Text = 0
                    ProTax = "1"

                End If
                CmbFund.SelectedValue = dataread("CashierID").ToString
                ' Money totals are rounded to 2 decimals for display, while the transfer rate
                ' below keeps 4.
                TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(dataread("TotalInv").ToString), 2))
                TxtDiscountAmount.Text = Math.Round(Val(dataread("DiscountInv").ToString), 2)
                TxtTaxTotal.Text = Math.Round(Val(dataread("TaxAmount").ToString), 2)
                TxtNet.Text = Clsmain.GetDis(Math.Round(Val(dataread("NetInv").ToString), 2))

                TxtExAmount.Text = Clsmain.GetDis(Math.Round(Val(dataread("ExAm").ToString), 2))

                TxtProvNo.Text = dataread("ProvInvNo").ToString
                DtProvdDate.Text = dataread("ProvInvDate").ToString
                ' UpdatePrice is called right after the price-update mode is set, so it acts on
                ' the stored mode and not on the default index 0.
                CmbUpdatePrice.SelectedIndex = dataread("UpdatePrice").ToString
                UpdatePrice()
                CmbPayments.SelectedIndex = Val(dataread("QutationID").ToString)
                CmbCostCenter.SelectedValue = dataread("CostCenterID").ToString
                TxtOrderNo.Text = Val(dataread("OrderPurchase").ToString)
                TxtCardNo.Text = dataread("CardNoCustomer").ToString
                CmbCurr.SelectedValue = dataread("CurrencyID").ToString
                TxtPriceTransfer.Text = Math.Round(Val(dataread("Transfer").ToString), 4)
                TxtCheckNo.Text = dataread("CheckNo").ToString
                DtCheck.Text = dataread("CheckDate").ToString
                ChkBons.Checked = dataread("TaxBounsQty").ToString
                TxtRefNo.Text = dataread("ReferenceNo").ToString
                TxtContractNo.Text = dataread("ContractNo").ToString
                TxtContractDetail.Text = dataread("ContractDetails").ToString
                DTDue.Text = dataread("DueDate").ToString
                ChPayTax.Checked = dataread("PaidTaxProvider").ToString
                LblCopyNo.Text = Val(dataread("CopyNo").ToString)
                ' The invoice's original user is kept in UserOldNo and passed to PostGaid before
                ' the reader closes.
                UserOldNo = dataread("UserID").ToString
                PostGaid(dataread("UserID").ToString)

            End If
            CommandSelect.Dispose()
            dataread.Close()
            MainConnectionSelect.Close()
            ' These steps run even when no invoice matched, so the grids, totals, permissions,
            ' return number and posting state are rebuilt in every case.
            FillGridAdju()
            SUMTotal()
            SumUnitItems()
            SetThisFormPermissions()
            GetReturnNo()
            PostDone()
        Catch ex As Exception
        End Try
    End Sub

End Class
