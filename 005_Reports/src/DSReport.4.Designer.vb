Partial Public Class DSReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ViewItemsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewItemsRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnItemName = MyBase.Columns("ItemName")
            Me.columnItemID = MyBase.Columns("ItemID")
            Me.columnBranchID = MyBase.Columns("BranchID")
            Me.columnQuantityIn = MyBase.Columns("QuantityIn")
            Me.columnWareHouseID = MyBase.Columns("WareHouseID")
            Me.columnPriceCost = MyBase.Columns("PriceCost")
            Me.columnQuantityAv = MyBase.Columns("QuantityAv")
            Me.columnBWCode = MyBase.Columns("BWCode")
            Me.columnWarehouseName = MyBase.Columns("WarehouseName")
            Me.columnMDCodeGroup1 = MyBase.Columns("MDCodeGroup1")
            Me.columnPriceAverage = MyBase.Columns("PriceAverage")
            Me.columnPriceSales = MyBase.Columns("PriceSales")
            Me.columnMDCodeGroup = MyBase.Columns("MDCodeGroup")
            Me.columnMDCodeUnit = MyBase.Columns("MDCodeUnit")
            Me.columnMDCodeGroup2 = MyBase.Columns("MDCodeGroup2")
            Me.columnMDCodeGroup3 = MyBase.Columns("MDCodeGroup3")
            Me.columnMDCodeGroup4 = MyBase.Columns("MDCodeGroup4")
            Me.columnFactoryNo = MyBase.Columns("FactoryNo")
            Me.columnOtherData = MyBase.Columns("OtherData")
            Me.columnBarcode = MyBase.Columns("Barcode")
            Me.columnImages = MyBase.Columns("Images")
            Me.columnBarcodeValue = MyBase.Columns("BarcodeValue")
            Me.columnLocation = MyBase.Columns("Location")
            Me.columnRequestQuantity = MyBase.Columns("RequestQuantity")
            Me.columnRequestPoint = MyBase.Columns("RequestPoint")
            Me.columnProfitSales = MyBase.Columns("ProfitSales")
            Me.columnShowItemNoBar = MyBase.Columns("ShowItemNoBar")
            Me.columnShowItemNameBar = MyBase.Columns("ShowItemNameBar")
            Me.columnStatsItems = MyBase.Columns("StatsItems")
            Me.columnTypeItems = MyBase.Columns("TypeItems")
            Me.columnMinPrice = MyBase.Columns("MinPrice")
            Me.columnWholePrice = MyBase.Columns("WholePrice")
            Me.columnGroups = MyBase.Columns("Groups")
            Me.columnUnits = MyBase.Columns("Units")
            Me.columnQty = MyBase.Columns("Qty")
            Me.columnUnitBarcode = MyBase.Columns("UnitBarcode")
            Me.columnExpireDate = MyBase.Columns("ExpireDate")
            Me.columnNote = MyBase.Columns("Note")
            Me.columnCompName = MyBase.Columns("CompName")
            Me.columnUnitPriceCostOpen = MyBase.Columns("UnitPriceCostOpen")
            Me.columnUnitPriceMarket = MyBase.Columns("UnitPriceMarket")
            Me.columnUnitPriceSalesman = MyBase.Columns("UnitPriceSalesman")
            Me.columnAmountVan = MyBase.Columns("AmountVan")
            Me.columnStatsTax = MyBase.Columns("StatsTax")
            Me.columnUnitDefaut = MyBase.Columns("UnitDefaut")
            Me.columnBatchNo = MyBase.Columns("BatchNo")
            Me.columnExpireDayNo = MyBase.Columns("ExpireDayNo")
            Me.columnMDCodeGroup5 = MyBase.Columns("MDCodeGroup5")
            Me.columnItemNameEng = MyBase.Columns("ItemNameEng")
            Me.columnIteWeight = MyBase.Columns("IteWeight")
            Me.columnProviderID = MyBase.Columns("ProviderID")
            Me.columnStatusSerialNo = MyBase.Columns("StatusSerialNo")
            Me.columnColorName = MyBase.Columns("ColorName")
            Me.columnSizeName = MyBase.Columns("SizeName")
            Me.columnModelName = MyBase.Columns("ModelName")
            Me.columnUnitID = MyBase.Columns("UnitID")
            Me.columnWarehouseNameEng = MyBase.Columns("WarehouseNameEng")
            Me.columnGroupsEng = MyBase.Columns("GroupsEng")
            Me.columnUnitsEng = MyBase.Columns("UnitsEng")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnItemName = New Global.System.Data.DataColumn("ItemName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemName)
            Me.columnItemID = New Global.System.Data.DataColumn("ItemID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemID)
            Me.columnBranchID = New Global.System.Data.DataColumn("BranchID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranchID)
            Me.columnQuantityIn = New Global.System.Data.DataColumn("QuantityIn", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantityIn)
            Me.columnWareHouseID = New Global.System.Data.DataColumn("WareHouseID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWareHouseID)
            Me.columnPriceCost = New Global.System.Data.DataColumn("PriceCost", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPriceCost)
            Me.columnQuantityAv = New Global.System.Data.DataColumn("QuantityAv", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantityAv)
            Me.columnBWCode = New Global.System.Data.DataColumn("BWCode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBWCode)
            Me.columnWarehouseName = New Global.System.Data.DataColumn("WarehouseName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWarehouseName)
            Me.columnMDCodeGroup1 = New Global.System.Data.DataColumn("MDCodeGroup1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMDCodeGroup1)
            Me.columnPriceAverage = New Global.System.Data.DataColumn("PriceAverage", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPriceAverage)
            Me.columnPriceSales = New Global.System.Data.DataColumn("PriceSales", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPriceSales)
            Me.columnMDCodeGroup = New Global.System.Data.DataColumn("MDCodeGroup", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMDCodeGroup)
            Me.columnMDCodeUnit = New Global.System.Data.DataColumn("MDCodeUnit", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMDCodeUnit)
            Me.columnMDCodeGroup2 = New Global.System.Data.DataColumn("MDCodeGroup2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMDCodeGroup2)
            Me.columnMDCodeGroup3 = New Global.System.Data.DataColumn("MDCodeGroup3", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMDCodeGroup3)
            Me.columnMDCodeGroup4 = New Global.System.Data.DataColumn("MDCodeGroup4", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMDCodeGroup4)
            Me.columnFactoryNo = New Global.System.Data.DataColumn("FactoryNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFactoryNo)
            Me.columnOtherData = New Global.System.Data.DataColumn("OtherData", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherData)
            Me.columnBarcode = New Global.System.Data.DataColumn("Barcode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBarcode)
            Me.columnImages = New Global.System.Data.DataColumn("Images", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImages)
            Me.columnBarcodeValue = New Global.System.Data.DataColumn("BarcodeValue", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBarcodeValue)
            Me.columnLocation = New Global.System.Data.DataColumn("Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocation)
            Me.columnRequestQuantity = New Global.System.Data.DataColumn("RequestQuantity", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRequestQuantity)
            Me.columnRequestPoint = New Global.System.Data.DataColumn("RequestPoint", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRequestPoint)
            Me.columnProfitSales = New Global.System.Data.DataColumn("ProfitSales", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfitSales)
            Me.columnShowItemNoBar = New Global.System.Data.DataColumn("ShowItemNoBar", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShowItemNoBar)
            Me.columnShowItemNameBar = New Global.System.Data.DataColumn("ShowItemNameBar", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShowItemNameBar)
            Me.columnStatsItems = New Global.System.Data.DataColumn("StatsItems", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatsItems)
            Me.columnTypeItems = New Global.System.Data.DataColumn("TypeItems", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeItems)
            Me.columnMinPrice = New Global.System.Data.DataColumn("MinPrice", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMinPrice)
            Me.columnWholePrice = New Global.System.Data.DataColumn("WholePrice", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWholePrice)
            Me.columnGroups = New Global.System.Data.DataColumn("Groups", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroups)
            Me.columnUnits = New Global.System.Data.DataColumn("Units", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnits)
            Me.columnQty = New Global.System.Data.DataColumn("Qty", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQty)
            Me.columnUnitBarcode = New Global.System.Data.DataColumn("UnitBarcode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitBarcode)
            Me.columnExpireDate = New Global.System.Data.DataColumn("ExpireDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpireDate)
            Me.columnNote = New Global.System.Data.DataColumn("Note", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNote)
            Me.columnCompName = New Global.System.Data.DataColumn("CompName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompName)
            Me.columnUnitPriceCostOpen = New Global.System.Data.DataColumn("UnitPriceCostOpen", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitPriceCostOpen)
            Me.columnUnitPriceMarket = New Global.System.Data.DataColumn("UnitPriceMarket", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitPriceMarket)
            Me.columnUnitPriceSalesman = New Global.System.Data.DataColumn("UnitPriceSalesman", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitPriceSalesman)
            Me.columnAmountVan = New Global.System.Data.DataColumn("AmountVan", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmountVan)
            Me.columnStatsTax = New Global.System.Data.DataColumn("StatsTax", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatsTax)
            Me.columnUnitDefaut = New Global.System.Data.DataColumn("UnitDefaut", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitDefaut)
            Me.columnBatchNo = New Global.System.Data.DataColumn("BatchNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBatchNo)
            Me.columnExpireDayNo = New Global.System.Data.DataColumn("ExpireDayNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpireDayNo)
            Me.columnMDCodeGroup5 = New Global.System.Data.DataColumn("MDCodeGroup5", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMDCodeGroup5)
            Me.columnItemNameEng = New Global.System.Data.DataColumn("ItemNameEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemNameEng)
            Me.columnIteWeight = New Global.System.Data.DataColumn("IteWeight", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIteWeight)
            Me.columnProviderID = New Global.System.Data.DataColumn("ProviderID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProviderID)
            Me.columnStatusSerialNo = New Global.System.Data.DataColumn("StatusSerialNo", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatusSerialNo)
            Me.columnColorName = New Global.System.Data.DataColumn("ColorName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColorName)
            Me.columnSizeName = New Global.System.Data.DataColumn("SizeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSizeName)
            Me.columnModelName = New Global.System.Data.DataColumn("ModelName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModelName)
            Me.columnUnitID = New Global.System.Data.DataColumn("UnitID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitID)
            Me.columnWarehouseNameEng = New Global.System.Data.DataColumn("WarehouseNameEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWarehouseNameEng)
            Me.columnGroupsEng = New Global.System.Data.DataColumn("GroupsEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupsEng)
            Me.columnUnitsEng = New Global.System.Data.DataColumn("UnitsEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnitsEng)
            Me.columnItemName.MaxLength = 100
            Me.columnItemID.AllowDBNull = false
            Me.columnItemID.MaxLength = 50
            Me.columnWarehouseName.MaxLength = 100
            Me.columnFactoryNo.MaxLength = 50
            Me.columnOtherData.MaxLength = 1073741823
            Me.columnBarcode.MaxLength = 1073741823
            Me.columnLocation.MaxLength = 1073741823
            Me.columnGroups.MaxLength = 100
            Me.columnUnits.MaxLength = 100
            Me.columnUnitBarcode.MaxLength = 50
            Me.columnExpireDate.MaxLength = 10
            Me.columnNote.MaxLength = 1073741823
            Me.columnCompName.MaxLength = 100
            Me.columnBatchNo.MaxLength = 50
            Me.columnItemNameEng.MaxLength = 100
            Me.columnIteWeight.MaxLength = 50
            Me.columnColorName.MaxLength = 100
            Me.columnSizeName.MaxLength = 100
            Me.columnModelName.MaxLength = 100
            Me.columnWarehouseNameEng.MaxLength = 100
            Me.columnGroupsEng.MaxLength = 100
            Me.columnUnitsEng.MaxLength = 100
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewViewItemsRow() As ViewItemsRow
            Return CType(Me.NewRow,ViewItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ViewItemsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ViewItemsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ViewItemsRowChangedEvent) Is Nothing) Then
                RaiseEvent ViewItemsRowChanged(Me, New ViewItemsRowChangeEvent(CType(e.Row,ViewItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ViewItemsRowChangingEvent) Is Nothing) Then
                RaiseEvent ViewItemsRowChanging(Me, New ViewItemsRowChangeEvent(CType(e.Row,ViewItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ViewItemsRowDeletedEvent) Is Nothing) Then
                RaiseEvent ViewItemsRowDeleted(Me, New ViewItemsRowChangeEvent(CType(e.Row,ViewItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ViewItemsRowDeletingEvent) Is Nothing) Then
                RaiseEvent ViewItemsRowDeleting(Me, New ViewItemsRowChangeEvent(CType(e.Row,ViewItemsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveViewItemsRow(ByVal row As ViewItemsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DSReport = New DSReport
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ViewItemsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ViewMovementsItemsProfitDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewMovementsItemsProfitRow)
        
        Private columnFromDate As Global.System.Data.DataColumn
        
        Private columnToDate As Global.System.Data.DataColumn
        
        Private columnCASIN As Global.System.Data.DataColumn
        
        Private columnCRSIN As Global.System.Data.DataColumn
        
        Private columnCSRSIN As Global.System.Data.DataColumn
        
        Private columnCRRSIN As Global.System.Data.DataColumn
        
        Private columnNETTotal As Global.System.Data.DataColumn
        
        Private columnQuantity As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ViewMovementsItemsProfit"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property FromDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFromDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property ToDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnToDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CASINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCASIN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CRSINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCRSIN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CSRSINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCSRSIN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CRRSINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCRRSIN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NETTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNETTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property QuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuantity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ViewMovementsItemsProfitRow
            Get
                Return CType(Me.Rows(index),ViewMovementsItemsProfitRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ViewMovementsItemsProfitRowChanging As ViewMovementsItemsProfitRowChangeEventHandler
        
    End Class
    
End Class
