' Declares one empty typed report class per layout, each deriving straight from the Crystal
' Reports ReportClass. Calling code creates a specific report with New and then works only through
' inherited members such as Load, SetDataSource, SetParameterValue and ParameterFields. None of
' the classes adds fields, constructors or overrides, so at run time they behave alike and differ
' only as types. None inherits from another, not even the pairs whose names differ by a suffix, so
' a variable typed as one can never hold the other.
Imports CrystalDecisions.CrystalReports.Engine

' The typed report classes that the Cached* report sources and the chart wrappers create but whose
' generated classes the files lack. Each stands for the layout of the same name (Name.rpt); the
' parameters and sections the code reaches come from the report engine.

Public Class BankDeposits
    Inherits ReportClass
End Class

''' <summary>
''' Shares no code with BankDeposits. Both are sibling subclasses of ReportClass, so the caller
''' chooses between them by which type it creates with New. A DirectCast from one to the other fails
''' at run time.
''' </summary>
Public Class BankDepositsEng
    Inherits ReportClass
End Class

''' <summary>
''' Declares no constructor, so VB supplies an implicit public parameterless one that only runs the
''' ReportClass constructor; New BarcodeItems() is therefore the only way to make one.
''' </summary>
Public Class BarcodeItems
    Inherits ReportClass
End Class

Public Class BarcodeItemsStand
    Inherits ReportClass
End Class

''' <summary>
''' Is not NotInheritable, so a further subclass could override the overridable members of
''' ReportClass. As declared here it overrides nothing and behaves exactly like its base.
''' </summary>
Public Class BookDay
    Inherits ReportClass
End Class

Public Class BookDayEng
    Inherits ReportClass
End Class

Public Class BookingInvoiceReceive
    Inherits ReportClass
End Class

Public Class BookingInvoiceReceiveEng
    Inherits ReportClass
End Class

''' <summary>
''' ReportClass derives from ReportDocument, so each instance holds report engine state until Close
''' or Dispose is called on it. Nothing in this class releases that state for the caller.
''' </summary>
Public Class Branches
    Inherits ReportClass
End Class

Public Class BranchesEng
    Inherits ReportClass
End Class

Public Class BudgetAccountBalance
    Inherits ReportClass
End Class

Public Class BudgetAccountBalanceEng
    Inherits ReportClass
End Class

''' <summary>
''' CardAccount and the CardAccount* classes that follow are unrelated types despite the shared
''' prefix. Each derives directly from ReportClass, and none is a base for the others.
''' </summary>
Public Class CardAccount
    Inherits ReportClass
End Class

Public Class CardAccountBalance
    Inherits ReportClass
End Class

Public Class CardAccountBalanceEng
    Inherits ReportClass
End Class

''' <summary>
''' Is not a subclass of CardAccountBalance, so TypeOf x Is CardAccountBalance is False for an
''' instance of this class. Code that must accept both has to take ReportClass.
''' </summary>
Public Class CardAccountBalanceVirual
    Inherits ReportClass
End Class

Public Class CardAccountBalanceVirualEng
    Inherits ReportClass
End Class

Public Class CardAccountCustomer
    Inherits ReportClass
End Class

Public Class CardAccountFundsBankEng
    Inherits ReportClass
End Class

Public Class CardAccountLedger
    Inherits ReportClass
End Class

Public Class CardAccountLedgerDetails
    Inherits ReportClass
End Class

Public Class CardAccountLedgerDetailsEng
    Inherits ReportClass
End Class

Public Class CardAccountLedgerEng
    Inherits ReportClass
End Class

''' <summary>
''' Has no link to ProviderCard further down even though the names share words. The two are separate
''' empty subclasses of ReportClass.
''' </summary>
Public Class CardAccountProvider
    Inherits ReportClass
End Class

Public Class CardAccountProviderEng
    Inherits ReportClass
End Class

Public Class CardAccountStartBalance
    Inherits ReportClass
End Class

Public Class CardAccountStartBalanceEng
    Inherits ReportClass
End Class

''' <summary>
''' CarrierGoodArb and CarrierGoodEng have no unsuffixed CarrierGood sibling in this file, so
''' callers must name one of the two suffixed types.
''' </summary>
Public Class CarrierGoodArb
    Inherits ReportClass
End Class

Public Class CarrierGoodEng
    Inherits ReportClass
End Class

Public Class CashBank
    Inherits ReportClass
End Class

Public Class CashBankEng
    Inherits ReportClass
End Class

Public Class CategoriesVat
    Inherits ReportClass
End Class

Public Class CategoriesVatEng
    Inherits ReportClass
End Class

''' <summary>
''' The class name is all the body holds, so renaming any class here breaks every New, type check or
''' cast that refers to it elsewhere.
''' </summary>
Public Class ComplexDetialOrder
    Inherits ReportClass
End Class

Public Class ComplexDetialOrderEng
    Inherits ReportClass
End Class

Public Class ComplexOrder
    Inherits ReportClass
End Class

Public Class ComplexOrderEng
    Inherits ReportClass
End Class

''' <summary>
''' Is distinct from DebitOrCreditAccount below, where the word order is swapped, and also from
''' CreditOrDebitAccount. All of them behave the same and none converts to another.
''' </summary>
Public Class CreditOrDebit
    Inherits ReportClass
End Class

Public Class CreditOrDebitAccount
    Inherits ReportClass
End Class

Public Class CreditOrDebitAccountEng
    Inherits ReportClass
End Class

Public Class CreditOrDebitEng
    Inherits ReportClass
End Class

Public Class CustomerCoupon
    Inherits ReportClass
End Class

Public Class DebitOrCreditAccount
    Inherits ReportClass
End Class

Public Class DebitOrCreditAccountEng
    Inherits ReportClass
End Class

Public Class DeliverySalesInvoicesEng
    Inherits ReportClass
End Class

Public Class DiscountVouchers
    Inherits ReportClass
End Class

Public Class DiscountVouchersEng
    Inherits ReportClass
End Class

Public Class EmployeesData
    Inherits ReportClass
End Class

Public Class EmployeesDataEng
    Inherits ReportClass
End Class

Public Class GroupUsers
    Inherits ReportClass
End Class

Public Class GroupUsersEng
    Inherits ReportClass
End Class

''' <summary>
''' GroupsCustomerEng, GroupsEng and GroupsProviderEng exist here only in their suffixed form. This
''' file declares no unsuffixed class of those names to fall back on.
''' </summary>
Public Class GroupsCustomerEng
    Inherits ReportClass
End Class

Public Class GroupsEng
    Inherits ReportClass
End Class

Public Class GroupsProviderEng
    Inherits ReportClass
End Class

Public Class InventoryCashChecks
    Inherits ReportClass
End Class

''' <summary>
''' InventoryCashCloseArb and InventoryCashCloseEng likewise have no plain InventoryCashClose
''' counterpart in this file.
''' </summary>
Public Class InventoryCashCloseArb
    Inherits ReportClass
End Class

Public Class InventoryCashCloseEng
    Inherits ReportClass
End Class

Public Class InventoryIndexOfItemsSumEng
    Inherits ReportClass
End Class

Public Class InventoryMovementItems
    Inherits ReportClass
End Class

Public Class InventoryMovementItemsBranch
    Inherits ReportClass
End Class

Public Class InventoryMovementItemsBranchEng
    Inherits ReportClass
End Class

Public Class InventoryMovementItemsEng
    Inherits ReportClass
End Class

Public Class InventoryPages
    Inherits ReportClass
End Class

Public Class InventroyStocksEng
    Inherits ReportClass
End Class

''' <summary>
''' Items is also a common member name. Inside a type that has its own Items member, VB resolves the
''' bare name to that member before this class, so qualify the class name where both are in scope.
''' </summary>
Public Class Items
    Inherits ReportClass
End Class

Public Class ItemsAlternativesItemsEng
    Inherits ReportClass
End Class

Public Class ItemsEng
    Inherits ReportClass
End Class

Public Class ItemsJoinItems
    Inherits ReportClass
End Class

Public Class ItemsJoinItemsEng
    Inherits ReportClass
End Class

Public Class ItemsRequiredQuantity
    Inherits ReportClass
End Class

Public Class ItemsRequiredQuantityEng
    Inherits ReportClass
End Class

Public Class ItemsRequiredQuantitySales
    Inherits ReportClass
End Class

Public Class ItemsRequiredQuantitySalesEng
    Inherits ReportClass
End Class

Public Class ModelsData
    Inherits ReportClass
End Class

Public Class ModelsDataEng
    Inherits ReportClass
End Class

Public Class MovementItems
    Inherits ReportClass
End Class

Public Class MovementItemsCustomer
    Inherits ReportClass
End Class

Public Class MovementItemsCustomerEng
    Inherits ReportClass
End Class

Public Class MovementItemsCustomerProvider
    Inherits ReportClass
End Class

Public Class MovementItemsCustomerProviderEng
    Inherits ReportClass
End Class

Public Class MovementItemsEng
    Inherits ReportClass
End Class

Public Class MovementItemsOnly
    Inherits ReportClass
End Class

Public Class MovementItemsOnlyBranch
    Inherits ReportClass
End Class

Public Class MovementItemsOnlyBranchEng
    Inherits ReportClass
End Class

Public Class MovementItemsOnlyEng
    Inherits ReportClass
End Class

Public Class MovementItemsProvider
    Inherits ReportClass
End Class

''' <summary>
''' The chart classes carry no members of their own, just like the table layouts. A wrapper that
''' configures one can only reach what ReportClass exposes.
''' </summary>
Public Class MovementMainChart
    Inherits ReportClass
End Class

Public Class MovementMainChartEng
    Inherits ReportClass
End Class

Public Class MovementSalesChart
    Inherits ReportClass
End Class

Public Class MovementSalesChartEng
    Inherits ReportClass
End Class

Public Class OrderShortagesBranches
    Inherits ReportClass
End Class

Public Class OrderShortagesBranchesEng
    Inherits ReportClass
End Class

Public Class PaymentVouchers
    Inherits ReportClass
End Class

Public Class PaymentVouchersCash
    Inherits ReportClass
End Class

Public Class PaymentVouchersCom
    Inherits ReportClass
End Class

Public Class PaymentVouchersComEng
    Inherits ReportClass
End Class

Public Class PaymentVouchersEng
    Inherits ReportClass
End Class

Public Class ProductionDetialOrderPlanEng
    Inherits ReportClass
End Class

Public Class ProductionDetialOrderSorted
    Inherits ReportClass
End Class

Public Class ProductionDetialOrderSortedEng
    Inherits ReportClass
End Class

Public Class ProductionExpenses
    Inherits ReportClass
End Class

Public Class ProductionExpensesEng
    Inherits ReportClass
End Class

Public Class PromissoryVouchers
    Inherits ReportClass
End Class

Public Class PromissoryVouchersCom
    Inherits ReportClass
End Class

Public Class PromissoryVouchersComEng
    Inherits ReportClass
End Class

Public Class PromissoryVouchersEng
    Inherits ReportClass
End Class

Public Class ProviderCard
    Inherits ReportClass
End Class

Public Class Providers
    Inherits ReportClass
End Class

Public Class ProvidersEng
    Inherits ReportClass
End Class

Public Class PurchaseDueDateProvider
    Inherits ReportClass
End Class

Public Class PurchaseDueDateProviderEng
    Inherits ReportClass
End Class

Public Class RbtAbsentOrder
    Inherits ReportClass
End Class

Public Class RbtAbsentOrderEng
    Inherits ReportClass
End Class

Public Class RbtHolidaysEng
    Inherits ReportClass
End Class

Public Class RbtLeaveOrder
    Inherits ReportClass
End Class

Public Class RbtLeaveOrderEng
    Inherits ReportClass
End Class

Public Class RbtLeaveOrderWork
    Inherits ReportClass
End Class

Public Class RbtLeaveOrderWorkEng
    Inherits ReportClass
End Class

Public Class RbtLoansOrder
    Inherits ReportClass
End Class

Public Class RbtLoansOrderEng
    Inherits ReportClass
End Class

Public Class ReivewBalance
    Inherits ReportClass
End Class

Public Class ReivewBalanceEng
    Inherits ReportClass
End Class

Public Class ReportBalanceCostCenter
    Inherits ReportClass
End Class

''' <summary>
''' ReportCommOfSalesmanSalesInvoiceDet is neither nested in nor derived from this class. The Det
''' form is just another sibling under ReportClass.
''' </summary>
Public Class ReportCommOfSalesmanSalesInvoice
    Inherits ReportClass
End Class

Public Class ReportCommOfSalesmanSalesInvoiceDet
    Inherits ReportClass
End Class

Public Class ReportCommOfSalesmanSalesInvoiceEng
    Inherits ReportClass
End Class

Public Class ReportEditAdjustmentEng
    Inherits ReportClass
End Class

Public Class ReportInventory
    Inherits ReportClass
End Class

Public Class ReportInventoryEng
    Inherits ReportClass
End Class

Public Class ReportInventoryStockDetail
    Inherits ReportClass
End Class

Public Class ReportInventoryStockDetailEng
    Inherits ReportClass
End Class

Public Class ReportOfBankDepositsEng
    Inherits ReportClass
End Class

Public Class ReportOfBookInvoice
    Inherits ReportClass
End Class

Public Class ReportOfBookInvoiceEng
    Inherits ReportClass
End Class

Public Class ReportOfBookingInvoice
    Inherits ReportClass
End Class

Public Class ReportOfBookingInvoiceEng
    Inherits ReportClass
End Class

Public Class ReportOfBookingInvoiceReturn
    Inherits ReportClass
End Class

Public Class ReportOfBookingInvoiceReturnEng
    Inherits ReportClass
End Class

Public Class ReportOfBookingSalesInvoice
    Inherits ReportClass
End Class

Public Class ReportOfBookingSalesInvoiceEng
    Inherits ReportClass
End Class

Public Class ReportOfCheckVouchers
    Inherits ReportClass
End Class

Public Class ReportOfCheckVouchersEng
    Inherits ReportClass
End Class

Public Class ReportOfCloseCashBranch
    Inherits ReportClass
End Class

Public Class ReportOfCloseCashBranchEng
    Inherits ReportClass
End Class

Public Class ReportOfDelverySalesInvoice
    Inherits ReportClass
End Class

Public Class ReportOfDelverySalesInvoiceEng
    Inherits ReportClass
End Class

Public Class ReportOfDetialsMovementEntry
    Inherits ReportClass
End Class

Public Class ReportOfDetialsMovementEntryEng
    Inherits ReportClass
End Class

Public Class ReportOfInventoryCash
    Inherits ReportClass
End Class

''' <summary>
''' The ReportOf prefix carries no behaviour. ReportOfMovementEntry is built exactly like
''' MovementItems or any unprefixed class above.
''' </summary>
Public Class ReportOfMovementEntry
    Inherits ReportClass
End Class

Public Class ReportOfMovementEntryEng
    Inherits ReportClass
End Class

Public Class ReportOfMovementTax
    Inherits ReportClass
End Class

Public Class ReportOfMovementTaxEng
    Inherits ReportClass
End Class

Public Class ReportOfPaymentVouchers
    Inherits ReportClass
End Class

Public Class ReportOfPaymentVouchersEng
    Inherits ReportClass
End Class

Public Class ReportOfProductionExpenses
    Inherits ReportClass
End Class

Public Class ReportOfProductionExpensesCost
    Inherits ReportClass
End Class

Public Class ReportOfProductionExpensesCostEng
    Inherits ReportClass
End Class

Public Class ReportOfProductionExpensesEng
    Inherits ReportClass
End Class

Public Class ReportOfProductionOrder
    Inherits ReportClass
End Class

Public Class ReportOfProductionOrderEng
    Inherits ReportClass
End Class

Public Class ReportOfProductionOrderPlan
    Inherits ReportClass
End Class

Public Class ReportOfProductionOrderPlanEng
    Inherits ReportClass
End Class

Public Class ReportOfProductionOrderSorted
    Inherits ReportClass
End Class

Public Class ReportOfProductionOrderSortedEng
    Inherits ReportClass
End Class

Public Class ReportOfPromissoryVouchers
    Inherits ReportClass
End Class

Public Class ReportOfPromissoryVouchersEng
    Inherits ReportClass
End Class

Public Class ReportOfPromissoryVouchersInstall
    Inherits ReportClass
End Class

Public Class ReportOfPromissoryVouchersInstallEng
    Inherits ReportClass
End Class

Public Class ReportOfPurchasesOrderEng
    Inherits ReportClass
End Class

Public Class ReportOfReceiveOrder
    Inherits ReportClass
End Class

Public Class ReportOfReceiveOrderEng
    Inherits ReportClass
End Class

Public Class ReportOfReceiveOrderLoss
    Inherits ReportClass
End Class

Public Class ReportOfReceiveOrderLossEng
    Inherits ReportClass
End Class

Public Class ReportOfReturnPurchases
    Inherits ReportClass
End Class

Public Class ReportOfReturnPurchasesEng
    Inherits ReportClass
End Class

Public Class ReportOfSalesExpreeDetials
    Inherits ReportClass
End Class

Public Class ReportOfSalesExpreeDetialsEng
    Inherits ReportClass
End Class

Public Class ReportOfSalesmanSalesCom
    Inherits ReportClass
End Class

Public Class ReportOfSalesmanSalesComDet
    Inherits ReportClass
End Class

Public Class ReportOfSalesmanSalesComDetEng
    Inherits ReportClass
End Class

Public Class ReportOfSalesmanSalesComEng
    Inherits ReportClass
End Class

Public Class ReportOfSalesmanSalesInvoice
    Inherits ReportClass
End Class

Public Class ReportOfSalesmanSalesInvoiceEng
    Inherits ReportClass
End Class

Public Class ReportOfSpecialOffer
    Inherits ReportClass
End Class

Public Class ReportOfSpecialOfferEng
    Inherits ReportClass
End Class

Public Class ReportOutItemsSalesman
    Inherits ReportClass
End Class

Public Class ReportOutItemsSalesmanEng
    Inherits ReportClass
End Class

Public Class ReportPlanProduction
    Inherits ReportClass
End Class

Public Class ReportPlanProductionEng
    Inherits ReportClass
End Class

Public Class ReportPlanProductionVariances
    Inherits ReportClass
End Class

Public Class ReportPlanProductionVariancesEng
    Inherits ReportClass
End Class

Public Class ReportPlanProductionVariancesTotal
    Inherits ReportClass
End Class

Public Class ReportPlanProductionVariancesTotalEng
    Inherits ReportClass
End Class

Public Class ReportPostDoc
    Inherits ReportClass
End Class

Public Class ReportPostDocEng
    Inherits ReportClass
End Class

Public Class ReportProductionAnlySorted
    Inherits ReportClass
End Class

Public Class ReportProductionAnlySortedEng
    Inherits ReportClass
End Class

Public Class ReportPurchasesMovement
    Inherits ReportClass
End Class

Public Class ReportRececiveBranches
    Inherits ReportClass
End Class

Public Class ReportRececiveBranchesEng
    Inherits ReportClass
End Class

Public Class ReportSalesMovement
    Inherits ReportClass
End Class

''' <summary>
''' Despite its suffix this is a report type like its neighbours, not a base for
''' ReportSalesMovement. The two are siblings under ReportClass.
''' </summary>
Public Class ReportSalesMovementClass
    Inherits ReportClass
End Class

Public Class ReportSalesMovementClassEng
    Inherits ReportClass
End Class

Public Class ReportSalesMovementEng
    Inherits ReportClass
End Class

Public Class ReportTransferBranches
    Inherits ReportClass
End Class

Public Class ReportTransferBranchesEng
    Inherits ReportClass
End Class

Public Class ReveiptVouchers
    Inherits ReportClass
End Class

Public Class ReveiptVouchersCash
    Inherits ReportClass
End Class

''' <summary>
''' The Rpt prefix adds nothing either; these classes derive from ReportClass the same way as the
''' rest.
''' </summary>
Public Class RptAllTransUser
    Inherits ReportClass
End Class

Public Class RptAllTransUserEng
    Inherits ReportClass
End Class

''' <summary>
''' RptCompanyHeaderH and RptCompanyHeaderV are two separate types, so a method that should accept
''' either must declare its parameter as ReportClass or ReportDocument.
''' </summary>
Public Class RptCompanyHeaderH
    Inherits ReportClass
End Class

Public Class RptCompanyHeaderV
    Inherits ReportClass
End Class

Public Class RptReportPayrollStatment
    Inherits ReportClass
End Class

Public Class RptReportPayrollStatmentEng
    Inherits ReportClass
End Class

Public Class RptReportPayrollStatmentTotal
    Inherits ReportClass
End Class

Public Class RptReportPayrollStatmentTotalEng
    Inherits ReportClass
End Class

Public Class SalesDueDateCustomersEng
    Inherits ReportClass
End Class

Public Class SalesInvoicesCash
    Inherits ReportClass
End Class

''' <summary>
''' Is separate from SalesInvoicesCash despite the numeric suffix. Neither derives from the other,
''' so each must be created by its own New.
''' </summary>
Public Class SalesInvoicesCash1
    Inherits ReportClass
End Class

Public Class SalesInvoicesCashAll
    Inherits ReportClass
End Class

Public Class SalesInvoicesReturnCashEng
    Inherits ReportClass
End Class

Public Class SalesMovementItemsSalesman
    Inherits ReportClass
End Class

Public Class SalesMovementItemsSalesmanEng
    Inherits ReportClass
End Class

Public Class SalesPriceItems
    Inherits ReportClass
End Class

Public Class SalesmanMovementDetails
    Inherits ReportClass
End Class

Public Class SalesmanMovementDetailsEng
    Inherits ReportClass
End Class

Public Class StatmentFlowCash
    Inherits ReportClass
End Class

Public Class StatmentFlowCashEng
    Inherits ReportClass
End Class

Public Class TaxBookDay
    Inherits ReportClass
End Class

Public Class TaxBookDayEng
    Inherits ReportClass
End Class

Public Class TradingAccount
    Inherits ReportClass
End Class

Public Class TradingAccountEng
    Inherits ReportClass
End Class

Public Class UsersDataEng
    Inherits ReportClass
End Class

Public Class Warehouses
    Inherits ReportClass
End Class

''' <summary>
''' Adding a layout means adding one more empty subclass in this same form. Nothing else in this
''' file lists or registers the classes.
''' </summary>
Public Class WarehousesEng
    Inherits ReportClass
End Class
