-- ScriptBraterixAccountingOpen.sql: a new financial year (schema only; TransferData copies the rows).
-- Read by FilesManager.FrmProgressBackup (Execute_SqlScript): batches end at a line GO.
CREATE TABLE [dbo].[AbsenceOrder] (
    [AbsenceAmount] float NULL,
    [AbsenceID] int NULL,
    [AbsenceOrderEndDate] nvarchar(255) NULL,
    [AbsenceOrderStartDate] nvarchar(255) NULL,
    [CountAbsentNo] float NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [Note] nvarchar(255) NULL,
    [ReDate] nvarchar(255) NULL,
    [TypeID] int NULL
)
GO
CREATE TABLE [dbo].[AccountBalance] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [AccID] nvarchar(255) NULL,
    [BalanceCredit] decimal(18,4) NULL,
    [BalanceDebit] decimal(18,4) NULL,
    [BranchID] int NULL,
    [FinancialID] int NULL,
    [MainAccountNo] nvarchar(255) NULL,
    [NoteAccStat] nvarchar(255) NULL,
    [StartCredit] decimal(18,4) NULL,
    [StartDebit] decimal(18,4) NULL,
    [VirualBalance] decimal(18,4) NULL
)
GO
CREATE TABLE [dbo].[AdministrativeDecisions] (
    [DecisionsAll] nvarchar(255) NULL,
    [DecisionsDate] nvarchar(50) NULL,
    [DecisionsIss] nvarchar(255) NULL,
    [EmployeeCode] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[AllInvoices] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [AccID] nvarchar(255) NULL,
    [AddressCustomer] nvarchar(255) NULL,
    [ApprovalsID] int NULL,
    [ApprovalsNotes] nvarchar(255) NULL,
    [BonusPercent] decimal(18,4) NULL,
    [BookingID] int NULL,
    [Bookmark] int NULL,
    [BranchID] int NULL,
    [CardNoCustomer] nvarchar(255) NULL,
    [CarID] int NULL,
    [CarrierGoodID] int NULL,
    [CashierID] int NULL,
    [CategoryVatID] int NULL,
    [CheckDate] nvarchar(255) NULL,
    [CheckNo] nvarchar(255) NULL,
    [ClearanceDate] nvarchar(50) NULL,
    [ClearanceStatus] bit NULL,
    [ContractDetails] nvarchar(max) NULL,
    [ContractNo] nvarchar(255) NULL,
    [CopyNo] int NULL,
    [CostCenterID] int NULL,
    [CouponNo] nvarchar(255) NULL,
    [CurrencyID] int NULL,
    [CustomerBranchID] int NULL,
    [CustomerName] nvarchar(255) NULL,
    [CustPoint] decimal(18,4) NULL,
    [DateDelivery] nvarchar(255) NULL,
    [DateEnd] nvarchar(255) NULL,
    [DateGr] nvarchar(255) NULL,
    [DateHi] nvarchar(255) NULL,
    [DeliveryID] int NULL,
    [DiscountInv] decimal(18,4) NULL,
    [Done] bit NULL,
    [DueDate] nvarchar(255) NULL,
    [EmailCustomer] nvarchar(255) NULL,
    [EmployeeID] nvarchar(255) NULL,
    [FinancialID] int NULL,
    [FrmValue] int NULL,
    [IdentNoCustomer] nvarchar(255) NULL,
    [InvCountType] int NULL,
    [InvHashXml] nvarchar(255) NULL,
    [InvoiceCode] int NULL,
    [InvoiceID] int NULL,
    [InvoiceOptionReturnID] int NULL,
    [InvoiceTypeTax] nvarchar(255) NULL,
    [Invoicexml] nvarchar(max) NULL,
    [InvQrCode] nvarchar(max) NULL,
    [MobileCustomer] nvarchar(255) NULL,
    [NetInv] decimal(18,4) NULL,
    [Note] nvarchar(max) NULL,
    [NotesGAZT] nvarchar(max) NULL,
    [OrderPosNo] int NULL,
    [OrderPurchase] int NULL,
    [PaidTaxProvider] bit NULL,
    [PaymentPolicyID] int NULL,
    [PayType] int NULL,
    [PCTaxNo] nvarchar(255) NULL,
    [PerTaxAmount] float NULL,
    [PofitInvoice] decimal(18,4) NULL,
    [PointActive] int NULL,
    [PostionID] int NULL,
    [PrCuID] int NULL,
    [PreparationID] int NULL,
    [PriceID] int NULL,
    [ProvInvDate] nvarchar(255) NULL,
    [ProvInvNo] nvarchar(255) NULL,
    [QrCode] varbinary(max) NULL,
    [QutationID] int NULL,
    [ReferenceNo] nvarchar(255) NULL,
    [ReturnInvoiceID] int NULL,
    [SalesManCode] int NULL,
    [SupplyInDate] nvarchar(255) NULL,
    [TablePosNo] int NULL,
    [TaxAmount] decimal(18,4) NULL,
    [TaxBounsQty] bit NULL,
    [TaxExempReasonID] int NULL,
    [TimeDelivery] nvarchar(255) NULL,
    [TimeIN] nvarchar(255) NULL,
    [TotalInv] decimal(18,4) NULL,
    [Transfer] float NULL,
    [TypeErrorWarinig] nvarchar(255) NULL,
    [TypeOrderPos] int NULL,
    [TypeReturn] int NULL,
    [UpdatePrice] int NULL,
    [UploadGAZT] bit NULL,
    [UserID] int NULL,
    [UUID] uniqueidentifier NULL,
    [WaybillNo] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[AllInvoicesDetails] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [BatchNo] nvarchar(255) NULL,
    [BranchReInvoiceID] int NULL,
    [ComisEmp] float NULL,
    [CostPrice] decimal(18,4) NULL,
    [DiscountDetails] decimal(18,4) NULL,
    [EmployeeID] nvarchar(255) NULL,
    [GroupVatID] int NULL,
    [InvoiceCode] int NULL,
    [InvoiceItemID] int NULL,
    [ItemID] nvarchar(255) NULL,
    [ItemReInvoiceID] int NULL,
    [ItemSpID] nvarchar(255) NULL,
    [NetDetails] decimal(18,4) NULL,
    [NotesItem] nvarchar(max) NULL,
    [OfferItem] nvarchar(255) NULL,
    [OtherPrice] decimal(18,4) NULL,
    [Price] decimal(18,4) NULL,
    [ProductItem] nvarchar(255) NULL,
    [Quantity] float NULL,
    [QuantityBouns] float NULL,
    [QuantityFull] float NULL,
    [QuantitySpFull] float NULL,
    [SerialNo] nvarchar(max) NULL,
    [SpecialNo] int NULL,
    [SpeciaPrice] decimal(18,4) NULL,
    [SpeciaQty] float NULL,
    [SpeciaState] nvarchar(255) NULL,
    [SupplyItemDate] nvarchar(255) NULL,
    [TaxCode] nvarchar(255) NULL,
    [TaxDetails] decimal(18,4) NULL,
    [TaxPerItem] float NULL,
    [TotalDetails] decimal(18,4) NULL,
    [UnitID] int NULL,
    [UnitSpID] int NULL,
    [WarehouseID] int NULL
)
GO
CREATE TABLE [dbo].[AllInvoicesDetailsPayment] (
    [AccCashID] nvarchar(255) NULL,
    [AccChangeID] nvarchar(255) NULL,
    [AccCheckID] nvarchar(255) NULL,
    [AddressCustomer] nvarchar(255) NULL,
    [AddressSales] nvarchar(255) NULL,
    [AmountCash] decimal(18,4) NULL,
    [AmountCashNote] nvarchar(255) NULL,
    [AmountPointNote] nvarchar(255) NULL,
    [AmountVBank] decimal(18,4) NULL,
    [AmountVBankNote] nvarchar(255) NULL,
    [BankCardTypeID] int NULL,
    [BookingAmount] float NULL,
    [BookNoID] int NULL,
    [BranchID] int NULL,
    [CardNoCustomer] nvarchar(255) NULL,
    [ChangeAmount] decimal(18,4) NULL,
    [ChangeAmountNote] nvarchar(255) NULL,
    [CheckDate] nvarchar(255) NULL,
    [CheckNo] nvarchar(255) NULL,
    [ComissCard] float NULL,
    [ComissPerTax] float NULL,
    [ComissTax] decimal(18,4) NULL,
    [CurrencyID] int NULL,
    [FinancialID] int NULL,
    [FrmValue] int NULL,
    [InvoiceCode] int NULL,
    [InvoiceID] int NULL,
    [MobileCustomer] nvarchar(255) NULL,
    [MobileSales] nvarchar(255) NULL,
    [NameSales] nvarchar(255) NULL,
    [NetInvFc] float NULL,
    [PaymentAmount] decimal(18,4) NULL,
    [PaymentInv] decimal(18,4) NULL,
    [PointAmount] decimal(18,4) NULL,
    [RemainAmount] decimal(18,4) NULL,
    [RemainInv] decimal(18,4) NULL,
    [RetunChangeID] int NULL,
    [RoundAmount] float NULL,
    [Transfer] float NULL
)
GO
CREATE TABLE [dbo].[AllTransUser] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [AfterAmountDoc] float NULL,
    [AfterCountReDoc] int NULL,
    [AfterDateDoc] nvarchar(255) NULL,
    [AllBranch] nvarchar(255) NULL,
    [BeforAmountDoc] float NULL,
    [BeforCountReDoc] int NULL,
    [BeforDateDoc] nvarchar(255) NULL,
    [BranchID] int NULL,
    [DateCreate] nvarchar(255) NULL,
    [DisForm] nvarchar(max) NULL,
    [InitializationDate] bit NULL,
    [NameButton] int NULL,
    [No] nvarchar(255) NULL,
    [PcName] nvarchar(255) NULL,
    [Status] bit NULL,
    [TimeCreate] nvarchar(255) NULL,
    [TypeForm] int NULL,
    [UserID] int NULL
)
GO
CREATE TABLE [dbo].[AllVouchers] (
    [BranchID] int NULL,
    [ClearanceDate] nvarchar(50) NULL,
    [ClearanceStatus] bit NULL,
    [DateGr] nvarchar(255) NULL,
    [DateHi] nvarchar(255) NULL,
    [DateVoucher] nvarchar(255) NULL,
    [Done] bit NULL,
    [FinancialID] int NULL,
    [FrmValueVoucher] int NULL,
    [FromAccID] nvarchar(255) NULL,
    [InvCountType] int NULL,
    [InvHashXml] nvarchar(255) NULL,
    [InvoiceTypeTax] nvarchar(255) NULL,
    [Invoicexml] nvarchar(max) NULL,
    [InvQrCode] nvarchar(max) NULL,
    [NotesGAZT] nvarchar(max) NULL,
    [PrintCopyNo] int NULL,
    [QrCode] varbinary(max) NULL,
    [RefDocDate] nvarchar(255) NULL,
    [RefDocNo] nvarchar(255) NULL,
    [SalesManCode] int NULL,
    [TypeErrorWarinig] nvarchar(255) NULL,
    [UploadGAZT] bit NULL,
    [UserID] int NULL,
    [UUID] uniqueidentifier NULL,
    [VoucherCode] int NULL,
    [VoucherDetails] nvarchar(max) NULL,
    [VoucherID] int NULL,
    [VoucherTotal] decimal(18,4) NULL
)
GO
CREATE TABLE [dbo].[AllVouchersDetails] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [BankCardTypeID] int NULL,
    [BankID] int NULL,
    [CheckDate] nvarchar(255) NULL,
    [CheckNo] nvarchar(255) NULL,
    [ComissCard] float NULL,
    [ComissPerTax] float NULL,
    [ComissTax] decimal(18,4) NULL,
    [CostCenterID] int NULL,
    [DocPromissoryID] int NULL,
    [InvoiceNo] int NULL,
    [PerTaxExp] float NULL,
    [PromissoryID] int NULL,
    [PromissoryStats] bit NULL,
    [StatsPay] int NULL,
    [TaxAmountExp] float NULL,
    [TaxNo] nvarchar(255) NULL,
    [ToAccID] nvarchar(255) NULL,
    [TypeDoc] int NULL,
    [VoucherAmount] decimal(18,4) NULL,
    [VoucherDescriptions] nvarchar(max) NULL,
    [VoucherID] int NULL
)
GO
CREATE TABLE [dbo].[AttendanceEmployessAutomated] (
    [DateInsert] nvarchar(255) NULL,
    [DayID] int NULL,
    [Done] bit NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [Timeinsert] nvarchar(255) NULL,
    [Type] int NULL
)
GO
CREATE TABLE [dbo].[AttendanceEmployessPeriod] (
    [AveLeat] float NULL,
    [DateInsert] nvarchar(255) NULL,
    [DepartmentID] nvarchar(255) NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [FromTime] nvarchar(255) NULL,
    [Hourse] float NULL,
    [MuLeat] int NULL,
    [Notes] nvarchar(max) NULL,
    [PeriodNo] int NULL,
    [TimeInsert] nvarchar(255) NULL,
    [ToTime] nvarchar(255) NULL,
    [TypeAtten] int NULL,
    [TypePeriod] int NULL
)
GO
CREATE TABLE [dbo].[BankData] (
    [BankID] int NULL,
    [BankName] nvarchar(255) NULL,
    [BankNameEng] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[BaracnhAndWarehouseReleted] (
    [BranchID] int NULL,
    [WarehouseID] int NULL
)
GO
CREATE TABLE [dbo].[BonusOrder] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [AccFundID] nvarchar(255) NULL,
    [AddBounsDate] nvarchar(255) NULL,
    [BonusAmount] nvarchar(255) NULL,
    [BonusOrderDate] nvarchar(255) NULL,
    [BonusOrderNo] nvarchar(255) NULL,
    [BonusType] int NULL,
    [ChekAdd] bit NULL,
    [Done] bit NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [Note] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[BonusTypes] (
    [BonusTypeID] int NULL,
    [BonusTypeNameA] nvarchar(255) NULL,
    [BonusTypeNameE] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[BranchsAndWarehouse] (
    [BWAccID] nvarchar(255) NULL,
    [BWAddress] nvarchar(255) NULL,
    [BWAddressEng] nvarchar(255) NULL,
    [BWBrWaName] nvarchar(255) NULL,
    [BWBrWaNameEng] nvarchar(255) NULL,
    [BWBulidNo] nvarchar(255) NULL,
    [BWCode] int NULL,
    [BwCodeID] nvarchar(255) NULL,
    [BWExtraNo] nvarchar(255) NULL,
    [BWFax] nvarchar(255) NULL,
    [BWIDistrict] nvarchar(255) NULL,
    [BWIdnitityNo] nvarchar(255) NULL,
    [BWImage] varbinary(max) NULL,
    [BWImageStamp] varbinary(max) NULL,
    [BWMobile] nvarchar(255) NULL,
    [BWPerson] nvarchar(255) NULL,
    [BWPhone] nvarchar(255) NULL,
    [BWStatus] bit NULL,
    [BWType] int NULL,
    [BWVatNo] nvarchar(255) NULL,
    [BWZip] nvarchar(255) NULL,
    [CityID] int NULL,
    [CountryID] int NULL,
    [NotIm] int NULL
)
GO
CREATE TABLE [dbo].[CarrierGood] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [CaAddress] nvarchar(255) NULL,
    [CaFax] nvarchar(255) NULL,
    [CaFrmValue] int NULL,
    [CaMobile] nvarchar(255) NULL,
    [CaNameArb] nvarchar(255) NULL,
    [CaNameEng] nvarchar(255) NULL,
    [CaNo] int NULL,
    [CaPerson] nvarchar(255) NULL,
    [CaPhone] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[CarsData] (
    [CarWeight] float NULL,
    [ColorCar] nvarchar(255) NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [EndFDate] nvarchar(255) NULL,
    [EndFDateG] nvarchar(255) NULL,
    [EndIDate] nvarchar(255) NULL,
    [EndIDateG] nvarchar(255) NULL,
    [InsAmount] float NULL,
    [InsCompany] nvarchar(255) NULL,
    [LicenseDate] nvarchar(255) NULL,
    [ModelCar] int NULL,
    [NoID] int NULL,
    [Owner] nvarchar(255) NULL,
    [PlantNo] nvarchar(255) NULL,
    [StratFDate] nvarchar(255) NULL,
    [StratFDateG] nvarchar(255) NULL,
    [StratIDate] nvarchar(255) NULL,
    [StratIDateG] nvarchar(255) NULL,
    [SturchNo] nvarchar(255) NULL,
    [TypeCar] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[CategoriesVat] (
    [VatCode] nvarchar(255) NULL,
    [VatID] int NULL,
    [VatNameArb] nvarchar(255) NULL,
    [VatNameEng] nvarchar(255) NULL,
    [VatRate] float NULL,
    [VatRate1] decimal(18,4) NULL,
    [VatRate2] decimal(18,4) NULL
)
GO
CREATE TABLE [dbo].[Cities] (
    [CityID] int NULL,
    [CityKey] nvarchar(255) NULL,
    [CityNameArb] nvarchar(255) NULL,
    [CityNameEng] nvarchar(255) NULL,
    [CountryID] int NULL
)
GO
CREATE TABLE [dbo].[ComissionBank] (
    [AccID] nvarchar(255) NULL,
    [BranchID] int NULL,
    [Comiss] float NULL,
    [FundID] int NULL,
    [PerTax] float NULL,
    [ToAmount] float NULL,
    [TypeCash] int NULL
)
GO
CREATE TABLE [dbo].[CompanyInformation] (
    [CIAddressArb] nvarchar(255) NULL,
    [CIAddressEng] nvarchar(255) NULL,
    [CIBulidNo] nvarchar(255) NULL,
    [CIDistrict] nvarchar(255) NULL,
    [CIExtraNo] nvarchar(255) NULL,
    [CIGroupVATNo] nvarchar(255) NULL,
    [CIImage] varbinary(max) NULL,
    [CINameArb] nvarchar(255) NULL,
    [CINameEng] nvarchar(255) NULL,
    [CityID] int NULL,
    [CIVATNo] nvarchar(255) NULL,
    [CompanyCode] int NULL,
    [CountryID] int NULL,
    [Emails] nvarchar(255) NULL,
    [Fax] nvarchar(255) NULL,
    [NotIm] int NULL,
    [PBox] nvarchar(255) NULL,
    [Phone] nvarchar(255) NULL,
    [TypeDefiID] int NULL,
    [TypeDefiNo] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[ContractDetails] (
    [ConName] nvarchar(max) NULL,
    [TypeID] int NULL
)
GO
CREATE TABLE [dbo].[Contracts] (
    [BasicSalary] float NULL,
    [ContractEnd] nvarchar(255) NULL,
    [ContractID] int NULL,
    [ContractStart] nvarchar(255) NULL,
    [ContractStatusID] nvarchar(255) NULL,
    [ContractType] nvarchar(255) NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [HealthInsurance] float NULL,
    [HousingAllow] float NULL,
    [Net] float NULL,
    [NoOfTicket] int NULL,
    [NoOfVacationDay] int NULL,
    [OtherAllow] float NULL,
    [PayType] int NULL,
    [SocialnsuranceAmount] float NULL,
    [TicketAmount] float NULL,
    [TransAllow] float NULL,
    [WorkingDays] int NULL,
    [WorkingHours] float NULL
)
GO
CREATE TABLE [dbo].[ContractStatus] (
    [ContractStatusID] nvarchar(255) NULL,
    [ContractStatusNameA] nvarchar(255) NULL,
    [ContractStatusNameE] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[ContractType] (
    [ContractTypeID] int NULL,
    [ContractTypeNameA] nvarchar(255) NULL,
    [ContractTypeNameE] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[CostProduction] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [AccID] nvarchar(255) NULL,
    [CostName] nvarchar(255) NULL,
    [CostNameEng] nvarchar(255) NULL,
    [CostNo] int NULL,
    [CostPercent] float NULL,
    [CostStats] int NULL,
    [CostType] int NULL,
    [CostValue] int NULL
)
GO
CREATE TABLE [dbo].[Country] (
    [CConNameArb] nvarchar(255) NULL,
    [CConNameEng] nvarchar(255) NULL,
    [CKey] nvarchar(255) NULL,
    [CountryID] int NULL
)
GO
CREATE TABLE [dbo].[Currency] (
    [CurrencyCode] nvarchar(255) NULL,
    [CurrencyCodeEng] nvarchar(255) NULL,
    [CurrencyID] int NULL,
    [CurrencyName] nvarchar(255) NULL,
    [CurrencyNameEng] nvarchar(255) NULL,
    [CurrencyPart] nvarchar(255) NULL,
    [CurrencyPartEng] nvarchar(255) NULL,
    [LocalOrForiegn] int NULL,
    [TransferRateGeneral] decimal(18,4) NULL
)
GO
CREATE TABLE [dbo].[CustomerCoupon] (
    [BranchID] int NULL,
    [CouponCode] int NULL,
    [CouponCountNo] int NULL,
    [CouponQR] nvarchar(255) NULL,
    [DateFromGr] nvarchar(50) NULL,
    [DateToGr] nvarchar(50) NULL,
    [Done] bit NULL,
    [FromTime] nvarchar(255) NULL,
    [InvoiceID] int NULL,
    [Note] nvarchar(255) NULL,
    [ToTime] nvarchar(255) NULL,
    [TypeCoupon] nvarchar(255) NULL,
    [UserID] int NULL
)
GO
CREATE TABLE [dbo].[CustomerCouponDetails] (
    [CouponAmount] decimal(18,4) NULL,
    [CouponNotes] nvarchar(255) NULL,
    [CouponUser] nvarchar(255) NULL,
    [InvoiceAmount] decimal(18,4) NULL,
    [InvoiceID] int NULL
)
GO
CREATE TABLE [dbo].[CustomerGiftPoint] (
    [DateGr] nvarchar(255) NULL,
    [Done] bit NULL,
    [InvoiceID] int NULL,
    [NameGif] nvarchar(255) NULL,
    [PointCount] decimal(18,4) NULL,
    [PointDis] decimal(18,4) NULL,
    [TypeGift] nvarchar(255) NULL,
    [UserID] int NULL
)
GO
CREATE TABLE [dbo].[CustomersBranch] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [AccID] nvarchar(255) NULL,
    [BranchID] int NULL,
    [CityID] int NULL,
    [CountryID] int NULL,
    [CustomerID] int NULL,
    [EMail] nvarchar(255) NULL,
    [Fax] nvarchar(255) NULL,
    [FrmValueCust] int NULL,
    [Mobile] nvarchar(255) NULL,
    [PBox] nvarchar(255) NULL,
    [PCAddress] nvarchar(255) NULL,
    [PCName] nvarchar(255) NULL,
    [PCPerson] nvarchar(255) NULL,
    [Phone] nvarchar(255) NULL,
    [ProviderCustomerCode] int NULL,
    [SalemanID] int NULL,
    [TaxNo] nvarchar(255) NULL,
    [Zip] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[CustomersPoints] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [CurrentPoint] decimal(18,4) NULL,
    [FingerPrint] nvarchar(max) NULL,
    [GroupNo] int NULL,
    [NationalIDNo] nvarchar(255) NULL,
    [PoBranchNo] int NULL,
    [PoCurrentBalance] decimal(18,4) NULL,
    [PoCustomerAddress] nvarchar(255) NULL,
    [PoCustomerCardNo] nvarchar(255) NULL,
    [PoCustomerEmail] nvarchar(255) NULL,
    [PoCustomerMobile] nvarchar(255) NULL,
    [PoCustomerName] nvarchar(255) NULL,
    [PoCustomerNo] int NULL,
    [PoCustomerNotes] nvarchar(max) NULL,
    [PoCustomerType] int NULL,
    [PoDateBirth] nvarchar(255) NULL,
    [PoDateCreate] nvarchar(255) NULL,
    [PoMoveBalance] decimal(18,4) NULL,
    [PoOpenBalance] decimal(18,4) NULL,
    [PoRateCash] float NULL,
    [PoRateCashBack] float NULL,
    [TaxNo] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[Deduction] (
    [ChPaymentSalar] bit NULL,
    [DeductionType] int NULL,
    [DisOrderDate] nvarchar(50) NULL,
    [DisOrderNo] int NULL,
    [Done] bit NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [FromMonth] nvarchar(255) NULL,
    [InstallmentAmount] decimal(18,4) NULL,
    [InstallmentIn] int NULL,
    [Note] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[DeductionDetails] (
    [EmployeeCode] nvarchar(255) NULL,
    [FromMonth] nvarchar(255) NULL,
    [IDDis] nvarchar(255) NULL,
    [InstallmentAmount] decimal(18,4) NULL,
    [PaymentAm] decimal(18,4) NULL,
    [RemainAm] decimal(18,4) NULL
)
GO
CREATE TABLE [dbo].[DeductionOrder] (
    [DeductionAmount] nvarchar(255) NULL,
    [DeductionForDate] nvarchar(255) NULL,
    [DeductionOrderDate] nvarchar(255) NULL,
    [DeductionOrderNo] nvarchar(255) NULL,
    [DeductionType] int NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [Note] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[DeductionType] (
    [DeductionTypeID] int NULL,
    [DeductionTypeNameA] nvarchar(255) NULL,
    [DeductionTypeNameE] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[Departments] (
    [DepartmentID] nvarchar(255) NULL,
    [DepartmentNameA] nvarchar(255) NULL,
    [DepartmentNameE] nvarchar(255) NULL,
    [ManagerCode] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[DistributionExpenses] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [CostAmount] float NULL,
    [CostID] int NULL,
    [CostNotes] nvarchar(255) NULL,
    [DateGr] nvarchar(255) NULL,
    [DisType] int NULL,
    [FromDate] nvarchar(255) NULL,
    [InvoiceCode] int NULL,
    [Note] nvarchar(255) NULL,
    [TimeIN] nvarchar(255) NULL,
    [ToDate] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[DocumentArchive] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [BankID] int NULL,
    [BranchID] int NULL,
    [DateInsert] nvarchar(255) NULL,
    [DocNo] int NULL,
    [FinancialID] int NULL,
    [FrmValue] int NULL,
    [ImageDoc] varbinary(max) NULL,
    [Notes] nvarchar(max) NULL,
    [PathDoc] nvarchar(max) NULL,
    [SizeH] nvarchar(255) NULL,
    [SizeW] nvarchar(255) NULL,
    [TimeInsert] nvarchar(255) NULL,
    [TitelDoc] nvarchar(255) NULL,
    [UserID] int NULL
)
GO
CREATE TABLE [dbo].[Documents] (
    [DocumenLoaction] nvarchar(255) NULL,
    [DocumentDate] nvarchar(50) NULL,
    [DocumentImages] varbinary(max) NULL,
    [DocumentName] nvarchar(255) NULL,
    [DocumentPath] nvarchar(255) NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [Remarks] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[EmailSettings] (
    [ClientCredentials] nvarchar(255) NULL,
    [ClientId] nvarchar(255) NULL,
    [ClientSecret] nvarchar(255) NULL,
    [Password] nvarchar(255) NULL,
    [SenderName] nvarchar(255) NULL,
    [TypeSender] nvarchar(255) NULL,
    [UserName] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[EmpLang] (
    [EmployeeCode] nvarchar(255) NULL,
    [LangLastUsed] nvarchar(255) NULL,
    [LangSkillLevelID] int NULL,
    [LanguageID] int NULL,
    [LangYearsOfExperience] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[EmployeeCategory] (
    [CategoryID] nvarchar(255) NULL,
    [CategoryNameA] nvarchar(255) NULL,
    [CategoryNameE] nvarchar(255) NULL,
    [Description] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[EmployeeCosting] (
    [AmountMonth] nvarchar(50) NULL,
    [AmountMonthDay] decimal(18,4) NULL,
    [ContractID] int NULL,
    [DateType] nvarchar(50) NULL,
    [DateYear] nvarchar(50) NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [TypeDocument] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[EmployeesDetails] (
    [AccID] nvarchar(255) NULL,
    [AccIDDe] nvarchar(255) NULL,
    [AccIDE] nvarchar(255) NULL,
    [AccIDL] nvarchar(255) NULL,
    [AccIDO] nvarchar(255) NULL,
    [AddressA] nvarchar(255) NULL,
    [AddressE] nvarchar(255) NULL,
    [BankAccountNo] nvarchar(255) NULL,
    [BankName] int NULL,
    [BankNameA] nvarchar(255) NULL,
    [BloodType] int NULL,
    [BloodTypeName] nvarchar(255) NULL,
    [BranchID] int NULL,
    [CategoryID] nvarchar(255) NULL,
    [ChType] bit NULL,
    [CostCenterID] int NULL,
    [DepartmentID] nvarchar(255) NULL,
    [Dependents] nvarchar(255) NULL,
    [DOBGR] nvarchar(255) NULL,
    [DOBHI] nvarchar(255) NULL,
    [DrivingLicExpires] nvarchar(255) NULL,
    [DrivingLicNo] nvarchar(255) NULL,
    [Email] nvarchar(255) NULL,
    [EmpImage] varbinary(max) NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [EmployeeID] nvarchar(255) NULL,
    [EmployeeNameA] nvarchar(255) NULL,
    [EmployeeNameE] nvarchar(255) NULL,
    [GenderID] int NULL,
    [HireDate] nvarchar(255) NULL,
    [JObID] nvarchar(255) NULL,
    [Major] nvarchar(255) NULL,
    [Manager] nvarchar(255) NULL,
    [MaritalStatus] int NULL,
    [MedicalInsExpires] nvarchar(255) NULL,
    [MedicalInsurance] nvarchar(255) NULL,
    [Mobile] nvarchar(255) NULL,
    [NationalExpires] nvarchar(255) NULL,
    [Nationality] int NULL,
    [NationalNo] nvarchar(255) NULL,
    [PassportExpires] nvarchar(255) NULL,
    [PassportNo] nvarchar(255) NULL,
    [Passwords] nvarchar(255) NULL,
    [PermissionString] nvarchar(255) NULL,
    [Phone] nvarchar(255) NULL,
    [ProfessionsID] int NULL,
    [Qualification] int NULL,
    [ReligionID] int NULL,
    [ReligionNameA] nvarchar(255) NULL,
    [ReligionNameE] nvarchar(255) NULL,
    [ResidenceExpires] nvarchar(255) NULL,
    [ResidenceNo] nvarchar(255) NULL,
    [SalaryNet] decimal(18,4) NULL,
    [SocialInsurance] float NULL,
    [SponsorAddress] nvarchar(255) NULL,
    [SponsorName] nvarchar(255) NULL,
    [SponsorNameID] int NULL,
    [SponsorPhone] nvarchar(255) NULL,
    [Status] int NULL,
    [TypeEm] int NULL
)
GO
CREATE TABLE [dbo].[EmployeesDetailsFamily] (
    [BloodType] int NULL,
    [BranchID] int NULL,
    [Dependents] nvarchar(255) NULL,
    [DOBGR] nvarchar(255) NULL,
    [DOBHI] nvarchar(255) NULL,
    [Email] nvarchar(255) NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [EmployeeNameA] nvarchar(255) NULL,
    [EmployeeNameE] nvarchar(255) NULL,
    [FamilyEmp] nvarchar(255) NULL,
    [GenderID] int NULL,
    [IdntityExpires] nvarchar(255) NULL,
    [IdntityNo] int NULL,
    [IdntityPlace] nvarchar(255) NULL,
    [IdntityStart] nvarchar(255) NULL,
    [MaritalStatus] int NULL,
    [Mobile] nvarchar(255) NULL,
    [Nationality] int NULL,
    [PassportExpires] nvarchar(255) NULL,
    [PassportNo] nvarchar(255) NULL,
    [PassportPlace] nvarchar(255) NULL,
    [PassportStart] nvarchar(255) NULL,
    [Passwords] nvarchar(255) NULL,
    [Qualification] int NULL,
    [ReligionID] int NULL,
    [Status] bit NULL
)
GO
CREATE TABLE [dbo].[EmployessPeriod] (
    [AveAbsen] float NULL,
    [AveBouns] float NULL,
    [AveLeat] float NULL,
    [DayID] int NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [FromTime] nvarchar(255) NULL,
    [FromTime24] nvarchar(255) NULL,
    [Hourse] float NULL,
    [HourseAll] float NULL,
    [minutes] int NULL,
    [MuLeat] int NULL,
    [PeriodID] int NULL,
    [PeriodNo] int NULL,
    [ToTime] nvarchar(255) NULL,
    [ToTime24] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[EmpStatus] (
    [Active] int NULL,
    [StTypeID] int NULL,
    [StTypeNameA] nvarchar(255) NULL,
    [StTypeNameE] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[Evaluation] (
    [EvaluationID] int NULL,
    [EvDegree] nvarchar(255) NULL,
    [EvNameArb] nvarchar(255) NULL,
    [EvNameEng] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[EvaluationEmployees] (
    [EmpDegree] nvarchar(255) NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [EvaluationID] int NULL,
    [InstallType] int NULL,
    [ManagerCode] nvarchar(255) NULL,
    [NotesDep] nvarchar(255) NULL,
    [NotesManager] nvarchar(255) NULL,
    [PerDate] nvarchar(50) NULL,
    [PerID] int NULL
)
GO
CREATE TABLE [dbo].[EventsCalander] (
    [ID] int NULL,
    [BranchID] int NULL,
    [CostCenterID] int NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [EventDate] nvarchar(255) NULL,
    [EventNotes] nvarchar(max) NULL,
    [EventTime] nvarchar(255) NULL,
    [EventTitel] nvarchar(255) NULL,
    [EventType] int NULL,
    [ProviderCustomerBranchID] int NULL,
    [ProviderCustomerID] int NULL
)
GO
CREATE TABLE [dbo].[ExpensesProduction] (
    [BranchID] int NULL,
    [CostAmount] float NULL,
    [CostNo] int NULL,
    [CostNotes] nvarchar(255) NULL,
    [InvoiceCode] int NULL
)
GO
CREATE TABLE [dbo].[ExpensesPurchase_Sales] (
    [AccID] nvarchar(255) NULL,
    [AccIDExp] nvarchar(255) NULL,
    [Amount] float NULL,
    [BranchID] int NULL,
    [CostCenterID] int NULL,
    [DateGr] nvarchar(255) NULL,
    [DateHi] nvarchar(255) NULL,
    [FinancialID] int NULL,
    [InvoiceID] int NULL,
    [Notes] nvarchar(max) NULL,
    [PerTaxExp] float NULL,
    [TaxAmountExp] float NULL,
    [TaxNo] nvarchar(255) NULL,
    [TypeExp] int NULL,
    [TypeFrm] int NULL,
    [UserID] int NULL
)
GO
CREATE TABLE [dbo].[Experience] (
    [BasicSalary] float NULL,
    [CityID] int NULL,
    [CompanyName] nvarchar(255) NULL,
    [CountryID] int NULL,
    [DepartmentID] nvarchar(255) NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [EndDate] nvarchar(50) NULL,
    [ExitCompany] nvarchar(255) NULL,
    [JobDiscription] nvarchar(255) NULL,
    [StartDate] nvarchar(50) NULL,
    [WorkInCompany] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[FinancialYear] (
    [Archive] bit NULL,
    [BeginingFYGr] nvarchar(255) NULL,
    [BeginingFYHi] nvarchar(255) NULL,
    [ClearnanceZacat] nvarchar(255) NULL,
    [CreateFile] bit NULL,
    [DateEditSales] nvarchar(50) NULL,
    [EndingFYGr] nvarchar(255) NULL,
    [EndingFYHi] nvarchar(255) NULL,
    [FinancialID] int NULL,
    [FinancialName] nvarchar(255) NULL,
    [Notes] nvarchar(max) NULL,
    [Status] bit NULL
)
GO
CREATE TABLE [dbo].[FxiedAssets] (
    [AccCashID] nvarchar(255) NULL,
    [AccDeID] nvarchar(255) NULL,
    [AccExID] nvarchar(255) NULL,
    [AccID] nvarchar(255) NULL,
    [AccProfitID] nvarchar(255) NULL,
    [AmountRemove] float NULL,
    [AssetCode] int NULL,
    [AssetID] int NULL,
    [AssetNo] nvarchar(255) NULL,
    [AssetStats] int NULL,
    [BranchID] int NULL,
    [CostCenterID] int NULL,
    [DateRemove] nvarchar(255) NULL,
    [DateRemoveHi] nvarchar(255) NULL,
    [DatestrartDep] nvarchar(255) NULL,
    [DatestrartDepHi] nvarchar(255) NULL,
    [DepType] int NULL,
    [DepTypeGaid] int NULL,
    [Done] bit NULL,
    [GroupNo] int NULL,
    [Location] nvarchar(255) NULL,
    [Notes] nvarchar(max) NULL,
    [NotesRemove] nvarchar(max) NULL,
    [PerDep] float NULL,
    [PrintCopyNo] int NULL,
    [ProviderName] nvarchar(255) NULL,
    [PurchaseDate] nvarchar(255) NULL,
    [PurchasePrice] float NULL,
    [UserID] int NULL
)
GO
CREATE TABLE [dbo].[FxiedAssetsAdded] (
    [AssetID] int NULL,
    [BranchID] int NULL,
    [DateAddGr] nvarchar(50) NULL,
    [DateAddHr] nvarchar(50) NULL,
    [Notes] nvarchar(max) NULL,
    [PriceAdded] decimal(18,4) NULL
)
GO
CREATE TABLE [dbo].[FxiedAssetsDetails] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [AccAmount] decimal(18,4) NULL,
    [AddAmount] decimal(18,4) NULL,
    [Amount] float NULL,
    [AmountCurr] decimal(18,4) NULL,
    [AmountPer] decimal(18,4) NULL,
    [AssetID] int NULL,
    [AssetNo] nvarchar(255) NULL,
    [Assets] nvarchar(255) NULL,
    [BookAmount] decimal(18,4) NULL,
    [BookingAss] nvarchar(255) NULL,
    [BranchID] int NULL,
    [Done] bit NULL,
    [FexidAmount] decimal(18,4) NULL,
    [FinancialID] int NULL,
    [FromDate] nvarchar(255) NULL,
    [FromDateHi] nvarchar(50) NULL,
    [NewAmount] decimal(18,4) NULL,
    [PerAmount] decimal(18,4) NULL,
    [RateDep] decimal(18,4) NULL,
    [RateM] decimal(18,4) NULL,
    [SubAmount] float NULL,
    [SubAmountValue] decimal(18,4) NULL,
    [ToDate] nvarchar(255) NULL,
    [ToDateHi] nvarchar(50) NULL
)
GO
CREATE TABLE [dbo].[Gender] (
    [GenderA] nvarchar(255) NULL,
    [GenderE] nvarchar(255) NULL,
    [GenderID] int NULL
)
GO
CREATE TABLE [dbo].[GroupOrder] (
    [Active] int NULL,
    [BranchID] int NULL,
    [GroupIndex] nvarchar(255) NULL,
    [MDCodeGroup] int NULL
)
GO
CREATE TABLE [dbo].[Holidays] (
    [EndDate] nvarchar(50) NULL,
    [LeName] nvarchar(255) NULL,
    [LeNotes] nvarchar(255) NULL,
    [NoOfDays] int NULL,
    [StartDate] nvarchar(50) NULL
)
GO
CREATE TABLE [dbo].[InstallmentMonthly] (
    [EmployeeCode] nvarchar(255) NULL,
    [InstallAmount] decimal(18,4) NULL,
    [MonthDate] nvarchar(50) NULL,
    [OrderID] int NULL,
    [PaymentAmount] decimal(18,4) NULL,
    [Posted] nvarchar(255) NULL,
    [RemainPa] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[InvoiceCreditDue] (
    [DayNo] int NULL,
    [PeriodID] int NULL,
    [PeriodNameArb] nvarchar(255) NULL,
    [PeriodNameEng] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[InvoiceIndentifyType] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [IndNameArb] nvarchar(255) NULL,
    [IndNameEng] nvarchar(255) NULL,
    [IndType] int NULL
)
GO
CREATE TABLE [dbo].[InvoiceSubType] (
    [TypeInvoiceCode] int NULL,
    [TypeInvoiceVatArb] nvarchar(255) NULL,
    [TypeInvoiceVatEng] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[InvoiceTaxExemption] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [ReasonCode] nvarchar(255) NULL,
    [ReasonNameArb] nvarchar(255) NULL,
    [ReasonNameEng] nvarchar(255) NULL,
    [TaxCode] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[InvoiceVatOption] (
    [InvOpNameArb] nvarchar(255) NULL,
    [InvOpNameEng] nvarchar(255) NULL,
    [InvOpType] int NULL,
    [InvOpTypeCode] int NULL
)
GO
CREATE TABLE [dbo].[IPAddressDevice] (
    [IPAddress] nvarchar(255) NULL,
    [NameDeveic] nvarchar(255) NULL,
    [PassNo] nvarchar(255) NULL,
    [Status] bit NULL,
    [TerminalNo] int NULL,
    [UserNo] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[Items] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [AmountVan] decimal(18,4) NULL,
    [Barcode] nvarchar(max) NULL,
    [BarcodeValue] int NULL,
    [BatchNo] nvarchar(255) NULL,
    [CostCenterID] int NULL,
    [EX] nvarchar(255) NULL,
    [FactoryNo] nvarchar(255) NULL,
    [FavoritesItems] bit NULL,
    [Images] varbinary(max) NULL,
    [ItemID] nvarchar(255) NULL,
    [ItemName] nvarchar(255) NULL,
    [ItemNameEng] nvarchar(255) NULL,
    [IteWeight] nvarchar(255) NULL,
    [Location] nvarchar(max) NULL,
    [LP] nvarchar(255) NULL,
    [MDCodeGroup] int NULL,
    [MDCodeGroup1] int NULL,
    [MDCodeGroup2] int NULL,
    [MDCodeGroup3] int NULL,
    [MDCodeGroup4] int NULL,
    [MDCodeGroup5] int NULL,
    [MDCodeUnit] int NULL,
    [NINS] nvarchar(255) NULL,
    [NotIm] int NULL,
    [NP] nvarchar(255) NULL,
    [NRB] nvarchar(255) NULL,
    [NRP] nvarchar(255) NULL,
    [OC] nvarchar(255) NULL,
    [OQ] nvarchar(255) NULL,
    [OtherData] nvarchar(max) NULL,
    [PriceAverage] decimal(18,4) NULL,
    [PriceCost] decimal(18,4) NULL,
    [PriceSales] decimal(18,4) NULL,
    [ProfitSales] int NULL,
    [ProviderID] int NULL,
    [QINS] nvarchar(255) NULL,
    [QP] nvarchar(255) NULL,
    [QRB] nvarchar(255) NULL,
    [QRP] nvarchar(255) NULL,
    [ReasonCode] nvarchar(255) NULL,
    [RequestPoint] float NULL,
    [RequestQuantity] float NULL,
    [RNP] nvarchar(255) NULL,
    [RQP] nvarchar(255) NULL,
    [ShowItemNameBar] bit NULL,
    [ShowItemNoBar] bit NULL,
    [StatsItems] int NULL,
    [StatsTax] int NULL,
    [StatusSerialNo] bit NULL,
    [TaxCode] nvarchar(255) NULL,
    [TypeItems] int NULL
)
GO
CREATE TABLE [dbo].[ItemsAlternative] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [AlterItem] nvarchar(255) NULL,
    [AlterNotes] nvarchar(max) NULL,
    [ItemID] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[ItemsJoin] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [BatchNo] nvarchar(255) NULL,
    [HidePriceJoin] bit NULL,
    [HidePriceMain] bit NULL,
    [ItemID] nvarchar(255) NULL,
    [JoinItem] nvarchar(255) NULL,
    [JoinUnitID] int NULL,
    [Notes] nvarchar(max) NULL,
    [Price] decimal(18,4) NULL,
    [QtyFixed] bit NULL,
    [Quantity] float NULL,
    [UnitID] int NULL
)
GO
CREATE TABLE [dbo].[ItemsProduction] (
    [BatchNo] nvarchar(255) NULL,
    [ItemID] nvarchar(255) NULL,
    [Notes] nvarchar(max) NULL,
    [Price] decimal(18,4) NULL,
    [ProductItem] nvarchar(255) NULL,
    [Quantity] float NULL,
    [UnitID] int NULL
)
GO
CREATE TABLE [dbo].[Job] (
    [JobDescription] nvarchar(255) NULL,
    [JobID] nvarchar(255) NULL,
    [JobNameA] nvarchar(255) NULL,
    [JobNameE] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[LeaveDays] (
    [DayID] int NULL,
    [DayValue] decimal(18,4) NULL,
    [FromTime] nvarchar(255) NULL,
    [NameDayArb] nvarchar(255) NULL,
    [NameDayEng] nvarchar(255) NULL,
    [Status] bit NULL,
    [ToTime] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[LeaveOrder] (
    [Amount] float NULL,
    [ChPayment] bit NULL,
    [CountDayLeave] float NULL,
    [CountDayLeaveWork] float NULL,
    [DateAddPayment] nvarchar(255) NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [LAddress] nvarchar(255) NULL,
    [LeaveDone] bit NULL,
    [LeaveEnd] nvarchar(255) NULL,
    [LeaveOrderDate] nvarchar(255) NULL,
    [LeaveOrderNo] int NULL,
    [LeaveStart] nvarchar(255) NULL,
    [LeaveTypeID] int NULL,
    [Mobile] nvarchar(255) NULL,
    [Note] nvarchar(255) NULL,
    [ReDate] nvarchar(255) NULL,
    [RetLeaveDone] bit NULL,
    [TypeLeaveID] int NULL,
    [TypePaymentID] int NULL
)
GO
CREATE TABLE [dbo].[LeaveType] (
    [ChLeavePayroall] bit NULL,
    [ChLeaveYear] bit NULL,
    [LeaveTypeID] int NULL,
    [LeaveTypeNameAr] nvarchar(255) NULL,
    [LeaveTypeNameEn] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[Loans] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [AccFundID] nvarchar(255) NULL,
    [Active] int NULL,
    [ChPaymentSalar] bit NULL,
    [Done] bit NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [FromMonth] nvarchar(255) NULL,
    [InstallmentAmount] decimal(18,4) NULL,
    [InstallmentIn] int NULL,
    [LeaveOrderNo] int NULL,
    [LoanOrderDate] nvarchar(255) NULL,
    [LoanOrderNo] nvarchar(255) NULL,
    [LoansDone] bit NULL,
    [Note] nvarchar(255) NULL,
    [ToMonth] nvarchar(50) NULL
)
GO
CREATE TABLE [dbo].[LoansDetails] (
    [EmployeeCode] nvarchar(255) NULL,
    [FromMonth] nvarchar(255) NULL,
    [IDLoan] int NULL,
    [InstallmentAmount] decimal(18,4) NULL,
    [LoanOrderNo] nvarchar(255) NULL,
    [MonthDate] nvarchar(50) NULL,
    [PaymentAm] decimal(18,4) NULL,
    [RemainAm] decimal(18,4) NULL
)
GO
CREATE TABLE [dbo].[LoansForms] (
    [Done] bit NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [FromMonth] nvarchar(255) NULL,
    [InstallmentAmount] decimal(18,4) NULL,
    [InstallmentIn] int NULL,
    [LoanOrderDate] nvarchar(255) NULL,
    [LoanOrderNo] nvarchar(255) NULL,
    [Note] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[LogoHR] (
    [ComID] int NULL,
    [ImageHo] varbinary(max) NULL
)
GO
CREATE TABLE [dbo].[MainAccCompany] (
    [AccounExtID] nvarchar(50) NULL,
    [AccounSerID] nvarchar(50) NULL,
    [AccountID] nvarchar(50) NULL,
    [AccountIDI] nvarchar(50) NULL,
    [AccountValue] int NULL,
    [NameValue] nvarchar(255) NULL,
    [NameValueEng] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[MainAccCompanyHR] (
    [AccountID] nvarchar(50) NULL,
    [AccountIDH] nvarchar(50) NULL,
    [AccountValue] int NULL,
    [NameValue] nvarchar(255) NULL,
    [NameValueEng] nvarchar(255) NULL,
    [TypeIn] int NULL
)
GO
CREATE TABLE [dbo].[MainAccPurExp] (
    [AccPurchasesID] nvarchar(50) NULL
)
GO
CREATE TABLE [dbo].[MainData] (
    [BgColor] nvarchar(255) NULL,
    [ChAddQty] bit NULL,
    [CreditLocal] decimal(18,4) NULL,
    [CurrencyID] int NULL,
    [DebitLocal] decimal(18,4) NULL,
    [LimitOrder] nvarchar(255) NULL,
    [Lox] nvarchar(255) NULL,
    [Loy] nvarchar(255) NULL,
    [MAccID] nvarchar(255) NULL,
    [MBranchID] int NULL,
    [MDCode] int NULL,
    [MDCodeID] int NULL,
    [MFrmValue] int NULL,
    [MName] nvarchar(255) NULL,
    [MNameEng] nvarchar(255) NULL,
    [MNotes] nvarchar(max) NULL,
    [OprType] int NULL,
    [PerNo] int NULL,
    [PrintName] nvarchar(255) NULL,
    [PrintName1] nvarchar(255) NULL,
    [TimeSite] nvarchar(50) NULL,
    [WeightAdd] int NULL
)
GO
CREATE TABLE [dbo].[MainDataDefault] (
    [AddEmailAuto] bit NULL,
    [AddSMSAuto] bit NULL,
    [ConN] nvarchar(255) NULL,
    [DocNo] int NULL,
    [FromGaid] int NULL,
    [GaneralType] int NULL,
    [HeaderRepN] nvarchar(255) NULL,
    [MDDCode] int NULL,
    [MDDFrmValue] int NULL,
    [MDDName] nvarchar(255) NULL,
    [MDDNameEng] nvarchar(255) NULL,
    [MDDValueNo] int NULL,
    [PostAuto] bit NULL,
    [ToGaid] int NULL,
    [TypeSMSAuto] nvarchar(255) NULL,
    [UpdateEmailAuto] bit NULL,
    [UpdateSMSAuto] bit NULL
)
GO
CREATE TABLE [dbo].[MaritalStatus] (
    [MaritalStatusID] int NULL,
    [MaritalStatusNameA] nvarchar(255) NULL,
    [MaritalStatusNameE] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[MoveGaid] (
    [BranchID] int NULL,
    [CreditGaid] decimal(18,4) NULL,
    [DateGr] nvarchar(255) NULL,
    [DateHi] nvarchar(255) NULL,
    [DebitGaid] decimal(18,4) NULL,
    [Done] bit NULL,
    [FinancialID] int NULL,
    [MoveCode] int NULL,
    [MoveGaidType] int NULL,
    [MoveID] int NULL,
    [TimeGa] nvarchar(255) NULL,
    [UserID] int NULL
)
GO
CREATE TABLE [dbo].[MoveGaidDetails] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [AccID] nvarchar(255) NULL,
    [CostCenterID] int NULL,
    [CreditLocal] decimal(18,4) NULL,
    [DateGr] nvarchar(255) NULL,
    [DateHi] nvarchar(255) NULL,
    [DebitLocal] decimal(18,4) NULL,
    [Details] nvarchar(max) NULL,
    [DocNo] int NULL,
    [GaneralType] int NULL,
    [MovementID] int NULL
)
GO
CREATE TABLE [dbo].[OhdaOrder] (
    [AccFundID] nvarchar(255) NULL,
    [Done] bit NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [Notes] nvarchar(max) NULL,
    [OhdaAmount] decimal(18,4) NULL,
    [OhdaNo] int NULL,
    [OhdaOrderDate] nvarchar(50) NULL,
    [OhdaOrderNo] int NULL,
    [ReDate] nvarchar(255) NULL,
    [RetOhdaDone] nvarchar(255) NULL,
    [TypeOhdaID] int NULL
)
GO
CREATE TABLE [dbo].[OpenBalanceLeave] (
    [EmployeeCode] nvarchar(255) NULL,
    [Notes] nvarchar(max) NULL,
    [OpenLeave] decimal(18,4) NULL
)
GO
CREATE TABLE [dbo].[OthersForms] (
    [ID] int NULL,
    [Address] nvarchar(255) NULL,
    [BranchID] int NULL,
    [DateIn] nvarchar(50) NULL,
    [Notes] nvarchar(max) NULL,
    [PathFile] nvarchar(255) NULL,
    [UserID] int NULL
)
GO
CREATE TABLE [dbo].[OverTimeOrder] (
    [AccFundID] nvarchar(255) NULL,
    [AddOverDate] nvarchar(255) NULL,
    [ChekAdd] bit NULL,
    [Done] bit NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [Note] nvarchar(255) NULL,
    [OverTimeAmount] decimal(18,4) NULL,
    [OverTimeOrderDate] nvarchar(255) NULL,
    [OverTimeOrderNo] nvarchar(255) NULL,
    [TotalOverHourse] float NULL
)
GO
CREATE TABLE [dbo].[PagesNo] (
    [BatchNo] nvarchar(255) NULL,
    [BranchID] int NULL,
    [CostPrice] decimal(18,4) NULL,
    [DateGr] nvarchar(255) NULL,
    [InventoryID] int NULL,
    [InventoryQuantity] float NULL,
    [ItemID] nvarchar(255) NULL,
    [MDCode] int NULL,
    [PageNoID] int NULL,
    [QuantityFull] float NULL,
    [WarehouseID] int NULL
)
GO
CREATE TABLE [dbo].[PassportData] (
    [AmountRenwal] decimal(18,4) NULL,
    [AmountVist] decimal(18,4) NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [EndNewDate] nvarchar(50) NULL,
    [EndNewDateG] nvarchar(50) NULL,
    [IssuCountry] bit NULL,
    [IssuPassportDate] nvarchar(50) NULL,
    [Notes] nvarchar(max) NULL,
    [PassportNo] nvarchar(255) NULL,
    [Period] nvarchar(255) NULL,
    [StratNewDate] nvarchar(50) NULL,
    [StratNewDateG] nvarchar(50) NULL,
    [TypeID] int NULL
)
GO
CREATE TABLE [dbo].[PassportType] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [PassportA] nvarchar(255) NULL,
    [PassportE] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[PaymentPolicy] (
    [PolicyFrmValue] decimal(18,4) NULL,
    [PolicyNameArb] nvarchar(255) NULL,
    [PolicyNameEng] nvarchar(255) NULL,
    [PolicyNo] int NULL,
    [PolicyPayCountNo] int NULL,
    [PolicyType] int NULL
)
GO
CREATE TABLE [dbo].[PaymentPolicyDetails] (
    [DetailsPayment] nvarchar(255) NULL,
    [PaymentNo] int NULL,
    [PerOrDay] float NULL,
    [PolicyNo] int NULL
)
GO
CREATE TABLE [dbo].[PayRoll] (
    [AbesnAmount] float NULL,
    [AllowanceLeave] float NULL,
    [AllowanceLeaveNo] float NULL,
    [BankID] int NULL,
    [BasicSalary] float NULL,
    [BonusAmount] nvarchar(255) NULL,
    [CheckDate] nvarchar(255) NULL,
    [CheckNo] nvarchar(255) NULL,
    [Done] bit NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [HealthInsurance] float NULL,
    [HousingAllow] float NULL,
    [Loan] float NULL,
    [Notes] nvarchar(max) NULL,
    [OpenBalance] float NULL,
    [OtherAllow] float NULL,
    [PaymentType] int NULL,
    [PayRollDate] nvarchar(255) NULL,
    [PayRollID] int NULL,
    [PaySales] int NULL,
    [Socialinsurance] float NULL,
    [TotalDeduction] float NULL,
    [TotalDeductionDay] float NULL,
    [TotalOverTime] float NULL,
    [TotalOverTimeHours] float NULL,
    [TotalPay] float NULL,
    [TransAllow] float NULL,
    [WorkDayNo] float NULL
)
GO
CREATE TABLE [dbo].[PeriodsAttan] (
    [AveLeat] float NULL,
    [ChPeriod] bit NULL,
    [FromTime] nvarchar(255) NULL,
    [Hourse] float NULL,
    [minutes] int NULL,
    [MuLeat] int NULL,
    [ToTime] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[PermissionExit] (
    [EmployeeCode] nvarchar(255) NULL,
    [FromTime] nvarchar(255) NULL,
    [NoMinutes] int NULL,
    [Note] nvarchar(255) NULL,
    [PermissionDone] bit NULL,
    [PermissionOrderDate] nvarchar(255) NULL,
    [PermissionOrderNo] nvarchar(255) NULL,
    [PermissionType] int NULL,
    [ToTime] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[PrintContract] (
    [ContrectText] nvarchar(255) NULL,
    [Type] int NULL
)
GO
CREATE TABLE [dbo].[Professions] (
    [IDProfessions] int NULL,
    [NameProfessionsA] nvarchar(255) NULL,
    [NameProfessionsE] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[PromotionJob] (
    [CategoryID] nvarchar(255) NULL,
    [DepartmentID] nvarchar(255) NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [IDJobOld] nvarchar(255) NULL,
    [JobID] nvarchar(255) NULL,
    [Manager] nvarchar(255) NULL,
    [OrderDate] nvarchar(50) NULL,
    [OrderNo] int NULL
)
GO
CREATE TABLE [dbo].[PromotionSalary] (
    [BasicSalary] float NULL,
    [ContractNo] nvarchar(255) NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [HealthInsurance] float NULL,
    [HousingAllow] float NULL,
    [Net] float NULL,
    [NoOfTicket] int NULL,
    [NoOfVacationDay] int NULL,
    [OrderDate] nvarchar(50) NULL,
    [OrderNo] int NULL,
    [OtherAllow] float NULL,
    [PayType] int NULL,
    [SocialnsuranceAmount] float NULL,
    [TicketAmount] float NULL,
    [TransAllow] float NULL,
    [WorkingDays] int NULL,
    [WorkingHours] float NULL
)
GO
CREATE TABLE [dbo].[ProviderCustomers] (
    [AccID] nvarchar(255) NULL,
    [BarcodeNo] int NULL,
    [BranchID] int NULL,
    [CityID] int NULL,
    [CountryID] int NULL,
    [DiscountPriceType] int NULL,
    [DiscountPriceValue] float NULL,
    [EMail] nvarchar(255) NULL,
    [Fax] nvarchar(255) NULL,
    [FrmValueCust] int NULL,
    [GroupNo] int NULL,
    [IdnitityNo] nvarchar(255) NULL,
    [Mobile] nvarchar(255) NULL,
    [Notes1] nvarchar(max) NULL,
    [Notes2] nvarchar(max) NULL,
    [PBox] nvarchar(255) NULL,
    [PCAddress] nvarchar(255) NULL,
    [PCBulidNo] nvarchar(255) NULL,
    [PCExtraNo] nvarchar(255) NULL,
    [PCGroupVATNo] nvarchar(255) NULL,
    [PCID] int NULL,
    [PCIDistrict] nvarchar(255) NULL,
    [PCName] nvarchar(255) NULL,
    [PCNameEng] nvarchar(255) NULL,
    [PCPerson] nvarchar(255) NULL,
    [PcStatus] bit NULL,
    [PCType] int NULL,
    [PeriodID] int NULL,
    [Phone] nvarchar(255) NULL,
    [ProviderCustomerCode] int NULL,
    [ProviderCustomerID] int NULL,
    [SalemanID] int NULL,
    [SpecialOffersID] int NULL,
    [Taxable] bit NULL,
    [TaxNo] nvarchar(255) NULL,
    [TypeIdnitityNo] int NULL,
    [Zip] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[Qualifications] (
    [QualificationID] int NULL,
    [QualificationNameA] nvarchar(255) NULL,
    [QualificationNameE] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[Quantity] (
    [BatchNo] nvarchar(255) NULL,
    [BranchID] int NULL,
    [ColorID] int NULL,
    [ExpireDate] nvarchar(255) NULL,
    [ExpireDayNo] int NULL,
    [I] nvarchar(255) NULL,
    [ItemID] nvarchar(255) NULL,
    [ItemNameEng] nvarchar(255) NULL,
    [Note] nvarchar(255) NULL,
    [O] nvarchar(255) NULL,
    [QuantityAv] float NULL,
    [QuantityIn] float NULL,
    [RequestPoint] float NULL,
    [RequestQuantity] float NULL,
    [S] nvarchar(255) NULL,
    [SizeID] int NULL,
    [StatusItem] bit NULL,
    [WareHouseID] int NULL
)
GO
CREATE TABLE [dbo].[QuantityStocks] (
    [BranchID] int NULL,
    [BranchName] nvarchar(255) NULL,
    [BranchNameEng] nvarchar(255) NULL,
    [ItemID] nvarchar(255) NULL,
    [QtyAv] decimal(18,4) NULL,
    [QtyIn] decimal(18,4) NULL
)
GO
CREATE TABLE [dbo].[QuantityStocks1] (
    [BranchID] int NULL,
    [ItemID] nvarchar(255) NULL,
    [WareHouseID] int NULL
)
GO
CREATE TABLE [dbo].[RecordsCompany] (
    [EndNewDate] nvarchar(50) NULL,
    [EndNewDateG] nvarchar(50) NULL,
    [Notes] nvarchar(max) NULL,
    [PlaceRecord] nvarchar(255) NULL,
    [RecordNo] int NULL,
    [StratNewDate] nvarchar(50) NULL,
    [StratNewDateG] nvarchar(50) NULL,
    [TypeRecord] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[Regions] (
    [CityKey] nvarchar(255) NULL,
    [CountryID] int NULL,
    [RegionsID] int NULL,
    [RegionsKey] nvarchar(255) NULL,
    [RegionsNameArb] nvarchar(255) NULL,
    [RegionsNameEng] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[SalesmanCommItems] (
    [Amount] float NULL,
    [BranchID] int NULL,
    [ItemID] nvarchar(255) NULL,
    [SalesmanID] int NULL,
    [TypeCom] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[SalesManInfo] (
    [AccID] nvarchar(255) NULL,
    [BranchID] int NULL,
    [CommissionOthers] nvarchar(255) NULL,
    [CommissionOthersValue] decimal(18,4) NULL,
    [CommissionType] int NULL,
    [CommissionValue] decimal(18,4) NULL,
    [Fax] nvarchar(255) NULL,
    [HisWarhouse] int NULL,
    [Mobile] nvarchar(255) NULL,
    [Note] nvarchar(255) NULL,
    [Phone] nvarchar(255) NULL,
    [SalesManCode] int NULL,
    [SalName] nvarchar(255) NULL,
    [SalNameEng] nvarchar(255) NULL,
    [SalType] int NULL,
    [TargetIncomeRequired] nvarchar(255) NULL,
    [TargetSalesMonthly] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[SalesmanQuantity] (
    [BranchID] int NULL,
    [ItemID] nvarchar(255) NULL,
    [Quantity] float NULL,
    [SalesmanID] int NULL
)
GO
CREATE TABLE [dbo].[SettingBarcode] (
    [Alignment] nvarchar(255) NULL,
    [BarPosX] nvarchar(255) NULL,
    [BarPosY] nvarchar(255) NULL,
    [ExpirPosX] nvarchar(255) NULL,
    [ExpirPosY] nvarchar(255) NULL,
    [FPosX] nvarchar(255) NULL,
    [FPosY] nvarchar(255) NULL,
    [HPosX] nvarchar(255) NULL,
    [HPosY] nvarchar(255) NULL,
    [ItemIDPosX] nvarchar(50) NULL,
    [ItemIDPosY] nvarchar(50) NULL,
    [LabLocation] nvarchar(255) NULL,
    [OtherData] nvarchar(max) NULL,
    [OtherPosX] nvarchar(255) NULL,
    [OtherPosY] nvarchar(255) NULL,
    [PricePosX] decimal(18,4) NULL,
    [PricePosY] decimal(18,4) NULL,
    [RotItems] nvarchar(255) NULL,
    [ShowCurrency] bit NULL,
    [ShowExpireDate] nvarchar(50) NULL,
    [ShowItemName] nvarchar(255) NULL,
    [ShowItemsNo] int NULL,
    [ShowOtherData] bit NULL,
    [ShowPrice] decimal(18,4) NULL,
    [ShowText] nvarchar(255) NULL,
    [ShowWeight] bit NULL,
    [SizeH] nvarchar(255) NULL,
    [SizeH1] nvarchar(255) NULL,
    [SizeW] nvarchar(255) NULL,
    [SizeW1] nvarchar(255) NULL,
    [WeiPosX] nvarchar(255) NULL,
    [WeiPosY] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[SettingColor] (
    [ID] int NULL,
    [NameColor] nvarchar(255) NULL,
    [NameValue] nvarchar(255) NULL,
    [NameValueEng] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[SettingEmailInvoice] (
    [ID] int NULL,
    [BGImage] varbinary(max) NULL,
    [DetailArb] nvarchar(max) NULL,
    [DetailEng] nvarchar(max) NULL
)
GO
CREATE TABLE [dbo].[SettingSystem] (
    [ActiveBatchNo] bit NULL,
    [ActiveExpired] bit NULL,
    [AddItemWare] bit NULL,
    [AddWarehouseAuto] bit NULL,
    [afterDays] int NULL,
    [BackupPath] nvarchar(255) NULL,
    [BarcodeInvoice] bit NULL,
    [BarcodeStock] bit NULL,
    [BookingDay] int NULL,
    [CashierUnder] nvarchar(max) NULL,
    [CeateBackupExitP] bit NULL,
    [ChangeUserDoc] bit NULL,
    [ChCostCenter] bit NULL,
    [ChPriceTaxAdd] bit NULL,
    [ChRequsetQty] bit NULL,
    [ChRoundSales] bit NULL,
    [ChSelectPrint] bit NULL,
    [ChShowDetailsItem] bit NULL,
    [ChShowSalesman] bit NULL,
    [ChTaxBounsPurch] bit NULL,
    [ChTaxBounsSales] bit NULL,
    [CreateBackupFDay] bit NULL,
    [CurrencyCode] nvarchar(255) NULL,
    [CurrencyName] nvarchar(255) NULL,
    [CurrencyPart] nvarchar(255) NULL,
    [CustomerMobileCards] bit NULL,
    [DayNoEditInvoice] int NULL,
    [DayNoInstallement] int NULL,
    [DisPercent] float NULL,
    [DisPercentCashBack] float NULL,
    [DisPoint] float NULL,
    [EnterIndentifyCustomer] bit NULL,
    [ExpireDate] nvarchar(255) NULL,
    [ExpressInvoicePrint] bit NULL,
    [GaidCostTransfer] bit NULL,
    [GaidNoSerial] bit NULL,
    [GaidOnly] bit NULL,
    [InvoiceReturn] bit NULL,
    [InvoiceReturnCh] bit NULL,
    [ItemSerail] bit NULL,
    [ItemSerialGroup] bit NULL,
    [LetterPoint] nvarchar(max) NULL,
    [MinAmount] float NULL,
    [MobieCustCahsier] bit NULL,
    [NamePrintInvoice] nvarchar(max) NULL,
    [NamePrintVouchars] nvarchar(max) NULL,
    [PassWordUser] nvarchar(255) NULL,
    [PathArchiveDoc] nvarchar(max) NULL,
    [PerSalesTax] float NULL,
    [PostType] bit NULL,
    [PostVouchersSummary] bit NULL,
    [PriceDeci] nvarchar(255) NULL,
    [PriceTransferQty] int NULL,
    [PrintHeaderBranch] bit NULL,
    [PrintNameC] bit NULL,
    [PrintOptionDoc] bit NULL,
    [PrintSalesInvoice] bit NULL,
    [QtyDeci] nvarchar(255) NULL,
    [RepDescGaid] bit NULL,
    [RerturnInvoiceMobile] bit NULL,
    [SalesmanPrice] int NULL,
    [SelectDepPos] bit NULL,
    [SendSMSCusto] bit NULL,
    [SerialBatchNo] bit NULL,
    [SerialInvoiceNo] bit NULL,
    [ShowBalanceCustomer] bit NULL,
    [ShowDeleiveryPrice] bit NULL,
    [ShowDetailsForm] bit NULL,
    [ShowFormSalesman] bit NULL,
    [ShowIcons] bit NULL,
    [ShowNameBatch] bit NULL,
    [ShowPaymentPos] bit NULL,
    [ShowSetup] int NULL,
    [StatsCardNo] int NULL,
    [TableInvoice] bit NULL,
    [TimeOrder] nvarchar(255) NULL,
    [TybeLangeugeNo] int NULL,
    [TypeCalendarNo] int NULL,
    [TypeCardNo] int NULL,
    [TypeIn] int NULL,
    [TypeInvoicePayCash] int NULL,
    [TypeInvoiceTax] decimal(18,4) NULL,
    [TypePayPoint] int NULL,
    [UpdatePirce] bit NULL,
    [UpdateWarehouseAuto] bit NULL,
    [WarningDays] int NULL,
    [WarningDaysCh] int NULL,
    [WarningDue] bit NULL,
    [ZacatApproved] bit NULL,
    [ZacatTypeApproved] int NULL
)
GO
CREATE TABLE [dbo].[SettingSystemHR] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [AramConCh] nvarchar(255) NULL,
    [AramConDay] int NULL,
    [AramDocumentCh] nvarchar(255) NULL,
    [AramDocumentDay] int NULL,
    [AramDocumentOhda] nvarchar(255) NULL,
    [AramLeaveCh] nvarchar(255) NULL,
    [AramLeaveDay] int NULL,
    [AramOhdCh] nvarchar(255) NULL,
    [AramPossPortCh] nvarchar(255) NULL,
    [AramPossPortDay] int NULL,
    [Att1] nvarchar(255) NULL,
    [Att2] nvarchar(255) NULL,
    [BackupPath] nvarchar(255) NULL,
    [BackupPathDoc] nvarchar(255) NULL,
    [BounsDays] int NULL,
    [BounsFiveYear] nvarchar(50) NULL,
    [BounsYears] nvarchar(255) NULL,
    [BranchID] int NULL,
    [CeateBackupExitP] bit NULL,
    [ChAbsent] int NULL,
    [ChkBouns] int NULL,
    [ChOverTime] int NULL,
    [ChTypeAtt] bit NULL,
    [ClosePeriodOne] float NULL,
    [ClosePeriodTwo] float NULL,
    [CreateBackupFDay] bit NULL,
    [CurrencyCode] nvarchar(255) NULL,
    [CurrencyName] nvarchar(255) NULL,
    [CurrencyPart] nvarchar(255) NULL,
    [DayMoType] int NULL,
    [EndTime] nvarchar(50) NULL,
    [Exit1] nvarchar(255) NULL,
    [Exit2] nvarchar(255) NULL,
    [LeaveDays] int NULL,
    [LeaveFiveYear] nvarchar(50) NULL,
    [LeaveYears] nvarchar(255) NULL,
    [OpenPeriodOne] float NULL,
    [OpenPeriodTwo] float NULL,
    [PerCom1] nvarchar(255) NULL,
    [PerCom2] nvarchar(255) NULL,
    [PerEmp1] nvarchar(255) NULL,
    [PerEmp2] nvarchar(255) NULL,
    [PrintNameC] bit NULL,
    [ShowIcons] bit NULL,
    [ShowSetup] int NULL,
    [StatTime] nvarchar(50) NULL,
    [TybeLangeugeNo] int NULL,
    [TypeCalendarNo] int NULL
)
GO
CREATE TABLE [dbo].[SettingZacat] (
    [BranchID] int NULL,
    [CertificateExpiredDate] nvarchar(50) NULL,
    [CertificateStartedDate] nvarchar(50) NULL,
    [ComplianceSecret] nvarchar(255) NULL,
    [ComplianceToken] nvarchar(255) NULL,
    [CsrCertificate] nvarchar(255) NULL,
    [DeviceName] nvarchar(255) NULL,
    [DeviceSerailNo] int NULL,
    [PrivateKey] nvarchar(255) NULL,
    [ProdOnboardSecret] nvarchar(255) NULL,
    [ProdOnboardToken] nvarchar(255) NULL,
    [ZacatType] int NULL
)
GO
CREATE TABLE [dbo].[SettlementEmp] (
    [AbesnAmount] float NULL,
    [AmountOther] decimal(18,4) NULL,
    [BankID] int NULL,
    [BasicSalary] float NULL,
    [BonusAmount] nvarchar(255) NULL,
    [CheckDate] nvarchar(255) NULL,
    [CheckNo] nvarchar(255) NULL,
    [DateStartLeave] nvarchar(50) NULL,
    [DateStartSett] nvarchar(50) NULL,
    [DayNoLe] nvarchar(255) NULL,
    [DayNoRemain] nvarchar(255) NULL,
    [DayS] int NULL,
    [DaysLeave] decimal(18,4) NULL,
    [DaysSett] nvarchar(255) NULL,
    [Done] bit NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [HealthInsurance] float NULL,
    [HospAmount] decimal(18,4) NULL,
    [HousingAllow] float NULL,
    [Loan] float NULL,
    [Notes] nvarchar(max) NULL,
    [OpenBalance] float NULL,
    [OtherAllow] float NULL,
    [PaymentType] int NULL,
    [PeriodNote] nvarchar(255) NULL,
    [SetAmount] decimal(18,4) NULL,
    [SetLeveAmount] decimal(18,4) NULL,
    [SettDate] nvarchar(50) NULL,
    [SettNo] int NULL,
    [Socialinsurance] float NULL,
    [TickAmount] decimal(18,4) NULL,
    [TotalDeduction] float NULL,
    [TotalDeductionDay] float NULL,
    [TotalOverTime] float NULL,
    [TotalOverTimeHours] float NULL,
    [TotalPay] float NULL,
    [TransAllow] float NULL,
    [TypeSett] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[Skills] (
    [EmployeeCode] nvarchar(255) NULL,
    [LastUsed] nvarchar(255) NULL,
    [Skill] nvarchar(255) NULL,
    [SkillLevelID] int NULL,
    [YearsOfExperience] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[SMSSettings] (
    [Password] nvarchar(255) NULL,
    [SenderName] nvarchar(255) NULL,
    [TypeID] int NULL,
    [UserName] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[SocialnsuranceAmount] (
    [ID] int NULL,
    [BasicSalary] float NULL,
    [ContractEnd] nvarchar(255) NULL,
    [ContractStart] nvarchar(255) NULL,
    [ContractStatusID] nvarchar(255) NULL,
    [ContractType] nvarchar(255) NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [HealthInsurance] float NULL,
    [HousingAllow] float NULL,
    [Net] float NULL,
    [NoOfTicket] int NULL,
    [NoOfVacationDay] int NULL,
    [OtherAllow] float NULL,
    [PayType] int NULL,
    [SocialnsuranceAmount] float NULL,
    [TicketAmount] float NULL,
    [TransAllow] float NULL,
    [WorkingDays] int NULL,
    [WorkingHours] float NULL
)
GO
CREATE TABLE [dbo].[Sponsors] (
    [DateExpired] nvarchar(50) NULL,
    [DateExpired1] nvarchar(50) NULL,
    [DateIuss] nvarchar(50) NULL,
    [DateIuss1] nvarchar(50) NULL,
    [IussR] nvarchar(255) NULL,
    [IussR1] nvarchar(255) NULL,
    [Notes] nvarchar(max) NULL,
    [RNo] int NULL,
    [RNo1] nvarchar(255) NULL,
    [SAddress] nvarchar(255) NULL,
    [SFax] nvarchar(255) NULL,
    [SName] nvarchar(255) NULL,
    [SNo] int NULL,
    [SPhone] nvarchar(255) NULL,
    [SType] int NULL
)
GO
CREATE TABLE [dbo].[Synchronization] (
    [ID] int NULL,
    [AltSnapshotFolder_Password] nvarchar(255) NULL,
    [AltSnapshotFolder_Path] nvarchar(255) NULL,
    [AltSnapshotFolder_User] nvarchar(255) NULL,
    [BranchID] int NULL,
    [LoginNameM] nvarchar(255) NULL,
    [LoginNamePc] nvarchar(255) NULL,
    [Manual] int NULL,
    [NameServerM] nvarchar(255) NULL,
    [NameServerPc] nvarchar(255) NULL,
    [Notes] nvarchar(max) NULL,
    [PasswordSeM] nvarchar(255) NULL,
    [PasswordSePc] nvarchar(255) NULL,
    [PC_Name] nvarchar(255) NULL,
    [RepEvrey] int NULL,
    [SyncKind] int NULL,
    [SynGaidEntry] bit NULL,
    [WebSyncUrl] nvarchar(255) NULL,
    [WebSyncUrl_Login] nvarchar(255) NULL,
    [WebSyncUrl_Password] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[SynchronizationConflicts] (
    [BranchID] int NULL,
    [DateSyn] nvarchar(50) NULL,
    [InvoiceDis] nvarchar(255) NULL,
    [InvoiceNo] int NULL
)
GO
CREATE TABLE [dbo].[SynchronizationCount] (
    [BranchID] int NULL,
    [LastID] int NULL
)
GO
CREATE TABLE [dbo].[SynchronizationUpdate] (
    [ID] int IDENTITY(1,1) NOT NULL
)
GO
CREATE TABLE [dbo].[TasksMessages] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [ReadTask] bit NULL,
    [ResponseTask] nvarchar(max) NULL,
    [Task] nvarchar(max) NULL,
    [TimeInsert] nvarchar(255) NULL,
    [Title] nvarchar(max) NULL,
    [UserID] int NULL
)
GO
CREATE TABLE [dbo].[Tickets] (
    [Done] bit NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [LAddress] nvarchar(255) NULL,
    [Note] nvarchar(255) NULL,
    [TicAmount] decimal(18,4) NULL,
    [TicNo] int NULL,
    [TicOrderDate] nvarchar(50) NULL,
    [TicOrderNo] int NULL
)
GO
CREATE TABLE [dbo].[Training] (
    [CityID] int NULL,
    [CountryID] int NULL,
    [EmployeeCode] nvarchar(255) NULL,
    [EndDate] nvarchar(50) NULL,
    [StartDate] nvarchar(50) NULL,
    [TrainDiscription] nvarchar(255) NULL,
    [TrainName] nvarchar(255) NULL,
    [WorkInCompany] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[TreeAccount] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [Acc] nvarchar(255) NULL,
    [AccID] nvarchar(255) NULL,
    [AccName] nvarchar(255) NULL,
    [AccNameEng] nvarchar(255) NULL,
    [AccPeriod] nvarchar(255) NULL,
    [Am] nvarchar(255) NULL,
    [BBC] nvarchar(255) NULL,
    [BBD] nvarchar(255) NULL,
    [BC] nvarchar(255) NULL,
    [BD] nvarchar(255) NULL,
    [BDC] nvarchar(255) NULL,
    [C] nvarchar(255) NULL,
    [CB] nvarchar(255) NULL,
    [CPB] nvarchar(255) NULL,
    [D] nvarchar(255) NULL,
    [Da] nvarchar(255) NULL,
    [DB] nvarchar(255) NULL,
    [DPB] nvarchar(255) NULL,
    [JoinCostCenter] bit NULL,
    [LevelAccount] int NULL,
    [MainAccountNo] nvarchar(255) NULL,
    [MainFinalAccount] int NULL,
    [MainOrSub] int NULL,
    [MaxBalance] decimal(18,4) NULL,
    [No] nvarchar(255) NULL,
    [P] nvarchar(255) NULL,
    [S] nvarchar(255) NULL,
    [SC] nvarchar(255) NULL,
    [SCB] nvarchar(255) NULL,
    [SD] nvarchar(255) NULL,
    [SDB] nvarchar(255) NULL,
    [SDC] nvarchar(255) NULL,
    [TaxNo] nvarchar(255) NULL,
    [TypeCash] int NULL,
    [V] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[TreeAccountDefualt] (
    [AccNameEng] nvarchar(255) NULL,
    [AccPeriod] nvarchar(255) NULL,
    [JoinCostCenter] bit NULL,
    [MainAccountNo] nvarchar(255) NULL,
    [MainFinalAccount] int NULL,
    [MainOrSub] int NULL,
    [MaxBalance] decimal(18,4) NULL,
    [TypeCash] int NULL
)
GO
CREATE TABLE [dbo].[TrialBal] (
    [AccID] nvarchar(255) NULL,
    [BranchID] int NULL,
    [CostCenterID] int NULL,
    [Credit] decimal(18,4) NULL,
    [DateGr] nvarchar(255) NULL,
    [Debit] decimal(18,4) NULL,
    [FinancialID] int NULL
)
GO
CREATE TABLE [dbo].[TypeOhda] (
    [OhdaTypeID] int NULL,
    [OhdaTypeNameA] nvarchar(255) NULL,
    [OhdaTypeNameE] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[UnitsItems] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [BraID] int NULL,
    [BranchID] int NULL,
    [BWCode] int NULL,
    [CostPrice] decimal(18,4) NULL,
    [CostPriceNew] decimal(18,4) NULL,
    [ItemID] nvarchar(255) NULL,
    [LastPrice] decimal(18,4) NULL,
    [MDCodeUnit] int NULL,
    [MinPrice] decimal(18,4) NULL,
    [PriceAverage] decimal(18,4) NULL,
    [PriceCost] decimal(18,4) NULL,
    [PriceSales] decimal(18,4) NULL,
    [Qty] float NULL,
    [UnitBarcode] nvarchar(255) NULL,
    [UnitDefaut] bit NULL,
    [UnitID] int NULL,
    [UnitMinSalesPrice] decimal(18,4) NULL,
    [UnitPriceAverage] decimal(18,4) NULL,
    [UnitPriceCost] decimal(18,4) NULL,
    [UnitPriceCostOpen] decimal(18,4) NULL,
    [UnitPriceMarket] decimal(18,4) NULL,
    [UnitPriceSalesman] decimal(18,4) NULL,
    [UnitSalesPrice] decimal(18,4) NULL,
    [UnitWholePrice] decimal(18,4) NULL,
    [WholePrice] decimal(18,4) NULL
)
GO
CREATE TABLE [dbo].[UserDataPermission] (
    [BranchFromID] int NULL,
    [BranchID] int NULL,
    [CashierID] int NULL,
    [CostCenterID] int NULL,
    [PermssisonString] nvarchar(max) NULL,
    [PermssisonStringAcc] nvarchar(max) NULL,
    [SalesmanID] int NULL,
    [UserGroupID] int NULL,
    [UserID] int NULL,
    [WarehouseFromID] int NULL,
    [WareHouseID] int NULL
)
GO
CREATE TABLE [dbo].[UserDataPermissionHR] (
    [BranchID] int NULL,
    [PermssisonString] nvarchar(max) NULL,
    [UserID] int NULL
)
GO
CREATE TABLE [dbo].[UsersData] (
    [DiscountCash] decimal(18,4) NULL,
    [DiscountCredit] decimal(18,4) NULL,
    [FingerPrint] nvarchar(max) NULL,
    [MinuteWait] nvarchar(255) NULL,
    [NoActive] bit NULL,
    [Notes] nvarchar(max) NULL,
    [TypeUser] nvarchar(255) NULL,
    [UserDocPassword] nvarchar(255) NULL,
    [UserID] int NULL,
    [UserMobileNo] nvarchar(255) NULL,
    [UserName] nvarchar(255) NULL,
    [UserPassword] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[UsersGroups] (
    [FrmValue] int NULL,
    [GroupUserName] nvarchar(255) NULL,
    [GroupUserNameEng] nvarchar(255) NULL,
    [GroupUserNo] int NULL,
    [PermssisonString] nvarchar(max) NULL,
    [PermssisonStringHr] nvarchar(255) NULL
)
GO
CREATE TABLE [dbo].[UsersLogin] (
    [BranchID] int NULL,
    [DateLogin] nvarchar(50) NULL,
    [ServerName] nvarchar(255) NULL,
    [StatsUser] nvarchar(255) NULL,
    [TimeLogin] nvarchar(50) NULL,
    [UserID] int NULL
)
GO
CREATE TABLE [dbo].[WhatsAppBusiness] (
    [ID] int NULL,
    [CompanyType] int NULL,
    [TemplatesType] int NULL,
    [WhatsAppBusinessAccountID] nvarchar(50) NULL,
    [WhatsAppBusinessId] int NULL,
    [WhatsAppBusinessPhoneNumberId] nvarchar(255) NULL,
    [WhatsAppBusinessRecipientPhoneNumber] nvarchar(255) NULL,
    [WhatsBusinessAccessToken] nvarchar(255) NULL,
    [WhatsBusinessTemplateName] nvarchar(255) NULL
)
GO
CREATE VIEW [dbo].[View_BranchData] AS
SELECT b.[BWAddress] AS [BWAddress],
    b.[BWAddressEng] AS [BWAddressEng],
    b.[BWBrWaName] AS [BWBrWaName],
    b.[BWBrWaNameEng] AS [BWBrWaNameEng],
    b.[BWBulidNo] AS [BWBulidNo],
    b.[BWCode] AS [BWCode],
    b.[BWExtraNo] AS [BWExtraNo],
    b.[BWFax] AS [BWFax],
    b.[BWIDistrict] AS [BWIDistrict],
    b.[BWIdnitityNo] AS [BWIdnitityNo],
    b.[BWImage] AS [BWImage],
    b.[BWMobile] AS [BWMobile],
    b.[BWPerson] AS [BWPerson],
    b.[BWType] AS [BWType],
    b.[BWVatNo] AS [BWVatNo],
    b.[BWZip] AS [BWZip],
    c.[CConNameArb] AS [CConNameArb],
    c.[CConNameEng] AS [CConNameEng],
    b.[CityID] AS [CityID],
    ci.[CityNameArb] AS [CityNameArb],
    ci.[CityNameEng] AS [CityNameEng],
    b.[CountryID] AS [CountryID]
FROM BranchsAndWarehouse b LEFT JOIN Country c ON c.CountryID=b.CountryID LEFT JOIN Cities ci ON ci.CityID=b.CityID
GO
CREATE VIEW [dbo].[View_CarsData] AS
SELECT c.[CarWeight] AS [CarWeight],
    c.[ColorCar] AS [ColorCar],
    c.[EmployeeCode] AS [EmployeeCode],
    c.[EndFDate] AS [EndFDate],
    c.[EndFDateG] AS [EndFDateG],
    c.[EndIDate] AS [EndIDate],
    c.[EndIDateG] AS [EndIDateG],
    c.[InsAmount] AS [InsAmount],
    c.[InsCompany] AS [InsCompany],
    c.[LicenseDate] AS [LicenseDate],
    c.[ModelCar] AS [ModelCar],
    c.[NoID] AS [NoID],
    c.[Owner] AS [Owner],
    c.[PlantNo] AS [PlantNo],
    c.[StratFDate] AS [StratFDate],
    c.[StratFDateG] AS [StratFDateG],
    c.[StratIDate] AS [StratIDate],
    c.[StratIDateG] AS [StratIDateG],
    c.[SturchNo] AS [SturchNo],
    c.[TypeCar] AS [TypeCar]
FROM CarsData c
GO
CREATE VIEW [dbo].[View_CollectingItems] AS
SELECT a.[BranchID] AS [BranchID],
    a.[CostCenterID] AS [CostCenterID],
    a.[DateGr] AS [DateGr],
    a.[FrmValue] AS [FrmValue],
    d.[ItemID] AS [ItemID],
    i.ItemName AS [ItemName],
    i.ItemNameEng AS [ItemNameEng],
    d.Quantity AS [QtyAv],
    d.[Quantity] AS [Quantity],
    a.[TimeIN] AS [TimeIN],
    d.[UnitID] AS [UnitID],
    u.[UnitPriceAverage] AS [UnitPriceAverage]
FROM AllInvoicesDetails d INNER JOIN AllInvoices a ON a.InvoiceCode=d.InvoiceCode LEFT JOIN UnitsItems u ON u.ItemID=d.ItemID AND u.UnitID=d.UnitID LEFT JOIN Items i ON i.ItemID=d.ItemID
GO
CREATE VIEW [dbo].[View_CostProduction] AS
SELECT t.[AccName] AS [AccName],
    c.[CostName] AS [CostName],
    c.[CostNo] AS [CostNo],
    c.[CostPercent] AS [CostPercent],
    c.[CostType] AS [CostType]
FROM CostProduction c LEFT JOIN TreeAccount t ON t.AccID=c.AccID
GO
CREATE VIEW [dbo].[View_CustomersProviders] AS
SELECT p.[AccID] AS [AccID],
    p.[BranchID] AS [BranchID],
    p.[FrmValueCust] AS [FrmValueCust],
    p.[ProviderCustomerID] AS [ProviderCustomerID]
FROM ProviderCustomers p LEFT JOIN TreeAccount t ON t.AccID=p.AccID LEFT JOIN Country c ON c.CountryID=p.CountryID LEFT JOIN Cities ci ON ci.CityID=p.CityID LEFT JOIN InvoiceIndentifyType it ON it.ID=p.TypeIdnitityNo
GO
CREATE VIEW [dbo].[View_ExpensesInvoiceProduction] AS
SELECT a.[BranchID] AS [BranchID],
    a.[FrmValue] AS [FrmValue],
    a.[InvoiceCode] AS [InvoiceCode]
FROM AllInvoices a
GO
CREATE VIEW [dbo].[View_ExpenssInvoice] AS
SELECT x.AccName AS [AccExpName],
    x.AccNameEng AS [AccExpNameEng],
    f.AccName AS [AccFund],
    f.AccNameEng AS [AccFundEng],
    e.[AccID] AS [AccID],
    e.[AccIDExp] AS [AccIDExp],
    e.[Amount] AS [Amount],
    b.BwCodeID AS [BranchCode],
    e.[BranchID] AS [BranchID],
    e.[CostCenterID] AS [CostCenterID],
    ISNULL(a.CustomerName,N'') AS [Customer],
    e.[DateGr] AS [DateGr],
    e.[DateHi] AS [DateHi],
    e.[FinancialID] AS [FinancialID],
    e.TypeFrm AS [FrmValue],
    a.InvoiceID AS [InvNo],
    a.InvoiceCode AS [InvoiceCode],
    e.[InvoiceID] AS [InvoiceID],
    e.[Notes] AS [Notes],
    a.PayType AS [PayType],
    ISNULL(p.PCName,N'') AS [PCName],
    ISNULL(p.PCNameEng,N'') AS [PCNameEng],
    e.[PerTaxExp] AS [PerTaxExp],
    a.SalesManCode AS [SalesManCode],
    e.[TaxAmountExp] AS [TaxAmountExp],
    e.[TaxNo] AS [TaxNo],
    e.[TypeExp] AS [TypeExp],
    e.[TypeFrm] AS [TypeFrm],
    e.[UserID] AS [UserID]
FROM ExpensesPurchase_Sales e LEFT JOIN AllInvoices a ON a.InvoiceCode=e.InvoiceID LEFT JOIN ProviderCustomers p ON p.ProviderCustomerID=a.PrCuID LEFT JOIN TreeAccount x ON x.AccID=e.AccIDExp LEFT JOIN TreeAccount f ON f.AccID=e.AccID LEFT JOIN BranchsAndWarehouse b ON b.BWCode=e.BranchID
GO
CREATE VIEW [dbo].[View_FexidAssetsDepration] AS
SELECT d.[AccAmount] AS [AccAmount],
    f.[AssetCode] AS [AssetCode],
    d.[AssetID] AS [AssetID],
    f.AssetNo AS [AssetNos],
    d.[BranchID] AS [BranchID],
    d.[SubAmountValue] AS [SubAmountValue],
    d.[ToDate] AS [ToDate]
FROM FxiedAssetsDetails d INNER JOIN FxiedAssets f ON f.AssetID=d.AssetID
GO
CREATE VIEW [dbo].[View_FexidAsstes] AS
SELECT f.[AccCashID] AS [AccCashID],
    f.[AccDeID] AS [AccDeID],
    f.[AccExID] AS [AccExID],
    f.AccID AS [AccID],
    t.[AccName] AS [AccName],
    t.[AccNameEng] AS [AccNameEng],
    t.[AccPeriod] AS [AccPeriod],
    f.[AccProfitID] AS [AccProfitID],
    (SELECT SUM(ISNULL(x.AddAmount,0)) FROM FxiedAssetsDetails x WHERE x.AssetID=f.AssetID) AS [AmountAdded],
    f.[AmountRemove] AS [AmountRemove],
    f.[AssetCode] AS [AssetCode],
    f.AssetCode AS [AssetCode1],
    f.[AssetID] AS [AssetID],
    f.[AssetNo] AS [AssetNo],
    f.[AssetStats] AS [AssetStats],
    b.BwCodeID AS [BranchCode],
    f.[BranchID] AS [BranchID],
    b.[BWBrWaName] AS [BWBrWaName],
    b.[BWBrWaNameEng] AS [BWBrWaNameEng],
    cc.MName AS [CostCenter],
    f.[CostCenterID] AS [CostCenterID],
    f.[DateRemove] AS [DateRemove],
    f.[DateRemoveHi] AS [DateRemoveHi],
    f.[DatestrartDep] AS [DatestrartDep],
    f.[DatestrartDepHi] AS [DatestrartDepHi],
    f.[DepType] AS [DepType],
    f.[Done] AS [Done],
    f.AssetNo AS [FxiNo],
    f.[GroupNo] AS [GroupNo],
    f.AssetID AS [ID],
    t.[JoinCostCenter] AS [JoinCostCenter],
    t.[LevelAccount] AS [LevelAccount],
    f.[Location] AS [Location],
    t.[MainAccountNo] AS [MainAccountNo],
    t.[MainFinalAccount] AS [MainFinalAccount],
    t.[MainOrSub] AS [MainOrSub],
    t.[MaxBalance] AS [MaxBalance],
    cc.MName AS [MName],
    f.[Notes] AS [Notes],
    f.[NotesRemove] AS [NotesRemove],
    f.[PerDep] AS [PerDep],
    f.[ProviderName] AS [ProviderName],
    f.[PurchaseDate] AS [PurchaseDate],
    f.[PurchasePrice] AS [PurchasePrice],
    f.[UserID] AS [UserID]
FROM FxiedAssets f LEFT JOIN TreeAccount t ON t.AccID=f.AccID LEFT JOIN MainData cc ON cc.MDCode=f.CostCenterID LEFT JOIN BranchsAndWarehouse b ON b.BWCode=f.BranchID
GO
CREATE VIEW [dbo].[View_ItemsJoin] AS
SELECT u.[BranchID] AS [BranchID],
    g.MName AS [Groups],
    g.MNameEng AS [GroupsEng],
    j.[ItemID] AS [ItemID],
    i.[ItemName] AS [ItemName],
    i.[ItemNameEng] AS [ItemNameEng],
    j.[JoinItem] AS [JoinItem],
    j.[JoinUnitID] AS [JoinUnitID],
    j.[Quantity] AS [Quantity],
    un.MName AS [Unit],
    un.MNameEng AS [UnitEng],
    u.[UnitPriceAverage] AS [UnitPriceAverage]
FROM ItemsJoin j LEFT JOIN Items i ON i.ItemID=j.ItemID LEFT JOIN MainData g ON g.MDCode=i.MDCodeGroup LEFT JOIN MainData un ON un.MDCode=j.UnitID LEFT JOIN UnitsItems u ON u.ItemID=j.ItemID AND u.UnitID=j.UnitID
GO
CREATE VIEW [dbo].[View_PageNo] AS
SELECT p.[BatchNo] AS [BatchNo],
    p.[BranchID] AS [BranchID],
    p.[CostPrice] AS [CostPrice],
    p.[DateGr] AS [DateGr],
    CAST(NULL AS nvarchar(255)) AS [I],
    p.[InventoryID] AS [InventoryID],
    p.[InventoryQuantity] AS [InventoryQuantity],
    p.[ItemID] AS [ItemID],
    CAST(NULL AS nvarchar(255)) AS [ItemName],
    CAST(NULL AS nvarchar(255)) AS [ItemNameEng],
    p.[MDCode] AS [MDCode],
    CAST(NULL AS int) AS [MDCodeUnit],
    CAST(NULL AS nvarchar(255)) AS [O],
    CAST(NULL AS nvarchar(255)) AS [P],
    p.[PageNoID] AS [PageNoID],
    p.[QuantityFull] AS [QuantityFull],
    CAST(NULL AS nvarchar(255)) AS [S],
    CAST(NULL AS nvarchar(255)) AS [UnitName],
    CAST(NULL AS nvarchar(255)) AS [UnitNameEng],
    CAST(NULL AS decimal(18,4)) AS [UnitPriceCostOpen],
    p.[WareHouseID] AS [WareHouseID]
FROM PagesNo p
GO
CREATE VIEW [dbo].[View_PermissionExit] AS
SELECT l.[EmployeeCode] AS [EmployeeCode],
    e.EmployeeNameA AS [EmployeeNameA],
    e.EmployeeNameE AS [EmployeeNameE],
    l.[FromTime] AS [FromTime],
    l.[NoMinutes] AS [NoMinutes],
    l.[Note] AS [Note],
    l.[PermissionDone] AS [PermissionDone],
    l.[PermissionOrderDate] AS [PermissionOrderDate],
    l.[PermissionOrderNo] AS [PermissionOrderNo],
    l.[PermissionType] AS [PermissionType],
    l.[ToTime] AS [ToTime]
FROM PermissionExit l LEFT JOIN EmployeesDetails e ON e.EmployeeCode=l.EmployeeCode
GO
CREATE VIEW [dbo].[View_PolicyPayment] AS
SELECT d.[PerOrDay] AS [PerOrDay],
    p.[PolicyNo] AS [PolicyNo],
    p.[PolicyType] AS [PolicyType]
FROM PaymentPolicy p INNER JOIN PaymentPolicyDetails d ON d.PolicyNo=p.PolicyNo
GO
CREATE VIEW [dbo].[View_SalesmanCommItems] AS
SELECT s.[Amount] AS [Amount],
    s.[BranchID] AS [BranchID],
    i.[ID] AS [ID],
    s.[ItemID] AS [ItemID],
    i.ItemName AS [ItemName],
    i.ItemNameEng AS [ItemNameEng],
    s.[SalesmanID] AS [SalesmanID],
    s.[TypeCom] AS [TypeCom]
FROM SalesmanCommItems s LEFT JOIN Items i ON i.ItemID=s.ItemID
GO
CREATE VIEW [dbo].[ViewAbsence] AS
SELECT a.[AbsenceAmount] AS [AbsenceAmount],
    a.[AbsenceID] AS [AbsenceID],
    a.[AbsenceOrderEndDate] AS [AbsenceOrderEndDate],
    a.[AbsenceOrderStartDate] AS [AbsenceOrderStartDate],
    a.[CountAbsentNo] AS [CountAbsentNo],
    a.[EmployeeCode] AS [EmployeeCode],
    a.[Note] AS [Note],
    a.[ReDate] AS [ReDate],
    a.[TypeID] AS [TypeID]
FROM AbsenceOrder a
GO
CREATE VIEW [dbo].[ViewAllInvoice] AS
SELECT pay.[AccCashID] AS [AccCashID],
    pay.[AccChangeID] AS [AccChangeID],
    pay.[AccCheckID] AS [AccCheckID],
    a.AccID AS [AccID],
    a.[AddressCustomer] AS [AddressCustomer],
    pay.[AddressSales] AS [AddressSales],
    CAST(NULL AS decimal(18,4)) AS [Amount],
    pay.[AmountCash] AS [AmountCash],
    pay.[AmountVBank] AS [AmountVBank],
    a.[ApprovalsID] AS [ApprovalsID],
    a.[BonusPercent] AS [BonusPercent],
    a.[BookMark] AS [BookMark],
    a.BranchID AS [BranchCode],
    a.[BranchID] AS [BranchID],
    CAST(NULL AS nvarchar(255)) AS [BranchTo],
    CAST(NULL AS nvarchar(255)) AS [BranchToEng],
    CAST(NULL AS nvarchar(255)) AS [BwbrWaName],
    CAST(NULL AS nvarchar(255)) AS [BwbrWaNameEng],
    a.[CardNoCustomer] AS [CardNoCustomer],
    a.[CashierID] AS [CashierID],
    pay.[ChangeAmount] AS [ChangeAmount],
    a.[CheckDate] AS [CheckDate],
    a.[CheckNo] AS [CheckNo],
    p.CityID AS [CityID],
    pay.[ComissCard] AS [ComissCard],
    a.[CopyNo] AS [CopyNo],
    a.CostCenterID AS [CostCenterID],
    p.CountryID AS [CountryID],
    ISNULL(p.PCName,a.CustomerName) AS [Customer],
    a.[CustomerBranchID] AS [CustomerBranchID],
    a.[CustomerName] AS [CustomerName],
    a.[DateEnd] AS [DateEnd],
    a.[DateGr] AS [DateGr],
    a.[DateHi] AS [DateHi],
    a.[DeliveryID] AS [DeliveryID],
    a.[DiscountInv] AS [DiscountInv],
    a.[Done] AS [Done],
    a.[DueDate] AS [DueDate],
    a.[FinancialID] AS [FinancialID],
    a.[FrmValue] AS [FrmValue],
    a.ID AS [InID],
    a.InvoiceID AS [InvNo],
    a.[InvoiceCode] AS [InvoiceCode],
    a.[InvoiceID] AS [InvoiceID],
    cc.MAccID AS [MAccID],
    cc.MDCode AS [MDCode],
    cc.MName AS [MName],
    cc.[MNameEng] AS [MNameEng],
    p.[Mobile] AS [Mobile],
    a.[MobileCustomer] AS [MobileCustomer],
    a.[NetInv] AS [NetInv],
    a.[Note] AS [Note],
    a.[OrderPurchase] AS [OrderPurchase],
    pay.[PaymentAmount] AS [PaymentAmount],
    pay.[PaymentInv] AS [PaymentInv],
    a.[PayType] AS [PayType],
    p.[PCName] AS [PCName],
    p.[PCNameEng] AS [PCNameEng],
    p.[PCType] AS [PCType],
    a.[PofitInvoice] AS [PofitInvoice],
    pay.[PointAmount] AS [PointAmount],
    a.[PrCuID] AS [PrCuID],
    a.[PriceID] AS [PriceID],
    p.[ProviderCustomerCode] AS [ProviderCustomerCode],
    a.[ProvInvDate] AS [ProvInvDate],
    a.[ProvInvNo] AS [ProvInvNo],
    CAST(NULL AS int) AS [Quantity],
    a.[QutationID] AS [QutationID],
    a.[ReferenceNo] AS [ReferenceNo],
    pay.[RemainAmount] AS [RemainAmount],
    ISNULL(pay.RemainInv,a.NetInv) AS [RemainInv],
    CAST(NULL AS decimal(18,4)) AS [ReturnAmountCash],
    a.[ReturnInvoiceID] AS [ReturnInvoiceID],
    a.InvoiceID AS [RInvNo],
    pay.[RoundAmount] AS [RoundAmount],
    a.[SalesManCode] AS [SalesManCode],
    s.[SalName] AS [SalName],
    s.[SalNameEng] AS [SalNameEng],
    a.[TaxAmount] AS [TaxAmount],
    p.[TaxNo] AS [TaxNo],
    a.[TimeIN] AS [TimeIN],
    a.[TotalInv] AS [TotalInv],
    a.PayType AS [Type],
    a.[TypeReturn] AS [TypeReturn],
    a.[UpdatePrice] AS [UpdatePrice],
    a.[UserID] AS [UserID],
    u.[UserName] AS [UserName]
FROM AllInvoices a LEFT JOIN AllInvoicesDetailsPayment pay ON pay.InvoiceCode=a.InvoiceCode LEFT JOIN ProviderCustomers p ON p.ProviderCustomerID=a.PrCuID LEFT JOIN UsersData u ON u.UserID=a.UserID LEFT JOIN SalesManInfo s ON s.SalesManCode=a.SalesManCode LEFT JOIN MainData cc ON cc.MDCode=a.CostCenterID
GO
CREATE VIEW [dbo].[ViewAllInvoice_InvoiceDetails] AS
SELECT pay.[AccCashID] AS [AccCashID],
    pay.[AccChangeID] AS [AccChangeID],
    pay.[AccCheckID] AS [AccCheckID],
    a.AccID AS [AccID],
    CAST(NULL AS nvarchar(255)) AS [AccNameStock],
    CAST(NULL AS nvarchar(255)) AS [AccNameStockEng],
    CAST(NULL AS int) AS [Active],
    a.[AddressCustomer] AS [AddressCustomer],
    pay.[AddressSales] AS [AddressSales],
    d.NetDetails AS [Amount],
    pay.[AmountCash] AS [AmountCash],
    i.[AmountVan] AS [AmountVan],
    pay.[AmountVBank] AS [AmountVBank],
    pay.[BankCardTypeID] AS [BankCardTypeID],
    d.[BatchNo] AS [BatchNo],
    a.[BonusPercent] AS [BonusPercent],
    pay.[BookingAmount] AS [BookingAmount],
    a.[BookingID] AS [BookingID],
    a.[BookMark] AS [BookMark],
    b.BWAddress AS [BranchAddress],
    b.BwCodeID AS [BranchCode],
    CAST(NULL AS nvarchar(255)) AS [BranchCustomer],
    a.BranchID AS [BranchID],
    b.BWMobile AS [BranchMobile],
    b.BWBrWaName AS [BranchName],
    CAST(NULL AS nvarchar(255)) AS [BranchNameTo],
    CAST(NULL AS nvarchar(255)) AS [BranchNameToEng],
    b.BWPhone AS [BranchPhone],
    b.BWVatNo AS [BranchTax],
    b.BWAccID AS [BWAccID],
    b.BWBrWaNameEng AS [BWBrWaNameEng],
    b.BWCode AS [BWCode],
    b.BWImageStamp AS [BWImageStamp],
    cg.[CaAddress] AS [CaAddress],
    cg.[CaMobile] AS [CaMobile],
    cg.[CaNameArb] AS [CaNameArb],
    cg.[CaNameEng] AS [CaNameEng],
    a.[CardNoCustomer] AS [CardNoCustomer],
    a.[CarID] AS [CarID],
    a.[CarrierGoodID] AS [CarrierGoodID],
    u.UserName AS [cashierName],
    u.UserName AS [cashierNameEng],
    co.[CConNameArb] AS [CConNameArb],
    co.[CConNameEng] AS [CConNameEng],
    pay.[ChangeAmount] AS [ChangeAmount],
    a.[CheckDate] AS [CheckDate],
    a.[CheckNo] AS [CheckNo],
    ci.[CityNameArb] AS [CityNameArb],
    ci.[CityNameEng] AS [CityNameEng],
    car.[ColorCar] AS [ColorCar],
    d.[ComisEmp] AS [ComisEmp],
    pay.[ComissCard] AS [ComissCard],
    a.[ContractDetails] AS [ContractDetails],
    a.[ContractNo] AS [ContractNo],
    a.[CopyNo] AS [CopyNo],
    cc.MName AS [CostCenter],
    cc.MNameEng AS [CostCenterEng],
    a.CostCenterID AS [CostCenterID],
    d.[CostPrice] AS [CostPrice],
    cu.[CurrencyCode] AS [CurrencyCode],
    cu.[CurrencyCodeEng] AS [CurrencyCodeEng],
    a.CurrencyID AS [CurrencyID],
    cu.[CurrencyName] AS [CurrencyName],
    cu.[CurrencyNameEng] AS [CurrencyNameEng],
    cu.[CurrencyPart] AS [CurrencyPart],
    cu.[CurrencyPartEng] AS [CurrencyPartEng],
    a.[CustomerBranchID] AS [CustomerBranchID],
    a.PrCuID AS [CustomerID],
    a.[CustPoint] AS [CustPoint],
    a.[DateDelivery] AS [DateDelivery],
    a.[DateEnd] AS [DateEnd],
    a.DateGr AS [DateGr],
    a.DateHi AS [DateHi],
    a.[DeliveryID] AS [DeliveryID],
    CAST(NULL AS int) AS [DepartmentID],
    d.[DiscountDetails] AS [DiscountDetails],
    a.[DiscountInv] AS [DiscountInv],
    a.[DueDate] AS [DueDate],
    a.[EmailCustomer] AS [EmailCustomer],
    car.[EmployeeCode] AS [EmployeeCode],
    d.EmployeeID AS [EmployeeID],
    CAST(NULL AS nvarchar(255)) AS [EmployeeNameA],
    CAST(NULL AS nvarchar(255)) AS [EmployeeNameE],
    car.[EndFDate] AS [EndFDate],
    car.[EndIDate] AS [EndIDate],
    a.FinancialID AS [FinancialID],
    a.FrmValue AS [FrmValue],
    d.WarehouseID AS [HisWarhouse],
    d.ID AS [ID],
    a.[IdentNoCustomer] AS [IdentNoCustomer],
    p.[IdnitityNo] AS [IdnitityNo],
    car.[InsAmount] AS [InsAmount],
    car.[InsCompany] AS [InsCompany],
    a.InvoiceID AS [InvNo],
    d.InvoiceCode AS [InvoiceCode],
    a.[InvoiceID] AS [InvoiceID],
    a.InvoiceID AS [InvoiceID1],
    a.[InvoiceTypeTax] AS [InvoiceTypeTax],
    d.[ItemID] AS [ItemID],
    i.[ItemName] AS [ItemName],
    i.[ItemNameEng] AS [ItemNameEng],
    CAST(NULL AS nvarchar(255)) AS [ItemNameSp],
    CAST(NULL AS nvarchar(255)) AS [ItemNameSpEng],
    d.[ItemSpID] AS [ItemSpID],
    i.TaxCode AS [ItemTaxCode],
    car.[LicenseDate] AS [LicenseDate],
    cu.[LocalOrForiegn] AS [LocalOrForiegn],
    i.[MDCodeGroup] AS [MDCodeGroup],
    i.[MDCodeGroup1] AS [MDCodeGroup1],
    i.[MDCodeGroup2] AS [MDCodeGroup2],
    i.[MDCodeGroup3] AS [MDCodeGroup3],
    i.[MDCodeGroup4] AS [MDCodeGroup4],
    i.[MDCodeGroup5] AS [MDCodeGroup5],
    p.Mobile AS [MobileCu],
    a.[MobileCustomer] AS [MobileCustomer],
    CAST(NULL AS nvarchar(255)) AS [MobileSa],
    pay.[MobileSales] AS [MobileSales],
    car.[ModelCar] AS [ModelCar],
    s.SalName AS [NameSales],
    d.[NetDetails] AS [NetDetails],
    a.[NetInv] AS [NetInv],
    pay.[NetInvFc] AS [NetInvFc],
    a.Note AS [Note],
    d.[NotesItem] AS [NotesItem],
    d.[OfferItem] AS [OfferItem],
    a.[OrderPosNo] AS [OrderPosNo],
    a.[OrderPurchase] AS [OrderPurchase],
    i.OtherData AS [OtherData],
    d.[OtherPrice] AS [OtherPrice],
    car.[Owner] AS [Owner],
    pay.[PaymentAmount] AS [PaymentAmount],
    pay.[PaymentInv] AS [PaymentInv],
    a.[PayType] AS [PayType],
    p.[PBox] AS [PBox],
    p.[PCAddress] AS [PCAddress],
    p.[PCBulidNo] AS [PCBulidNo],
    p.[PCExtraNo] AS [PCExtraNo],
    p.[PCGroupVATNo] AS [PCGroupVATNo],
    p.[PCIDistrict] AS [PCIDistrict],
    p.[PCName] AS [PCName],
    p.[PCNameEng] AS [PCNameEng],
    p.[PcStatus] AS [PcStatus],
    p.TaxNo AS [PCTaxNo],
    p.[PCType] AS [PCType],
    p.[PeriodID] AS [PeriodID],
    a.[PerTaxAmount] AS [PerTaxAmount],
    p.Phone AS [PhoneCu],
    CAST(NULL AS nvarchar(255)) AS [PhoneSa],
    car.[PlantNo] AS [PlantNo],
    a.[PointActive] AS [PointActive],
    pay.[PointAmount] AS [PointAmount],
    a.[PostionID] AS [PostionID],
    a.[PrCuID] AS [PrCuID],
    a.[PreparationID] AS [PreparationID],
    d.[Price] AS [Price],
    a.[PriceID] AS [PriceID],
    un.[PrintName] AS [PrintName],
    un.[PrintName1] AS [PrintName1],
    d.[ProductItem] AS [ProductItem],
    p.[ProviderCustomerCode] AS [ProviderCustomerCode],
    a.[ProvInvDate] AS [ProvInvDate],
    a.[ProvInvNo] AS [ProvInvNo],
    a.QrCode AS [QrCode],
    d.[Quantity] AS [Quantity],
    CAST(NULL AS float) AS [QuantityAv],
    d.[QuantityBouns] AS [QuantityBouns],
    d.[QuantityFull] AS [QuantityFull],
    d.[QuantitySpFull] AS [QuantitySpFull],
    a.[QutationID] AS [QutationID],
    a.[ReferenceNo] AS [ReferenceNo],
    pay.[RemainAmount] AS [RemainAmount],
    ISNULL(pay.RemainInv,a.NetInv) AS [RemainInv],
    a.[ReturnInvoiceID] AS [ReturnInvoiceID],
    a.ReturnInvoiceID AS [ReturnInvoiceID1],
    a.InvoiceID AS [RInvNo],
    pay.[RoundAmount] AS [RoundAmount],
    s.AccID AS [SalesmanAccID],
    a.[SalesManCode] AS [SalesManCode],
    s.[SalName] AS [SalName],
    s.[SalNameEng] AS [SalNameEng],
    d.[SerialNo] AS [SerialNo],
    d.[SpecialNo] AS [SpecialNo],
    d.[SpeciaPrice] AS [SpeciaPrice],
    d.[SpeciaQty] AS [SpeciaQty],
    d.[SpeciaState] AS [SpeciaState],
    i.[StatsTax] AS [StatsTax],
    CAST(NULL AS int) AS [Status],
    car.[StratFDate] AS [StratFDate],
    car.[StratIDate] AS [StratIDate],
    CAST(NULL AS nvarchar(255)) AS [StTypeNameA],
    CAST(NULL AS nvarchar(255)) AS [StTypeNameE],
    car.[SturchNo] AS [SturchNo],
    a.[SupplyInDate] AS [SupplyInDate],
    d.[SupplyItemDate] AS [SupplyItemDate],
    a.[TablePosNo] AS [TablePosNo],
    a.[TaxAmount] AS [TaxAmount],
    d.TaxCode AS [TaxCode],
    d.[TaxDetails] AS [TaxDetails],
    a.[TaxExempReasonID] AS [TaxExempReasonID],
    p.TaxNo AS [TaxNo],
    d.[TaxPerItem] AS [TaxPerItem],
    a.[TimeDelivery] AS [TimeDelivery],
    a.[TimeIN] AS [TimeIN],
    d.[TotalDetails] AS [TotalDetails],
    a.[TotalInv] AS [TotalInv],
    a.[Transfer] AS [Transfer],
    a.PayType AS [Type],
    car.[TypeCar] AS [TypeCar],
    p.[TypeIdnitityNo] AS [TypeIdnitityNo],
    i.[TypeItems] AS [TypeItems],
    a.[TypeOrderPos] AS [TypeOrderPos],
    CAST(NULL AS nvarchar(255)) AS [TypeProduction],
    a.[TypeReturn] AS [TypeReturn],
    un.MName AS [Unit],
    un.MNameEng AS [UnitEng],
    d.[UnitID] AS [UnitID],
    d.[UnitSpID] AS [UnitSpID],
    a.[UpdatePrice] AS [UpdatePrice],
    a.UserID AS [UserID],
    u.UserName AS [UserName],
    w.BWBrWaName AS [Warehouse],
    w.BWBrWaNameEng AS [WarehouseEng],
    d.[WarehouseID] AS [WarehouseID],
    CAST(NULL AS nvarchar(255)) AS [WarehouseTo],
    CAST(NULL AS nvarchar(255)) AS [WarehouseToEng],
    a.[WaybillNo] AS [WaybillNo],
    p.[Zip] AS [Zip]
FROM AllInvoicesDetails d INNER JOIN AllInvoices a ON a.InvoiceCode=d.InvoiceCode LEFT JOIN AllInvoicesDetailsPayment pay ON pay.InvoiceCode=a.InvoiceCode LEFT JOIN Items i ON i.ItemID=d.ItemID LEFT JOIN ProviderCustomers p ON p.ProviderCustomerID=a.PrCuID LEFT JOIN BranchsAndWarehouse b ON b.BWCode=a.BranchID LEFT JOIN BranchsAndWarehouse w ON w.BWCode=d.WarehouseID LEFT JOIN SalesManInfo s ON s.SalesManCode=a.SalesManCode LEFT JOIN UsersData u ON u.UserID=a.UserID LEFT JOIN MainData un ON un.MDCode=d.UnitID LEFT JOIN MainData cc ON cc.MDCode=a.CostCenterID LEFT JOIN Currency cu ON cu.CurrencyID=a.CurrencyID LEFT JOIN Cities ci ON ci.CityID=p.CityID LEFT JOIN Country co ON co.CountryID=p.CountryID LEFT JOIN CarrierGood cg ON cg.ID=a.CarrierGoodID LEFT JOIN CarsData car ON car.NoID=a.CarID
GO
CREATE VIEW [dbo].[ViewAllTranUser] AS
SELECT t.[AfterAmountDoc] AS [AfterAmountDoc],
    t.[AfterCountReDoc] AS [AfterCountReDoc],
    t.[AfterDateDoc] AS [AfterDateDoc],
    t.[BeforAmountDoc] AS [BeforAmountDoc],
    t.[BeforCountReDoc] AS [BeforCountReDoc],
    t.[BeforDateDoc] AS [BeforDateDoc],
    t.[BranchID] AS [BranchID],
    t.[DateCreate] AS [DateCreate],
    t.[DisForm] AS [DisForm],
    t.[ID] AS [ID],
    t.[NameButton] AS [NameButton],
    t.[No] AS [No],
    t.[PcName] AS [PcName],
    t.[TimeCreate] AS [TimeCreate],
    t.[TypeForm] AS [TypeForm],
    t.[UserID] AS [UserID],
    u.[UserName] AS [UserName]
FROM AllTransUser t LEFT JOIN UsersData u ON u.UserID=t.UserID
GO
CREATE VIEW [dbo].[ViewAllVouchers] AS
SELECT f.AccName AS [AccName],
    f.AccNameEng AS [AccNameEng],
    b.BwCodeID AS [BranchCode],
    v.[BranchID] AS [BranchID],
    v.[ClearanceDate] AS [ClearanceDate],
    v.[ClearanceStatus] AS [ClearanceStatus],
    v.[DateGr] AS [DateGr],
    v.[DateHi] AS [DateHi],
    v.[DateVoucher] AS [DateVoucher],
    v.[Done] AS [Done],
    v.[FinancialID] AS [FinancialID],
    v.[FrmValueVoucher] AS [FrmValueVoucher],
    v.[FromAccID] AS [FromAccID],
    v.[InvCountType] AS [InvCountType],
    v.[InvHashXml] AS [InvHashXml],
    v.[InvoiceTypeTax] AS [InvoiceTypeTax],
    v.[Invoicexml] AS [Invoicexml],
    v.[InvQrCode] AS [InvQrCode],
    v.[NotesGAZT] AS [NotesGAZT],
    v.[PrintCopyNo] AS [PrintCopyNo],
    v.[QrCode] AS [QrCode],
    v.[RefDocDate] AS [RefDocDate],
    v.[RefDocNo] AS [RefDocNo],
    v.[SalesManCode] AS [SalesManCode],
    v.[TypeErrorWarinig] AS [TypeErrorWarinig],
    v.[UploadGAZT] AS [UploadGAZT],
    v.[UserID] AS [UserID],
    v.[UUID] AS [UUID],
    v.[VoucherCode] AS [VoucherCode],
    v.[VoucherDetails] AS [VoucherDetails],
    v.[VoucherID] AS [VoucherID],
    v.[VoucherTotal] AS [VoucherTotal],
    v.VoucherCode AS [VouNo]
FROM AllVouchers v LEFT JOIN TreeAccount f ON f.AccID=v.FromAccID LEFT JOIN BranchsAndWarehouse b ON b.BWCode=v.BranchID
GO
CREATE VIEW [dbo].[ViewAllVouchers_VouchersDetails] AS
SELECT d.[BankID] AS [BankID],
    v.[BranchID] AS [BranchID],
    d.[CheckDate] AS [CheckDate],
    d.[CheckNo] AS [CheckNo],
    d.[ComissCard] AS [ComissCard],
    d.[ComissTax] AS [ComissTax],
    d.[CostCenterID] AS [CostCenterID],
    v.[DateGr] AS [DateGr],
    v.[DateHi] AS [DateHi],
    v.[DateVoucher] AS [DateVoucher],
    d.[DocPromissoryID] AS [DocPromissoryID],
    v.[Done] AS [Done],
    v.[FinancialID] AS [FinancialID],
    v.[FrmValueVoucher] AS [FrmValueVoucher],
    v.[FromAccID] AS [FromAccID],
    f.AccName AS [FromAccount],
    f.AccNameEng AS [FromAccountEng],
    d.[InvoiceNo] AS [InvoiceNo],
    m.MDDName AS [MDDName],
    m.MDDNameEng AS [MDDNameEng],
    d.[PerTaxExp] AS [PerTaxExp],
    d.[PromissoryID] AS [PromissoryID],
    d.[PromissoryStats] AS [PromissoryStats],
    v.[RefDocDate] AS [RefDocDate],
    v.[RefDocNo] AS [RefDocNo],
    v.[SalesManCode] AS [SalesManCode],
    d.[StatsPay] AS [StatsPay],
    d.[TaxAmountExp] AS [TaxAmountExp],
    d.TaxNo AS [TaxNo],
    d.[ToAccID] AS [ToAccID],
    t.AccName AS [ToAccount],
    t.AccNameEng AS [ToAccountEng],
    d.[TypeDoc] AS [TypeDoc],
    d.[VoucherAmount] AS [VoucherAmount],
    v.[VoucherCode] AS [VoucherCode],
    d.[VoucherDescriptions] AS [VoucherDescriptions],
    v.[VoucherDetails] AS [VoucherDetails],
    d.VoucherID AS [VoucherID],
    v.[VoucherTotal] AS [VoucherTotal],
    v.VoucherCode AS [VouNo]
FROM AllVouchersDetails d INNER JOIN AllVouchers v ON v.VoucherID=d.VoucherID LEFT JOIN TreeAccount f ON f.AccID=v.FromAccID LEFT JOIN TreeAccount t ON t.AccID=d.ToAccID LEFT JOIN MainDataDefault m ON m.MDDFrmValue=2 AND m.MDDValueNo=v.FrmValueVoucher
GO
CREATE VIEW [dbo].[ViewBouns] AS
SELECT b.[AccFundID] AS [AccFundID],
    b.[AddBounsDate] AS [AddBounsDate],
    b.[BonusAmount] AS [BonusAmount],
    b.[BonusOrderDate] AS [BonusOrderDate],
    b.[BonusOrderNo] AS [BonusOrderNo],
    b.[BonusType] AS [BonusType],
    bt.[BonusTypeNameA] AS [BonusTypeNameA],
    bt.[BonusTypeNameE] AS [BonusTypeNameE],
    b.[ChekAdd] AS [ChekAdd],
    b.[Done] AS [Done],
    b.[EmployeeCode] AS [EmployeeCode],
    b.[ID] AS [ID],
    b.[Note] AS [Note]
FROM BonusOrder b LEFT JOIN BonusTypes bt ON bt.BonusTypeID=b.BonusType
GO
CREATE VIEW [dbo].[ViewChartOfAccount] AS
SELECT t.AccID AS [AccID],
    t.[AccName] AS [AccName],
    t.[AccNameEng] AS [AccNameEng],
    t.[AccPeriod] AS [AccPeriod],
    ISNULL(b.StartDebit,0)+ISNULL(b.BalanceDebit,0)-ISNULL(b.StartCredit,0)-ISNULL(b.BalanceCredit,0) AS [Balance],
    b.[BalanceCredit] AS [BalanceCredit],
    b.[BalanceDebit] AS [BalanceDebit],
    b.BranchID AS [BranchID],
    b.FinancialID AS [FinancialID],
    t.[LevelAccount] AS [LevelAccount],
    t.[MainAccountNo] AS [MainAccountNo],
    t.[MainFinalAccount] AS [MainFinalAccount],
    t.[MainOrSub] AS [MainOrSub],
    t.[MaxBalance] AS [MaxBalance],
    b.[StartCredit] AS [StartCredit],
    b.[StartDebit] AS [StartDebit],
    t.[TaxNo] AS [TaxNo],
    b.[VirualBalance] AS [VirualBalance]
FROM TreeAccount t LEFT JOIN AccountBalance b ON b.AccID=t.AccID
GO
CREATE VIEW [dbo].[ViewCompanyData] AS
SELECT co.[CConNameArb] AS [CConNameArb],
    co.[CConNameEng] AS [CConNameEng],
    c.[CIAddressArb] AS [CIAddressArb],
    c.[CIAddressEng] AS [CIAddressEng],
    c.[CIBulidNo] AS [CIBulidNo],
    c.[CIDistrict] AS [CIDistrict],
    c.[CIExtraNo] AS [CIExtraNo],
    c.[CIImage] AS [CIImage],
    c.[CINameArb] AS [CINameArb],
    c.[CINameEng] AS [CINameEng],
    c.[CityID] AS [CityID],
    ci.[CityNameArb] AS [CityNameArb],
    ci.[CityNameEng] AS [CityNameEng],
    c.[CIVATNo] AS [CIVATNo],
    c.[CompanyCode] AS [CompanyCode],
    c.[CountryID] AS [CountryID],
    c.[Emails] AS [Emails],
    c.[Fax] AS [Fax],
    c.[PBox] AS [PBox],
    c.[Phone] AS [Phone],
    c.[TypeDefiNo] AS [TypeDefiNo]
FROM CompanyInformation c LEFT JOIN Country co ON co.CountryID=c.CountryID LEFT JOIN Cities ci ON ci.CityID=c.CityID
GO
CREATE VIEW [dbo].[ViewDeducation] AS
SELECT d.[DeductionAmount] AS [DeductionAmount],
    d.[DeductionForDate] AS [DeductionForDate],
    d.[DeductionOrderDate] AS [DeductionOrderDate],
    d.[DeductionOrderNo] AS [DeductionOrderNo],
    d.[DeductionType] AS [DeductionType],
    dt.[DeductionTypeNameA] AS [DeductionTypeNameA],
    dt.[DeductionTypeNameE] AS [DeductionTypeNameE],
    d.[EmployeeCode] AS [EmployeeCode],
    d.[Note] AS [Note]
FROM DeductionOrder d LEFT JOIN DeductionType dt ON dt.DeductionTypeID=d.DeductionType
GO
CREATE VIEW [dbo].[ViewDueDate] AS
SELECT a.AccID AS [AccID],
    a.[BranchID] AS [BranchID],
    a.CostCenterID AS [CostCenterID],
    a.[DateGr] AS [DateGr],
    a.[DueDate] AS [DueDate],
    a.[FinancialID] AS [FinancialID],
    a.[FrmValue] AS [FrmValue],
    p.GroupNo AS [GroupNo],
    a.InvoiceID AS [InvNo],
    a.[InvoiceID] AS [InvoiceID],
    a.NetInv AS [NetTotal],
    a.[PaymentPolicyID] AS [PaymentPolicyID],
    ISNULL(p.PCName,a.CustomerName) AS [PCName],
    ISNULL(p.PCNameEng,a.CustomerName) AS [PCNameEng],
    a.[PrCuID] AS [PrCuID],
    p.TaxNo AS [TaxNo]
FROM AllInvoices a LEFT JOIN ProviderCustomers p ON p.ProviderCustomerID=a.PrCuID
GO
CREATE VIEW [dbo].[ViewEmployees] AS
SELECT e.[AccID] AS [AccID],
    e.[AccIDDe] AS [AccIDDe],
    e.[AccIDE] AS [AccIDE],
    e.[AccIDL] AS [AccIDL],
    e.[AccIDO] AS [AccIDO],
    st.[Active] AS [Active],
    e.[AddressA] AS [AddressA],
    e.[AddressE] AS [AddressE],
    e.[BankAccountNo] AS [BankAccountNo],
    e.[BankName] AS [BankName],
    e.[BankNameA] AS [BankNameA],
    e.[BloodType] AS [BloodType],
    e.[BloodTypeName] AS [BloodTypeName],
    e.BranchID AS [BranchID],
    b.[BWBrWaName] AS [BWBrWaName],
    b.[BWCode] AS [BWCode],
    e.[CategoryID] AS [CategoryID],
    c.[CConNameArb] AS [CConNameArb],
    c.[CConNameEng] AS [CConNameEng],
    e.[ChType] AS [ChType],
    e.[CostCenterID] AS [CostCenterID],
    e.[DepartmentID] AS [DepartmentID],
    d.[DepartmentNameA] AS [DepartmentNameA],
    d.[DepartmentNameE] AS [DepartmentNameE],
    e.[Dependents] AS [Dependents],
    e.[DOBGR] AS [DOBGR],
    e.[DOBHI] AS [DOBHI],
    e.[DrivingLicExpires] AS [DrivingLicExpires],
    e.[DrivingLicNo] AS [DrivingLicNo],
    e.[Email] AS [Email],
    e.[EmpImage] AS [EmpImage],
    e.[EmployeeCode] AS [EmployeeCode],
    e.[EmployeeID] AS [EmployeeID],
    e.[EmployeeNameA] AS [EmployeeNameA],
    e.[EmployeeNameE] AS [EmployeeNameE],
    g.[GenderA] AS [GenderA],
    g.[GenderE] AS [GenderE],
    e.[GenderID] AS [GenderID],
    e.[HireDate] AS [HireDate],
    j.[JobDescription] AS [JobDescription],
    e.[JobID] AS [JobID],
    j.[JobNameA] AS [JobNameA],
    j.[JobNameE] AS [JobNameE],
    e.[Major] AS [Major],
    e.[Manager] AS [Manager],
    e.[MaritalStatus] AS [MaritalStatus],
    ms.[MaritalStatusNameA] AS [MaritalStatusNameA],
    ms.[MaritalStatusNameE] AS [MaritalStatusNameE],
    e.[MedicalInsExpires] AS [MedicalInsExpires],
    e.[MedicalInsurance] AS [MedicalInsurance],
    e.[Mobile] AS [Mobile],
    pr.[NameProfessionsA] AS [NameProfessionsA],
    pr.[NameProfessionsE] AS [NameProfessionsE],
    e.[NationalExpires] AS [NationalExpires],
    e.[Nationality] AS [Nationality],
    e.[NationalNo] AS [NationalNo],
    e.[PassportExpires] AS [PassportExpires],
    e.[PassportNo] AS [PassportNo],
    e.[Passwords] AS [Passwords],
    e.[PermissionString] AS [PermissionString],
    e.[Phone] AS [Phone],
    e.[ProfessionsID] AS [ProfessionsID],
    e.[Qualification] AS [Qualification],
    q.[QualificationNameA] AS [QualificationNameA],
    q.[QualificationNameE] AS [QualificationNameE],
    e.[ReligionID] AS [ReligionID],
    e.[ReligionNameA] AS [ReligionNameA],
    e.[ReligionNameE] AS [ReligionNameE],
    e.[ResidenceExpires] AS [ResidenceExpires],
    e.[ResidenceNo] AS [ResidenceNo],
    sp.[SAddress] AS [SAddress],
    e.[SalaryNet] AS [SalaryNet],
    sp.[SFax] AS [SFax],
    sp.[SName] AS [SName],
    e.[SocialInsurance] AS [SocialInsurance],
    sp.[SPhone] AS [SPhone],
    e.[SponsorAddress] AS [SponsorAddress],
    e.[SponsorNameID] AS [SponsorNameID],
    e.[SponsorPhone] AS [SponsorPhone],
    e.Status AS [Status],
    st.[StTypeNameA] AS [StTypeNameA],
    st.[StTypeNameE] AS [StTypeNameE],
    sp.[SType] AS [SType],
    e.[TypeEm] AS [TypeEm]
FROM EmployeesDetails e LEFT JOIN Departments d ON d.DepartmentID=e.DepartmentID LEFT JOIN Job j ON j.JobID=e.JobID LEFT JOIN Country c ON c.CountryID=e.Nationality LEFT JOIN Gender g ON g.GenderID=e.GenderID LEFT JOIN Qualifications q ON q.QualificationID=e.Qualification LEFT JOIN MaritalStatus ms ON ms.MaritalStatusID=e.MaritalStatus LEFT JOIN EmpStatus st ON st.StTypeID=e.Status LEFT JOIN Professions pr ON pr.IDProfessions=e.ProfessionsID LEFT JOIN BranchsAndWarehouse b ON b.BWCode=e.BranchID LEFT JOIN Sponsors sp ON sp.SNo=e.SponsorNameID
GO
CREATE VIEW [dbo].[ViewEmployessStatus] AS
SELECT s.[Active] AS [Active],
    e.[BranchID] AS [BranchID],
    e.[CategoryID] AS [CategoryID],
    e.[CostCenterID] AS [CostCenterID],
    e.[DepartmentID] AS [DepartmentID],
    e.[EmployeeCode] AS [EmployeeCode],
    e.[EmployeeNameA] AS [EmployeeNameA],
    e.[EmployeeNameE] AS [EmployeeNameE],
    e.[GenderID] AS [GenderID],
    e.[Nationality] AS [Nationality],
    e.Status AS [Status]
FROM EmployeesDetails e LEFT JOIN EmpStatus s ON s.StTypeID=e.Status
GO
CREATE VIEW [dbo].[ViewGaidEntry] AS
SELECT g.[BranchID] AS [BranchID],
    g.[CreditGaid] AS [CreditGaid],
    g.[DateGr] AS [DateGr],
    g.[DateHi] AS [DateHi],
    g.[DebitGaid] AS [DebitGaid],
    g.[Done] AS [Done],
    g.MoveCode AS [EntNo],
    g.[FinancialID] AS [FinancialID],
    m.MDDName AS [MDDName],
    m.MDDNameEng AS [MDDNameEng],
    g.[MoveCode] AS [MoveCode],
    g.[MoveGaidType] AS [MoveGaidType],
    g.[MoveID] AS [MoveID],
    u.[UserName] AS [UserName]
FROM MoveGaid g LEFT JOIN UsersData u ON u.UserID=g.UserID LEFT JOIN MainDataDefault m ON m.MDDFrmValue=5 AND m.MDDValueNo=g.MoveGaidType
GO
CREATE VIEW [dbo].[ViewIndexOfItems] AS
SELECT i.[AmountVan] AS [AmountVan],
    i.[BatchNo] AS [BatchNo],
    u.[BranchID] AS [BranchID],
    q.[ColorID] AS [ColorID],
    CAST(NULL AS nvarchar(255)) AS [CompName],
    q.[ExpireDate] AS [ExpireDate],
    CAST(NULL AS nvarchar(255)) AS [Groups],
    CAST(NULL AS nvarchar(255)) AS [GroupsEng],
    i.[ItemID] AS [ItemID],
    i.[ItemName] AS [ItemName],
    i.[ItemNameEng] AS [ItemNameEng],
    i.[Location] AS [Location],
    i.[MDCodeGroup] AS [MDCodeGroup],
    i.[MDCodeGroup1] AS [MDCodeGroup1],
    i.[MDCodeGroup2] AS [MDCodeGroup2],
    i.[MDCodeGroup5] AS [MDCodeGroup5],
    u.[MinPrice] AS [MinPrice],
    i.[OtherData] AS [OtherData],
    i.[PriceAverage] AS [PriceAverage],
    i.[PriceCost] AS [PriceCost],
    i.[PriceSales] AS [PriceSales],
    u.Qty AS [Qty],
    q.[QuantityAv] AS [QuantityAv],
    q.[QuantityIn] AS [QuantityIn],
    q.[SizeID] AS [SizeID],
    i.[StatsItems] AS [StatsItems],
    i.[TaxCode] AS [TaxCode],
    i.[TypeItems] AS [TypeItems],
    u.[UnitBarcode] AS [UnitBarcode],
    u.[UnitDefaut] AS [UnitDefaut],
    u.[UnitID] AS [UnitID],
    u.[UnitPriceCostOpen] AS [UnitPriceCostOpen],
    CAST(NULL AS nvarchar(255)) AS [Units],
    CAST(NULL AS nvarchar(255)) AS [UnitsEng],
    q.[WarehouseID] AS [WarehouseID],
    u.[WholePrice] AS [WholePrice]
FROM Items i LEFT JOIN UnitsItems u ON u.ItemID=i.ItemID LEFT JOIN Quantity q ON q.ItemID=i.ItemID
GO
CREATE VIEW [dbo].[ViewItems] AS
SELECT i.[AmountVan] AS [AmountVan],
    i.[Barcode] AS [Barcode],
    i.[BarcodeValue] AS [BarcodeValue],
    q.BatchNo AS [BatchNo],
    q.BranchID AS [BranchID],
    w.BWCode AS [BWCode],
    q.[ColorID] AS [ColorID],
    CAST(NULL AS nvarchar(255)) AS [ColorName],
    CAST(NULL AS nvarchar(255)) AS [CompName],
    CAST(NULL AS int) AS [Day],
    q.ExpireDate AS [ExpireDate],
    q.[ExpireDayNo] AS [ExpireDayNo],
    i.[FactoryNo] AS [FactoryNo],
    g.MName AS [Groups],
    g.MNameEng AS [GroupsEng],
    i.[Images] AS [Images],
    i.[ItemID] AS [ItemID],
    i.[ItemName] AS [ItemName],
    i.[ItemNameEng] AS [ItemNameEng],
    i.[IteWeight] AS [IteWeight],
    i.[Location] AS [Location],
    i.[MDCodeGroup] AS [MDCodeGroup],
    i.[MDCodeGroup1] AS [MDCodeGroup1],
    i.[MDCodeGroup2] AS [MDCodeGroup2],
    i.[MDCodeGroup3] AS [MDCodeGroup3],
    i.[MDCodeGroup4] AS [MDCodeGroup4],
    i.[MDCodeGroup5] AS [MDCodeGroup5],
    i.[MDCodeUnit] AS [MDCodeUnit],
    u.[MinPrice] AS [MinPrice],
    CAST(NULL AS nvarchar(255)) AS [ModelName],
    q.Note AS [Note],
    i.[OtherData] AS [OtherData],
    i.[PriceAverage] AS [PriceAverage],
    i.[PriceCost] AS [PriceCost],
    i.[PriceSales] AS [PriceSales],
    i.[ProfitSales] AS [ProfitSales],
    i.[ProviderID] AS [ProviderID],
    u.[Qty] AS [Qty],
    q.[QuantityAv] AS [QuantityAv],
    q.[QuantityIn] AS [QuantityIn],
    i.[RequestPoint] AS [RequestPoint],
    i.[RequestQuantity] AS [RequestQuantity],
    i.[ShowItemNameBar] AS [ShowItemNameBar],
    i.[ShowItemNoBar] AS [ShowItemNoBar],
    q.[SizeID] AS [SizeID],
    CAST(NULL AS nvarchar(255)) AS [SizeName],
    i.[StatsItems] AS [StatsItems],
    i.[StatsTax] AS [StatsTax],
    q.[StatusItem] AS [StatusItem],
    i.[StatusSerialNo] AS [StatusSerialNo],
    i.[TaxCode] AS [TaxCode],
    i.[TypeItems] AS [TypeItems],
    u.[UnitBarcode] AS [UnitBarcode],
    u.[UnitDefaut] AS [UnitDefaut],
    u.UnitID AS [UnitID],
    u.[UnitPriceCostOpen] AS [UnitPriceCostOpen],
    u.[UnitPriceMarket] AS [UnitPriceMarket],
    u.[UnitPriceSalesman] AS [UnitPriceSalesman],
    un.MName AS [Units],
    un.MNameEng AS [UnitsEng],
    q.[WareHouseID] AS [WareHouseID],
    w.BWBrWaName AS [WarehouseName],
    w.BWBrWaNameEng AS [WarehouseNameEng],
    u.[WholePrice] AS [WholePrice]
FROM Items i LEFT JOIN Quantity q ON q.ItemID=i.ItemID LEFT JOIN UnitsItems u ON u.ItemID=i.ItemID AND u.UnitDefaut=1 LEFT JOIN MainData g ON g.MDCode=i.MDCodeGroup LEFT JOIN MainData un ON un.MDCode=i.MDCodeUnit LEFT JOIN BranchsAndWarehouse w ON w.BWCode=q.WareHouseID
GO
CREATE VIEW [dbo].[ViewItemsData] AS
SELECT i.[AmountVan] AS [AmountVan],
    i.[Barcode] AS [Barcode],
    i.[BarcodeValue] AS [BarcodeValue],
    i.[BatchNo] AS [BatchNo],
    cl.MName AS [ClassNameArb],
    cl.MNameEng AS [ClassNameEng],
    co.MName AS [CompanyNameArb],
    co.MNameEng AS [CompanyNameEng],
    i.[CostCenterID] AS [CostCenterID],
    i.[EX] AS [EX],
    i.[FactoryNo] AS [FactoryNo],
    i.[FavoritesItems] AS [FavoritesItems],
    g.MName AS [GroupNameArb],
    g.MNameEng AS [GroupNameEng],
    i.[ID] AS [ID],
    i.[Images] AS [Images],
    i.[ItemID] AS [ItemID],
    i.[ItemName] AS [ItemName],
    i.[ItemNameEng] AS [ItemNameEng],
    i.[IteWeight] AS [IteWeight],
    i.[Location] AS [Location],
    i.[LP] AS [LP],
    i.[MDCodeGroup] AS [MDCodeGroup],
    i.[MDCodeGroup1] AS [MDCodeGroup1],
    i.[MDCodeGroup2] AS [MDCodeGroup2],
    i.[MDCodeGroup3] AS [MDCodeGroup3],
    i.[MDCodeGroup4] AS [MDCodeGroup4],
    i.[MDCodeGroup5] AS [MDCodeGroup5],
    i.[MDCodeUnit] AS [MDCodeUnit],
    mo.MName AS [ModelNameArb],
    mo.MNameEng AS [ModelNameEng],
    i.[NINS] AS [NINS],
    i.[NotIm] AS [NotIm],
    i.[NP] AS [NP],
    i.[NRB] AS [NRB],
    i.[NRP] AS [NRP],
    i.[OC] AS [OC],
    i.[OQ] AS [OQ],
    i.[OtherData] AS [OtherData],
    i.[PriceAverage] AS [PriceAverage],
    i.[PriceCost] AS [PriceCost],
    i.[PriceSales] AS [PriceSales],
    i.[ProfitSales] AS [ProfitSales],
    i.[ProviderID] AS [ProviderID],
    i.[QINS] AS [QINS],
    i.[QP] AS [QP],
    i.[QRB] AS [QRB],
    i.[QRP] AS [QRP],
    i.[ReasonCode] AS [ReasonCode],
    i.[RequestPoint] AS [RequestPoint],
    i.[RequestQuantity] AS [RequestQuantity],
    i.[RNP] AS [RNP],
    i.[RQP] AS [RQP],
    i.[ShowItemNameBar] AS [ShowItemNameBar],
    i.[ShowItemNoBar] AS [ShowItemNoBar],
    i.[StatsItems] AS [StatsItems],
    i.[StatsTax] AS [StatsTax],
    i.[StatusSerialNo] AS [StatusSerialNo],
    i.[TaxCode] AS [TaxCode],
    i.[TypeItems] AS [TypeItems],
    un.MName AS [UnitNameArb],
    un.MNameEng AS [UnitNameEng]
FROM Items i LEFT JOIN MainData g ON g.MDCode=i.MDCodeGroup LEFT JOIN MainData co ON co.MDCode=i.MDCodeGroup1 LEFT JOIN MainData cl ON cl.MDCode=i.MDCodeGroup2 LEFT JOIN MainData mo ON mo.MDCode=i.MDCodeGroup5 LEFT JOIN MainData un ON un.MDCode=i.MDCodeUnit
GO
CREATE VIEW [dbo].[ViewLeave] AS
SELECT l.[Amount] AS [Amount],
    l.[ChPayment] AS [ChPayment],
    l.[CountDayLeave] AS [CountDayLeave],
    l.[CountDayLeaveWork] AS [CountDayLeaveWork],
    l.[DateAddPayment] AS [DateAddPayment],
    l.[EmployeeCode] AS [EmployeeCode],
    e.EmployeeNameA AS [EmployeeNameA],
    e.EmployeeNameE AS [EmployeeNameE],
    l.[LAddress] AS [LAddress],
    l.[LeaveDone] AS [LeaveDone],
    l.[LeaveEnd] AS [LeaveEnd],
    l.[LeaveOrderDate] AS [LeaveOrderDate],
    l.[LeaveOrderNo] AS [LeaveOrderNo],
    l.[LeaveStart] AS [LeaveStart],
    l.[LeaveTypeID] AS [LeaveTypeID],
    l.[Mobile] AS [Mobile],
    l.[Note] AS [Note],
    l.[ReDate] AS [ReDate],
    l.[RetLeaveDone] AS [RetLeaveDone],
    l.[TypeLeaveID] AS [TypeLeaveID],
    l.[TypePaymentID] AS [TypePaymentID]
FROM LeaveOrder l LEFT JOIN EmployeesDetails e ON e.EmployeeCode=l.EmployeeCode
GO
CREATE VIEW [dbo].[ViewLoanDetials] AS
SELECT l.EmployeeCode AS [EmployeeCode],
    e.[EmployeeNameA] AS [EmployeeNameA],
    e.[EmployeeNameE] AS [EmployeeNameE],
    d.[FromMonth] AS [FromMonth],
    d.FromMonth AS [FromMonthD],
    l.InstallmentAmount AS [InstallmentAmount],
    d.InstallmentAmount AS [InstallmentAmountD],
    l.[LoanOrderDate] AS [LoanOrderDate],
    d.[LoanOrderNo] AS [LoanOrderNo]
FROM LoansDetails d INNER JOIN Loans l ON l.LoanOrderNo=d.LoanOrderNo LEFT JOIN EmployeesDetails e ON e.EmployeeCode=l.EmployeeCode
GO
CREATE VIEW [dbo].[ViewLoans] AS
SELECT l.[AccFundID] AS [AccFundID],
    l.[Active] AS [Active],
    l.[ChPaymentSalar] AS [ChPaymentSalar],
    l.[Done] AS [Done],
    l.[EmployeeCode] AS [EmployeeCode],
    e.EmployeeNameA AS [EmployeeNameA],
    e.EmployeeNameE AS [EmployeeNameE],
    l.[FromMonth] AS [FromMonth],
    l.[ID] AS [ID],
    l.[InstallmentAmount] AS [InstallmentAmount],
    l.[InstallmentIn] AS [InstallmentIn],
    l.[LeaveOrderNo] AS [LeaveOrderNo],
    l.[LoanOrderDate] AS [LoanOrderDate],
    l.[LoanOrderNo] AS [LoanOrderNo],
    l.[LoansDone] AS [LoansDone],
    l.[Note] AS [Note],
    l.[ToMonth] AS [ToMonth]
FROM Loans l LEFT JOIN EmployeesDetails e ON e.EmployeeCode=l.EmployeeCode
GO
CREATE VIEW [dbo].[ViewLoansInstallment] AS
SELECT l.[Active] AS [Active],
    e.[BranchID] AS [BranchID],
    e.[CategoryID] AS [CategoryID],
    e.[DepartmentID] AS [DepartmentID],
    l.[EmployeeCode] AS [EmployeeCode],
    e.EmployeeNameA AS [EmployeeNameA],
    e.EmployeeNameE AS [EmployeeNameE],
    l.[FromMonth] AS [FromMonth],
    l.[InstallmentAmount] AS [InstallmentAmount],
    l.[InstallmentIn] AS [InstallmentIn],
    d.IDLoan AS [InstallmentNo],
    l.[LoanOrderDate] AS [LoanOrderDate],
    l.[LoanOrderNo] AS [LoanOrderNo],
    e.[Status] AS [Status],
    l.[ToMonth] AS [ToMonth]
FROM LoansDetails d INNER JOIN Loans l ON l.LoanOrderNo=d.LoanOrderNo LEFT JOIN EmployeesDetails e ON e.EmployeeCode=l.EmployeeCode
GO
CREATE VIEW [dbo].[ViewMainData] AS
SELECT m.[BgColor] AS [BgColor],
    m.[ChAddQty] AS [ChAddQty],
    m.[CreditLocal] AS [CreditLocal],
    m.[CurrencyID] AS [CurrencyID],
    m.[DebitLocal] AS [DebitLocal],
    m.[LimitOrder] AS [LimitOrder],
    m.[Lox] AS [Lox],
    m.[Loy] AS [Loy],
    m.[MAccID] AS [MAccID],
    m.[MBranchID] AS [MBranchID],
    m.[MDCode] AS [MDCode],
    m.[MDCodeID] AS [MDCodeID],
    m.[MFrmValue] AS [MFrmValue],
    m.[MName] AS [MName],
    m.[MNameEng] AS [MNameEng],
    m.[MNotes] AS [MNotes],
    m.[OprType] AS [OprType],
    m.[PerNo] AS [PerNo],
    m.[PrintName] AS [PrintName],
    m.[PrintName1] AS [PrintName1],
    m.[TimeSite] AS [TimeSite],
    m.[WeightAdd] AS [WeightAdd]
FROM MainData m
GO
CREATE VIEW [dbo].[ViewMovementsEntry] AS
SELECT d.[AccID] AS [AccID],
    t.[AccName] AS [AccName],
    t.[AccNameEng] AS [AccNameEng],
    d.DebitLocal+d.CreditLocal AS [Amount],
    g.BranchID AS [Bra],
    b.BwCodeID AS [BranchCode],
    g.[BranchID] AS [BranchID],
    b.BWBrWaName AS [BranchName],
    c.MName AS [CostCenter],
    d.[CostCenterID] AS [CostCenterID],
    d.[CreditLocal] AS [CreditLocal],
    d.DateGr AS [DateGr],
    d.DateGr AS [DateGrD],
    d.[DebitLocal] AS [DebitLocal],
    d.[Details] AS [Details],
    d.[DocNo] AS [DocNo],
    g.[Done] AS [Done],
    d.DocNo AS [EntDocNo],
    g.MoveCode AS [EntNo],
    g.[FinancialID] AS [FinancialID],
    d.[GaneralType] AS [GaneralType],
    d.ID AS [ID],
    g.[MoveCode] AS [MoveCode],
    g.[MoveGaidType] AS [MoveGaidType],
    g.MoveID AS [MoveID],
    g.[TimeGa] AS [TimeGa],
    m.MDDName AS [TypeNameGaid],
    m.MDDNameEng AS [TypeNameGaidEng]
FROM MoveGaidDetails d INNER JOIN MoveGaid g ON g.MoveID=d.MovementID LEFT JOIN TreeAccount t ON t.AccID=d.AccID LEFT JOIN BranchsAndWarehouse b ON b.BWCode=g.BranchID LEFT JOIN MainData c ON c.MDCode=d.CostCenterID LEFT JOIN MainDataDefault m ON m.MDDFrmValue=4 AND m.MDDValueNo=d.GaneralType
GO
CREATE VIEW [dbo].[ViewMovementsItems] AS
SELECT a.[BranchID] AS [BranchID],
    CAST(NULL AS float) AS [CASIN],
    CAST(NULL AS float) AS [CRRSIN],
    CAST(NULL AS float) AS [CRSIN],
    CAST(NULL AS float) AS [CSRSIN],
    CAST(NULL AS nvarchar(255)) AS [FromDate],
    CAST(NULL AS float) AS [NCACIN],
    CAST(NULL AS float) AS [NCRCIN],
    CAST(NULL AS float) AS [Quantity],
    CAST(NULL AS nvarchar(255)) AS [ToDate]
FROM AllInvoices a
GO
CREATE VIEW [dbo].[ViewOverTime] AS
SELECT o.[AccFundID] AS [AccFundID],
    o.[AddOverDate] AS [AddOverDate],
    o.[ChekAdd] AS [ChekAdd],
    o.[Done] AS [Done],
    o.[EmployeeCode] AS [EmployeeCode],
    o.[Note] AS [Note],
    o.[OverTimeAmount] AS [OverTimeAmount],
    o.[OverTimeOrderDate] AS [OverTimeOrderDate],
    o.[OverTimeOrderNo] AS [OverTimeOrderNo],
    o.[TotalOverHourse] AS [TotalOverHourse]
FROM OverTimeOrder o
GO
CREATE VIEW [dbo].[ViewPayroll] AS
SELECT p.[AbesnAmount] AS [AbesnAmount],
    e.[AccID] AS [AccID],
    e.[AccIDDe] AS [AccIDDe],
    e.[AccIDE] AS [AccIDE],
    e.[AccIDO] AS [AccIDO],
    p.[AllowanceLeave] AS [AllowanceLeave],
    p.[AllowanceLeaveNo] AS [AllowanceLeaveNo],
    e.[BankAccountNo] AS [BankAccountNo],
    p.[BankID] AS [BankID],
    k.BankName AS [BankName],
    k.[BankNameEng] AS [BankNameEng],
    p.[BasicSalary] AS [BasicSalary],
    p.[BonusAmount] AS [BonusAmount],
    e.[BranchID] AS [BranchID],
    e.[CategoryID] AS [CategoryID],
    p.[CheckDate] AS [CheckDate],
    p.[CheckNo] AS [CheckNo],
    e.[CostCenterID] AS [CostCenterID],
    e.[DepartmentID] AS [DepartmentID],
    d.[DepartmentNameA] AS [DepartmentNameA],
    d.[DepartmentNameE] AS [DepartmentNameE],
    p.[Done] AS [Done],
    p.EmployeeCode AS [EmployeeCode],
    e.[EmployeeNameA] AS [EmployeeNameA],
    e.[EmployeeNameE] AS [EmployeeNameE],
    p.[HealthInsurance] AS [HealthInsurance],
    p.[HousingAllow] AS [HousingAllow],
    j.[JobDescription] AS [JobDescription],
    j.[JobNameA] AS [JobNameA],
    j.[JobNameE] AS [JobNameE],
    p.[Loan] AS [Loan],
    m.MDDName AS [MDDName],
    m.MDDNameEng AS [MDDNameEng],
    e.[Nationality] AS [Nationality],
    p.Notes AS [Notes],
    p.[OpenBalance] AS [OpenBalance],
    p.[OtherAllow] AS [OtherAllow],
    p.[PaymentType] AS [PaymentType],
    p.[PayRollDate] AS [PayRollDate],
    p.[PayRollID] AS [PayRollID],
    p.[PaySales] AS [PaySales],
    p.[Socialinsurance] AS [Socialinsurance],
    e.Status AS [Status],
    p.[TotalDeduction] AS [TotalDeduction],
    p.[TotalDeductionDay] AS [TotalDeductionDay],
    p.[TotalOverTime] AS [TotalOverTime],
    p.[TotalOverTimeHours] AS [TotalOverTimeHours],
    p.[TotalPay] AS [TotalPay],
    p.[TransAllow] AS [TransAllow],
    p.[WorkDayNo] AS [WorkDayNo]
FROM PayRoll p LEFT JOIN EmployeesDetails e ON e.EmployeeCode=p.EmployeeCode LEFT JOIN Departments d ON d.DepartmentID=e.DepartmentID LEFT JOIN Job j ON j.JobID=e.JobID LEFT JOIN BankData k ON k.BankID=p.BankID LEFT JOIN MainDataDefault m ON m.MDDFrmValue=5 AND m.MDDValueNo=p.PaymentType
GO
CREATE VIEW [dbo].[ViewPrintCustomerProvider] AS
SELECT p.[AccID] AS [AccID],
    p.[BarcodeNo] AS [BarcodeNo],
    p.[BranchID] AS [BranchID],
    p.[CityID] AS [CityID],
    p.[CountryID] AS [CountryID],
    p.[DiscountPriceType] AS [DiscountPriceType],
    p.[DiscountPriceValue] AS [DiscountPriceValue],
    p.[EMail] AS [EMail],
    p.[Fax] AS [Fax],
    p.[FrmValueCust] AS [FrmValueCust],
    p.[GroupNo] AS [GroupNo],
    p.[IdnitityNo] AS [IdnitityNo],
    p.[Mobile] AS [Mobile],
    p.[Notes1] AS [Notes1],
    p.[Notes2] AS [Notes2],
    p.[PBox] AS [PBox],
    p.[PCAddress] AS [PCAddress],
    p.[PCBulidNo] AS [PCBulidNo],
    p.[PCExtraNo] AS [PCExtraNo],
    p.[PCGroupVATNo] AS [PCGroupVATNo],
    p.[PCID] AS [PCID],
    p.[PCIDistrict] AS [PCIDistrict],
    p.[PCName] AS [PCName],
    p.[PCNameEng] AS [PCNameEng],
    p.[PCPerson] AS [PCPerson],
    p.[PcStatus] AS [PcStatus],
    p.[PCType] AS [PCType],
    p.[PeriodID] AS [PeriodID],
    p.[Phone] AS [Phone],
    p.[ProviderCustomerCode] AS [ProviderCustomerCode],
    p.[ProviderCustomerID] AS [ProviderCustomerID],
    p.[SalemanID] AS [SalemanID],
    p.[SpecialOffersID] AS [SpecialOffersID],
    p.[Taxable] AS [Taxable],
    p.[TaxNo] AS [TaxNo],
    p.[TypeIdnitityNo] AS [TypeIdnitityNo],
    p.[Zip] AS [Zip]
FROM ProviderCustomers p
GO
CREATE VIEW [dbo].[ViewProfitItems] AS
SELECT d.[BatchNo] AS [BatchNo],
    a.[BranchID] AS [BranchID],
    d.[CostPrice] AS [CostPrice],
    a.[DateGr] AS [DateGr],
    a.[EmployeeID] AS [EmployeeID],
    a.[FinancialID] AS [FinancialID],
    a.[FrmValue] AS [FrmValue],
    a.InvoiceID AS [InvNo],
    a.[InvoiceID] AS [InvoiceID],
    d.[ItemID] AS [ItemID],
    i.ItemName AS [ItemName],
    i.ItemNameEng AS [ItemNameEng],
    i.[MDCodeGroup] AS [MDCodeGroup],
    i.[MDCodeGroup1] AS [MDCodeGroup1],
    i.[MDCodeGroup2] AS [MDCodeGroup2],
    d.CostPrice*d.QuantityFull AS [NetCostPriceTotal],
    d.QuantityFull AS [NetQuantity],
    d.NetDetails AS [NetTotal],
    a.[PayType] AS [PayType],
    ISNULL(p.PCName,a.CustomerName) AS [PCName],
    ISNULL(p.PCNameEng,a.CustomerName) AS [PCNameEng],
    a.[PrCuID] AS [PrCuID],
    d.NetDetails-d.CostPrice*d.QuantityFull AS [Profit],
    d.[QuantityBouns] AS [QuantityBouns],
    d.[QuantityFull] AS [QuantityFull],
    a.[SalesManCode] AS [SalesManCode],
    a.[TimeIN] AS [TimeIN],
    d.[WarehouseID] AS [WarehouseID]
FROM AllInvoicesDetails d INNER JOIN AllInvoices a ON a.InvoiceCode=d.InvoiceCode LEFT JOIN Items i ON i.ItemID=d.ItemID LEFT JOIN MainData un ON un.MDCode=d.UnitID LEFT JOIN ProviderCustomers p ON p.ProviderCustomerID=a.PrCuID
GO
CREATE VIEW [dbo].[ViewSalesPriceItems] AS
SELECT a.[BranchID] AS [BranchID],
    a.[CostCenterID] AS [CostCenterID],
    a.[DateGr] AS [DateGr],
    d.[DiscountDetails] AS [DiscountDetails],
    a.[FinancialID] AS [FinancialID],
    a.[FrmValue] AS [FrmValue],
    a.InvoiceID AS [InvNo],
    d.[ItemID] AS [ItemID],
    i.ItemName AS [ItemName],
    i.ItemNameEng AS [ItemNameEng],
    i.[MDCodeGroup] AS [MDCodeGroup],
    i.[MDCodeGroup1] AS [MDCodeGroup1],
    i.[MDCodeGroup2] AS [MDCodeGroup2],
    d.[NetDetails] AS [NetDetails],
    a.[PayType] AS [PayType],
    ISNULL(p.PCName,a.CustomerName) AS [PCName],
    ISNULL(p.PCNameEng,a.CustomerName) AS [PCNameEng],
    a.[PrCuID] AS [PrCuID],
    d.[Quantity] AS [Quantity],
    d.[QuantityBouns] AS [QuantityBouns],
    d.[TaxDetails] AS [TaxDetails],
    a.[TimeIN] AS [TimeIN],
    d.[UnitID] AS [UnitID],
    un.MName AS [Units],
    un.MNameEng AS [UnitsEng]
FROM AllInvoicesDetails d INNER JOIN AllInvoices a ON a.InvoiceCode=d.InvoiceCode LEFT JOIN Items i ON i.ItemID=d.ItemID LEFT JOIN MainData un ON un.MDCode=d.UnitID LEFT JOIN ProviderCustomers p ON p.ProviderCustomerID=a.PrCuID
GO
CREATE VIEW [dbo].[ViewTrialBalance] AS
SELECT b.[BranchID] AS [BranchID],
    b.[CostCenterID] AS [CostCenterID],
    b.[credit] AS [credit],
    b.[DateGr] AS [DateGr],
    b.[Debit] AS [Debit],
    b.[FinancialID] AS [FinancialID],
    t.[LevelAccount] AS [LevelAccount],
    t.[MainFinalAccount] AS [MainFinalAccount]
FROM TrialBal b LEFT JOIN TreeAccount t ON t.AccID=b.AccID
GO
CREATE VIEW [dbo].[ViewUnitItems] AS
SELECT m.[MDCode] AS [MDCode],
    m.[MName] AS [MName],
    m.[MNameEng] AS [MNameEng]
FROM MainData m
GO
CREATE VIEW [dbo].[ViewUnits] AS
SELECT i.[AmountVan] AS [AmountVan],
    u.[BranchID] AS [BranchID],
    g.MName AS [Groups],
    g.MNameEng AS [GroupsEng],
    u.ItemID AS [ItemID],
    i.[ItemName] AS [ItemName],
    i.[ItemNameEng] AS [ItemNameEng],
    i.[Location] AS [Location],
    i.[MDCodeGroup] AS [MDCodeGroup],
    i.[MDCodeGroup1] AS [MDCodeGroup1],
    i.[MDCodeGroup2] AS [MDCodeGroup2],
    i.[MDCodeGroup5] AS [MDCodeGroup5],
    m.[MName] AS [MName],
    m.[MNameEng] AS [MNameEng],
    i.[OtherData] AS [OtherData],
    u.[Qty] AS [Qty],
    i.[ReasonCode] AS [ReasonCode],
    i.[StatsItems] AS [StatsItems],
    i.[StatusSerialNo] AS [StatusSerialNo],
    i.[TypeItems] AS [TypeItems],
    u.[UnitBarcode] AS [UnitBarcode],
    u.[UnitDefaut] AS [UnitDefaut],
    u.[UnitID] AS [UnitID],
    u.[UnitMinSalesPrice] AS [UnitMinSalesPrice],
    u.[UnitPriceAverage] AS [UnitPriceAverage],
    u.[UnitPriceCost] AS [UnitPriceCost],
    u.[UnitPriceCostOpen] AS [UnitPriceCostOpen],
    u.[UnitSalesPrice] AS [UnitSalesPrice],
    u.[UnitWholePrice] AS [UnitWholePrice]
FROM UnitsItems u LEFT JOIN Items i ON i.ItemID=u.ItemID LEFT JOIN MainData m ON m.MDCode=u.UnitID LEFT JOIN MainData g ON g.MDCode=i.MDCodeGroup
GO
CREATE VIEW [dbo].[ViewUsersBranch] AS
SELECT p.[BranchID] AS [BranchID],
    u.[NoActive] AS [NoActive],
    u.[UserID] AS [UserID],
    u.[UserName] AS [UserName]
FROM UsersData u INNER JOIN UserDataPermission p ON p.UserID=u.UserID
GO
CREATE VIEW [dbo].[ViewWarehouseItems] AS
SELECT q.[BranchID] AS [BranchID],
    b.[BWBrWaName] AS [BWBrWaName],
    b.[BWBrWaNameEng] AS [BWBrWaNameEng],
    q.[ItemID] AS [ItemID],
    q.[QuantityAv] AS [QuantityAv],
    q.[QuantityIn] AS [QuantityIn],
    q.[WareHouseID] AS [WareHouseID]
FROM Quantity q LEFT JOIN BranchsAndWarehouse b ON b.BWCode=q.WareHouseID
GO
CREATE VIEW [dbo].[ViewTickets] AS
SELECT CAST(NULL AS float) AS [AbesnAmount],
    CAST(NULL AS nvarchar(255)) AS [AccCashID],
    CAST(NULL AS nvarchar(255)) AS [AccDeID],
    CAST(NULL AS nvarchar(255)) AS [AccExID],
    CAST(NULL AS nvarchar(255)) AS [AccFundID],
    e.[AccIDDe] AS [AccIDDe],
    e.[AccIDL] AS [AccIDL],
    e.[AccIDO] AS [AccIDO],
    CAST(NULL AS nvarchar(255)) AS [AccProfitID],
    CAST(NULL AS float) AS [AllowanceLeave],
    CAST(NULL AS nvarchar(255)) AS [AssetNos],
    CAST(NULL AS nvarchar(255)) AS [BonusOrderDate],
    CAST(NULL AS nvarchar(255)) AS [BonusOrderNo],
    CAST(NULL AS nvarchar(50)) AS [CustomerAccID],
    CAST(NULL AS nvarchar(255)) AS [DateRemove],
    CAST(NULL AS nvarchar(255)) AS [DateVoucher],
    t.Done AS [Done],
    t.EmployeeCode AS [EmployeeCode],
    t.TicOrderNo AS [ID],
    t.[LAddress] AS [LAddress],
    CAST(NULL AS float) AS [Loan],
    CAST(NULL AS nvarchar(255)) AS [LoanOrderDate],
    CAST(NULL AS nvarchar(255)) AS [LoanOrderNo],
    CAST(NULL AS int) AS [MAccID],
    t.[Note] AS [Note],
    CAST(NULL AS nvarchar(50)) AS [OhdaOrderDate],
    CAST(NULL AS int) AS [OhdaOrderNo],
    CAST(NULL AS nvarchar(255)) AS [PayRollDate],
    CAST(NULL AS int) AS [PayRollID],
    CAST(NULL AS decimal(18,4)) AS [PointAmount],
    CAST(NULL AS int) AS [QutationID],
    CAST(NULL AS nvarchar(255)) AS [SalesmanAccID],
    CAST(NULL AS nvarchar(50)) AS [SettDate],
    CAST(NULL AS int) AS [SettNo],
    t.[TicAmount] AS [TicAmount],
    t.TicAmount AS [TickAmount],
    t.[TicNo] AS [TicNo],
    t.[TicOrderDate] AS [TicOrderDate],
    t.[TicOrderNo] AS [TicOrderNo],
    CAST(NULL AS nvarchar(255)) AS [TimeIN],
    CAST(NULL AS float) AS [TotalDeduction]
FROM Tickets t LEFT JOIN EmployeesDetails e ON e.EmployeeCode=t.EmployeeCode
GO
CREATE VIEW [dbo].[ViewOhda] AS
SELECT o.[AccFundID] AS [AccFundID],
    o.Done AS [Done],
    o.EmployeeCode AS [EmployeeCode],
    o.OhdaOrderNo AS [ID],
    o.[Notes] AS [Notes],
    o.[OhdaAmount] AS [OhdaAmount],
    o.[OhdaNo] AS [OhdaNo],
    o.[OhdaOrderDate] AS [OhdaOrderDate],
    o.[OhdaOrderNo] AS [OhdaOrderNo],
    o.[ReDate] AS [ReDate],
    o.[RetOhdaDone] AS [RetOhdaDone],
    o.[TypeOhdaID] AS [TypeOhdaID]
FROM OhdaOrder o LEFT JOIN EmployeesDetails e ON e.EmployeeCode=o.EmployeeCode
GO
CREATE VIEW [dbo].[ViewSettlement] AS
SELECT s.[AbesnAmount] AS [AbesnAmount],
    s.[AmountOther] AS [AmountOther],
    s.[BankID] AS [BankID],
    s.[BasicSalary] AS [BasicSalary],
    s.[BonusAmount] AS [BonusAmount],
    s.[CheckDate] AS [CheckDate],
    s.[CheckNo] AS [CheckNo],
    s.[DateStartLeave] AS [DateStartLeave],
    s.[DateStartSett] AS [DateStartSett],
    s.[DayNoLe] AS [DayNoLe],
    s.[DayNoRemain] AS [DayNoRemain],
    s.[DayS] AS [DayS],
    s.[DaysLeave] AS [DaysLeave],
    s.[DaysSett] AS [DaysSett],
    s.Done AS [Done],
    s.EmployeeCode AS [EmployeeCode],
    s.[HealthInsurance] AS [HealthInsurance],
    s.[HospAmount] AS [HospAmount],
    s.[HousingAllow] AS [HousingAllow],
    s.[Loan] AS [Loan],
    s.[Notes] AS [Notes],
    s.[OpenBalance] AS [OpenBalance],
    s.[OtherAllow] AS [OtherAllow],
    s.[PaymentType] AS [PaymentType],
    s.[PeriodNote] AS [PeriodNote],
    s.[SetAmount] AS [SetAmount],
    s.[SetLeveAmount] AS [SetLeveAmount],
    s.[SettDate] AS [SettDate],
    s.SettNo AS [SettID],
    s.[SettNo] AS [SettNo],
    s.[Socialinsurance] AS [Socialinsurance],
    s.[TickAmount] AS [TickAmount],
    s.[TotalDeduction] AS [TotalDeduction],
    s.[TotalDeductionDay] AS [TotalDeductionDay],
    s.[TotalOverTime] AS [TotalOverTime],
    s.[TotalOverTimeHours] AS [TotalOverTimeHours],
    s.[TotalPay] AS [TotalPay],
    s.[TransAllow] AS [TransAllow],
    s.[TypeSett] AS [TypeSett]
FROM SettlementEmp s LEFT JOIN EmployeesDetails e ON e.EmployeeCode=s.EmployeeCode
GO
CREATE VIEW [dbo].[ViewWarwHouseRelted] AS
SELECT r.[BranchID] AS [BranchID],
    b.[BWBrWaName] AS [BWBrWaName],
    b.[BWBrWaNameEng] AS [BWBrWaNameEng],
    b.[BWType] AS [BWType],
    r.[WarehouseID] AS [WarehouseID]
FROM BaracnhAndWarehouseReleted r LEFT JOIN BranchsAndWarehouse b ON b.BWCode=r.WarehouseID
GO
CREATE PROCEDURE [dbo].[Insert_AllInvoices]
    @InvoiceCode int,
    @InvoiceID int,
    @CashierID int,
    @BranchID int,
    @PrCuID int,
    @UserID int,
    @FinancialID int,
    @DueDate nvarchar(20),
    @ProvInvNo nvarchar(50),
    @ProvInvDate nvarchar(50),
    @DateGr nvarchar(50),
    @DateHi nvarchar(50),
    @TotalInv decimal(18,4),
    @DiscountInv decimal(18,4),
    @NetInv decimal(18,4),
    @Note nvarchar(max),
    @Done bit,
    @UpdatePrice int,
    @PayType int,
    @OrderPurchase int,
    @FrmValue int,
    @CustomerName nvarchar(100),
    @PriceID int,
    @QutationID int,
    @ReturnInvoiceID int,
    @DateEnd nvarchar(50),
    @SalesManCode int,
    @Bookmark int,
    @PofitInvoice decimal(18,4),
    @BonusPercent decimal(18,4),
    @CopyNo int,
    @TimeIN nvarchar(50),
    @CostCenterID int,
    @AccID nvarchar(50),
    @CarID int,
    @EmployeeID nvarchar(50),
    @PostionID int,
    @DeliveryID int,
    @PointActive int,
    @OrderPosNo int,
    @TablePosNo int,
    @TypeOrderPos int,
    @TypeReturn int,
    @DateDelivery nvarchar(50),
    @TimeDelivery nvarchar(50),
    @BookingID int,
    @TaxAmount decimal(18,4),
    @PerTaxAmount float,
    @PCTaxNo nvarchar(50),
    @CustPoint decimal(18,4),
    @PreparationID int,
    @WaybillNo nvarchar(50),
    @QrCode varbinary(max),
    @SupplyInDate nvarchar(50),
    @CheckNo nvarchar(50),
    @CheckDate nvarchar(50),
    @CurrencyID int,
    @Transfer float,
    @CustomerBranchID int,
    @MobileCustomer nvarchar(50),
    @AddressCustomer nvarchar(200),
    @IdentNoCustomer nvarchar(50),
    @CardNoCustomer nvarchar(50),
    @CouponNo nvarchar(50),
    @CarrierGoodID int,
    @TaxExempReasonID int,
    @ApprovalsID int,
    @ReferenceNo nvarchar(50),
    @ContractNo nvarchar(50),
    @InvoiceTypeTax nvarchar(50),
    @PaymentPolicyID int,
    @UUID uniqueidentifier,
    @ContractDetails nvarchar(max),
    @TaxBounsQty bit,
    @InvoiceOptionReturnID int,
    @EmailCustomer nvarchar(50),
    @CategoryVatID int,
    @PaidTaxProvider bit,
    @InvCountType int,
    @InvHashXml nvarchar(255),
    @Invoicexml nvarchar(max),
    @InvQrCode nvarchar(max),
    @UploadGAZT bit,
    @NotesGAZT nvarchar(max),
    @ClearanceStatus bit
AS
    INSERT INTO [dbo].[AllInvoices] ([InvoiceCode], [InvoiceID], [CashierID], [BranchID], [PrCuID], [UserID], [FinancialID], [DueDate], [ProvInvNo], [ProvInvDate], [DateGr], [DateHi], [TotalInv], [DiscountInv], [NetInv], [Note], [Done], [UpdatePrice], [PayType], [OrderPurchase], [FrmValue], [CustomerName], [PriceID], [QutationID], [ReturnInvoiceID], [DateEnd], [SalesManCode], [Bookmark], [PofitInvoice], [BonusPercent], [CopyNo], [TimeIN], [CostCenterID], [AccID], [CarID], [EmployeeID], [PostionID], [DeliveryID], [PointActive], [OrderPosNo], [TablePosNo], [TypeOrderPos], [TypeReturn], [DateDelivery], [TimeDelivery], [BookingID], [TaxAmount], [PerTaxAmount], [PCTaxNo], [CustPoint], [PreparationID], [WaybillNo], [QrCode], [SupplyInDate], [CheckNo], [CheckDate], [CurrencyID], [Transfer], [CustomerBranchID], [MobileCustomer], [AddressCustomer], [IdentNoCustomer], [CardNoCustomer], [CouponNo], [CarrierGoodID], [TaxExempReasonID], [ApprovalsID], [ReferenceNo], [ContractNo], [InvoiceTypeTax], [PaymentPolicyID], [UUID], [ContractDetails], [TaxBounsQty], [InvoiceOptionReturnID], [EmailCustomer], [CategoryVatID], [PaidTaxProvider], [InvCountType], [InvHashXml], [Invoicexml], [InvQrCode], [UploadGAZT], [NotesGAZT], [ClearanceStatus])
    VALUES (@InvoiceCode, @InvoiceID, @CashierID, @BranchID, @PrCuID, @UserID, @FinancialID, @DueDate, @ProvInvNo, @ProvInvDate, @DateGr, @DateHi, @TotalInv, @DiscountInv, @NetInv, @Note, @Done, @UpdatePrice, @PayType, @OrderPurchase, @FrmValue, @CustomerName, @PriceID, @QutationID, @ReturnInvoiceID, @DateEnd, @SalesManCode, @Bookmark, @PofitInvoice, @BonusPercent, @CopyNo, @TimeIN, @CostCenterID, @AccID, @CarID, @EmployeeID, @PostionID, @DeliveryID, @PointActive, @OrderPosNo, @TablePosNo, @TypeOrderPos, @TypeReturn, @DateDelivery, @TimeDelivery, @BookingID, @TaxAmount, @PerTaxAmount, @PCTaxNo, @CustPoint, @PreparationID, @WaybillNo, @QrCode, @SupplyInDate, @CheckNo, @CheckDate, @CurrencyID, @Transfer, @CustomerBranchID, @MobileCustomer, @AddressCustomer, @IdentNoCustomer, @CardNoCustomer, @CouponNo, @CarrierGoodID, @TaxExempReasonID, @ApprovalsID, @ReferenceNo, @ContractNo, @InvoiceTypeTax, @PaymentPolicyID, @UUID, @ContractDetails, @TaxBounsQty, @InvoiceOptionReturnID, @EmailCustomer, @CategoryVatID, @PaidTaxProvider, @InvCountType, @InvHashXml, @Invoicexml, @InvQrCode, @UploadGAZT, @NotesGAZT, @ClearanceStatus)
GO
CREATE PROCEDURE [dbo].[Insert_AllInvoicesDetails]
    @InvoiceCode int,
    @ItemID nvarchar(50),
    @UnitID int,
    @WarehouseID int,
    @Quantity float,
    @QuantityBouns float,
    @QuantityFull float,
    @Price decimal(18,4),
    @TotalDetails decimal(18,4),
    @DiscountDetails decimal(18,4),
    @NetDetails decimal(18,4),
    @CostPrice decimal(18,4),
    @OtherPrice decimal(18,4),
    @OfferItem nvarchar(50),
    @ProductItem nvarchar(50),
    @SerialNo nvarchar(max),
    @NotesItem nvarchar(max),
    @TaxDetails decimal(18,4),
    @TaxPerItem float,
    @ItemSpID nvarchar(50),
    @UnitSpID int,
    @QuantitySpFull float,
    @EmployeeID nvarchar(50),
    @ComisEmp float,
    @BatchNo nvarchar(50),
    @SpecialNo int,
    @SpeciaQty float,
    @SpeciaPrice decimal(18,4),
    @SpeciaState nvarchar(50),
    @ItemReInvoiceID int,
    @BranchReInvoiceID int,
    @TaxCode nvarchar(20),
    @SupplyItemDate nvarchar(50),
    @InvoiceItemID int
AS
    INSERT INTO [dbo].[AllInvoicesDetails] ([InvoiceCode], [ItemID], [UnitID], [WarehouseID], [Quantity], [QuantityBouns], [QuantityFull], [Price], [TotalDetails], [DiscountDetails], [NetDetails], [CostPrice], [OtherPrice], [OfferItem], [ProductItem], [SerialNo], [NotesItem], [TaxDetails], [TaxPerItem], [ItemSpID], [UnitSpID], [QuantitySpFull], [EmployeeID], [ComisEmp], [BatchNo], [SpecialNo], [SpeciaQty], [SpeciaPrice], [SpeciaState], [ItemReInvoiceID], [BranchReInvoiceID], [TaxCode], [SupplyItemDate], [InvoiceItemID])
    VALUES (@InvoiceCode, @ItemID, @UnitID, @WarehouseID, @Quantity, @QuantityBouns, @QuantityFull, @Price, @TotalDetails, @DiscountDetails, @NetDetails, @CostPrice, @OtherPrice, @OfferItem, @ProductItem, @SerialNo, @NotesItem, @TaxDetails, @TaxPerItem, @ItemSpID, @UnitSpID, @QuantitySpFull, @EmployeeID, @ComisEmp, @BatchNo, @SpecialNo, @SpeciaQty, @SpeciaPrice, @SpeciaState, @ItemReInvoiceID, @BranchReInvoiceID, @TaxCode, @SupplyItemDate, @InvoiceItemID)
GO
CREATE PROCEDURE [dbo].[Insert_AllVouchers]
    @VoucherID int,
    @VoucherCode int,
    @BranchID int,
    @UserID int,
    @FrmValueVoucher int,
    @DateGr nvarchar(50),
    @DateHi nvarchar(50),
    @DateVoucher nvarchar(50),
    @FromAccID nvarchar(50),
    @VoucherDetails nvarchar(max),
    @Done bit,
    @VoucherTotal decimal(18,4),
    @RefDocNo nvarchar(20),
    @RefDocDate nvarchar(50),
    @FinancialID int,
    @SalesManCode int,
    @InvoiceTypeTax nvarchar(50),
    @QrCode varbinary(max),
    @UUID uniqueidentifier,
    @InvCountType int,
    @InvHashXml nvarchar(255),
    @Invoicexml nvarchar(max),
    @InvQrCode nvarchar(max),
    @UploadGAZT bit,
    @NotesGAZT nvarchar(max),
    @ClearanceStatus bit
AS
    INSERT INTO [dbo].[AllVouchers] ([VoucherID], [VoucherCode], [BranchID], [UserID], [FrmValueVoucher], [DateGr], [DateHi], [DateVoucher], [FromAccID], [VoucherDetails], [Done], [VoucherTotal], [RefDocNo], [RefDocDate], [FinancialID], [SalesManCode], [InvoiceTypeTax], [QrCode], [UUID], [InvCountType], [InvHashXml], [Invoicexml], [InvQrCode], [UploadGAZT], [NotesGAZT], [ClearanceStatus])
    VALUES (@VoucherID, @VoucherCode, @BranchID, @UserID, @FrmValueVoucher, @DateGr, @DateHi, @DateVoucher, @FromAccID, @VoucherDetails, @Done, @VoucherTotal, @RefDocNo, @RefDocDate, @FinancialID, @SalesManCode, @InvoiceTypeTax, @QrCode, @UUID, @InvCountType, @InvHashXml, @Invoicexml, @InvQrCode, @UploadGAZT, @NotesGAZT, @ClearanceStatus)
GO
CREATE PROCEDURE [dbo].[Insert_VouchersDetails]
    @VoucherID int,
    @ToAccID nvarchar(50),
    @VoucherDescriptions nvarchar(max),
    @VoucherAmount decimal(18,4),
    @TypeDoc int,
    @InvoiceNo int,
    @CostCenterID int,
    @BankID int,
    @CheckNo nvarchar(50),
    @CheckDate nvarchar(50),
    @PerTaxExp float,
    @TaxAmountExp float,
    @TaxNo nvarchar(50),
    @PromissoryID int,
    @DocPromissoryID int,
    @PromissoryStats bit,
    @BankCardTypeID int,
    @ComissCard float,
    @StatsPay int,
    @ComissPerTax float,
    @ComissTax decimal(18,4)
AS
    INSERT INTO [dbo].[AllVouchersDetails] ([VoucherID], [ToAccID], [VoucherDescriptions], [VoucherAmount], [TypeDoc], [InvoiceNo], [CostCenterID], [BankID], [CheckNo], [CheckDate], [PerTaxExp], [TaxAmountExp], [TaxNo], [PromissoryID], [DocPromissoryID], [PromissoryStats], [BankCardTypeID], [ComissCard], [StatsPay], [ComissPerTax], [ComissTax])
    VALUES (@VoucherID, @ToAccID, @VoucherDescriptions, @VoucherAmount, @TypeDoc, @InvoiceNo, @CostCenterID, @BankID, @CheckNo, @CheckDate, @PerTaxExp, @TaxAmountExp, @TaxNo, @PromissoryID, @DocPromissoryID, @PromissoryStats, @BankCardTypeID, @ComissCard, @StatsPay, @ComissPerTax, @ComissTax)
GO
CREATE PROCEDURE [dbo].[Insert_Branches]
    @BWCode int,
    @BwCodeID nvarchar(50),
    @BWAccID nvarchar(50),
    @BWBrWaName nvarchar(100),
    @BWPerson nvarchar(100),
    @BWPhone nvarchar(50),
    @BWFax nvarchar(50),
    @BWAddress nvarchar(250),
    @BWType int,
    @BWMobile nvarchar(50),
    @NotIm int,
    @BWImage varbinary(max),
    @BWVatNo nvarchar(50),
    @BWBrWaNameEng nvarchar(100),
    @BWIdnitityNo nvarchar(50),
    @BWStatus bit,
    @BWAddressEng nvarchar(250),
    @BWZip nvarchar(50),
    @BWIDistrict nvarchar(100),
    @BWBulidNo nvarchar(50),
    @BWExtraNo nvarchar(50),
    @CountryID int,
    @CityID int
AS
    INSERT INTO [dbo].[BranchsAndWarehouse] ([BWCode], [BwCodeID], [BWAccID], [BWBrWaName], [BWPerson], [BWPhone], [BWFax], [BWAddress], [BWType], [BWMobile], [NotIm], [BWImage], [BWVatNo], [BWBrWaNameEng], [BWIdnitityNo], [BWStatus], [BWAddressEng], [BWZip], [BWIDistrict], [BWBulidNo], [BWExtraNo], [CountryID], [CityID])
    VALUES (@BWCode, @BwCodeID, @BWAccID, @BWBrWaName, @BWPerson, @BWPhone, @BWFax, @BWAddress, @BWType, @BWMobile, @NotIm, @BWImage, @BWVatNo, @BWBrWaNameEng, @BWIdnitityNo, @BWStatus, @BWAddressEng, @BWZip, @BWIDistrict, @BWBulidNo, @BWExtraNo, @CountryID, @CityID)
GO
CREATE PROCEDURE [dbo].[Insert_CompanyInformation]
    @CompanyCode int,
    @CINameArb nvarchar(100),
    @CountryID int,
    @CityID int,
    @CIAddressArb nvarchar(100),
    @Phone nvarchar(50),
    @Fax nvarchar(50),
    @Emails nvarchar(50),
    @PBox nvarchar(50),
    @CIImage varbinary(max),
    @CINameEng nvarchar(100),
    @CIAddressEng nvarchar(100),
    @NotIm int,
    @CIVATNo nvarchar(50),
    @CIBulidNo nvarchar(50),
    @TypeDefiID int,
    @TypeDefiNo nvarchar(50),
    @CIExtraNo nvarchar(50),
    @CIGroupVATNo nvarchar(50),
    @CIDistrict nvarchar(100)
AS
    DELETE FROM [dbo].[CompanyInformation] WHERE [CompanyCode]=@CompanyCode
    INSERT INTO [dbo].[CompanyInformation] ([CompanyCode], [CINameArb], [CountryID], [CityID], [CIAddressArb], [Phone], [Fax], [Emails], [PBox], [CIImage], [CINameEng], [CIAddressEng], [NotIm], [CIVATNo], [CIBulidNo], [TypeDefiID], [TypeDefiNo], [CIExtraNo], [CIGroupVATNo], [CIDistrict])
    VALUES (@CompanyCode, @CINameArb, @CountryID, @CityID, @CIAddressArb, @Phone, @Fax, @Emails, @PBox, @CIImage, @CINameEng, @CIAddressEng, @NotIm, @CIVATNo, @CIBulidNo, @TypeDefiID, @TypeDefiNo, @CIExtraNo, @CIGroupVATNo, @CIDistrict)
GO
CREATE PROCEDURE [dbo].[Insert_Customers]
    @ProviderCustomerID int,
    @ProviderCustomerCode int,
    @BranchID int,
    @PCName nvarchar(100),
    @PCPerson nvarchar(100),
    @Phone nvarchar(50),
    @Fax nvarchar(50),
    @Mobile nvarchar(50),
    @PCAddress nvarchar(200),
    @CityID int,
    @PBox nvarchar(50),
    @Zip nvarchar(50),
    @EMail nvarchar(50),
    @AccID nvarchar(50),
    @DiscountPriceType int,
    @DiscountPriceValue float,
    @FrmValueCust int,
    @CountryID int,
    @SalemanID int,
    @GroupNo int,
    @Notes1 nvarchar(max),
    @Notes2 nvarchar(max),
    @BarcodeNo int,
    @TaxNo nvarchar(50),
    @PCType int,
    @Taxable bit,
    @PCNameEng nvarchar(100),
    @IdnitityNo nvarchar(50),
    @TypeIdnitityNo int,
    @PcStatus bit,
    @PeriodID int,
    @PCBulidNo nvarchar(50),
    @PCExtraNo nvarchar(50),
    @PCGroupVATNo nvarchar(50),
    @PCIDistrict nvarchar(100),
    @SpecialOffersID int
AS
    INSERT INTO [dbo].[ProviderCustomers] ([ProviderCustomerID], [ProviderCustomerCode], [BranchID], [PCName], [PCPerson], [Phone], [Fax], [Mobile], [PCAddress], [CityID], [PBox], [Zip], [EMail], [AccID], [DiscountPriceType], [DiscountPriceValue], [FrmValueCust], [CountryID], [SalemanID], [GroupNo], [Notes1], [Notes2], [BarcodeNo], [TaxNo], [PCType], [Taxable], [PCNameEng], [IdnitityNo], [TypeIdnitityNo], [PcStatus], [PeriodID], [PCBulidNo], [PCExtraNo], [PCGroupVATNo], [PCIDistrict], [SpecialOffersID])
    VALUES (@ProviderCustomerID, @ProviderCustomerCode, @BranchID, @PCName, @PCPerson, @Phone, @Fax, @Mobile, @PCAddress, @CityID, @PBox, @Zip, @EMail, @AccID, @DiscountPriceType, @DiscountPriceValue, @FrmValueCust, @CountryID, @SalemanID, @GroupNo, @Notes1, @Notes2, @BarcodeNo, @TaxNo, @PCType, @Taxable, @PCNameEng, @IdnitityNo, @TypeIdnitityNo, @PcStatus, @PeriodID, @PCBulidNo, @PCExtraNo, @PCGroupVATNo, @PCIDistrict, @SpecialOffersID)
GO
CREATE PROCEDURE [dbo].[Insert_CustomersBranch]
    @CustomerID int,
    @BranchID int,
    @PCName nvarchar(100),
    @PCPerson nvarchar(100),
    @Phone nvarchar(50),
    @Fax nvarchar(50),
    @Mobile nvarchar(50),
    @PCAddress nvarchar(200),
    @CityID int,
    @PBox nvarchar(50),
    @Zip nvarchar(50),
    @EMail nvarchar(50),
    @AccID nvarchar(50),
    @CountryID int,
    @SalemanID int,
    @TaxNo nvarchar(50)
AS
    INSERT INTO [dbo].[CustomersBranch] ([CustomerID], [BranchID], [PCName], [PCPerson], [Phone], [Fax], [Mobile], [PCAddress], [CityID], [PBox], [Zip], [EMail], [AccID], [CountryID], [SalemanID], [TaxNo])
    VALUES (@CustomerID, @BranchID, @PCName, @PCPerson, @Phone, @Fax, @Mobile, @PCAddress, @CityID, @PBox, @Zip, @EMail, @AccID, @CountryID, @SalemanID, @TaxNo)
GO
CREATE PROCEDURE [dbo].[Insert_Items]
    @ItemID nvarchar(50),
    @MDCodeGroup int,
    @MDCodeUnit int,
    @ItemName nvarchar(100),
    @FactoryNo nvarchar(50),
    @OtherData nvarchar(max),
    @Barcode nvarchar(max),
    @Images varbinary(max),
    @BarcodeValue int,
    @Location nvarchar(max),
    @RequestQuantity float,
    @RequestPoint float,
    @ProfitSales int,
    @ShowItemNoBar bit,
    @ShowItemNameBar bit,
    @NotIm int,
    @MDCodeGroup1 int,
    @MDCodeGroup2 int,
    @MDCodeGroup3 int,
    @MDCodeGroup4 int,
    @TypeItems int,
    @StatsItems int,
    @AmountVan decimal(18,4),
    @StatsTax int,
    @ItemNameEng nvarchar(100),
    @MDCodeGroup5 int,
    @IteWeight nvarchar(50),
    @ProviderID int,
    @StatusSerialNo bit,
    @FavoritesItems bit,
    @TaxCode nvarchar(50),
    @ReasonCode nvarchar(50)
AS
    INSERT INTO [dbo].[Items] ([ItemID], [MDCodeGroup], [MDCodeUnit], [ItemName], [FactoryNo], [OtherData], [Barcode], [Images], [BarcodeValue], [Location], [RequestQuantity], [RequestPoint], [ProfitSales], [ShowItemNoBar], [ShowItemNameBar], [NotIm], [MDCodeGroup1], [MDCodeGroup2], [MDCodeGroup3], [MDCodeGroup4], [TypeItems], [StatsItems], [AmountVan], [StatsTax], [ItemNameEng], [MDCodeGroup5], [IteWeight], [ProviderID], [StatusSerialNo], [FavoritesItems], [TaxCode], [ReasonCode])
    VALUES (@ItemID, @MDCodeGroup, @MDCodeUnit, @ItemName, @FactoryNo, @OtherData, @Barcode, @Images, @BarcodeValue, @Location, @RequestQuantity, @RequestPoint, @ProfitSales, @ShowItemNoBar, @ShowItemNameBar, @NotIm, @MDCodeGroup1, @MDCodeGroup2, @MDCodeGroup3, @MDCodeGroup4, @TypeItems, @StatsItems, @AmountVan, @StatsTax, @ItemNameEng, @MDCodeGroup5, @IteWeight, @ProviderID, @StatusSerialNo, @FavoritesItems, @TaxCode, @ReasonCode)
GO
CREATE PROCEDURE [dbo].[Insert_MainDataBasic]
    @MDCode int,
    @MDCodeID int,
    @MBranchID int,
    @MName nvarchar(100),
    @MNotes nvarchar(max),
    @MFrmValue nvarchar(50),
    @MAccID nvarchar(50),
    @MNameEng nvarchar(100)
AS
    INSERT INTO [dbo].[MainData] ([MDCode], [MDCodeID], [MBranchID], [MName], [MNotes], [MFrmValue], [MAccID], [MNameEng])
    VALUES (@MDCode, @MDCodeID, @MBranchID, @MName, @MNotes, @MFrmValue, @MAccID, @MNameEng)
GO
CREATE PROCEDURE [dbo].[Insert_MoveGaid]
    @MoveID int,
    @MoveCode int,
    @BranchID int,
    @TimeGa nvarchar(50),
    @DateGr nvarchar(50),
    @MoveGaidType int,
    @Done bit,
    @DebitGaid decimal(18,4),
    @CreditGaid decimal(18,4),
    @FinancialID int,
    @DateHi nvarchar(50),
    @UserID int
AS
    INSERT INTO [dbo].[MoveGaid] ([MoveID], [MoveCode], [BranchID], [TimeGa], [DateGr], [MoveGaidType], [Done], [DebitGaid], [CreditGaid], [FinancialID], [DateHi], [UserID])
    VALUES (@MoveID, @MoveCode, @BranchID, @TimeGa, @DateGr, @MoveGaidType, @Done, @DebitGaid, @CreditGaid, @FinancialID, @DateHi, @UserID)
GO
CREATE PROCEDURE [dbo].[Insert_MoveGaidDetail]
    @MovementID int,
    @AccID nvarchar(50),
    @DocNo nvarchar(50),
    @DateGr nvarchar(50),
    @Details nvarchar(max),
    @DebitLocal decimal(18,4),
    @CreditLocal decimal(18,4),
    @GaneralType int,
    @DateHi nvarchar(50),
    @CostCenterID int
AS
    INSERT INTO [dbo].[MoveGaidDetails] ([MovementID], [AccID], [DocNo], [DateGr], [Details], [DebitLocal], [CreditLocal], [GaneralType], [DateHi], [CostCenterID])
    VALUES (@MovementID, @AccID, @DocNo, @DateGr, @Details, @DebitLocal, @CreditLocal, @GaneralType, @DateHi, @CostCenterID)
GO
CREATE PROCEDURE [dbo].[Insert_TreeAccount]
    @AccID nvarchar(50),
    @AccName nvarchar(100),
    @MainFinalAccount int,
    @MaxBalance decimal(18,4),
    @MainAccountNo nvarchar(50),
    @AccPeriod nvarchar(50),
    @MainOrSub int,
    @LevelAccount int,
    @JoinCostCenter bit,
    @AccNameEng nvarchar(100),
    @TaxNo nvarchar(50),
    @TypeCash int
AS
    INSERT INTO [dbo].[TreeAccount] ([AccID], [AccName], [MainFinalAccount], [MaxBalance], [MainAccountNo], [AccPeriod], [MainOrSub], [LevelAccount], [JoinCostCenter], [AccNameEng], [TaxNo], [TypeCash])
    VALUES (@AccID, @AccName, @MainFinalAccount, @MaxBalance, @MainAccountNo, @AccPeriod, @MainOrSub, @LevelAccount, @JoinCostCenter, @AccNameEng, @TaxNo, @TypeCash)
GO
CREATE PROCEDURE [dbo].[Insert_AccountBalance]
    @AccID nvarchar(50),
    @FinancialID int,
    @BranchID int,
    @StartDebit decimal(18,4),
    @StartCredit decimal(18,4),
    @BalanceDebit nvarchar(50),
    @BalanceCredit decimal(18,4),
    @MainAccountNo nvarchar(50),
    @VirualBalance decimal(18,4)
AS
    INSERT INTO [dbo].[AccountBalance] ([AccID], [FinancialID], [BranchID], [StartDebit], [StartCredit], [BalanceDebit], [BalanceCredit], [MainAccountNo], [VirualBalance])
    VALUES (@AccID, @FinancialID, @BranchID, @StartDebit, @StartCredit, @BalanceDebit, @BalanceCredit, @MainAccountNo, @VirualBalance)
GO
CREATE PROCEDURE [dbo].[Update_Branches]
    @BWCode int,
    @BwCodeID nvarchar(50),
    @BWAccID nvarchar(50),
    @BWBrWaName nvarchar(100),
    @BWPerson nvarchar(100),
    @BWPhone nvarchar(50),
    @BWFax nvarchar(50),
    @BWAddress nvarchar(250),
    @BWType int,
    @BWMobile nvarchar(50),
    @NotIm int,
    @BWImage varbinary(max),
    @BWVatNo nvarchar(50),
    @BWBrWaNameEng nvarchar(100),
    @BWIdnitityNo nvarchar(50),
    @BWStatus bit,
    @BWAddressEng nvarchar(250),
    @BWZip nvarchar(50),
    @BWIDistrict nvarchar(100),
    @BWBulidNo nvarchar(50),
    @BWExtraNo nvarchar(50),
    @CountryID int,
    @CityID int
AS
    UPDATE [dbo].[BranchsAndWarehouse] SET [BwCodeID]=@BwCodeID, [BWAccID]=@BWAccID, [BWBrWaName]=@BWBrWaName, [BWPerson]=@BWPerson, [BWPhone]=@BWPhone, [BWFax]=@BWFax, [BWAddress]=@BWAddress, [BWType]=@BWType, [BWMobile]=@BWMobile, [NotIm]=@NotIm, [BWImage]=@BWImage, [BWVatNo]=@BWVatNo, [BWBrWaNameEng]=@BWBrWaNameEng, [BWIdnitityNo]=@BWIdnitityNo, [BWStatus]=@BWStatus, [BWAddressEng]=@BWAddressEng, [BWZip]=@BWZip, [BWIDistrict]=@BWIDistrict, [BWBulidNo]=@BWBulidNo, [BWExtraNo]=@BWExtraNo, [CountryID]=@CountryID, [CityID]=@CityID
    WHERE [BWCode]=@BWCode
GO
CREATE PROCEDURE [dbo].[Update_Customers]
    @ProviderCustomerID int,
    @ProviderCustomerCode int,
    @BranchID int,
    @PCName nvarchar(100),
    @PCPerson nvarchar(100),
    @Phone nvarchar(50),
    @Fax nvarchar(50),
    @Mobile nvarchar(50),
    @PCAddress nvarchar(200),
    @CityID int,
    @PBox nvarchar(50),
    @Zip nvarchar(50),
    @EMail nvarchar(50),
    @AccID nvarchar(50),
    @DiscountPriceType int,
    @DiscountPriceValue float,
    @FrmValueCust int,
    @CountryID int,
    @SalemanID int,
    @GroupNo int,
    @Notes1 nvarchar(max),
    @Notes2 nvarchar(max),
    @BarcodeNo int,
    @TaxNo nvarchar(50),
    @PCType int,
    @Taxable bit,
    @PCNameEng nvarchar(100),
    @IdnitityNo nvarchar(50),
    @TypeIdnitityNo int,
    @PcStatus bit,
    @PeriodID int,
    @PCBulidNo nvarchar(50),
    @PCExtraNo nvarchar(50),
    @PCGroupVATNo nvarchar(50),
    @PCIDistrict nvarchar(100),
    @SpecialOffersID int
AS
    UPDATE [dbo].[ProviderCustomers] SET [ProviderCustomerCode]=@ProviderCustomerCode, [BranchID]=@BranchID, [PCName]=@PCName, [PCPerson]=@PCPerson, [Phone]=@Phone, [Fax]=@Fax, [Mobile]=@Mobile, [PCAddress]=@PCAddress, [CityID]=@CityID, [PBox]=@PBox, [Zip]=@Zip, [EMail]=@EMail, [AccID]=@AccID, [DiscountPriceType]=@DiscountPriceType, [DiscountPriceValue]=@DiscountPriceValue, [FrmValueCust]=@FrmValueCust, [CountryID]=@CountryID, [SalemanID]=@SalemanID, [GroupNo]=@GroupNo, [Notes1]=@Notes1, [Notes2]=@Notes2, [BarcodeNo]=@BarcodeNo, [TaxNo]=@TaxNo, [PCType]=@PCType, [Taxable]=@Taxable, [PCNameEng]=@PCNameEng, [IdnitityNo]=@IdnitityNo, [TypeIdnitityNo]=@TypeIdnitityNo, [PcStatus]=@PcStatus, [PeriodID]=@PeriodID, [PCBulidNo]=@PCBulidNo, [PCExtraNo]=@PCExtraNo, [PCGroupVATNo]=@PCGroupVATNo, [PCIDistrict]=@PCIDistrict, [SpecialOffersID]=@SpecialOffersID
    WHERE [ProviderCustomerID]=@ProviderCustomerID
GO
CREATE PROCEDURE [dbo].[Update_CustomersBranch]
    @ID int,
    @CustomerID int,
    @BranchID int,
    @PCName nvarchar(100),
    @PCPerson nvarchar(100),
    @Phone nvarchar(50),
    @Fax nvarchar(50),
    @Mobile nvarchar(50),
    @PCAddress nvarchar(200),
    @CityID int,
    @PBox nvarchar(50),
    @Zip nvarchar(50),
    @EMail nvarchar(50),
    @AccID nvarchar(50),
    @CountryID int,
    @SalemanID int,
    @TaxNo nvarchar(50)
AS
    UPDATE [dbo].[CustomersBranch] SET [CustomerID]=@CustomerID, [BranchID]=@BranchID, [PCName]=@PCName, [PCPerson]=@PCPerson, [Phone]=@Phone, [Fax]=@Fax, [Mobile]=@Mobile, [PCAddress]=@PCAddress, [CityID]=@CityID, [PBox]=@PBox, [Zip]=@Zip, [EMail]=@EMail, [AccID]=@AccID, [CountryID]=@CountryID, [SalemanID]=@SalemanID, [TaxNo]=@TaxNo
    WHERE [ID]=@ID
GO
CREATE PROCEDURE [dbo].[Update_Items]
    @ItemID nvarchar(50),
    @MDCodeGroup int,
    @MDCodeUnit int,
    @ItemName nvarchar(100),
    @FactoryNo nvarchar(50),
    @OtherData nvarchar(max),
    @Barcode nvarchar(max),
    @Images varbinary(max),
    @BarcodeValue int,
    @Location nvarchar(max),
    @RequestQuantity float,
    @RequestPoint float,
    @ProfitSales int,
    @ShowItemNoBar bit,
    @ShowItemNameBar bit,
    @NotIm int,
    @MDCodeGroup1 int,
    @MDCodeGroup2 int,
    @MDCodeGroup3 int,
    @MDCodeGroup4 int,
    @TypeItems int,
    @StatsItems int,
    @AmountVan decimal(18,4),
    @StatsTax int,
    @ItemNameEng nvarchar(100),
    @MDCodeGroup5 int,
    @IteWeight nvarchar(50),
    @ProviderID int,
    @StatusSerialNo bit,
    @FavoritesItems bit,
    @TaxCode nvarchar(50),
    @ReasonCode nvarchar(50)
AS
    UPDATE [dbo].[Items] SET [MDCodeGroup]=@MDCodeGroup, [MDCodeUnit]=@MDCodeUnit, [ItemName]=@ItemName, [FactoryNo]=@FactoryNo, [OtherData]=@OtherData, [Barcode]=@Barcode, [Images]=@Images, [BarcodeValue]=@BarcodeValue, [Location]=@Location, [RequestQuantity]=@RequestQuantity, [RequestPoint]=@RequestPoint, [ProfitSales]=@ProfitSales, [ShowItemNoBar]=@ShowItemNoBar, [ShowItemNameBar]=@ShowItemNameBar, [NotIm]=@NotIm, [MDCodeGroup1]=@MDCodeGroup1, [MDCodeGroup2]=@MDCodeGroup2, [MDCodeGroup3]=@MDCodeGroup3, [MDCodeGroup4]=@MDCodeGroup4, [TypeItems]=@TypeItems, [StatsItems]=@StatsItems, [AmountVan]=@AmountVan, [StatsTax]=@StatsTax, [ItemNameEng]=@ItemNameEng, [MDCodeGroup5]=@MDCodeGroup5, [IteWeight]=@IteWeight, [ProviderID]=@ProviderID, [StatusSerialNo]=@StatusSerialNo, [FavoritesItems]=@FavoritesItems, [TaxCode]=@TaxCode, [ReasonCode]=@ReasonCode
    WHERE [ItemID]=@ItemID
GO
CREATE PROCEDURE [dbo].[Update_MainDataBasic]
    @MDCode int,
    @MDCodeID int,
    @MBranchID int,
    @MName nvarchar(100),
    @MNotes nvarchar(max),
    @MFrmValue nvarchar(50),
    @MAccID nvarchar(50),
    @MNameEng nvarchar(100)
AS
    UPDATE [dbo].[MainData] SET [MDCodeID]=@MDCodeID, [MBranchID]=@MBranchID, [MName]=@MName, [MNotes]=@MNotes, [MFrmValue]=@MFrmValue, [MAccID]=@MAccID, [MNameEng]=@MNameEng
    WHERE [MDCode]=@MDCode
GO
CREATE PROCEDURE [dbo].[Update_TreeAccount]
    @AccID nvarchar(50),
    @AccName nvarchar(100),
    @MainFinalAccount int,
    @MaxBalance decimal(18,4),
    @MainAccountNo nvarchar(50),
    @AccPeriod nvarchar(50),
    @MainOrSub int,
    @LevelAccount int,
    @JoinCostCenter bit,
    @AccNameEng nvarchar(100),
    @TaxNo nvarchar(50),
    @TypeCash int
AS
    UPDATE [dbo].[TreeAccount] SET [AccName]=@AccName, [MainFinalAccount]=@MainFinalAccount, [MaxBalance]=@MaxBalance, [MainAccountNo]=@MainAccountNo, [AccPeriod]=@AccPeriod, [MainOrSub]=@MainOrSub, [LevelAccount]=@LevelAccount, [JoinCostCenter]=@JoinCostCenter, [AccNameEng]=@AccNameEng, [TaxNo]=@TaxNo, [TypeCash]=@TypeCash
    WHERE [AccID]=@AccID
GO
CREATE PROCEDURE [dbo].[Delete_AllInvioces]
    @InvoiceCode int
AS
    DELETE FROM [dbo].[AllInvoicesDetails] WHERE [InvoiceCode]=@InvoiceCode
    DELETE FROM [dbo].[AllInvoices] WHERE [InvoiceCode]=@InvoiceCode
GO
CREATE PROCEDURE [dbo].[Delete_MoveGaid]
    @MoveID int
AS
    DELETE FROM [dbo].[MoveGaidDetails] WHERE [MovementID]=@MoveID
    DELETE FROM [dbo].[MoveGaid] WHERE [MoveID]=@MoveID
GO
CREATE PROCEDURE [dbo].[Delete_MoveGaidDetail]
    @MoveID int,
    @DocNo nvarchar(50),
    @GT int
AS
    DELETE FROM [dbo].[MoveGaidDetails] WHERE [MovementID]=@MoveID AND [DocNo]=@DocNo AND [GaneralType]=@GT
GO
CREATE PROCEDURE [dbo].[Delete_Vouchaers]
    @VoucherID int
AS
    DELETE FROM [dbo].[AllVouchersDetails] WHERE [VoucherID]=@VoucherID
    DELETE FROM [dbo].[AllVouchers] WHERE [VoucherID]=@VoucherID
GO
CREATE PROCEDURE [dbo].[Delete_CardAcc]
    @AccID nvarchar(50),
    @FinancialID nvarchar(50)
AS
    DELETE FROM [dbo].[AccountBalance] WHERE [AccID]=@AccID AND [FinancialID]=@FinancialID
    DELETE FROM [dbo].[TreeAccount] WHERE [AccID]=@AccID
GO
CREATE PROCEDURE [dbo].[InventoryOfChecks]
    @DateFrom nvarchar(50),
    @BranchID int,
    @FileYearID int
AS
    SELECT v.[VoucherCode], v.[DateGr], v.[FromAccID], d.[ToAccID], d.[CheckNo], d.[CheckDate], d.[BankID], d.[VoucherAmount], d.[VoucherDescriptions]
    FROM [dbo].[AllVouchersDetails] d INNER JOIN [dbo].[AllVouchers] v ON v.[VoucherID]=d.[VoucherID]
    WHERE v.[BranchID]=@BranchID AND v.[FinancialID]=@FileYearID AND d.[CheckNo]<>'' AND d.[CheckDate]<=@DateFrom
GO
CREATE PROCEDURE [dbo].[LeaveMonthly]
    @BranchID int,
    @DateRes nvarchar(50),
    @DNo int,
    @DepID int
AS
    SELECT e.[EmployeeCode], e.[EmployeeNameA], e.[EmployeeNameE], e.[DepartmentID],
        (SELECT COUNT(*) FROM [dbo].[LeaveOrder] l WHERE l.[EmployeeCode]=e.[EmployeeCode] AND l.[LeaveStart] LIKE @DateRes + '%') AS [LeaveCount]
    FROM [dbo].[EmployeesDetails] e
    WHERE e.[BranchID]=@BranchID AND (@DepID=0 OR e.[DepartmentID]=@DepID)
GO
CREATE PROCEDURE [dbo].[AttendensEmpl]
    @Mont nvarchar(50),
    @DayMon int,
    @EmployeeCode nvarchar(50),
    @DateS nvarchar(50),
    @DateSH nvarchar(50),
    @L int,
    @PerN int
AS
    SELECT a.*
    FROM [dbo].[AttendanceEmployessAutomated] a
    WHERE a.[EmployeeCode]=@EmployeeCode
GO
CREATE FUNCTION [dbo].[GetSplit] (@Text nvarchar(max), @Part nvarchar(10))
RETURNS nvarchar(max)
AS
BEGIN
    DECLARE @At int
    SET @At = CHARINDEX('//', @Text)
    IF @At = 0
    BEGIN
        IF @Part = '0' RETURN ''
        RETURN @Text
    END
    IF @Part = '0' RETURN LTRIM(RTRIM(LEFT(@Text, @At - 1)))
    RETURN LTRIM(RTRIM(SUBSTRING(@Text, @At + 2, LEN(@Text))))
END
GO
CREATE FUNCTION [dbo].[DesInvoice] (@FrmValue int, @Lang int)
RETURNS nvarchar(255)
AS
BEGIN
    IF @Lang = 1 RETURN (SELECT TOP 1 MDDNameEng FROM MainDataDefault WHERE MDDFrmValue = 4 AND MDDValueNo = @FrmValue)
    RETURN (SELECT TOP 1 MDDName FROM MainDataDefault WHERE MDDFrmValue = 4 AND MDDValueNo = @FrmValue)
END
GO
CREATE FUNCTION [dbo].[QuantityIn0rOut] (@FrmValue int, @Qty float, @Out int)
RETURNS float
AS
BEGIN
    IF @FrmValue = 7
    BEGIN
        IF @Out = 0 AND @Qty > 0 RETURN @Qty
        IF @Out = 1 AND @Qty < 0 RETURN -@Qty
        RETURN 0
    END
    IF @Out = 0 AND @FrmValue IN (1, 3, 6, 10, 12, 24, 25, 26, 28) RETURN @Qty
    IF @Out = 1 AND @FrmValue IN (2, 4, 5, 9, 13, 23, 25, 26, 28) RETURN @Qty
    RETURN 0
END
GO
CREATE FUNCTION [dbo].[PayrollDes] (@EmployeeCode nvarchar(255), @PayDate nvarchar(50), @Other nvarchar(50), @Type int)
RETURNS decimal(18,4)
AS
BEGIN
    DECLARE @R decimal(18,4)
    DECLARE @Month nvarchar(7)
    SET @Month = LEFT(@PayDate, 7)
    SET @R = 0
    IF @Type = 1 SET @R = (SELECT TOP 1 BasicSalary FROM Contracts WHERE EmployeeCode = @EmployeeCode ORDER BY ContractID DESC)
    IF @Type = 2 SET @R = (SELECT TOP 1 HousingAllow FROM Contracts WHERE EmployeeCode = @EmployeeCode ORDER BY ContractID DESC)
    IF @Type = 3 SET @R = (SELECT TOP 1 TransAllow FROM Contracts WHERE EmployeeCode = @EmployeeCode ORDER BY ContractID DESC)
    IF @Type = 4 SET @R = (SELECT TOP 1 HealthInsurance FROM Contracts WHERE EmployeeCode = @EmployeeCode ORDER BY ContractID DESC)
    IF @Type = 5 SET @R = (SELECT TOP 1 OtherAllow FROM Contracts WHERE EmployeeCode = @EmployeeCode ORDER BY ContractID DESC)
    IF @Type = 6 SET @R = (SELECT SUM(BonusAmount) FROM BonusOrder WHERE EmployeeCode = @EmployeeCode AND LEFT(BonusOrderDate, 7) = @Month)
    IF @Type = 7 SET @R = (SELECT SUM(OverTimeAmount) FROM OverTimeOrder WHERE EmployeeCode = @EmployeeCode AND LEFT(OverTimeOrderDate, 7) = @Month)
    IF @Type = 8 SET @R = (SELECT SUM(TotalOverHourse) FROM OverTimeOrder WHERE EmployeeCode = @EmployeeCode AND LEFT(OverTimeOrderDate, 7) = @Month)
    IF @Type = 9 SET @R = (SELECT SUM(AbsenceAmount) FROM AbsenceOrder WHERE EmployeeCode = @EmployeeCode AND LEFT(AbsenceOrderStartDate, 7) = @Month)
    IF @Type = 10 SET @R = (SELECT SUM(CountAbsentNo) FROM AbsenceOrder WHERE EmployeeCode = @EmployeeCode AND LEFT(AbsenceOrderStartDate, 7) = @Month)
    IF @Type = 11 SET @R = (SELECT SUM(DeductionAmount) FROM DeductionOrder WHERE EmployeeCode = @EmployeeCode AND LEFT(DeductionOrderDate, 7) = @Month)
    IF @Type = 12 SET @R = (SELECT SUM(InstallmentAmount) FROM LoansDetails WHERE EmployeeCode = @EmployeeCode AND LEFT(MonthDate, 7) = @Month)
    IF @Type = 13 SET @R = (SELECT TOP 1 Net FROM Contracts WHERE EmployeeCode = @EmployeeCode ORDER BY ContractID DESC)
    IF @Type = 14 SET @R = (SELECT TOP 1 OpenBalance FROM PayRoll WHERE EmployeeCode = @EmployeeCode AND PayRollDate < @PayDate ORDER BY PayRollDate DESC)
    IF @Type = 15 SET @R = (SELECT TOP 1 SocialnsuranceAmount FROM Contracts WHERE EmployeeCode = @EmployeeCode ORDER BY ContractID DESC)
    RETURN ISNULL(@R, 0)
END
GO
