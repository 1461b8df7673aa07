' Defines a typed ADO.NET data set holding a single table of 23 fixed, typed columns, and gives
' each row a row class bound to that table. A new DataSet1 builds its table through the table's
' parameterless constructor, where InitClass creates every column and keeps a reference to each in
' a field. A table rebuilt from serialized data gets its columns from the base class instead, and
' InitVars then rebinds the same fields by column name. Rows are never built directly: the base
' DataTable asks NewRowFromBuilder for each new row, which yields a ViewAllMovementRow that caches
' its owning table.
Option Strict Off
Option Explicit On

' The typed data set DataSet1 that the ViewAllMovement table adapter fills and updates: its one
' table with the columns the adapter maps.
Partial Public Class DataSet1
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' The set's only table, created in the constructor and also reachable through the inherited
    ''' Tables collection.
    ''' </summary>
    Private tableViewAllMovement As ViewAllMovementDataTable
    
    Public Sub New()
        MyBase.New
        Me.DataSetName = "DataSet1"
        ' The table must exist and be added to Tables in this order; a table left out of Tables
        ' would not be part of the set for fills, merges or XML output.
        Me.tableViewAllMovement = New ViewAllMovementDataTable()
        MyBase.Tables.Add(Me.tableViewAllMovement)
    End Sub
    
    Partial Public Class ViewAllMovementDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewAllMovementRow)
        
        ''' <summary>
        ''' The column fields are assigned in exactly two places, by InitClass for a new table and
        ''' by InitVars after deserialization, so any column added here needs a line in both.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn
        
        Private columnItemID As Global.System.Data.DataColumn
        
        Private columnMDCodeGroup As Global.System.Data.DataColumn
        
        Private columnMDCodeUnit As Global.System.Data.DataColumn
        
        Private columnItemName As Global.System.Data.DataColumn
        
        Private columnFactoryNo As Global.System.Data.DataColumn
        
        Private columnOtherData As Global.System.Data.DataColumn
        
        Private columnBarcode As Global.System.Data.DataColumn
        
        Private columnImages As Global.System.Data.DataColumn
        
        Private columnBarcodeValue As Global.System.Data.DataColumn
        
        Private columnPriceSales As Global.System.Data.DataColumn
        
        Private columnPriceCost As Global.System.Data.DataColumn
        
        Private columnPriceAverage As Global.System.Data.DataColumn
        
        Private columnLocation As Global.System.Data.DataColumn
        
        Private columnRequestQuantity As Global.System.Data.DataColumn
        
        Private columnRequestPoint As Global.System.Data.DataColumn
        
        Private columnProfitSales As Global.System.Data.DataColumn
        
        Private columnShowItemNoBar As Global.System.Data.DataColumn
        
        Private columnShowItemNameBar As Global.System.Data.DataColumn
        
        Private columnMDCodeGroup1 As Global.System.Data.DataColumn
        
        Private columnMDCodeGroup2 As Global.System.Data.DataColumn
        
        Private columnMDCodeGroup3 As Global.System.Data.DataColumn
        
        Private columnMDCodeGroup4 As Global.System.Data.DataColumn
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewAllMovement"
                ' BeginInit and EndInit bracket column creation so the base table treats the whole
                ' schema as one initialization step rather than handling each column as it
                ' arrives.
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
        ''' <summary>
        ''' Copies settings from another table but creates no columns, so the column fields stay
        ''' unset until InitVars runs; table.DataSet is read, so the source table is expected to
        ''' belong to a data set.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
                MyBase.New
                Me.TableName = table.TableName
                ' CaseSensitive, Locale and Namespace are copied only where the source table
                ' differs from its data set, so values that match the parent set are not pinned on
                ' this table.
                If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                    Me.CaseSensitive = table.CaseSensitive
                End If
                ' Locales are compared through their ToString culture names, so two culture
                ' objects with the same name count as equal.
                If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                    Me.Locale = table.Locale
                End If
                If (table.Namespace <> table.DataSet.Namespace) Then
                    Me.Namespace = table.Namespace
                End If
                Me.Prefix = table.Prefix
                Me.MinimumCapacity = table.MinimumCapacity
            End Sub
            
        ''' <summary>
        ''' The base constructor restores the columns from the serialized info, then InitVars points
        ''' the column fields at those restored columns.
        ''' </summary>
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        ''' <summary>
        ''' The base DataTable calls this when it needs a blank copy, as in Clone or Copy, so copies
        ''' are again ViewAllMovementDataTable with their own InitClass schema.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewAllMovementDataTable()
            End Function
            
        ''' <summary>
        ''' Each lookup is by name and must match the names used in InitClass exactly; the string
        ''' indexer returns Nothing for an absent name, which would leave that field unset.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnItemID = MyBase.Columns("ItemID")
            Me.columnMDCodeGroup = MyBase.Columns("MDCodeGroup")
            Me.columnMDCodeUnit = MyBase.Columns("MDCodeUnit")
            Me.columnItemName = MyBase.Columns("ItemName")
            Me.columnFactoryNo = MyBase.Columns("FactoryNo")
            Me.columnOtherData = MyBase.Columns("OtherData")
            Me.columnBarcode = MyBase.Columns("Barcode")
            Me.columnImages = MyBase.Columns("Images")
            Me.columnBarcodeValue = MyBase.Columns("BarcodeValue")
            Me.columnPriceSales = MyBase.Columns("PriceSales")
            Me.columnPriceCost = MyBase.Columns("PriceCost")
            Me.columnPriceAverage = MyBase.Columns("PriceAverage")
            Me.columnLocation = MyBase.Columns("Location")
            Me.columnRequestQuantity = MyBase.Columns("RequestQuantity")
            Me.columnRequestPoint = MyBase.Columns("RequestPoint")
            Me.columnProfitSales = MyBase.Columns("ProfitSales")
            Me.columnShowItemNoBar = MyBase.Columns("ShowItemNoBar")
            Me.columnShowItemNameBar = MyBase.Columns("ShowItemNameBar")
            Me.columnMDCodeGroup1 = MyBase.Columns("MDCodeGroup1")
            Me.columnMDCodeGroup2 = MyBase.Columns("MDCodeGroup2")
            Me.columnMDCodeGroup3 = MyBase.Columns("MDCodeGroup3")
            Me.columnMDCodeGroup4 = MyBase.Columns("MDCodeGroup4")
        End Sub
        
        ''' <summary>
        ''' Column order fixes each ordinal: ID is ordinal 0 and MDCodeGroup4 is ordinal 22. Each
        ''' column passes Nothing as its expression, so every value is stored rather than computed,
        ''' and MappingType.Element writes each one as a child element in XML.
        ''' </summary>
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnItemID = New Global.System.Data.DataColumn("ItemID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemID)
            Me.columnMDCodeGroup = New Global.System.Data.DataColumn("MDCodeGroup", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMDCodeGroup)
            Me.columnMDCodeUnit = New Global.System.Data.DataColumn("MDCodeUnit", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMDCodeUnit)
            Me.columnItemName = New Global.System.Data.DataColumn("ItemName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemName)
            Me.columnFactoryNo = New Global.System.Data.DataColumn("FactoryNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFactoryNo)
            Me.columnOtherData = New Global.System.Data.DataColumn("OtherData", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOtherData)
            Me.columnBarcode = New Global.System.Data.DataColumn("Barcode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBarcode)
            ' Images is the only binary column and holds raw bytes as Byte().
            Me.columnImages = New Global.System.Data.DataColumn("Images", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImages)
            Me.columnBarcodeValue = New Global.System.Data.DataColumn("BarcodeValue", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBarcodeValue)
            ' The three price columns use Decimal, so values keep exact decimal fractions instead
            ' of floating-point rounding.
            Me.columnPriceSales = New Global.System.Data.DataColumn("PriceSales", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPriceSales)
            Me.columnPriceCost = New Global.System.Data.DataColumn("PriceCost", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPriceCost)
            Me.columnPriceAverage = New Global.System.Data.DataColumn("PriceAverage", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPriceAverage)
            Me.columnLocation = New Global.System.Data.DataColumn("Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocation)
            Me.columnRequestQuantity = New Global.System.Data.DataColumn("RequestQuantity", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRequestQuantity)
            Me.columnRequestPoint = New Global.System.Data.DataColumn("RequestPoint", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRequestPoint)
            ' ProfitSales is declared Integer, unlike the Decimal price columns, so it can hold
            ' only whole numbers.
            Me.columnProfitSales = New Global.System.Data.DataColumn("ProfitSales", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfitSales)
            ' ShowItemNoBar and ShowItemNameBar are the only Boolean columns; like every column
            ' here they also accept DBNull, since no AllowDBNull is set.
            Me.columnShowItemNoBar = New Global.System.Data.DataColumn("ShowItemNoBar", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShowItemNoBar)
            Me.columnShowItemNameBar = New Global.System.Data.DataColumn("ShowItemNameBar", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShowItemNameBar)
            ' MDCodeGroup1 to MDCodeGroup4 are four separate Integer columns beside MDCodeGroup,
            ' each with its own field and ordinal, 19 to 22.
            Me.columnMDCodeGroup1 = New Global.System.Data.DataColumn("MDCodeGroup1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMDCodeGroup1)
            Me.columnMDCodeGroup2 = New Global.System.Data.DataColumn("MDCodeGroup2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMDCodeGroup2)
            Me.columnMDCodeGroup3 = New Global.System.Data.DataColumn("MDCodeGroup3", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMDCodeGroup3)
            Me.columnMDCodeGroup4 = New Global.System.Data.DataColumn("MDCodeGroup4", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMDCodeGroup4)
        End Sub
        
        ''' <summary>
        ''' The base table calls this for every new row, including those from NewRow and from fills,
        ''' so each row in this table is a ViewAllMovementRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewAllMovementRow(builder)
            End Function
            
        ''' <summary>
        ''' Reports the row class to the base table, which uses it when it builds typed row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewAllMovementRow)
            End Function
        End Class
    
    Partial Public Class ViewAllMovementRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' A typed reference to the owning table, set once when the row is built, so the row never
        ''' needs to cast Table again.
        ''' </summary>
        Private tableViewAllMovement As ViewAllMovementDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                ' The cast succeeds because the only caller shown, NewRowFromBuilder, builds rows
                ' for a ViewAllMovementDataTable; a builder from any other table would throw
                ' InvalidCastException here.
                Me.tableViewAllMovement = CType(Me.Table,ViewAllMovementDataTable)
            End Sub
        End Class
End Class
