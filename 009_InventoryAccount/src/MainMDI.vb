' The main window: an MDI parent with a menu per part; each item opens one screen of that part.
Public Class MainMDI
    ' Per part: the menu's title, the part's namespace and assembly, then "form class|menu text".
    ' A part's screens are created by name, so a screen that is not in the build shows no item.
    Private ReadOnly Screens As String()() = {
        New String() {"Accounts", "Accounting", "Accounting",
            "FrmAccountCustomerBalance|Customer balances report",
            "FrmAccountCustomerDebit|Customer receivables aging report",
            "FrmAccountDebitCredit|Report of accounts with debit or credit balances",
            "FrmAccountFlowChartBalance|Balance overview",
            "FrmAccountFundBalance|Cash-box and bank balances report",
            "FrmAccountLedger|General ledger report by account level",
            "FrmAccountLedgerDetails|Detailed (subsidiary) ledger report",
            "FrmAccountProviderBalance|Supplier balances report",
            "FrmAccountProviderCredit|Supplier payables aging report",
            "FrmAccountVirualBalanceBedget|Estimated budget vs actual balances report",
            "FrmBankDeposits|Bank deposit vouchers",
            "FrmBedgetGeneralAccount|Statement of financial position (balance sheet) report",
            "FrmBedgetGeneralAccountNew|Balance sheet report (alternative layout)",
            "FrmChartAccount|Chart of accounts",
            "FrmChartData|Graph of monthly movements per branch",
            "FrmDiscountVouchers|Discount vouchers (customer/supplier discounts)",
            "FrmFxiedAsset|Fixed assets register and depreciation",
            "FrmIncomingAccounting|Income statement report",
            "FrmMainAccount|Default linked accounts setup (initial accounting settings)",
            "FrmMainChartAccount|Account balances report by level",
            "FrmMovementBook|Daily cash book by fund and user",
            "FrmMovementsBalance|Monthly account balances report",
            "FrmMovementsEntry|Journal entries",
            "FrmPaymentVouchers|Payment vouchers (cash/bank)",
            "FrmPaymentVouchersComposite|Multi-line (composite) payment vouchers",
            "FrmProfitAndLosses|Profit and loss report",
            "FrmPromissoryVouchers|Promissory-note vouchers and installments",
            "FrmReceiptVouchers|Receipt vouchers",
            "FrmReceiptVouchersComposite|Multi-line (composite) receipt vouchers",
            "FrmReportAccountEmployment|Employee account balances report",
            "FrmReportMentenChartAccount|Maintenance",
            "FrmReportOfBalanceCostCenter|Cost center balances report",
            "FrmReportOfBookDayMovementsGaid|Detailed journal-entry movements report",
            "FrmReportOfChecks|Cheques movement report",
            "FrmReportOfDeprationFexidAssets|Fixed asset depreciation report",
            "FrmReportOfDeprationFexidAssetsRemove|Fixed asset disposals report",
            "FrmReportOfMovementTax|VAT movements report across documents",
            "FrmReportOfStatmentAccountMult|Multi-account statement report",
            "FrmReportOfStatmentAccountYears|Account statement across financial years",
            "FrmReportOfVouchersDiscount|Discount vouchers report",
            "FrmReportOfVouchersPayment|Payment vouchers summary report",
            "FrmReportOfVouchersPaymentComposite|Payment vouchers detailed report",
            "FrmReportOfVouchersReceipt|Receipt vouchers summary report",
            "FrmReportOfVouchersReceiptComposite|Receipt vouchers detailed report",
            "FrmReportTaxBook|VAT return (tax book) report",
            "FrmReviewsBalanceAccount|Trial balance (by movements) report",
            "FrmReviewsBalanceAccountBalance|Trial balance (by balances) report",
            "FrmStatementFlowCash|Cash flow statement report",
            "FrmTradingAccount|Trading account report",
            "FrmVirualBalance|Edit estimated (budget) balances of accounts"},
        New String() {"Basic data and HR", "BasicData", "BasicData",
            "FrmAbsenceOrder|Employee absence orders",
            "FrmBanksCash|Cash boxes and banks master data (with bank commissions)",
            "FrmBarcodeSetting|Barcode label layout settings",
            "FrmBounsOrder|Employee bonus orders",
            "FrmBranches|Branches master data",
            "FrmCarrierGood|Goods carriers (shipping agents) master data",
            "FrmCarsData|Drivers and vehicles data",
            "FrmCategoriesVat|VAT categories master data",
            "FrmChangePasswordEmp|Change employee self-service password",
            "FrmCitys|Cities master data",
            "FrmColors|Item colors master data",
            "FrmCompanys|Item manufacturers (companies) master data",
            "FrmCopyItems|Copy items/units/prices between branches and warehouses",
            "FrmCostCenters|Cost centers master data (tree)",
            "FrmCountAllData|Record counts and add/edit/delete activity statistics",
            "FrmCountries|Countries master data",
            "FrmCurrency|Currencies master data",
            "FrmCurrentUsers|List currently logged-in users",
            "FrmCustomers|Customer master data",
            "FrmCustomersBranches|Customer branches (addresses) master data",
            "FrmDepartment|Departments master data",
            "FrmDetailsDocments|Pick description text from earlier vouchers",
            "FrmDiscounOrder|Employee deduction orders",
            "FrmEmployee|Employee master data and contracts",
            "FrmEmployessMap|Visual map of employees by department",
            "FrmEmpStatus|Employment status types master data",
            "FrmExitData|Employee exit-permission orders",
            "FrmExitForms|Employee exit-permission requests (approval workflow)",
            "FrmGroups|Item categories master data (tree)",
            "FrmGroupsAsset|Fixed-asset groups master data",
            "FrmGroupsCustomer|Customer groups master data",
            "FrmGroupsProvider|Supplier groups master data",
            "FrmGroupsSub|Item groups master data",
            "FrmGroupsTax|View VAT categories and invoice sub-types",
            "FrmImportCustomer|Import customers from file",
            "FrmImportCustomerPoint|Import loyalty-points customers from file",
            "FrmImportEmployees|Import employees (with accounts, contracts) from file",
            "FrmImportItems|Import items from file",
            "FrmImportSupplier|Import suppliers from file",
            "FrmInvoiceCreditDue|Invoice due-period types master data",
            "FrmItems|Item master data",
            "FrmJobsNoEmp|Job titles master data",
            "FrmJoinItems|Item accessory types master data",
            "FrmLeaveForms|Employee leave requests (approval workflow)",
            "FrmLoansForms|Employee loan requests (approval workflow)",
            "FrmModelstems|Item models master data",
            "FrmOverTimeOrder|Employee overtime orders",
            "FrmPaymentPolicy|Payment policies (installment plans) master data",
            "FrmPayrollEmp|Monthly payroll for one employee",
            "FrmPayrollSettingMontly|Generate and post monthly payroll in bulk",
            "FrmProfessions|Professions master data",
            "FrmProviders|Supplier master data",
            "FrmQualification|Qualifications master data",
            "FrmRegions|Regions master data (per country)",
            "FrmReleltedBranch|Link warehouses to branches",
            "FrmReportAttendanceAutomated|Employee attendance sheet from fingerprint data",
            "FrmReportLoans|Employee loan installments report",
            "FrmSalesmanComsstems|Salesman per-item commission setup",
            "FrmSizeItems|Item sizes master data",
            "FrmStatusLeaveMonths|Monthly employee attendance status report",
            "FrmTransferAllData|Transfer/sync data between main and sub servers",
            "FrmUnits|Units of measure master data",
            "FrmWarehouse|Warehouses master data"},
        New String() {"Purchases", "Purchases", "Purchases",
            "FrmItemRequierdQuantityMoveSales|Required quantities based on sales movement report",
            "FrmMovementsPurchaseInvoiceClass|Purchases movement by item/group report",
            "FrmOrderPurchase|Purchase orders",
            "FrmOrderShortagesBranches|Branch shortage requests",
            "FrmPurchaseInvoices|Purchase invoices",
            "FrmReportOfPurchase_SalesInvoices|Invoice additional expenses report (purchases/sales)",
            "FrmReportOfPurchase_SalesInvoices_Details|Invoice additional expenses detailed report",
            "FrmReportOfPurchasesInvoicesPayment|Purchase invoice payments report",
            "FrmReturnPurchasesInvoices|Purchase returns"},
        New String() {"Stock", "Inventory_Stocks", "InventoryStocks",
            "FrmAllMovementItemsBranches|Item movement analysis across branches",
            "FrmCollectingItemsCashier|Issued assembled (composite) items report",
            "FrmEditAdjustment|Stock adjustment vouchers (increase/decrease)",
            "FrmInderxOfItemsSum|Item stock index (quantities summary) report",
            "FrmInventoryFirstStocks|Opening stock quantities entry",
            "FrmInventoryPages|Stock-count sheets",
            "FrmInventoryStockBarcode|Stock-count entry by barcode scanning",
            "FrmInventoryStocks|Physical stock-count documents",
            "FrmItemStagnant|Stagnant (slow-moving) items report",
            "FrmManCostPriceItems|Recompute and update item cost prices",
            "FrmMantenPriceItems|Maintenance",
            "FrmMovementItemsCustomer|Item movements by customer report",
            "FrmMovementItemsCustomerOrProvider|Item movements by customer/supplier report",
            "FrmMovementItemsProvider|Item movements by supplier report",
            "FrmProfitItemsSum|Item profit report (summary)",
            "FrmProfitItemsSumBranches|Item profit analysis across branches",
            "FrmReceivesBranches|Inter-branch stock receipts",
            "FrmReportAlternativesItems|Alternative items report",
            "FrmReportItemsExport|Export item list to Excel (scale item codes)",
            "FrmReportOfInventoryStocksDetails|Stock-count differences detailed report",
            "FrmReportOfItemsData|Item master data listing report",
            "FrmSalemanIncomingStocks|Stock issue orders (salesman/cost center)",
            "FrmSalemanOutStocks|Stock supply orders (salesman/cost center)",
            "FrmStockBranchBalance|Item stock balances per branch report",
            "FrmStockInventory|Stock movement and value report per item",
            "FrmTransferBranches|Inter-branch stock transfers"},
        New String() {"Sales", "PointOfSales", "PointOfSales",
            "FrmSalesInvoices|Sales invoices",
            "FrmReturnSalesInvoices|Sales returns",
            "FrmInvoiceJobOrder|Job order invoices",
            "FrmReturnInvoiceJobOrder|Job order returns",
            "FrmExpeesSales|Sales expenses",
            "FrmQuotations|Quotations",
            "FrmPreparationOrder|Preparation orders",
            "FrmCustomerGiftsPoints|Customer gift points",
            "FrmMovementsSalesInvoice|Sales movement report",
            "FrmReportOfDueDateCustomer|Due sales invoices report",
            "FrmReportOfBookingCustomer|Customer bookings report",
            "FrmReportOfInvoicesClearance|Invoices clearance report"},
        New String() {"Settings", "SettingSystem", "SettingSystem",
            "FrmCalendarEvcent|Calendar events (appointments)",
            "FrmCalEvent|Monthly calendar view of events",
            "FrmChangeBackGround|Change main window background image",
            "FrmColorSetting|UI color settings",
            "FrmDiscountCards|Loyalty points / discount card settings",
            "FrmDisplayCashier|Cashier customer-display screen settings",
            "FrmDisplayCustomer|Pole (LED) customer display port settings",
            "FrmElectronicScales|Weighing-scale barcode format settings",
            "FrmEmail_Task|Email sender settings and automatic email triggers",
            "FrmOptionsSystem|System options (general, invoices, HR)",
            "FrmPrintes|Assign printers and paper sizes per document type",
            "FrmRegisteration|Product license registration/activation",
            "FrmReportDesign|Open Crystal .rpt layouts for editing",
            "FrmSendSMS|Send SMS to customers, suppliers, employees",
            "FrmSettingBanksSpan|Bank card terminal (Span) integration settings",
            "FrmSettingEmail|Invoice email template settings",
            "FrmSMS_Email_Task|SMS provider settings and automatic SMS triggers",
            "FrmWhatsAppSetting|WhatsApp Business API settings"},
        New String() {"Files", "FilesManager", "FilesManager",
            "FrmCloseYear|Close the financial year",
            "FrmBackupRestor|Database backup and restore",
            "FrmFingerprintDevices|Attendance fingerprint devices (IP list)",
            "FrmIdentificationIn|Enrol/delete user fingerprints"},
        New String() {"Synchronisation", "Data_Synchronization", "DataSynchronization",
            "FrmSynchronization|Multi-database synchronization setup and run"},
        New String() {"System", "Inventory_Account", "InventoryAccount",
            "FrmArams|Alerts dashboard",
            "FrmInformationSystem|About",
            "FrmSettingSetup|First-run setup",
            "FrmTask|Tasks/messages between users",
            "FrmTransferBalance|Year-end carry-forward of balances, quantities, costs"}
    }

    ''' <summary>
    ''' Builds the whole menu bar from Screens when the window loads, then adds the window menu and
    ''' the stored background. Each screen's form class is looked up by name at run time, so no
    ''' part's assembly has to be referenced by a menu item at build time.
    ''' </summary>
    Private Sub MainMDI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each Part holds the menu title at index 0, the namespace at index 1 and the assembly
        ' name at index 2. The namespace and assembly can differ, as with "Inventory_Stocks" and
        ' "InventoryStocks".
        For Each Part As String() In Screens
            Dim PartMenu As New ToolStripMenuItem(Part(0))
            ' Reports, and screens past the thirtieth, go into submenus, so that a part's menu fits on
            ' the screen.
            Dim ReportsMenu As New ToolStripMenuItem("Reports")
            Dim MoreMenu As New ToolStripMenuItem("More")
            ' Starts at 3 to skip the title, namespace and assembly. A part holding only those
            ' three entries runs no iterations and ends up with no menu.
            For i As Integer = 3 To Part.Length - 1
                ' Item(0) is the class name and Item(1) the menu text. For example,
                ' "FrmSalesInvoices|Sales invoices" splits into {"FrmSalesInvoices", "Sales
                ' invoices"}. Any further "|" would split the text again, and only Item(1) would
                ' be shown.
                Dim Item As String() = Part(i).Split("|"c)
                ' This builds an assembly-qualified name such as "PointOfSales.FrmSalesInvoices,
                ' PointOfSales". Type.GetType(String) returns Nothing when the type or assembly
                ' cannot be found, which is how a missing screen is silently left out.
                Dim FormType As Type = Type.GetType(Part(1) & "." & Item(0) & ", " & Part(2))
                If FormType IsNot Nothing Then
                    ' Tag carries the Type itself rather than an instance, so OpenScreen can
                    ' create a fresh form on each click. Name is the bare class name.
                    Dim MenuItem As New ToolStripMenuItem(Item(1)) With {.Tag = FormType, .Name = Item(0)}
                    AddHandler MenuItem.Click, AddressOf OpenScreen
                    ' The test is a case-insensitive "report" anywhere in the menu text, not in
                    ' the class name. So "Customer balances report" goes to Reports, while
                    ' FrmReportLoans' "Employee loan installments report" also does.
                    ' FrmReportAttendanceAutomated ("Employee attendance sheet...") stays in the
                    ' main list.
                    If Item(1).IndexOf("report", StringComparison.OrdinalIgnoreCase) >= 0 Then
                        ReportsMenu.DropDownItems.Add(MenuItem)
                    ElseIf PartMenu.DropDownItems.Count < 30 Then
                        PartMenu.DropDownItems.Add(MenuItem)
                    Else
                        MoreMenu.DropDownItems.Add(MenuItem)
                    End If
                End If
            Next
            ' More is added before Reports, so a part's menu reads: up to thirty screens, then
            ' More, then Reports. An empty submenu is never added.
            If MoreMenu.DropDownItems.Count > 0 Then PartMenu.DropDownItems.Add(MoreMenu)
            If ReportsMenu.DropDownItems.Count > 0 Then PartMenu.DropDownItems.Add(ReportsMenu)
            ' A part whose screens were all missing from the build gets no top-level menu at all.
            If PartMenu.DropDownItems.Count > 0 Then MenuStrip1.Items.Add(PartMenu)
        Next
        ' Added after the loop, so the window menu always comes last, to the right of every part's
        ' menu.
        MenuStrip1.Items.Add(WindowsMenu)
        ' The background picked in SettingSystem.FrmChangeBackGround; none stored keeps the plain one.
        Try
            ' This is created here only to read the stored setting; the menus above do not depend
            ' on it.
            Dim Clsmain As New Classes.ClsClasses
            ' GetRegValue reads the "BG" value under the application's name, and Image.FromFile
            ' loads that path. A missing value, a missing file or an unreadable image all throw,
            ' and the empty Catch swallows every one of them. Because this runs after the menus
            ' are built, a failure here never costs the user the menu bar.
            BackgroundImage = Image.FromFile(Clsmain.GetRegValue(Clsmain.GetApplicationName(), "BG"))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' This is the shared Click handler for every screen item, so sender is the clicked
    ''' ToolStripMenuItem whose Tag holds the form's Type.
    ''' </summary>
    Private Sub OpenScreen(sender As Object, e As EventArgs)
        ' Activator.CreateInstance needs a public parameterless constructor, like the Public Sub
        ' New of the sales forms. Each click makes a new instance, so clicking the same item twice
        ' opens two windows of that screen. The cast throws if the type is not a Form.
        Dim Screen As Form = CType(Activator.CreateInstance(CType(CType(sender, ToolStripMenuItem).Tag, Type)), Form)
        ' Setting MdiParent before Show makes the screen open as a child inside the main window
        ' instead of as a separate top-level window.
        Screen.MdiParent = Me
        Screen.Show()
    End Sub

    ''' <summary>Closing the main window asks FrmExitSystem first; it sets FClos to "1" when the user leaves.</summary>
    Private Sub MainMDI_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' FClos starts at "0", so the first attempt to close the main window always lands here.
        ' This covers the close box, Alt+F4 and any Close call.
        If FClos <> "1" Then
            ' The close is cancelled even if the user then confirms in FrmExitSystem, because this
            ' handler ends with Cancel still True. The window closes only on a later closing event
            ' that finds FClos already "1".
            e.Cancel = True
            ' A new FrmExitSystem is made on each attempt. ShowDialog is modal, so the main window
            ' stays blocked until that dialog closes.
            Dim FrmExit As New FrmExitSystem
            FrmExit.ShowDialog()
        End If
    End Sub
End Class
