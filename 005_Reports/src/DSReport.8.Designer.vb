Option Strict Off
Option Explicit On

Partial Public Class DSReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ViewAllInvoice_InvoiceDetailsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewAllInvoice_InvoiceDetailsRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddViewAllInvoice_InvoiceDetailsRow( _
                    ByVal ID As Integer,  _
                    ByVal InvoiceCode As Integer,  _
                    ByVal ItemID As String,  _
                    ByVal UnitID As Integer,  _
                    ByVal WarehouseID As Integer,  _
                    ByVal Quantity As Double,  _
                    ByVal QuantityBouns As Double,  _
                    ByVal QuantityFull As Double,  _
                    ByVal Price As Decimal,  _
                    ByVal TotalDetails As Decimal,  _
                    ByVal DiscountDetails As Decimal,  _
                    ByVal NetDetails As Decimal,  _
                    ByVal CostPrice As Decimal,  _
                    ByVal QutationID As Integer,  _
                    ByVal FinancialID As Integer,  _
                    ByVal BranchID As Integer,  _
                    ByVal FrmValue As Integer,  _
                    ByVal PayType As Integer,  _
                    ByVal InvoiceID As String,  _
                    ByVal DateGr As String,  _
                    ByVal BranchName As String,  _
                    ByVal ItemName As String,  _
                    ByVal Unit As String,  _
                    ByVal SalName As String,  _
                    ByVal UserName As String,  _
                    ByVal TotalInv As Decimal,  _
                    ByVal DiscountInv As Decimal,  _
                    ByVal NetInv As Decimal,  _
                    ByVal Note As String,  _
                    ByVal BranchNameTo As String,  _
                    ByVal PriceID As Integer,  _
                    ByVal DateEnd As String,  _
                    ByVal DueDate As String,  _
                    ByVal ReturnInvoiceID As String,  _
                    ByVal UpdatePrice As Integer,  _
                    ByVal Warehouse As String,  _
                    ByVal PrCuID As Integer,  _
                    ByVal SalesManCode As Integer,  _
                    ByVal CostCenterID As Integer,  _
                    ByVal AccID As String,  _
                    ByVal PhoneSa As String,  _
                    ByVal MobileSa As String,  _
                    ByVal PhoneCu As String,  _
                    ByVal ProviderCustomerCode As Integer,  _
                    ByVal MDCodeGroup As Integer,  _
                    ByVal cashierName As String,  _
                    ByVal ComissCard As Double,  _
                    ByVal PointAmount As Decimal,  _
                    ByVal ChangeAmount As Decimal,  _
                    ByVal AccChangeID As String,  _
                    ByVal RemainAmount As Decimal,  _
                    ByVal PaymentAmount As Decimal,  _
                    ByVal CardNoCustomer As String,  _
                    ByVal AddressSales As String,  _
                    ByVal CheckDate As String,  _
                    ByVal CheckNo As String,  _
                    ByVal AmountVBank As Decimal,  _
                    ByVal AmountCash As Decimal,  _
                    ByVal RemainInv As Decimal,  _
                    ByVal PaymentInv As Decimal,  _
                    ByVal AccCheckID As String,  _
                    ByVal MobileCustomer As String,  _
                    ByVal AccCashID As String,  _
                    ByVal MobileSales As String,  _
                    ByVal NameSales As String,  _
                    ByVal TimeIN As String,  _
                    ByVal Transfer As Double,  _
                    ByVal NetInvFc As Double,  _
                    ByVal CurrencyID As Integer,  _
                    ByVal CurrencyName As String,  _
                    ByVal CurrencyCode As String,  _
                    ByVal CurrencyPart As String,  _
                    ByVal LocalOrForiegn As Integer,  _
                    ByVal AddressCustomer As String,  _
                    ByVal PCName As String,  _
                    ByVal PCAddress As String,  _
                    ByVal MobileCu As String,  _
                    ByVal OtherPrice As Decimal,  _
                    ByVal BWCode As Integer,  _
                    ByVal WarehouseTo As String,  _
                    ByVal PrintName As String,  _
                    ByVal OtherData As String,  _
                    ByVal NotesItem As String,  _
                    ByVal SerialNo As String,  _
                    ByVal ProductItem As String,  _
                    ByVal OfferItem As String,  _
                    ByVal TypeProduction As String,  _
                    ByVal QuantityAv As Double,  _
                    ByVal Amount As Double,  _
                    ByVal CopyNo As Integer,  _
                    ByVal OrderPurchase As Integer,  _
                    ByVal BookMark As Boolean,  _
                    ByVal CarID As Integer,  _
                    ByVal EmployeeNameA As String,  _
                    ByVal EmployeeNameE As String,  _
                    ByVal EmployeeCode As String,  _
                    ByVal Active As Integer,  _
                    ByVal StTypeNameE As String,  _
                    ByVal StTypeNameA As String,  _
                    ByVal Status As Integer,  _
                    ByVal DepartmentID As Integer,  _
                    ByVal LicenseDate As String,  _
                    ByVal PlantNo As String,  _
                    ByVal SturchNo As String,  _
                    ByVal TypeCar As String,  _
                    ByVal ColorCar As String,  _
                    ByVal ModelCar As Integer,  _
                    ByVal Owner As String,  _
                    ByVal EndFDate As String,  _
                    ByVal StratIDate As String,  _
                    ByVal StratFDate As String,  _
                    ByVal EndIDate As String,  _
                    ByVal InsCompany As String,  _
                    ByVal InsAmount As Double,  _
                    ByVal DateHi As String,  _
                    ByVal BranchCustomer As String,  _
                    ByVal BranchMobile As String,  _
                    ByVal BranchAddress As String,  _
                    ByVal BranchPhone As String,  _
                    ByVal CustomerID As Integer,  _
                    ByVal ProvInvNo As String,  _
                    ByVal ProvInvDate As String,  _
                    ByVal AccNameStock As String,  _
                    ByVal BonusPercent As Decimal,  _
                    ByVal TypeReturn As Integer,  _
                    ByVal TypeOrderPos As Integer,  _
                    ByVal TablePosNo As Integer,  _
                    ByVal OrderPosNo As Integer,  _
                    ByVal PointActive As Integer,  _
                    ByVal DeliveryID As Integer,  _
                    ByVal PostionID As Integer,  _
                    ByVal PerTaxAmount As Double,  _
                    ByVal TaxAmount As Decimal,  _
                    ByVal BookingID As Integer,  _
                    ByVal TimeDelivery As String,  _
                    ByVal DateDelivery As String,  _
                    ByVal TaxDetails As Decimal,  _
                    ByVal TaxPerItem As Double,  _
                    ByVal AmountVan As Decimal,  _
                    ByVal RoundAmount As Double,  _
                    ByVal BranchTax As String,  _
                    ByVal TaxNo As String,  _
                    ByVal BookingAmount As Double,  _
                    ByVal PCType As Integer,  _
                    ByVal PrintName1 As String,  _
                    ByVal ItemNameSp As String,  _
                    ByVal ItemSpID As String,  _
                    ByVal UnitSpID As Integer,  _
                    ByVal QuantitySpFull As Double,  _
                    ByVal ComisEmp As Double,  _
                    ByVal BatchNo As String,  _
                    ByVal EmployeeID As String,  _
                    ByVal UnitEng As String,  _
                    ByVal cashierNameEng As String,  _
                    ByVal ItemNameEng As String,  _
                    ByVal ItemNameSpEng As String,  _
                    ByVal WarehouseEng As String,  _
                    ByVal PCNameEng As String,  _
                    ByVal SalNameEng As String,  _
                    ByVal BranchNameToEng As String,  _
                    ByVal WarehouseToEng As String,  _
                    ByVal BWAccID As String,  _
                    ByVal SalesmanAccID As String,  _
                    ByVal HisWarhouse As Integer,  _
                    ByVal MDCodeGroup1 As Integer,  _
                    ByVal MDCodeGroup2 As Integer,  _
                    ByVal MDCodeGroup3 As Integer,  _
                    ByVal MDCodeGroup4 As Integer,  _
                    ByVal MDCodeGroup5 As Integer,  _
                    ByVal StatsTax As Integer,  _
                    ByVal SpecialNo As Integer,  _
                    ByVal SpeciaQty As Double,  _
                    ByVal SpeciaPrice As Decimal,  _
                    ByVal SpeciaState As String,  _
                    ByVal CostCenter As String,  _
                    ByVal CostCenterEng As String,  _
                    ByVal AccNameStockEng As String,  _
                    ByVal UserID As Integer,  _
                    ByVal BankCardTypeID As Integer,  _
                    ByVal QrCode() As Byte,  _
                    ByVal BranchCode As Integer,  _
                    ByVal InvNo As String,  _
                    ByVal WaybillNo As String,  _
                    ByVal PCTaxNo As String,  _
                    ByVal CustPoint As Decimal,  _
                    ByVal PreparationID As Integer,  _
                    ByVal BWImageStamp() As Byte,  _
                    ByVal BWBrWaNameEng As String,  _
                    ByVal RInvNo As String,  _
                    ByVal InvoiceID1 As Integer,  _
                    ByVal ReturnInvoiceID1 As Integer,  _
                    ByVal TypeItems As Integer,  _
                    ByVal ContractNo As String,  _
                    ByVal ReferenceNo As String,  _
                    ByVal SupplyInDate As String,  _
                    ByVal PCIDistrict As String,  _
                    ByVal PCGroupVATNo As String,  _
                    ByVal PCExtraNo As String,  _
                    ByVal PCBulidNo As String,  _
                    ByVal IdnitityNo As String,  _
                    ByVal TypeIdnitityNo As Integer,  _
                    ByVal PcStatus As Boolean,  _
                    ByVal PeriodID As Integer,  _
                    ByVal PBox As String,  _
                    ByVal Zip As String,  _
                    ByVal CityNameArb As String,  _
                    ByVal CityNameEng As String,  _
                    ByVal CConNameArb As String,  _
                    ByVal CConNameEng As String,  _
                    ByVal TaxCode As String,  _
                    ByVal SupplyItemDate As String,  _
                    ByVal ContractDetails As String,  _
                    ByVal EmailCustomer As String,  _
                    ByVal IdentNoCustomer As String,  _
                    ByVal CustomerBranchID As Integer,  _
                    ByVal CurrencyNameEng As String,  _
                    ByVal CurrencyCodeEng As String,  _
                    ByVal CurrencyPartEng As String,  _
                    ByVal CaNameArb As String,  _
                    ByVal CaNameEng As String,  _
                    ByVal CaMobile As String,  _
                    ByVal CaAddress As String,  _
                    ByVal CarrierGoodID As Integer,  _
                    ByVal TaxExempReasonID As Integer,  _
                    ByVal ItemTaxCode As String,  _
                    ByVal InvoiceTypeTax As String) As ViewAllInvoice_InvoiceDetailsRow
            Dim rowViewAllInvoice_InvoiceDetailsRow As ViewAllInvoice_InvoiceDetailsRow = CType(Me.NewRow,ViewAllInvoice_InvoiceDetailsRow)
            Dim columnValuesArray() As Object = New Object() {ID, InvoiceCode, ItemID, UnitID, WarehouseID, Quantity, QuantityBouns, QuantityFull, Price, TotalDetails, DiscountDetails, NetDetails, CostPrice, QutationID, FinancialID, BranchID, FrmValue, PayType, InvoiceID, DateGr, BranchName, ItemName, Unit, SalName, UserName, TotalInv, DiscountInv, NetInv, Note, BranchNameTo, PriceID, DateEnd, DueDate, ReturnInvoiceID, UpdatePrice, Warehouse, PrCuID, SalesManCode, CostCenterID, AccID, PhoneSa, MobileSa, PhoneCu, ProviderCustomerCode, MDCodeGroup, cashierName, ComissCard, PointAmount, ChangeAmount, AccChangeID, RemainAmount, PaymentAmount, CardNoCustomer, AddressSales, CheckDate, CheckNo, AmountVBank, AmountCash, RemainInv, PaymentInv, AccCheckID, MobileCustomer, AccCashID, MobileSales, NameSales, TimeIN, Transfer, NetInvFc, CurrencyID, CurrencyName, CurrencyCode, CurrencyPart, LocalOrForiegn, AddressCustomer, PCName, PCAddress, MobileCu, OtherPrice, BWCode, WarehouseTo, PrintName, OtherData, NotesItem, SerialNo, ProductItem, OfferItem, TypeProduction, QuantityAv, Amount, CopyNo, OrderPurchase, BookMark, CarID, EmployeeNameA, EmployeeNameE, EmployeeCode, Active, StTypeNameE, StTypeNameA, Status, DepartmentID, LicenseDate, PlantNo, SturchNo, TypeCar, ColorCar, ModelCar, Owner, EndFDate, StratIDate, StratFDate, EndIDate, InsCompany, InsAmount, DateHi, BranchCustomer, BranchMobile, BranchAddress, BranchPhone, CustomerID, ProvInvNo, ProvInvDate, AccNameStock, BonusPercent, TypeReturn, TypeOrderPos, TablePosNo, OrderPosNo, PointActive, DeliveryID, PostionID, PerTaxAmount, TaxAmount, BookingID, TimeDelivery, DateDelivery, TaxDetails, TaxPerItem, AmountVan, RoundAmount, BranchTax, TaxNo, BookingAmount, PCType, PrintName1, ItemNameSp, ItemSpID, UnitSpID, QuantitySpFull, ComisEmp, BatchNo, EmployeeID, UnitEng, cashierNameEng, ItemNameEng, ItemNameSpEng, WarehouseEng, PCNameEng, SalNameEng, BranchNameToEng, WarehouseToEng, BWAccID, SalesmanAccID, HisWarhouse, MDCodeGroup1, MDCodeGroup2, MDCodeGroup3, MDCodeGroup4, MDCodeGroup5, StatsTax, SpecialNo, SpeciaQty, SpeciaPrice, SpeciaState, CostCenter, CostCenterEng, AccNameStockEng, UserID, BankCardTypeID, QrCode, BranchCode, InvNo, WaybillNo, PCTaxNo, CustPoint, PreparationID, BWImageStamp, BWBrWaNameEng, RInvNo, InvoiceID1, ReturnInvoiceID1, TypeItems, ContractNo, ReferenceNo, SupplyInDate, PCIDistrict, PCGroupVATNo, PCExtraNo, PCBulidNo, IdnitityNo, TypeIdnitityNo, PcStatus, PeriodID, PBox, Zip, CityNameArb, CityNameEng, CConNameArb, CConNameEng, TaxCode, SupplyItemDate, ContractDetails, EmailCustomer, IdentNoCustomer, CustomerBranchID, CurrencyNameEng, CurrencyCodeEng, CurrencyPartEng, CaNameArb, CaNameEng, CaMobile, CaAddress, CarrierGoodID, TaxExempReasonID, ItemTaxCode, InvoiceTypeTax}
            rowViewAllInvoice_InvoiceDetailsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowViewAllInvoice_InvoiceDetailsRow)
            Return rowViewAllInvoice_InvoiceDetailsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ViewAllInvoice_InvoiceDetailsDataTable = CType(MyBase.Clone,ViewAllInvoice_InvoiceDetailsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ViewAllInvoice_InvoiceDetailsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnInvoiceCode = MyBase.Columns("InvoiceCode")
            Me.columnItemID = MyBase.Columns("ItemID")
            Me.columnUnitID = MyBase.Columns("UnitID")
            Me.columnWarehouseID = MyBase.Columns("WarehouseID")
            Me.columnQuantity = MyBase.Columns("Quantity")
            Me.columnQuantityBouns = MyBase.Columns("QuantityBouns")
            Me.columnQuantityFull = MyBase.Columns("QuantityFull")
            Me.columnPrice = MyBase.Columns("Price")
            Me.columnTotalDetails = MyBase.Columns("TotalDetails")
            Me.columnDiscountDetails = MyBase.Columns("DiscountDetails")
            Me.columnNetDetails = MyBase.Columns("NetDetails")
            Me.columnCostPrice = MyBase.Columns("CostPrice")
            Me.columnQutationID = MyBase.Columns("QutationID")
            Me.columnFinancialID = MyBase.Columns("FinancialID")
            Me.columnBranchID = MyBase.Columns("BranchID")
            Me.columnFrmValue = MyBase.Columns("FrmValue")
            Me.columnPayType = MyBase.Columns("PayType")
            Me.columnInvoiceID = MyBase.Columns("InvoiceID")
            Me.columnDateGr = MyBase.Columns("DateGr")
            Me.columnBranchName = MyBase.Columns("BranchName")
            Me.columnItemName = MyBase.Columns("ItemName")
            Me.columnUnit = MyBase.Columns("Unit")
            Me.columnSalName = MyBase.Columns("SalName")
            Me.columnUserName = MyBase.Columns("UserName")
            Me.columnTotalInv = MyBase.Columns("TotalInv")
            Me.columnDiscountInv = MyBase.Columns("DiscountInv")
            Me.columnNetInv = MyBase.Columns("NetInv")
            Me.columnNote = MyBase.Columns("Note")
            Me.columnBranchNameTo = MyBase.Columns("BranchNameTo")
            Me.columnPriceID = MyBase.Columns("PriceID")
            Me.columnDateEnd = MyBase.Columns("DateEnd")
            Me.columnDueDate = MyBase.Columns("DueDate")
            Me.columnReturnInvoiceID = MyBase.Columns("ReturnInvoiceID")
            Me.columnUpdatePrice = MyBase.Columns("UpdatePrice")
            Me.columnWarehouse = MyBase.Columns("Warehouse")
            Me.columnPrCuID = MyBase.Columns("PrCuID")
            Me.columnSalesManCode = MyBase.Columns("SalesManCode")
            Me.columnCostCenterID = MyBase.Columns("CostCenterID")
            Me.columnAccID = MyBase.Columns("AccID")
            Me.columnPhoneSa = MyBase.Columns("PhoneSa")
            Me.columnMobileSa = MyBase.Columns("MobileSa")
            Me.columnPhoneCu = MyBase.Columns("PhoneCu")
            Me.columnProviderCustomerCode = MyBase.Columns("ProviderCustomerCode")
            Me.columnMDCodeGroup = MyBase.Columns("MDCodeGroup")
            Me.columncashierName = MyBase.Columns("cashierName")
            Me.columnComissCard = MyBase.Columns("ComissCard")
            Me.columnPointAmount = MyBase.Columns("PointAmount")
            Me.columnChangeAmount = MyBase.Columns("ChangeAmount")
            Me.columnAccChangeID = MyBase.Columns("AccChangeID")
            Me.columnRemainAmount = MyBase.Columns("RemainAmount")
            Me.columnPaymentAmount = MyBase.Columns("PaymentAmount")
            Me.columnCardNoCustomer = MyBase.Columns("CardNoCustomer")
            Me.columnAddressSales = MyBase.Columns("AddressSales")
            Me.columnCheckDate = MyBase.Columns("CheckDate")
            Me.columnCheckNo = MyBase.Columns("CheckNo")
            Me.columnAmountVBank = MyBase.Columns("AmountVBank")
            Me.columnAmountCash = MyBase.Columns("AmountCash")
            Me.columnRemainInv = MyBase.Columns("RemainInv")
            Me.columnPaymentInv = MyBase.Columns("PaymentInv")
            Me.columnAccCheckID = MyBase.Columns("AccCheckID")
            Me.columnMobileCustomer = MyBase.Columns("MobileCustomer")
            Me.columnAccCashID = MyBase.Columns("AccCashID")
            Me.columnMobileSales = MyBase.Columns("MobileSales")
            Me.columnNameSales = MyBase.Columns("NameSales")
            Me.columnTimeIN = MyBase.Columns("TimeIN")
            Me.columnTransfer = MyBase.Columns("Transfer")
            Me.columnNetInvFc = MyBase.Columns("NetInvFc")
            Me.columnCurrencyID = MyBase.Columns("CurrencyID")
            Me.columnCurrencyName = MyBase.Columns("CurrencyName")
            Me.columnCurrencyCode = MyBase.Columns("CurrencyCode")
            Me.columnCurrencyPart = MyBase.Columns("CurrencyPart")
            Me.columnLocalOrForiegn = MyBase.Columns("LocalOrForiegn")
            Me.columnAddressCustomer = MyBase.Columns("AddressCustomer")
            Me.columnPCName = MyBase.Columns("PCName")
            Me.columnPCAddress = MyBase.Columns("PCAddress")
            Me.columnMobileCu = MyBase.Columns("MobileCu")
            Me.columnOtherPrice = MyBase.Columns("OtherPrice")
            Me.columnBWCode = MyBase.Columns("BWCode")
            Me.columnWarehouseTo = MyBase.Columns("WarehouseTo")
            Me.columnPrintName = MyBase.Columns("PrintName")
            Me.columnOtherData = MyBase.Columns("OtherData")
            Me.columnNotesItem = MyBase.Columns("NotesItem")
            Me.columnSerialNo = MyBase.Columns("SerialNo")
            Me.columnProductItem = MyBase.Columns("ProductItem")
            Me.columnOfferItem = MyBase.Columns("OfferItem")
            Me.columnTypeProduction = MyBase.Columns("TypeProduction")
            Me.columnQuantityAv = MyBase.Columns("QuantityAv")
            Me.columnAmount = MyBase.Columns("Amount")
            Me.columnCopyNo = MyBase.Columns("CopyNo")
            Me.columnOrderPurchase = MyBase.Columns("OrderPurchase")
            Me.columnBookMark = MyBase.Columns("BookMark")
            Me.columnCarID = MyBase.Columns("CarID")
            Me.columnEmployeeNameA = MyBase.Columns("EmployeeNameA")
            Me.columnEmployeeNameE = MyBase.Columns("EmployeeNameE")
            Me.columnEmployeeCode = MyBase.Columns("EmployeeCode")
            Me.columnActive = MyBase.Columns("Active")
            Me.columnStTypeNameE = MyBase.Columns("StTypeNameE")
            Me.columnStTypeNameA = MyBase.Columns("StTypeNameA")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnDepartmentID = MyBase.Columns("DepartmentID")
            Me.columnLicenseDate = MyBase.Columns("LicenseDate")
            Me.columnPlantNo = MyBase.Columns("PlantNo")
            Me.columnSturchNo = MyBase.Columns("SturchNo")
            Me.columnTypeCar = MyBase.Columns("TypeCar")
            Me.columnColorCar = MyBase.Columns("ColorCar")
            Me.columnModelCar = MyBase.Columns("ModelCar")
            Me.columnOwner = MyBase.Columns("Owner")
            Me.columnEndFDate = MyBase.Columns("EndFDate")
            Me.columnStratIDate = MyBase.Columns("StratIDate")
            Me.columnStratFDate = MyBase.Columns("StratFDate")
            Me.columnEndIDate = MyBase.Columns("EndIDate")
            Me.columnInsCompany = MyBase.Columns("InsCompany")
            Me.columnInsAmount = MyBase.Columns("InsAmount")
            Me.columnDateHi = MyBase.Columns("DateHi")
            Me.columnBranchCustomer = MyBase.Columns("BranchCustomer")
            Me.columnBranchMobile = MyBase.Columns("BranchMobile")
            Me.columnBranchAddress = MyBase.Columns("BranchAddress")
            Me.columnBranchPhone = MyBase.Columns("BranchPhone")
            Me.columnCustomerID = MyBase.Columns("CustomerID")
            Me.columnProvInvNo = MyBase.Columns("ProvInvNo")
            Me.columnProvInvDate = MyBase.Columns("ProvInvDate")
            Me.columnAccNameStock = MyBase.Columns("AccNameStock")
            Me.columnBonusPercent = MyBase.Columns("BonusPercent")
            Me.columnTypeReturn = MyBase.Columns("TypeReturn")
            Me.columnTypeOrderPos = MyBase.Columns("TypeOrderPos")
            Me.columnTablePosNo = MyBase.Columns("TablePosNo")
            Me.columnOrderPosNo = MyBase.Columns("OrderPosNo")
            Me.columnPointActive = MyBase.Columns("PointActive")
            Me.columnDeliveryID = MyBase.Columns("DeliveryID")
            Me.columnPostionID = MyBase.Columns("PostionID")
            Me.columnPerTaxAmount = MyBase.Columns("PerTaxAmount")
            Me.columnTaxAmount = MyBase.Columns("TaxAmount")
            Me.columnBookingID = MyBase.Columns("BookingID")
            Me.columnTimeDelivery = MyBase.Columns("TimeDelivery")
            Me.columnDateDelivery = MyBase.Columns("DateDelivery")
            Me.columnTaxDetails = MyBase.Columns("TaxDetails")
            Me.columnTaxPerItem = MyBase.Columns("TaxPerItem")
            Me.columnAmountVan = MyBase.Columns("AmountVan")
            Me.columnRoundAmount = MyBase.Columns("RoundAmount")
            Me.columnBranchTax = MyBase.Columns("BranchTax")
            Me.columnTaxNo = MyBase.Columns("TaxNo")
            Me.columnBookingAmount = MyBase.Columns("BookingAmount")
            Me.columnPCType = MyBase.Columns("PCType")
            Me.columnPrintName1 = MyBase.Columns("PrintName1")
            Me.columnItemNameSp = MyBase.Columns("ItemNameSp")
            Me.columnItemSpID = MyBase.Columns("ItemSpID")
            Me.columnUnitSpID = MyBase.Columns("UnitSpID")
            Me.columnQuantitySpFull = MyBase.Columns("QuantitySpFull")
            Me.columnComisEmp = MyBase.Columns("ComisEmp")
            Me.columnBatchNo = MyBase.Columns("BatchNo")
            Me.columnEmployeeID = MyBase.Columns("EmployeeID")
            Me.columnUnitEng = MyBase.Columns("UnitEng")
            Me.columncashierNameEng = MyBase.Columns("cashierNameEng")
            Me.columnItemNameEng = MyBase.Columns("ItemNameEng")
            Me.columnItemNameSpEng = MyBase.Columns("ItemNameSpEng")
            Me.columnWarehouseEng = MyBase.Columns("WarehouseEng")
            Me.columnPCNameEng = MyBase.Columns("PCNameEng")
            Me.columnSalNameEng = MyBase.Columns("SalNameEng")
            Me.columnBranchNameToEng = MyBase.Columns("BranchNameToEng")
            Me.columnWarehouseToEng = MyBase.Columns("WarehouseToEng")
            Me.columnBWAccID = MyBase.Columns("BWAccID")
            Me.columnSalesmanAccID = MyBase.Columns("SalesmanAccID")
            Me.columnHisWarhouse = MyBase.Columns("HisWarhouse")
            Me.columnMDCodeGroup1 = MyBase.Columns("MDCodeGroup1")
            Me.columnMDCodeGroup2 = MyBase.Columns("MDCodeGroup2")
            Me.columnMDCodeGroup3 = MyBase.Columns("MDCodeGroup3")
            Me.columnMDCodeGroup4 = MyBase.Columns("MDCodeGroup4")
            Me.columnMDCodeGroup5 = MyBase.Columns("MDCodeGroup5")
            Me.columnStatsTax = MyBase.Columns("StatsTax")
            Me.columnSpecialNo = MyBase.Columns("SpecialNo")
            Me.columnSpeciaQty = MyBase.Columns("SpeciaQty")
            Me.columnSpeciaPrice = MyBase.Columns("SpeciaPrice")
            Me.columnSpeciaState = MyBase.Columns("SpeciaState")
            Me.columnCostCenter = MyBase.Columns("CostCenter")
            Me.columnCostCenterEng = MyBase.Columns("CostCenterEng")
            Me.columnAccNameStockEng = MyBase.Columns("AccNameStockEng")
            Me.columnUserID = MyBase.Columns("UserID")
            Me.columnBankCardTypeID = MyBase.Columns("BankCardTypeID")
            Me.columnQrCode = MyBase.Columns("QrCode")
            Me.columnBranchCode = MyBase.Columns("BranchCode")
            Me.columnInvNo = MyBase.Columns("InvNo")
            Me.columnWaybillNo = MyBase.Columns("WaybillNo")
            Me.columnPCTaxNo = MyBase.Columns("PCTaxNo")
            Me.columnCustPoint = MyBase.Columns("CustPoint")
            Me.columnPreparationID = MyBase.Columns("PreparationID")
            Me.columnBWImageStamp = MyBase.Columns("BWImageStamp")
            Me.columnBWBrWaNameEng = MyBase.Columns("BWBrWaNameEng")
            Me.columnRInvNo = MyBase.Columns("RInvNo")
            Me.columnInvoiceID1 = MyBase.Columns("InvoiceID1")
            Me.columnReturnInvoiceID1 = MyBase.Columns("ReturnInvoiceID1")
            Me.columnTypeItems = MyBase.Columns("TypeItems")
            Me.columnContractNo = MyBase.Columns("ContractNo")
            Me.columnReferenceNo = MyBase.Columns("ReferenceNo")
            Me.columnSupplyInDate = MyBase.Columns("SupplyInDate")
            Me.columnPCIDistrict = MyBase.Columns("PCIDistrict")
            Me.columnPCGroupVATNo = MyBase.Columns("PCGroupVATNo")
            Me.columnPCExtraNo = MyBase.Columns("PCExtraNo")
            Me.columnPCBulidNo = MyBase.Columns("PCBulidNo")
            Me.columnIdnitityNo = MyBase.Columns("IdnitityNo")
            Me.columnTypeIdnitityNo = MyBase.Columns("TypeIdnitityNo")
            Me.columnPcStatus = MyBase.Columns("PcStatus")
            Me.columnPeriodID = MyBase.Columns("PeriodID")
            Me.columnPBox = MyBase.Columns("PBox")
            Me.columnZip = MyBase.Columns("Zip")
            Me.columnCityNameArb = MyBase.Columns("CityNameArb")
            Me.columnCityNameEng = MyBase.Columns("CityNameEng")
            Me.columnCConNameArb = MyBase.Columns("CConNameArb")
            Me.columnCConNameEng = MyBase.Columns("CConNameEng")
            Me.columnTaxCode = MyBase.Columns("TaxCode")
            Me.columnSupplyItemDate = MyBase.Columns("SupplyItemDate")
            Me.columnContractDetails = MyBase.Columns("ContractDetails")
            Me.columnEmailCustomer = MyBase.Columns("EmailCustomer")
            Me.columnIdentNoCustomer = MyBase.Columns("IdentNoCustomer")
            Me.columnCustomerBranchID = MyBase.Columns("CustomerBranchID")
            Me.columnCurrencyNameEng = MyBase.Columns("CurrencyNameEng")
            Me.columnCurrencyCodeEng = MyBase.Columns("CurrencyCodeEng")
            Me.columnCurrencyPartEng = MyBase.Columns("CurrencyPartEng")
            Me.columnCaNameArb = MyBase.Columns("CaNameArb")
            Me.columnCaNameEng = MyBase.Columns("CaNameEng")
            Me.columnCaMobile = MyBase.Columns("CaMobile")
            Me.columnCaAddress = MyBase.Columns("CaAddress")
            Me.columnCarrierGoodID = MyBase.Columns("CarrierGoodID")
            Me.columnTaxExempReasonID = MyBase.Columns("TaxExempReasonID")
            Me.columnItemTaxCode = MyBase.Columns("ItemTaxCode")
            Me.columnInvoiceTypeTax = MyBase.Columns("InvoiceTypeTax")
        End Sub
        
    End Class
    
End Class
