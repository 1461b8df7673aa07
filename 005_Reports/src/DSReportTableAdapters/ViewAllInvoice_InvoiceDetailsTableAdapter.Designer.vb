Namespace DSReportTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class ViewAllInvoice_InvoiceDetailsTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "ViewAllInvoice_InvoiceDetails"
            tableMapping.ColumnMappings.Add("ID", "ID")
            tableMapping.ColumnMappings.Add("InvoiceCode", "InvoiceCode")
            tableMapping.ColumnMappings.Add("ItemID", "ItemID")
            tableMapping.ColumnMappings.Add("UnitID", "UnitID")
            tableMapping.ColumnMappings.Add("WarehouseID", "WarehouseID")
            tableMapping.ColumnMappings.Add("Quantity", "Quantity")
            tableMapping.ColumnMappings.Add("QuantityBouns", "QuantityBouns")
            tableMapping.ColumnMappings.Add("QuantityFull", "QuantityFull")
            tableMapping.ColumnMappings.Add("Price", "Price")
            tableMapping.ColumnMappings.Add("TotalDetails", "TotalDetails")
            tableMapping.ColumnMappings.Add("DiscountDetails", "DiscountDetails")
            tableMapping.ColumnMappings.Add("NetDetails", "NetDetails")
            tableMapping.ColumnMappings.Add("CostPrice", "CostPrice")
            tableMapping.ColumnMappings.Add("QutationID", "QutationID")
            tableMapping.ColumnMappings.Add("FinancialID", "FinancialID")
            tableMapping.ColumnMappings.Add("BranchID", "BranchID")
            tableMapping.ColumnMappings.Add("FrmValue", "FrmValue")
            tableMapping.ColumnMappings.Add("PayType", "PayType")
            tableMapping.ColumnMappings.Add("DateGr", "DateGr")
            tableMapping.ColumnMappings.Add("BranchName", "BranchName")
            tableMapping.ColumnMappings.Add("ItemName", "ItemName")
            tableMapping.ColumnMappings.Add("Unit", "Unit")
            tableMapping.ColumnMappings.Add("SalName", "SalName")
            tableMapping.ColumnMappings.Add("UserName", "UserName")
            tableMapping.ColumnMappings.Add("TotalInv", "TotalInv")
            tableMapping.ColumnMappings.Add("DiscountInv", "DiscountInv")
            tableMapping.ColumnMappings.Add("NetInv", "NetInv")
            tableMapping.ColumnMappings.Add("Note", "Note")
            tableMapping.ColumnMappings.Add("BranchNameTo", "BranchNameTo")
            tableMapping.ColumnMappings.Add("PriceID", "PriceID")
            tableMapping.ColumnMappings.Add("DateEnd", "DateEnd")
            tableMapping.ColumnMappings.Add("DueDate", "DueDate")
            tableMapping.ColumnMappings.Add("UpdatePrice", "UpdatePrice")
            tableMapping.ColumnMappings.Add("Warehouse", "Warehouse")
            tableMapping.ColumnMappings.Add("PrCuID", "PrCuID")
            tableMapping.ColumnMappings.Add("SalesManCode", "SalesManCode")
            tableMapping.ColumnMappings.Add("CostCenterID", "CostCenterID")
            tableMapping.ColumnMappings.Add("AccID", "AccID")
            tableMapping.ColumnMappings.Add("PhoneSa", "PhoneSa")
            tableMapping.ColumnMappings.Add("MobileSa", "MobileSa")
            tableMapping.ColumnMappings.Add("PhoneCu", "PhoneCu")
            tableMapping.ColumnMappings.Add("ProviderCustomerCode", "ProviderCustomerCode")
            tableMapping.ColumnMappings.Add("MDCodeGroup", "MDCodeGroup")
            tableMapping.ColumnMappings.Add("cashierName", "cashierName")
            tableMapping.ColumnMappings.Add("ComissCard", "ComissCard")
            tableMapping.ColumnMappings.Add("PointAmount", "PointAmount")
            tableMapping.ColumnMappings.Add("ChangeAmount", "ChangeAmount")
            tableMapping.ColumnMappings.Add("AccChangeID", "AccChangeID")
            tableMapping.ColumnMappings.Add("RemainAmount", "RemainAmount")
            tableMapping.ColumnMappings.Add("PaymentAmount", "PaymentAmount")
            tableMapping.ColumnMappings.Add("CardNoCustomer", "CardNoCustomer")
            tableMapping.ColumnMappings.Add("AddressSales", "AddressSales")
            tableMapping.ColumnMappings.Add("CheckDate", "CheckDate")
            tableMapping.ColumnMappings.Add("CheckNo", "CheckNo")
            tableMapping.ColumnMappings.Add("AmountVBank", "AmountVBank")
            tableMapping.ColumnMappings.Add("AmountCash", "AmountCash")
            tableMapping.ColumnMappings.Add("RemainInv", "RemainInv")
            tableMapping.ColumnMappings.Add("PaymentInv", "PaymentInv")
            tableMapping.ColumnMappings.Add("AccCheckID", "AccCheckID")
            tableMapping.ColumnMappings.Add("MobileCustomer", "MobileCustomer")
            tableMapping.ColumnMappings.Add("AccCashID", "AccCashID")
            tableMapping.ColumnMappings.Add("MobileSales", "MobileSales")
            tableMapping.ColumnMappings.Add("NameSales", "NameSales")
            tableMapping.ColumnMappings.Add("TimeIN", "TimeIN")
            tableMapping.ColumnMappings.Add("Transfer", "Transfer")
            tableMapping.ColumnMappings.Add("NetInvFc", "NetInvFc")
            tableMapping.ColumnMappings.Add("CurrencyID", "CurrencyID")
            tableMapping.ColumnMappings.Add("CurrencyName", "CurrencyName")
            tableMapping.ColumnMappings.Add("CurrencyCode", "CurrencyCode")
            tableMapping.ColumnMappings.Add("CurrencyPart", "CurrencyPart")
            tableMapping.ColumnMappings.Add("LocalOrForiegn", "LocalOrForiegn")
            tableMapping.ColumnMappings.Add("AddressCustomer", "AddressCustomer")
            tableMapping.ColumnMappings.Add("PCName", "PCName")
            tableMapping.ColumnMappings.Add("PCAddress", "PCAddress")
            tableMapping.ColumnMappings.Add("MobileCu", "MobileCu")
            tableMapping.ColumnMappings.Add("OtherPrice", "OtherPrice")
            tableMapping.ColumnMappings.Add("BWCode", "BWCode")
            tableMapping.ColumnMappings.Add("WarehouseTo", "WarehouseTo")
            tableMapping.ColumnMappings.Add("PrintName", "PrintName")
            tableMapping.ColumnMappings.Add("OtherData", "OtherData")
            tableMapping.ColumnMappings.Add("NotesItem", "NotesItem")
            tableMapping.ColumnMappings.Add("SerialNo", "SerialNo")
            tableMapping.ColumnMappings.Add("ProductItem", "ProductItem")
            tableMapping.ColumnMappings.Add("OfferItem", "OfferItem")
            tableMapping.ColumnMappings.Add("Amount", "Amount")
            tableMapping.ColumnMappings.Add("CopyNo", "CopyNo")
            tableMapping.ColumnMappings.Add("OrderPurchase", "OrderPurchase")
            tableMapping.ColumnMappings.Add("BookMark", "BookMark")
            tableMapping.ColumnMappings.Add("CarID", "CarID")
            tableMapping.ColumnMappings.Add("EmployeeNameA", "EmployeeNameA")
            tableMapping.ColumnMappings.Add("EmployeeNameE", "EmployeeNameE")
            tableMapping.ColumnMappings.Add("EmployeeCode", "EmployeeCode")
            tableMapping.ColumnMappings.Add("Active", "Active")
            tableMapping.ColumnMappings.Add("StTypeNameE", "StTypeNameE")
            tableMapping.ColumnMappings.Add("StTypeNameA", "StTypeNameA")
            tableMapping.ColumnMappings.Add("Status", "Status")
            tableMapping.ColumnMappings.Add("DepartmentID", "DepartmentID")
            tableMapping.ColumnMappings.Add("LicenseDate", "LicenseDate")
            tableMapping.ColumnMappings.Add("PlantNo", "PlantNo")
            tableMapping.ColumnMappings.Add("SturchNo", "SturchNo")
            tableMapping.ColumnMappings.Add("TypeCar", "TypeCar")
            tableMapping.ColumnMappings.Add("ColorCar", "ColorCar")
            tableMapping.ColumnMappings.Add("ModelCar", "ModelCar")
            tableMapping.ColumnMappings.Add("Owner", "Owner")
            tableMapping.ColumnMappings.Add("EndFDate", "EndFDate")
            tableMapping.ColumnMappings.Add("StratIDate", "StratIDate")
            tableMapping.ColumnMappings.Add("StratFDate", "StratFDate")
            tableMapping.ColumnMappings.Add("EndIDate", "EndIDate")
            tableMapping.ColumnMappings.Add("InsCompany", "InsCompany")
            tableMapping.ColumnMappings.Add("InsAmount", "InsAmount")
            tableMapping.ColumnMappings.Add("DateHi", "DateHi")
            tableMapping.ColumnMappings.Add("BranchCustomer", "BranchCustomer")
            tableMapping.ColumnMappings.Add("BranchMobile", "BranchMobile")
            tableMapping.ColumnMappings.Add("BranchAddress", "BranchAddress")
            tableMapping.ColumnMappings.Add("BranchPhone", "BranchPhone")
            tableMapping.ColumnMappings.Add("CustomerID", "CustomerID")
            tableMapping.ColumnMappings.Add("ProvInvNo", "ProvInvNo")
            tableMapping.ColumnMappings.Add("ProvInvDate", "ProvInvDate")
            tableMapping.ColumnMappings.Add("AccNameStock", "AccNameStock")
            tableMapping.ColumnMappings.Add("BonusPercent", "BonusPercent")
            tableMapping.ColumnMappings.Add("TypeReturn", "TypeReturn")
            tableMapping.ColumnMappings.Add("TypeOrderPos", "TypeOrderPos")
            tableMapping.ColumnMappings.Add("TablePosNo", "TablePosNo")
            tableMapping.ColumnMappings.Add("OrderPosNo", "OrderPosNo")
            tableMapping.ColumnMappings.Add("PointActive", "PointActive")
            tableMapping.ColumnMappings.Add("DeliveryID", "DeliveryID")
            tableMapping.ColumnMappings.Add("PostionID", "PostionID")
            tableMapping.ColumnMappings.Add("PerTaxAmount", "PerTaxAmount")
            tableMapping.ColumnMappings.Add("TaxAmount", "TaxAmount")
            tableMapping.ColumnMappings.Add("BookingID", "BookingID")
            tableMapping.ColumnMappings.Add("TimeDelivery", "TimeDelivery")
            tableMapping.ColumnMappings.Add("DateDelivery", "DateDelivery")
            tableMapping.ColumnMappings.Add("TaxDetails", "TaxDetails")
            tableMapping.ColumnMappings.Add("TaxPerItem", "TaxPerItem")
            tableMapping.ColumnMappings.Add("AmountVan", "AmountVan")
            tableMapping.ColumnMappings.Add("RoundAmount", "RoundAmount")
            tableMapping.ColumnMappings.Add("BranchTax", "BranchTax")
            tableMapping.ColumnMappings.Add("TaxNo", "TaxNo")
            tableMapping.ColumnMappings.Add("BookingAmount", "BookingAmount")
            tableMapping.ColumnMappings.Add("PCType", "PCType")
            tableMapping.ColumnMappings.Add("PrintName1", "PrintName1")
            tableMapping.ColumnMappings.Add("ItemNameSp", "ItemNameSp")
            tableMapping.ColumnMappings.Add("ItemSpID", "ItemSpID")
            tableMapping.ColumnMappings.Add("UnitSpID", "UnitSpID")
            tableMapping.ColumnMappings.Add("QuantitySpFull", "QuantitySpFull")
            tableMapping.ColumnMappings.Add("ComisEmp", "ComisEmp")
            tableMapping.ColumnMappings.Add("BatchNo", "BatchNo")
            tableMapping.ColumnMappings.Add("EmployeeID", "EmployeeID")
            tableMapping.ColumnMappings.Add("UnitEng", "UnitEng")
            tableMapping.ColumnMappings.Add("cashierNameEng", "cashierNameEng")
            tableMapping.ColumnMappings.Add("ItemNameEng", "ItemNameEng")
            tableMapping.ColumnMappings.Add("ItemNameSpEng", "ItemNameSpEng")
            tableMapping.ColumnMappings.Add("WarehouseEng", "WarehouseEng")
            tableMapping.ColumnMappings.Add("PCNameEng", "PCNameEng")
            tableMapping.ColumnMappings.Add("SalNameEng", "SalNameEng")
            tableMapping.ColumnMappings.Add("BranchNameToEng", "BranchNameToEng")
            tableMapping.ColumnMappings.Add("WarehouseToEng", "WarehouseToEng")
            tableMapping.ColumnMappings.Add("BWAccID", "BWAccID")
            tableMapping.ColumnMappings.Add("SalesmanAccID", "SalesmanAccID")
            tableMapping.ColumnMappings.Add("HisWarhouse", "HisWarhouse")
            tableMapping.ColumnMappings.Add("MDCodeGroup1", "MDCodeGroup1")
            tableMapping.ColumnMappings.Add("MDCodeGroup2", "MDCodeGroup2")
            tableMapping.ColumnMappings.Add("MDCodeGroup3", "MDCodeGroup3")
            tableMapping.ColumnMappings.Add("MDCodeGroup4", "MDCodeGroup4")
            tableMapping.ColumnMappings.Add("MDCodeGroup5", "MDCodeGroup5")
            tableMapping.ColumnMappings.Add("StatsTax", "StatsTax")
            tableMapping.ColumnMappings.Add("SpecialNo", "SpecialNo")
            tableMapping.ColumnMappings.Add("SpeciaQty", "SpeciaQty")
            tableMapping.ColumnMappings.Add("SpeciaPrice", "SpeciaPrice")
            tableMapping.ColumnMappings.Add("SpeciaState", "SpeciaState")
            tableMapping.ColumnMappings.Add("CostCenter", "CostCenter")
            tableMapping.ColumnMappings.Add("CostCenterEng", "CostCenterEng")
            tableMapping.ColumnMappings.Add("AccNameStockEng", "AccNameStockEng")
            tableMapping.ColumnMappings.Add("UserID", "UserID")
            tableMapping.ColumnMappings.Add("BankCardTypeID", "BankCardTypeID")
            tableMapping.ColumnMappings.Add("QrCode", "QrCode")
            tableMapping.ColumnMappings.Add("BranchCode", "BranchCode")
            tableMapping.ColumnMappings.Add("InvNo", "InvNo")
            tableMapping.ColumnMappings.Add("WaybillNo", "WaybillNo")
            tableMapping.ColumnMappings.Add("PCTaxNo", "PCTaxNo")
            tableMapping.ColumnMappings.Add("CustPoint", "CustPoint")
            tableMapping.ColumnMappings.Add("PreparationID", "PreparationID")
            tableMapping.ColumnMappings.Add("BWImageStamp", "BWImageStamp")
            tableMapping.ColumnMappings.Add("BWBrWaNameEng", "BWBrWaNameEng")
            tableMapping.ColumnMappings.Add("RInvNo", "RInvNo")
            tableMapping.ColumnMappings.Add("InvoiceID", "InvoiceID1")
            tableMapping.ColumnMappings.Add("ReturnInvoiceID", "ReturnInvoiceID1")
            tableMapping.ColumnMappings.Add("TypeItems", "TypeItems")
            tableMapping.ColumnMappings.Add("ContractNo", "ContractNo")
            tableMapping.ColumnMappings.Add("ReferenceNo", "ReferenceNo")
            tableMapping.ColumnMappings.Add("SupplyInDate", "SupplyInDate")
            tableMapping.ColumnMappings.Add("PCIDistrict", "PCIDistrict")
            tableMapping.ColumnMappings.Add("PCGroupVATNo", "PCGroupVATNo")
            tableMapping.ColumnMappings.Add("PCExtraNo", "PCExtraNo")
            tableMapping.ColumnMappings.Add("PCBulidNo", "PCBulidNo")
            tableMapping.ColumnMappings.Add("IdnitityNo", "IdnitityNo")
            tableMapping.ColumnMappings.Add("TypeIdnitityNo", "TypeIdnitityNo")
            tableMapping.ColumnMappings.Add("PcStatus", "PcStatus")
            tableMapping.ColumnMappings.Add("PeriodID", "PeriodID")
            tableMapping.ColumnMappings.Add("PBox", "PBox")
            tableMapping.ColumnMappings.Add("Zip", "Zip")
            tableMapping.ColumnMappings.Add("CityNameArb", "CityNameArb")
            tableMapping.ColumnMappings.Add("CityNameEng", "CityNameEng")
            tableMapping.ColumnMappings.Add("CConNameArb", "CConNameArb")
            tableMapping.ColumnMappings.Add("CConNameEng", "CConNameEng")
            tableMapping.ColumnMappings.Add("TaxCode", "TaxCode")
            tableMapping.ColumnMappings.Add("SupplyItemDate", "SupplyItemDate")
            tableMapping.ColumnMappings.Add("ContractDetails", "ContractDetails")
            tableMapping.ColumnMappings.Add("EmailCustomer", "EmailCustomer")
            tableMapping.ColumnMappings.Add("IdentNoCustomer", "IdentNoCustomer")
            tableMapping.ColumnMappings.Add("CustomerBranchID", "CustomerBranchID")
            tableMapping.ColumnMappings.Add("CurrencyNameEng", "CurrencyNameEng")
            tableMapping.ColumnMappings.Add("CurrencyCodeEng", "CurrencyCodeEng")
            tableMapping.ColumnMappings.Add("CurrencyPartEng", "CurrencyPartEng")
            tableMapping.ColumnMappings.Add("CaNameArb", "CaNameArb")
            tableMapping.ColumnMappings.Add("CaNameEng", "CaNameEng")
            tableMapping.ColumnMappings.Add("CaMobile", "CaMobile")
            tableMapping.ColumnMappings.Add("CaAddress", "CaAddress")
            tableMapping.ColumnMappings.Add("CarrierGoodID", "CarrierGoodID")
            tableMapping.ColumnMappings.Add("TaxExempReasonID", "TaxExempReasonID")
            tableMapping.ColumnMappings.Add("ItemTaxCode", "ItemTaxCode")
            tableMapping.ColumnMappings.Add("InvoiceTypeTax", "InvoiceTypeTax")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.DBV7_2022ConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT        ViewAllInvoice_InvoiceDetails.*"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM            Vi"& _ 
                "ewAllInvoice_InvoiceDetails"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As DSReport.ViewAllInvoice_InvoiceDetailsDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As DSReport.ViewAllInvoice_InvoiceDetailsDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As DSReport.ViewAllInvoice_InvoiceDetailsDataTable = New DSReport.ViewAllInvoice_InvoiceDetailsDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
End Namespace
