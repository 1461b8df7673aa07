Partial Public Class DSReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ViewAllInvoice_InvoiceDetailsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewAllInvoice_InvoiceDetailsRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnInvoiceCode = New Global.System.Data.DataColumn("InvoiceCode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceCode)
            Me.columnItemID = New Global.System.Data.DataColumn("ItemID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemID)
            Me.columnUnitID = New Global.System.Data.DataColumn("UnitID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitID)
            Me.columnWarehouseID = New Global.System.Data.DataColumn("WarehouseID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWarehouseID)
            Me.columnQuantity = New Global.System.Data.DataColumn("Quantity", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantity)
            Me.columnQuantityBouns = New Global.System.Data.DataColumn("QuantityBouns", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantityBouns)
            Me.columnQuantityFull = New Global.System.Data.DataColumn("QuantityFull", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantityFull)
            Me.columnPrice = New Global.System.Data.DataColumn("Price", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrice)
            Me.columnTotalDetails = New Global.System.Data.DataColumn("TotalDetails", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalDetails)
            Me.columnDiscountDetails = New Global.System.Data.DataColumn("DiscountDetails", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiscountDetails)
            Me.columnNetDetails = New Global.System.Data.DataColumn("NetDetails", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetDetails)
            Me.columnCostPrice = New Global.System.Data.DataColumn("CostPrice", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostPrice)
            Me.columnQutationID = New Global.System.Data.DataColumn("QutationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQutationID)
            Me.columnFinancialID = New Global.System.Data.DataColumn("FinancialID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFinancialID)
            Me.columnBranchID = New Global.System.Data.DataColumn("BranchID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranchID)
            Me.columnFrmValue = New Global.System.Data.DataColumn("FrmValue", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFrmValue)
            Me.columnPayType = New Global.System.Data.DataColumn("PayType", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPayType)
            Me.columnInvoiceID = New Global.System.Data.DataColumn("InvoiceID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceID)
            Me.columnDateGr = New Global.System.Data.DataColumn("DateGr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateGr)
            Me.columnBranchName = New Global.System.Data.DataColumn("BranchName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranchName)
            Me.columnItemName = New Global.System.Data.DataColumn("ItemName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemName)
            Me.columnUnit = New Global.System.Data.DataColumn("Unit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnit)
            Me.columnSalName = New Global.System.Data.DataColumn("SalName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalName)
            Me.columnUserName = New Global.System.Data.DataColumn("UserName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserName)
            Me.columnTotalInv = New Global.System.Data.DataColumn("TotalInv", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalInv)
            Me.columnDiscountInv = New Global.System.Data.DataColumn("DiscountInv", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiscountInv)
            Me.columnNetInv = New Global.System.Data.DataColumn("NetInv", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetInv)
            Me.columnNote = New Global.System.Data.DataColumn("Note", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNote)
            Me.columnBranchNameTo = New Global.System.Data.DataColumn("BranchNameTo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranchNameTo)
            Me.columnPriceID = New Global.System.Data.DataColumn("PriceID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPriceID)
            Me.columnDateEnd = New Global.System.Data.DataColumn("DateEnd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateEnd)
            Me.columnDueDate = New Global.System.Data.DataColumn("DueDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDueDate)
            Me.columnReturnInvoiceID = New Global.System.Data.DataColumn("ReturnInvoiceID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReturnInvoiceID)
            Me.columnUpdatePrice = New Global.System.Data.DataColumn("UpdatePrice", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdatePrice)
            Me.columnWarehouse = New Global.System.Data.DataColumn("Warehouse", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWarehouse)
            Me.columnPrCuID = New Global.System.Data.DataColumn("PrCuID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrCuID)
            Me.columnSalesManCode = New Global.System.Data.DataColumn("SalesManCode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesManCode)
            Me.columnCostCenterID = New Global.System.Data.DataColumn("CostCenterID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostCenterID)
            Me.columnAccID = New Global.System.Data.DataColumn("AccID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccID)
            Me.columnPhoneSa = New Global.System.Data.DataColumn("PhoneSa", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhoneSa)
            Me.columnMobileSa = New Global.System.Data.DataColumn("MobileSa", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMobileSa)
            Me.columnPhoneCu = New Global.System.Data.DataColumn("PhoneCu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhoneCu)
            Me.columnProviderCustomerCode = New Global.System.Data.DataColumn("ProviderCustomerCode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProviderCustomerCode)
            Me.columnMDCodeGroup = New Global.System.Data.DataColumn("MDCodeGroup", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMDCodeGroup)
            Me.columncashierName = New Global.System.Data.DataColumn("cashierName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncashierName)
            Me.columnComissCard = New Global.System.Data.DataColumn("ComissCard", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComissCard)
            Me.columnPointAmount = New Global.System.Data.DataColumn("PointAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPointAmount)
            Me.columnChangeAmount = New Global.System.Data.DataColumn("ChangeAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChangeAmount)
            Me.columnAccChangeID = New Global.System.Data.DataColumn("AccChangeID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccChangeID)
            Me.columnRemainAmount = New Global.System.Data.DataColumn("RemainAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemainAmount)
            Me.columnPaymentAmount = New Global.System.Data.DataColumn("PaymentAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentAmount)
            Me.columnCardNoCustomer = New Global.System.Data.DataColumn("CardNoCustomer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCardNoCustomer)
            Me.columnAddressSales = New Global.System.Data.DataColumn("AddressSales", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressSales)
            Me.columnCheckDate = New Global.System.Data.DataColumn("CheckDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCheckDate)
            Me.columnCheckNo = New Global.System.Data.DataColumn("CheckNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCheckNo)
            Me.columnAmountVBank = New Global.System.Data.DataColumn("AmountVBank", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmountVBank)
            Me.columnAmountCash = New Global.System.Data.DataColumn("AmountCash", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmountCash)
            Me.columnRemainInv = New Global.System.Data.DataColumn("RemainInv", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemainInv)
            Me.columnPaymentInv = New Global.System.Data.DataColumn("PaymentInv", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentInv)
            Me.columnAccCheckID = New Global.System.Data.DataColumn("AccCheckID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccCheckID)
            Me.columnMobileCustomer = New Global.System.Data.DataColumn("MobileCustomer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMobileCustomer)
            Me.columnAccCashID = New Global.System.Data.DataColumn("AccCashID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccCashID)
            Me.columnMobileSales = New Global.System.Data.DataColumn("MobileSales", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMobileSales)
            Me.columnNameSales = New Global.System.Data.DataColumn("NameSales", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNameSales)
            Me.columnTimeIN = New Global.System.Data.DataColumn("TimeIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTimeIN)
            Me.columnTransfer = New Global.System.Data.DataColumn("Transfer", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransfer)
            Me.columnNetInvFc = New Global.System.Data.DataColumn("NetInvFc", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetInvFc)
            Me.columnCurrencyID = New Global.System.Data.DataColumn("CurrencyID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrencyID)
            Me.columnCurrencyName = New Global.System.Data.DataColumn("CurrencyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrencyName)
            Me.columnCurrencyCode = New Global.System.Data.DataColumn("CurrencyCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrencyCode)
            Me.columnCurrencyPart = New Global.System.Data.DataColumn("CurrencyPart", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrencyPart)
            Me.columnLocalOrForiegn = New Global.System.Data.DataColumn("LocalOrForiegn", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocalOrForiegn)
            Me.columnAddressCustomer = New Global.System.Data.DataColumn("AddressCustomer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressCustomer)
            Me.columnPCName = New Global.System.Data.DataColumn("PCName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPCName)
            Me.columnPCAddress = New Global.System.Data.DataColumn("PCAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPCAddress)
            Me.columnMobileCu = New Global.System.Data.DataColumn("MobileCu", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMobileCu)
            Me.columnOtherPrice = New Global.System.Data.DataColumn("OtherPrice", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherPrice)
            Me.columnBWCode = New Global.System.Data.DataColumn("BWCode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBWCode)
            Me.columnWarehouseTo = New Global.System.Data.DataColumn("WarehouseTo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWarehouseTo)
            Me.columnPrintName = New Global.System.Data.DataColumn("PrintName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrintName)
            Me.columnOtherData = New Global.System.Data.DataColumn("OtherData", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherData)
            Me.columnNotesItem = New Global.System.Data.DataColumn("NotesItem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotesItem)
            Me.columnSerialNo = New Global.System.Data.DataColumn("SerialNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerialNo)
            Me.columnProductItem = New Global.System.Data.DataColumn("ProductItem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductItem)
            Me.columnOfferItem = New Global.System.Data.DataColumn("OfferItem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOfferItem)
            Me.columnTypeProduction = New Global.System.Data.DataColumn("TypeProduction", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeProduction)
            Me.columnQuantityAv = New Global.System.Data.DataColumn("QuantityAv", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantityAv)
            Me.columnAmount = New Global.System.Data.DataColumn("Amount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmount)
            Me.columnCopyNo = New Global.System.Data.DataColumn("CopyNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCopyNo)
            Me.columnOrderPurchase = New Global.System.Data.DataColumn("OrderPurchase", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderPurchase)
            Me.columnBookMark = New Global.System.Data.DataColumn("BookMark", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBookMark)
            Me.columnCarID = New Global.System.Data.DataColumn("CarID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCarID)
            Me.columnEmployeeNameA = New Global.System.Data.DataColumn("EmployeeNameA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeNameA)
            Me.columnEmployeeNameE = New Global.System.Data.DataColumn("EmployeeNameE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeNameE)
            Me.columnEmployeeCode = New Global.System.Data.DataColumn("EmployeeCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeCode)
            Me.columnActive = New Global.System.Data.DataColumn("Active", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActive)
            Me.columnStTypeNameE = New Global.System.Data.DataColumn("StTypeNameE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStTypeNameE)
            Me.columnStTypeNameA = New Global.System.Data.DataColumn("StTypeNameA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStTypeNameA)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnDepartmentID = New Global.System.Data.DataColumn("DepartmentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepartmentID)
            Me.columnLicenseDate = New Global.System.Data.DataColumn("LicenseDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLicenseDate)
            Me.columnPlantNo = New Global.System.Data.DataColumn("PlantNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlantNo)
            Me.columnSturchNo = New Global.System.Data.DataColumn("SturchNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSturchNo)
            Me.columnTypeCar = New Global.System.Data.DataColumn("TypeCar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeCar)
            Me.columnColorCar = New Global.System.Data.DataColumn("ColorCar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColorCar)
            Me.columnModelCar = New Global.System.Data.DataColumn("ModelCar", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModelCar)
            Me.columnOwner = New Global.System.Data.DataColumn("Owner", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOwner)
            Me.columnEndFDate = New Global.System.Data.DataColumn("EndFDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEndFDate)
            Me.columnStratIDate = New Global.System.Data.DataColumn("StratIDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStratIDate)
            Me.columnStratFDate = New Global.System.Data.DataColumn("StratFDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStratFDate)
            Me.columnEndIDate = New Global.System.Data.DataColumn("EndIDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEndIDate)
            Me.columnInsCompany = New Global.System.Data.DataColumn("InsCompany", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInsCompany)
            Me.columnInsAmount = New Global.System.Data.DataColumn("InsAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInsAmount)
            Me.columnDateHi = New Global.System.Data.DataColumn("DateHi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateHi)
            Me.columnBranchCustomer = New Global.System.Data.DataColumn("BranchCustomer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranchCustomer)
            Me.columnBranchMobile = New Global.System.Data.DataColumn("BranchMobile", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranchMobile)
            Me.columnBranchAddress = New Global.System.Data.DataColumn("BranchAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranchAddress)
            Me.columnBranchPhone = New Global.System.Data.DataColumn("BranchPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranchPhone)
            Me.columnCustomerID = New Global.System.Data.DataColumn("CustomerID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerID)
            Me.columnProvInvNo = New Global.System.Data.DataColumn("ProvInvNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProvInvNo)
            Me.columnProvInvDate = New Global.System.Data.DataColumn("ProvInvDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProvInvDate)
            Me.columnAccNameStock = New Global.System.Data.DataColumn("AccNameStock", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccNameStock)
            Me.columnBonusPercent = New Global.System.Data.DataColumn("BonusPercent", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBonusPercent)
            Me.columnTypeReturn = New Global.System.Data.DataColumn("TypeReturn", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeReturn)
            Me.columnTypeOrderPos = New Global.System.Data.DataColumn("TypeOrderPos", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeOrderPos)
            Me.columnTablePosNo = New Global.System.Data.DataColumn("TablePosNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTablePosNo)
            Me.columnOrderPosNo = New Global.System.Data.DataColumn("OrderPosNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderPosNo)
            Me.columnPointActive = New Global.System.Data.DataColumn("PointActive", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPointActive)
            Me.columnDeliveryID = New Global.System.Data.DataColumn("DeliveryID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeliveryID)
            Me.columnPostionID = New Global.System.Data.DataColumn("PostionID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPostionID)
            Me.columnPerTaxAmount = New Global.System.Data.DataColumn("PerTaxAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPerTaxAmount)
            Me.columnTaxAmount = New Global.System.Data.DataColumn("TaxAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxAmount)
            Me.columnBookingID = New Global.System.Data.DataColumn("BookingID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBookingID)
            Me.columnTimeDelivery = New Global.System.Data.DataColumn("TimeDelivery", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTimeDelivery)
            Me.columnDateDelivery = New Global.System.Data.DataColumn("DateDelivery", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateDelivery)
            Me.columnTaxDetails = New Global.System.Data.DataColumn("TaxDetails", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxDetails)
            Me.columnTaxPerItem = New Global.System.Data.DataColumn("TaxPerItem", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxPerItem)
            Me.columnAmountVan = New Global.System.Data.DataColumn("AmountVan", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmountVan)
            Me.columnRoundAmount = New Global.System.Data.DataColumn("RoundAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRoundAmount)
            Me.columnBranchTax = New Global.System.Data.DataColumn("BranchTax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranchTax)
            Me.columnTaxNo = New Global.System.Data.DataColumn("TaxNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxNo)
            Me.columnBookingAmount = New Global.System.Data.DataColumn("BookingAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBookingAmount)
            Me.columnPCType = New Global.System.Data.DataColumn("PCType", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPCType)
            Me.columnPrintName1 = New Global.System.Data.DataColumn("PrintName1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrintName1)
            Me.columnItemNameSp = New Global.System.Data.DataColumn("ItemNameSp", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemNameSp)
            Me.columnItemSpID = New Global.System.Data.DataColumn("ItemSpID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemSpID)
            Me.columnUnitSpID = New Global.System.Data.DataColumn("UnitSpID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitSpID)
            Me.columnQuantitySpFull = New Global.System.Data.DataColumn("QuantitySpFull", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantitySpFull)
            Me.columnComisEmp = New Global.System.Data.DataColumn("ComisEmp", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComisEmp)
            Me.columnBatchNo = New Global.System.Data.DataColumn("BatchNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBatchNo)
            Me.columnEmployeeID = New Global.System.Data.DataColumn("EmployeeID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeID)
            Me.columnUnitEng = New Global.System.Data.DataColumn("UnitEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitEng)
            Me.columncashierNameEng = New Global.System.Data.DataColumn("cashierNameEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncashierNameEng)
            Me.columnItemNameEng = New Global.System.Data.DataColumn("ItemNameEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemNameEng)
            Me.columnItemNameSpEng = New Global.System.Data.DataColumn("ItemNameSpEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemNameSpEng)
            Me.columnWarehouseEng = New Global.System.Data.DataColumn("WarehouseEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWarehouseEng)
            Me.columnPCNameEng = New Global.System.Data.DataColumn("PCNameEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPCNameEng)
            Me.columnSalNameEng = New Global.System.Data.DataColumn("SalNameEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalNameEng)
            Me.columnBranchNameToEng = New Global.System.Data.DataColumn("BranchNameToEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranchNameToEng)
            Me.columnWarehouseToEng = New Global.System.Data.DataColumn("WarehouseToEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWarehouseToEng)
            Me.columnBWAccID = New Global.System.Data.DataColumn("BWAccID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBWAccID)
            Me.columnSalesmanAccID = New Global.System.Data.DataColumn("SalesmanAccID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesmanAccID)
            Me.columnHisWarhouse = New Global.System.Data.DataColumn("HisWarhouse", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHisWarhouse)
            Me.columnMDCodeGroup1 = New Global.System.Data.DataColumn("MDCodeGroup1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMDCodeGroup1)
            Me.columnMDCodeGroup2 = New Global.System.Data.DataColumn("MDCodeGroup2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMDCodeGroup2)
            Me.columnMDCodeGroup3 = New Global.System.Data.DataColumn("MDCodeGroup3", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMDCodeGroup3)
            Me.columnMDCodeGroup4 = New Global.System.Data.DataColumn("MDCodeGroup4", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMDCodeGroup4)
            Me.columnMDCodeGroup5 = New Global.System.Data.DataColumn("MDCodeGroup5", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMDCodeGroup5)
            Me.columnStatsTax = New Global.System.Data.DataColumn("StatsTax", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatsTax)
            Me.columnSpecialNo = New Global.System.Data.DataColumn("SpecialNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpecialNo)
            Me.columnSpeciaQty = New Global.System.Data.DataColumn("SpeciaQty", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpeciaQty)
            Me.columnSpeciaPrice = New Global.System.Data.DataColumn("SpeciaPrice", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpeciaPrice)
            Me.columnSpeciaState = New Global.System.Data.DataColumn("SpeciaState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpeciaState)
            Me.columnCostCenter = New Global.System.Data.DataColumn("CostCenter", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostCenter)
            Me.columnCostCenterEng = New Global.System.Data.DataColumn("CostCenterEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostCenterEng)
            Me.columnAccNameStockEng = New Global.System.Data.DataColumn("AccNameStockEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccNameStockEng)
            Me.columnUserID = New Global.System.Data.DataColumn("UserID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserID)
            Me.columnBankCardTypeID = New Global.System.Data.DataColumn("BankCardTypeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBankCardTypeID)
            Me.columnQrCode = New Global.System.Data.DataColumn("QrCode", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQrCode)
            Me.columnBranchCode = New Global.System.Data.DataColumn("BranchCode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranchCode)
            Me.columnInvNo = New Global.System.Data.DataColumn("InvNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvNo)
            Me.columnWaybillNo = New Global.System.Data.DataColumn("WaybillNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWaybillNo)
            Me.columnPCTaxNo = New Global.System.Data.DataColumn("PCTaxNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPCTaxNo)
            Me.columnCustPoint = New Global.System.Data.DataColumn("CustPoint", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustPoint)
            Me.columnPreparationID = New Global.System.Data.DataColumn("PreparationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreparationID)
            Me.columnBWImageStamp = New Global.System.Data.DataColumn("BWImageStamp", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBWImageStamp)
            Me.columnBWBrWaNameEng = New Global.System.Data.DataColumn("BWBrWaNameEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBWBrWaNameEng)
            Me.columnRInvNo = New Global.System.Data.DataColumn("RInvNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRInvNo)
            Me.columnInvoiceID1 = New Global.System.Data.DataColumn("InvoiceID1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceID1)
            Me.columnReturnInvoiceID1 = New Global.System.Data.DataColumn("ReturnInvoiceID1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReturnInvoiceID1)
            Me.columnTypeItems = New Global.System.Data.DataColumn("TypeItems", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeItems)
            Me.columnContractNo = New Global.System.Data.DataColumn("ContractNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContractNo)
            Me.columnReferenceNo = New Global.System.Data.DataColumn("ReferenceNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReferenceNo)
            Me.columnSupplyInDate = New Global.System.Data.DataColumn("SupplyInDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSupplyInDate)
            Me.columnPCIDistrict = New Global.System.Data.DataColumn("PCIDistrict", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPCIDistrict)
            Me.columnPCGroupVATNo = New Global.System.Data.DataColumn("PCGroupVATNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPCGroupVATNo)
            Me.columnPCExtraNo = New Global.System.Data.DataColumn("PCExtraNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPCExtraNo)
            Me.columnPCBulidNo = New Global.System.Data.DataColumn("PCBulidNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPCBulidNo)
            Me.columnIdnitityNo = New Global.System.Data.DataColumn("IdnitityNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdnitityNo)
            Me.columnTypeIdnitityNo = New Global.System.Data.DataColumn("TypeIdnitityNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeIdnitityNo)
            Me.columnPcStatus = New Global.System.Data.DataColumn("PcStatus", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPcStatus)
            Me.columnPeriodID = New Global.System.Data.DataColumn("PeriodID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeriodID)
            Me.columnPBox = New Global.System.Data.DataColumn("PBox", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPBox)
            Me.columnZip = New Global.System.Data.DataColumn("Zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZip)
            Me.columnCityNameArb = New Global.System.Data.DataColumn("CityNameArb", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCityNameArb)
            Me.columnCityNameEng = New Global.System.Data.DataColumn("CityNameEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCityNameEng)
            Me.columnCConNameArb = New Global.System.Data.DataColumn("CConNameArb", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCConNameArb)
            Me.columnCConNameEng = New Global.System.Data.DataColumn("CConNameEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCConNameEng)
            Me.columnTaxCode = New Global.System.Data.DataColumn("TaxCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxCode)
            Me.columnSupplyItemDate = New Global.System.Data.DataColumn("SupplyItemDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSupplyItemDate)
            Me.columnContractDetails = New Global.System.Data.DataColumn("ContractDetails", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContractDetails)
            Me.columnEmailCustomer = New Global.System.Data.DataColumn("EmailCustomer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmailCustomer)
            Me.columnIdentNoCustomer = New Global.System.Data.DataColumn("IdentNoCustomer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdentNoCustomer)
            Me.columnCustomerBranchID = New Global.System.Data.DataColumn("CustomerBranchID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerBranchID)
            Me.columnCurrencyNameEng = New Global.System.Data.DataColumn("CurrencyNameEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrencyNameEng)
            Me.columnCurrencyCodeEng = New Global.System.Data.DataColumn("CurrencyCodeEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrencyCodeEng)
            Me.columnCurrencyPartEng = New Global.System.Data.DataColumn("CurrencyPartEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrencyPartEng)
            Me.columnCaNameArb = New Global.System.Data.DataColumn("CaNameArb", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaNameArb)
            Me.columnCaNameEng = New Global.System.Data.DataColumn("CaNameEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaNameEng)
            Me.columnCaMobile = New Global.System.Data.DataColumn("CaMobile", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaMobile)
            Me.columnCaAddress = New Global.System.Data.DataColumn("CaAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaAddress)
            Me.columnCarrierGoodID = New Global.System.Data.DataColumn("CarrierGoodID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCarrierGoodID)
            Me.columnTaxExempReasonID = New Global.System.Data.DataColumn("TaxExempReasonID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxExempReasonID)
            Me.columnItemTaxCode = New Global.System.Data.DataColumn("ItemTaxCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemTaxCode)
            Me.columnInvoiceTypeTax = New Global.System.Data.DataColumn("InvoiceTypeTax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceTypeTax)
            Me.columnItemID.MaxLength = 50
            Me.columnDateGr.MaxLength = 50
            Me.columnBranchName.MaxLength = 100
            Me.columnItemName.MaxLength = 100
            Me.columnUnit.MaxLength = 100
            Me.columnSalName.MaxLength = 100
            Me.columnUserName.MaxLength = 100
            Me.columnNote.MaxLength = 1073741823
            Me.columnBranchNameTo.MaxLength = 100
            Me.columnDateEnd.MaxLength = 50
            Me.columnDueDate.MaxLength = 50
            Me.columnWarehouse.ReadOnly = true
            Me.columnWarehouse.MaxLength = 100
            Me.columnAccID.MaxLength = 50
            Me.columnPhoneSa.MaxLength = 50
            Me.columnMobileSa.MaxLength = 50
            Me.columnPhoneCu.MaxLength = 50
            Me.columncashierName.MaxLength = 100
            Me.columnAccChangeID.MaxLength = 50
            Me.columnCardNoCustomer.MaxLength = 50
            Me.columnAddressSales.MaxLength = 200
            Me.columnCheckDate.MaxLength = 50
            Me.columnCheckNo.MaxLength = 50
            Me.columnAccCheckID.MaxLength = 50
            Me.columnMobileCustomer.MaxLength = 50
            Me.columnAccCashID.MaxLength = 50
            Me.columnMobileSales.MaxLength = 50
            Me.columnNameSales.MaxLength = 100
            Me.columnTimeIN.MaxLength = 50
            Me.columnCurrencyName.MaxLength = 50
            Me.columnCurrencyCode.MaxLength = 30
            Me.columnCurrencyPart.MaxLength = 10
            Me.columnAddressCustomer.MaxLength = 200
            Me.columnPCName.ReadOnly = true
            Me.columnPCName.MaxLength = 100
            Me.columnPCAddress.ReadOnly = true
            Me.columnPCAddress.MaxLength = 200
            Me.columnMobileCu.ReadOnly = true
            Me.columnMobileCu.MaxLength = 50
            Me.columnWarehouseTo.MaxLength = 100
            Me.columnPrintName.MaxLength = 100
            Me.columnOtherData.MaxLength = 1073741823
            Me.columnNotesItem.MaxLength = 1073741823
            Me.columnSerialNo.MaxLength = 1073741823
            Me.columnProductItem.MaxLength = 50
            Me.columnOfferItem.MaxLength = 50
            Me.columnAmount.ReadOnly = true
            Me.columnEmployeeNameA.MaxLength = 100
            Me.columnEmployeeNameE.MaxLength = 100
            Me.columnEmployeeCode.MaxLength = 50
            Me.columnStTypeNameE.MaxLength = 50
            Me.columnStTypeNameA.MaxLength = 50
            Me.columnLicenseDate.MaxLength = 50
            Me.columnPlantNo.MaxLength = 50
            Me.columnSturchNo.MaxLength = 50
            Me.columnTypeCar.MaxLength = 50
            Me.columnColorCar.MaxLength = 50
            Me.columnOwner.MaxLength = 100
            Me.columnEndFDate.MaxLength = 50
            Me.columnStratIDate.MaxLength = 50
            Me.columnStratFDate.MaxLength = 50
            Me.columnEndIDate.MaxLength = 50
            Me.columnInsCompany.MaxLength = 100
            Me.columnDateHi.MaxLength = 50
            Me.columnBranchCustomer.MaxLength = 100
            Me.columnBranchMobile.MaxLength = 50
            Me.columnBranchAddress.MaxLength = 200
            Me.columnBranchPhone.MaxLength = 50
            Me.columnProvInvNo.MaxLength = 50
            Me.columnProvInvDate.MaxLength = 50
            Me.columnAccNameStock.ReadOnly = true
            Me.columnAccNameStock.MaxLength = 100
            Me.columnTimeDelivery.MaxLength = 50
            Me.columnDateDelivery.MaxLength = 50
            Me.columnBranchTax.MaxLength = 50
            Me.columnTaxNo.ReadOnly = true
            Me.columnTaxNo.MaxLength = 50
            Me.columnPCType.ReadOnly = true
            Me.columnPrintName1.MaxLength = 100
            Me.columnItemNameSp.ReadOnly = true
            Me.columnItemNameSp.MaxLength = 100
            Me.columnItemSpID.MaxLength = 50
            Me.columnBatchNo.MaxLength = 50
            Me.columnEmployeeID.MaxLength = 50
            Me.columnUnitEng.MaxLength = 100
            Me.columncashierNameEng.MaxLength = 100
            Me.columnItemNameEng.MaxLength = 100
            Me.columnItemNameSpEng.ReadOnly = true
            Me.columnItemNameSpEng.MaxLength = 100
            Me.columnWarehouseEng.ReadOnly = true
            Me.columnWarehouseEng.MaxLength = 100
            Me.columnPCNameEng.ReadOnly = true
            Me.columnPCNameEng.MaxLength = 100
            Me.columnSalNameEng.MaxLength = 100
            Me.columnBranchNameToEng.MaxLength = 100
            Me.columnWarehouseToEng.MaxLength = 100
            Me.columnBWAccID.MaxLength = 50
            Me.columnSalesmanAccID.MaxLength = 50
            Me.columnSpeciaState.MaxLength = 50
            Me.columnCostCenter.MaxLength = 100
            Me.columnCostCenterEng.MaxLength = 100
            Me.columnAccNameStockEng.ReadOnly = true
            Me.columnAccNameStockEng.MaxLength = 100
            Me.columnInvNo.ReadOnly = true
            Me.columnInvNo.MaxLength = 61
            Me.columnWaybillNo.MaxLength = 50
            Me.columnPCTaxNo.MaxLength = 50
            Me.columnBWBrWaNameEng.MaxLength = 100
            Me.columnRInvNo.ReadOnly = true
            Me.columnRInvNo.MaxLength = 61
            Me.columnInvoiceID1.Caption = "InvoiceID"
            Me.columnReturnInvoiceID1.Caption = "ReturnInvoiceID"
            Me.columnContractNo.MaxLength = 50
            Me.columnReferenceNo.MaxLength = 50
            Me.columnSupplyInDate.MaxLength = 50
            Me.columnPCIDistrict.MaxLength = 100
            Me.columnPCGroupVATNo.MaxLength = 50
            Me.columnPCExtraNo.MaxLength = 50
            Me.columnPCBulidNo.MaxLength = 50
            Me.columnIdnitityNo.MaxLength = 50
            Me.columnPBox.MaxLength = 50
            Me.columnZip.MaxLength = 50
            Me.columnCityNameArb.MaxLength = 50
            Me.columnCityNameEng.MaxLength = 50
            Me.columnCConNameArb.MaxLength = 30
            Me.columnCConNameEng.MaxLength = 30
            Me.columnTaxCode.MaxLength = 20
            Me.columnSupplyItemDate.MaxLength = 50
            Me.columnContractDetails.MaxLength = 1073741823
            Me.columnEmailCustomer.MaxLength = 50
            Me.columnIdentNoCustomer.MaxLength = 50
            Me.columnCurrencyNameEng.MaxLength = 50
            Me.columnCurrencyCodeEng.MaxLength = 30
            Me.columnCurrencyPartEng.MaxLength = 10
            Me.columnCaNameArb.MaxLength = 100
            Me.columnCaNameEng.MaxLength = 100
            Me.columnCaMobile.MaxLength = 50
            Me.columnCaAddress.MaxLength = 250
            Me.columnItemTaxCode.MaxLength = 20
            Me.columnInvoiceTypeTax.MaxLength = 50
        End Sub
        
    End Class
    
End Class
