Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DSReport"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DSReport
    Inherits Global.System.Data.DataSet
    
    Private tableBranchsAndWarehouse As BranchsAndWarehouseDataTable
    
    Private tableViewSumQuantityItems As ViewSumQuantityItemsDataTable
    
    Private tableViewSalesPriceItems As ViewSalesPriceItemsDataTable
    
    Private tableViewItemsRequiredQuantity As ViewItemsRequiredQuantityDataTable
    
    Private tableUsersData As UsersDataDataTable
    
    Private tableViewMainData As ViewMainDataDataTable
    
    Private tableViewMovementsItems As ViewMovementsItemsDataTable
    
    Private tableAccountBalance As AccountBalanceDataTable
    
    Private tableTreeAccount As TreeAccountDataTable
    
    Private tableViewMovementsEntry As ViewMovementsEntryDataTable
    
    Private tableViewChartOfAccount As ViewChartOfAccountDataTable
    
    Private tableViewAllVouchers As ViewAllVouchersDataTable
    
    Private tableViewDebitOrCredit As ViewDebitOrCreditDataTable
    
    Private tableViewTradingAccount As ViewTradingAccountDataTable
    
    Private tableViewDueDate As ViewDueDateDataTable
    
    Private tableViewReivewBalance As ViewReivewBalanceDataTable
    
    Private tableViewGaidEntry As ViewGaidEntryDataTable
    
    Private tableInventoryOfCash1 As InventoryOfCash1DataTable
    
    Private tableInventoryOfChecks1 As InventoryOfChecks1DataTable
    
    Private tableItems As ItemsDataTable
    
    Private tableViewMovmentItems As ViewMovmentItemsDataTable
    
    Private tableViewBalanceCostCenter As ViewBalanceCostCenterDataTable
    
    Private tableViewBalanceCostCenterDet As ViewBalanceCostCenterDetDataTable
    
    Private tableViewChartOfAccountCustomer As ViewChartOfAccountCustomerDataTable
    
    Private tableViewStatmentsBalance As ViewStatmentsBalanceDataTable
    
    Private tableSalesmanMovementSalesCom As SalesmanMovementSalesComDataTable
    
    Private tableViewalesmanBalanceCom As ViewalesmanBalanceComDataTable
    
    Private tableViewItemsMove As ViewItemsMoveDataTable
    
    Private tableViewItemsMoveSalesman As ViewItemsMoveSalesmanDataTable
    
    Private tableViewItemsMove1 As ViewItemsMove1DataTable
    
    Private tableEViewMovementItems As EViewMovementItemsDataTable
    
    Private tableViewAllTranUser As ViewAllTranUserDataTable
    
    Private tableViewProfitISalesman As ViewProfitISalesmanDataTable
    
    Private tableViewItems As ViewItemsDataTable
    
    Private tableViewMovementsItemsProfit As ViewMovementsItemsProfitDataTable
    
    Private tableView_FexidAsstes As View_FexidAsstesDataTable
    
    Private tableView_FexidAsstesDep As View_FexidAsstesDepDataTable
    
    Private tableMovementBalance As MovementBalanceDataTable
    
    Private tableAllInvoicesDetailsPayment As AllInvoicesDetailsPaymentDataTable
    
    Private tableCustomersPoints As CustomersPointsDataTable
    
    Private tableViewIndexOfItems As ViewIndexOfItemsDataTable
    
    Private tableCostProduction As CostProductionDataTable
    
    Private tableView_ItemsProductionUnit As View_ItemsProductionUnitDataTable
    
    Private tableViewAllInvoice_InvoiceDetailsProduction As ViewAllInvoice_InvoiceDetailsProductionDataTable
    
    Private tableCostProductionE As CostProductionEDataTable
    
    Private tableViewPrintCustomerProvider As ViewPrintCustomerProviderDataTable
    
    Private tableViewAllInvoice_InvoiceDetailsBranches As ViewAllInvoice_InvoiceDetailsBranchesDataTable
    
    Private tableDistributionExpenses As DistributionExpensesDataTable
    
    Private tableView_ExpensesInvoiceProduction As View_ExpensesInvoiceProductionDataTable
    
    Private tableViewAllInvoice As ViewAllInvoiceDataTable
    
    Private tableViewAllVouchers_VouchersDetails As ViewAllVouchers_VouchersDetailsDataTable
    
    Private tableView_PostDocment As View_PostDocmentDataTable
    
    Private tableViewMovementItemsR As ViewMovementItemsRDataTable
    
    Private tableSalesmanMovementSales As SalesmanMovementSalesDataTable
    
    Private tableItemMovementOnly As ItemMovementOnlyDataTable
    
    Private tableViewPrintSalesmen As ViewPrintSalesmenDataTable
    
    Private tableViewEmployees As ViewEmployeesDataTable
    
    Private tableUsersGroups As UsersGroupsDataTable
    
    Private tableCarrierGood As CarrierGoodDataTable
    
    Private tableViewCompanyData As ViewCompanyDataDataTable
    
    Private tableViewAllInvoice_InvoiceDetails As ViewAllInvoice_InvoiceDetailsDataTable
    
    Private tableCategoriesVat As CategoriesVatDataTable
    
    Private tableViewProfitItems As ViewProfitItemsDataTable
    
    Private tableMovementCash As MovementCashDataTable
    
    Private tableViewalesmanBalance As ViewalesmanBalanceDataTable
    
    Private tableViewChartOfAccountEmp As ViewChartOfAccountEmpDataTable
    
    Private relationFK_AccountBalance_TreeAccount As Global.System.Data.DataRelation
    
    Private relationFK_ExpensesProduction_CostProduction As Global.System.Data.DataRelation
    
    Private relationFK_DistributionExpenses_CostProduction As Global.System.Data.DataRelation
    
    Private relationFK_BranchsAndWarehouse_TreeAccount As Global.System.Data.DataRelation
    
    Private relationFK_CostProduction_TreeAccount As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("BranchsAndWarehouse")) Is Nothing) Then
                MyBase.Tables.Add(New BranchsAndWarehouseDataTable(ds.Tables("BranchsAndWarehouse")))
            End If
            If (Not (ds.Tables("ViewSumQuantityItems")) Is Nothing) Then
                MyBase.Tables.Add(New ViewSumQuantityItemsDataTable(ds.Tables("ViewSumQuantityItems")))
            End If
            If (Not (ds.Tables("ViewSalesPriceItems")) Is Nothing) Then
                MyBase.Tables.Add(New ViewSalesPriceItemsDataTable(ds.Tables("ViewSalesPriceItems")))
            End If
            If (Not (ds.Tables("ViewItemsRequiredQuantity")) Is Nothing) Then
                MyBase.Tables.Add(New ViewItemsRequiredQuantityDataTable(ds.Tables("ViewItemsRequiredQuantity")))
            End If
            If (Not (ds.Tables("UsersData")) Is Nothing) Then
                MyBase.Tables.Add(New UsersDataDataTable(ds.Tables("UsersData")))
            End If
            If (Not (ds.Tables("ViewMainData")) Is Nothing) Then
                MyBase.Tables.Add(New ViewMainDataDataTable(ds.Tables("ViewMainData")))
            End If
            If (Not (ds.Tables("ViewMovementsItems")) Is Nothing) Then
                MyBase.Tables.Add(New ViewMovementsItemsDataTable(ds.Tables("ViewMovementsItems")))
            End If
            If (Not (ds.Tables("AccountBalance")) Is Nothing) Then
                MyBase.Tables.Add(New AccountBalanceDataTable(ds.Tables("AccountBalance")))
            End If
            If (Not (ds.Tables("TreeAccount")) Is Nothing) Then
                MyBase.Tables.Add(New TreeAccountDataTable(ds.Tables("TreeAccount")))
            End If
            If (Not (ds.Tables("ViewMovementsEntry")) Is Nothing) Then
                MyBase.Tables.Add(New ViewMovementsEntryDataTable(ds.Tables("ViewMovementsEntry")))
            End If
            If (Not (ds.Tables("ViewChartOfAccount")) Is Nothing) Then
                MyBase.Tables.Add(New ViewChartOfAccountDataTable(ds.Tables("ViewChartOfAccount")))
            End If
            If (Not (ds.Tables("ViewAllVouchers")) Is Nothing) Then
                MyBase.Tables.Add(New ViewAllVouchersDataTable(ds.Tables("ViewAllVouchers")))
            End If
            If (Not (ds.Tables("ViewDebitOrCredit")) Is Nothing) Then
                MyBase.Tables.Add(New ViewDebitOrCreditDataTable(ds.Tables("ViewDebitOrCredit")))
            End If
            If (Not (ds.Tables("ViewTradingAccount")) Is Nothing) Then
                MyBase.Tables.Add(New ViewTradingAccountDataTable(ds.Tables("ViewTradingAccount")))
            End If
            If (Not (ds.Tables("ViewDueDate")) Is Nothing) Then
                MyBase.Tables.Add(New ViewDueDateDataTable(ds.Tables("ViewDueDate")))
            End If
            If (Not (ds.Tables("ViewReivewBalance")) Is Nothing) Then
                MyBase.Tables.Add(New ViewReivewBalanceDataTable(ds.Tables("ViewReivewBalance")))
            End If
            If (Not (ds.Tables("ViewGaidEntry")) Is Nothing) Then
                MyBase.Tables.Add(New ViewGaidEntryDataTable(ds.Tables("ViewGaidEntry")))
            End If
            If (Not (ds.Tables("InventoryOfCash1")) Is Nothing) Then
                MyBase.Tables.Add(New InventoryOfCash1DataTable(ds.Tables("InventoryOfCash1")))
            End If
            If (Not (ds.Tables("InventoryOfChecks1")) Is Nothing) Then
                MyBase.Tables.Add(New InventoryOfChecks1DataTable(ds.Tables("InventoryOfChecks1")))
            End If
            If (Not (ds.Tables("Items")) Is Nothing) Then
                MyBase.Tables.Add(New ItemsDataTable(ds.Tables("Items")))
            End If
            If (Not (ds.Tables("ViewMovmentItems")) Is Nothing) Then
                MyBase.Tables.Add(New ViewMovmentItemsDataTable(ds.Tables("ViewMovmentItems")))
            End If
            If (Not (ds.Tables("ViewBalanceCostCenter")) Is Nothing) Then
                MyBase.Tables.Add(New ViewBalanceCostCenterDataTable(ds.Tables("ViewBalanceCostCenter")))
            End If
            If (Not (ds.Tables("ViewBalanceCostCenterDet")) Is Nothing) Then
                MyBase.Tables.Add(New ViewBalanceCostCenterDetDataTable(ds.Tables("ViewBalanceCostCenterDet")))
            End If
            If (Not (ds.Tables("ViewChartOfAccountCustomer")) Is Nothing) Then
                MyBase.Tables.Add(New ViewChartOfAccountCustomerDataTable(ds.Tables("ViewChartOfAccountCustomer")))
            End If
            If (Not (ds.Tables("ViewStatmentsBalance")) Is Nothing) Then
                MyBase.Tables.Add(New ViewStatmentsBalanceDataTable(ds.Tables("ViewStatmentsBalance")))
            End If
            If (Not (ds.Tables("SalesmanMovementSalesCom")) Is Nothing) Then
                MyBase.Tables.Add(New SalesmanMovementSalesComDataTable(ds.Tables("SalesmanMovementSalesCom")))
            End If
            If (Not (ds.Tables("ViewalesmanBalanceCom")) Is Nothing) Then
                MyBase.Tables.Add(New ViewalesmanBalanceComDataTable(ds.Tables("ViewalesmanBalanceCom")))
            End If
            If (Not (ds.Tables("ViewItemsMove")) Is Nothing) Then
                MyBase.Tables.Add(New ViewItemsMoveDataTable(ds.Tables("ViewItemsMove")))
            End If
            If (Not (ds.Tables("ViewItemsMoveSalesman")) Is Nothing) Then
                MyBase.Tables.Add(New ViewItemsMoveSalesmanDataTable(ds.Tables("ViewItemsMoveSalesman")))
            End If
            If (Not (ds.Tables("ViewItemsMove1")) Is Nothing) Then
                MyBase.Tables.Add(New ViewItemsMove1DataTable(ds.Tables("ViewItemsMove1")))
            End If
            If (Not (ds.Tables("EViewMovementItems")) Is Nothing) Then
                MyBase.Tables.Add(New EViewMovementItemsDataTable(ds.Tables("EViewMovementItems")))
            End If
            If (Not (ds.Tables("ViewAllTranUser")) Is Nothing) Then
                MyBase.Tables.Add(New ViewAllTranUserDataTable(ds.Tables("ViewAllTranUser")))
            End If
            If (Not (ds.Tables("ViewProfitISalesman")) Is Nothing) Then
                MyBase.Tables.Add(New ViewProfitISalesmanDataTable(ds.Tables("ViewProfitISalesman")))
            End If
            If (Not (ds.Tables("ViewItems")) Is Nothing) Then
                MyBase.Tables.Add(New ViewItemsDataTable(ds.Tables("ViewItems")))
            End If
            If (Not (ds.Tables("ViewMovementsItemsProfit")) Is Nothing) Then
                MyBase.Tables.Add(New ViewMovementsItemsProfitDataTable(ds.Tables("ViewMovementsItemsProfit")))
            End If
            If (Not (ds.Tables("View_FexidAsstes")) Is Nothing) Then
                MyBase.Tables.Add(New View_FexidAsstesDataTable(ds.Tables("View_FexidAsstes")))
            End If
            If (Not (ds.Tables("View_FexidAsstesDep")) Is Nothing) Then
                MyBase.Tables.Add(New View_FexidAsstesDepDataTable(ds.Tables("View_FexidAsstesDep")))
            End If
            If (Not (ds.Tables("MovementBalance")) Is Nothing) Then
                MyBase.Tables.Add(New MovementBalanceDataTable(ds.Tables("MovementBalance")))
            End If
            If (Not (ds.Tables("AllInvoicesDetailsPayment")) Is Nothing) Then
                MyBase.Tables.Add(New AllInvoicesDetailsPaymentDataTable(ds.Tables("AllInvoicesDetailsPayment")))
            End If
            If (Not (ds.Tables("CustomersPoints")) Is Nothing) Then
                MyBase.Tables.Add(New CustomersPointsDataTable(ds.Tables("CustomersPoints")))
            End If
            If (Not (ds.Tables("ViewIndexOfItems")) Is Nothing) Then
                MyBase.Tables.Add(New ViewIndexOfItemsDataTable(ds.Tables("ViewIndexOfItems")))
            End If
            If (Not (ds.Tables("CostProduction")) Is Nothing) Then
                MyBase.Tables.Add(New CostProductionDataTable(ds.Tables("CostProduction")))
            End If
            If (Not (ds.Tables("View_ItemsProductionUnit")) Is Nothing) Then
                MyBase.Tables.Add(New View_ItemsProductionUnitDataTable(ds.Tables("View_ItemsProductionUnit")))
            End If
            If (Not (ds.Tables("ViewAllInvoice_InvoiceDetailsProduction")) Is Nothing) Then
                MyBase.Tables.Add(New ViewAllInvoice_InvoiceDetailsProductionDataTable(ds.Tables("ViewAllInvoice_InvoiceDetailsProduction")))
            End If
            If (Not (ds.Tables("CostProductionE")) Is Nothing) Then
                MyBase.Tables.Add(New CostProductionEDataTable(ds.Tables("CostProductionE")))
            End If
            If (Not (ds.Tables("ViewPrintCustomerProvider")) Is Nothing) Then
                MyBase.Tables.Add(New ViewPrintCustomerProviderDataTable(ds.Tables("ViewPrintCustomerProvider")))
            End If
            If (Not (ds.Tables("ViewAllInvoice_InvoiceDetailsBranches")) Is Nothing) Then
                MyBase.Tables.Add(New ViewAllInvoice_InvoiceDetailsBranchesDataTable(ds.Tables("ViewAllInvoice_InvoiceDetailsBranches")))
            End If
            If (Not (ds.Tables("DistributionExpenses")) Is Nothing) Then
                MyBase.Tables.Add(New DistributionExpensesDataTable(ds.Tables("DistributionExpenses")))
            End If
            If (Not (ds.Tables("View_ExpensesInvoiceProduction")) Is Nothing) Then
                MyBase.Tables.Add(New View_ExpensesInvoiceProductionDataTable(ds.Tables("View_ExpensesInvoiceProduction")))
            End If
            If (Not (ds.Tables("ViewAllInvoice")) Is Nothing) Then
                MyBase.Tables.Add(New ViewAllInvoiceDataTable(ds.Tables("ViewAllInvoice")))
            End If
            If (Not (ds.Tables("ViewAllVouchers_VouchersDetails")) Is Nothing) Then
                MyBase.Tables.Add(New ViewAllVouchers_VouchersDetailsDataTable(ds.Tables("ViewAllVouchers_VouchersDetails")))
            End If
            If (Not (ds.Tables("View_PostDocment")) Is Nothing) Then
                MyBase.Tables.Add(New View_PostDocmentDataTable(ds.Tables("View_PostDocment")))
            End If
            If (Not (ds.Tables("ViewMovementItemsR")) Is Nothing) Then
                MyBase.Tables.Add(New ViewMovementItemsRDataTable(ds.Tables("ViewMovementItemsR")))
            End If
            If (Not (ds.Tables("SalesmanMovementSales")) Is Nothing) Then
                MyBase.Tables.Add(New SalesmanMovementSalesDataTable(ds.Tables("SalesmanMovementSales")))
            End If
            If (Not (ds.Tables("ItemMovementOnly")) Is Nothing) Then
                MyBase.Tables.Add(New ItemMovementOnlyDataTable(ds.Tables("ItemMovementOnly")))
            End If
            If (Not (ds.Tables("ViewPrintSalesmen")) Is Nothing) Then
                MyBase.Tables.Add(New ViewPrintSalesmenDataTable(ds.Tables("ViewPrintSalesmen")))
            End If
            If (Not (ds.Tables("ViewEmployees")) Is Nothing) Then
                MyBase.Tables.Add(New ViewEmployeesDataTable(ds.Tables("ViewEmployees")))
            End If
            If (Not (ds.Tables("UsersGroups")) Is Nothing) Then
                MyBase.Tables.Add(New UsersGroupsDataTable(ds.Tables("UsersGroups")))
            End If
            If (Not (ds.Tables("CarrierGood")) Is Nothing) Then
                MyBase.Tables.Add(New CarrierGoodDataTable(ds.Tables("CarrierGood")))
            End If
            If (Not (ds.Tables("ViewCompanyData")) Is Nothing) Then
                MyBase.Tables.Add(New ViewCompanyDataDataTable(ds.Tables("ViewCompanyData")))
            End If
            If (Not (ds.Tables("ViewAllInvoice_InvoiceDetails")) Is Nothing) Then
                MyBase.Tables.Add(New ViewAllInvoice_InvoiceDetailsDataTable(ds.Tables("ViewAllInvoice_InvoiceDetails")))
            End If
            If (Not (ds.Tables("CategoriesVat")) Is Nothing) Then
                MyBase.Tables.Add(New CategoriesVatDataTable(ds.Tables("CategoriesVat")))
            End If
            If (Not (ds.Tables("ViewProfitItems")) Is Nothing) Then
                MyBase.Tables.Add(New ViewProfitItemsDataTable(ds.Tables("ViewProfitItems")))
            End If
            If (Not (ds.Tables("MovementCash")) Is Nothing) Then
                MyBase.Tables.Add(New MovementCashDataTable(ds.Tables("MovementCash")))
            End If
            If (Not (ds.Tables("ViewalesmanBalance")) Is Nothing) Then
                MyBase.Tables.Add(New ViewalesmanBalanceDataTable(ds.Tables("ViewalesmanBalance")))
            End If
            If (Not (ds.Tables("ViewChartOfAccountEmp")) Is Nothing) Then
                MyBase.Tables.Add(New ViewChartOfAccountEmpDataTable(ds.Tables("ViewChartOfAccountEmp")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BranchsAndWarehouse() As BranchsAndWarehouseDataTable
        Get
            Return Me.tableBranchsAndWarehouse
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViewSumQuantityItems() As ViewSumQuantityItemsDataTable
        Get
            Return Me.tableViewSumQuantityItems
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViewSalesPriceItems() As ViewSalesPriceItemsDataTable
        Get
            Return Me.tableViewSalesPriceItems
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViewItemsRequiredQuantity() As ViewItemsRequiredQuantityDataTable
        Get
            Return Me.tableViewItemsRequiredQuantity
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property UsersData() As UsersDataDataTable
        Get
            Return Me.tableUsersData
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViewMainData() As ViewMainDataDataTable
        Get
            Return Me.tableViewMainData
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViewMovementsItems() As ViewMovementsItemsDataTable
        Get
            Return Me.tableViewMovementsItems
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccountBalance() As AccountBalanceDataTable
        Get
            Return Me.tableAccountBalance
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TreeAccount() As TreeAccountDataTable
        Get
            Return Me.tableTreeAccount
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViewMovementsEntry() As ViewMovementsEntryDataTable
        Get
            Return Me.tableViewMovementsEntry
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViewChartOfAccount() As ViewChartOfAccountDataTable
        Get
            Return Me.tableViewChartOfAccount
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViewAllVouchers() As ViewAllVouchersDataTable
        Get
            Return Me.tableViewAllVouchers
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViewDebitOrCredit() As ViewDebitOrCreditDataTable
        Get
            Return Me.tableViewDebitOrCredit
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViewTradingAccount() As ViewTradingAccountDataTable
        Get
            Return Me.tableViewTradingAccount
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViewDueDate() As ViewDueDateDataTable
        Get
            Return Me.tableViewDueDate
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViewReivewBalance() As ViewReivewBalanceDataTable
        Get
            Return Me.tableViewReivewBalance
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ViewGaidEntry() As ViewGaidEntryDataTable
        Get
            Return Me.tableViewGaidEntry
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property InventoryOfCash1() As InventoryOfCash1DataTable
        Get
            Return Me.tableInventoryOfCash1
        End Get
    End Property
    
End Class
    
