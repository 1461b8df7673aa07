Option Strict Off
Option Explicit On

' The pieces of the typed data set DSReport that the generated files above lack: each report
' table's columns (those the other pieces and the data set's relations name), its constructors and
' its row type. A table is filled from the report's query; columns the query adds beyond these
' come in through the adapter's Fill.
Partial Public Class DSReport
    Inherits Global.System.Data.DataSet
    
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    Partial Public Class BranchsAndWarehouseDataTable
        Inherits Global.System.Data.TypedTableBase(Of BranchsAndWarehouseRow)
        
        Private columnBWAccID As Global.System.Data.DataColumn
        
        Public Sub New()
                MyBase.New
                Me.TableName = "BranchsAndWarehouse"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Public ReadOnly Property BWAccIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBWAccID
                End Get
            End Property
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New BranchsAndWarehouseDataTable()
            End Function
            
        Friend Sub InitVars()
            Me.columnBWAccID = MyBase.Columns("BWAccID")
        End Sub
        
        Private Sub InitClass()
            Me.columnBWAccID = New Global.System.Data.DataColumn("BWAccID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBWAccID)
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New BranchsAndWarehouseRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(BranchsAndWarehouseRow)
            End Function
        End Class
    
    Partial Public Class BranchsAndWarehouseRow
        Inherits Global.System.Data.DataRow
        
        Private tableBranchsAndWarehouse As BranchsAndWarehouseDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableBranchsAndWarehouse = CType(Me.Table,BranchsAndWarehouseDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewSumQuantityItemsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewSumQuantityItemsRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewSumQuantityItems"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewSumQuantityItemsDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewSumQuantityItemsRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewSumQuantityItemsRow)
            End Function
        End Class
    
    Partial Public Class ViewSumQuantityItemsRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewSumQuantityItems As ViewSumQuantityItemsDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewSumQuantityItems = CType(Me.Table,ViewSumQuantityItemsDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewSalesPriceItemsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewSalesPriceItemsRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewSalesPriceItems"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewSalesPriceItemsDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewSalesPriceItemsRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewSalesPriceItemsRow)
            End Function
        End Class
    
    Partial Public Class ViewSalesPriceItemsRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewSalesPriceItems As ViewSalesPriceItemsDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewSalesPriceItems = CType(Me.Table,ViewSalesPriceItemsDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewItemsRequiredQuantityDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewItemsRequiredQuantityRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewItemsRequiredQuantity"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewItemsRequiredQuantityDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewItemsRequiredQuantityRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewItemsRequiredQuantityRow)
            End Function
        End Class
    
    Partial Public Class ViewItemsRequiredQuantityRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewItemsRequiredQuantity As ViewItemsRequiredQuantityDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewItemsRequiredQuantity = CType(Me.Table,ViewItemsRequiredQuantityDataTable)
            End Sub
        End Class
    
    Partial Public Class UsersDataDataTable
        Inherits Global.System.Data.TypedTableBase(Of UsersDataRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "UsersData"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New UsersDataDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New UsersDataRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(UsersDataRow)
            End Function
        End Class
    
    Partial Public Class UsersDataRow
        Inherits Global.System.Data.DataRow
        
        Private tableUsersData As UsersDataDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableUsersData = CType(Me.Table,UsersDataDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewMainDataDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewMainDataRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewMainData"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewMainDataDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewMainDataRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewMainDataRow)
            End Function
        End Class
    
    Partial Public Class ViewMainDataRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewMainData As ViewMainDataDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewMainData = CType(Me.Table,ViewMainDataDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewMovementsItemsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewMovementsItemsRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewMovementsItems"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewMovementsItemsDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewMovementsItemsRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewMovementsItemsRow)
            End Function
        End Class
    
    Partial Public Class ViewMovementsItemsRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewMovementsItems As ViewMovementsItemsDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewMovementsItems = CType(Me.Table,ViewMovementsItemsDataTable)
            End Sub
        End Class
    
    Partial Public Class AccountBalanceDataTable
        Inherits Global.System.Data.TypedTableBase(Of AccountBalanceRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnAccID As Global.System.Data.DataColumn
        
        Private columnFinancialID As Global.System.Data.DataColumn
        
        Private columnBranchID As Global.System.Data.DataColumn
        
        Private columnStartDebit As Global.System.Data.DataColumn
        
        Private columnStartCredit As Global.System.Data.DataColumn
        
        Private columnBalanceDebit As Global.System.Data.DataColumn
        
        Private columnBalanceCredit As Global.System.Data.DataColumn
        
        Private columnMainAccountNo As Global.System.Data.DataColumn
        
        Public Sub New()
                MyBase.New
                Me.TableName = "AccountBalance"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Public ReadOnly Property AccIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAccID
                End Get
            End Property
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New AccountBalanceDataTable()
            End Function
            
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnAccID = MyBase.Columns("AccID")
            Me.columnFinancialID = MyBase.Columns("FinancialID")
            Me.columnBranchID = MyBase.Columns("BranchID")
            Me.columnStartDebit = MyBase.Columns("StartDebit")
            Me.columnStartCredit = MyBase.Columns("StartCredit")
            Me.columnBalanceDebit = MyBase.Columns("BalanceDebit")
            Me.columnBalanceCredit = MyBase.Columns("BalanceCredit")
            Me.columnMainAccountNo = MyBase.Columns("MainAccountNo")
        End Sub
        
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnAccID = New Global.System.Data.DataColumn("AccID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccID)
            Me.columnFinancialID = New Global.System.Data.DataColumn("FinancialID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFinancialID)
            Me.columnBranchID = New Global.System.Data.DataColumn("BranchID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranchID)
            Me.columnStartDebit = New Global.System.Data.DataColumn("StartDebit", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStartDebit)
            Me.columnStartCredit = New Global.System.Data.DataColumn("StartCredit", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStartCredit)
            Me.columnBalanceDebit = New Global.System.Data.DataColumn("BalanceDebit", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBalanceDebit)
            Me.columnBalanceCredit = New Global.System.Data.DataColumn("BalanceCredit", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBalanceCredit)
            Me.columnMainAccountNo = New Global.System.Data.DataColumn("MainAccountNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainAccountNo)
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New AccountBalanceRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(AccountBalanceRow)
            End Function
        End Class
    
    Partial Public Class AccountBalanceRow
        Inherits Global.System.Data.DataRow
        
        Private tableAccountBalance As AccountBalanceDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableAccountBalance = CType(Me.Table,AccountBalanceDataTable)
            End Sub
        End Class
    
    Partial Public Class TreeAccountDataTable
        Inherits Global.System.Data.TypedTableBase(Of TreeAccountRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnAccName As Global.System.Data.DataColumn
        
        Private columnMainFinalAccount As Global.System.Data.DataColumn
        
        Private columnMaxBalance As Global.System.Data.DataColumn
        
        Private columnAccPeriod As Global.System.Data.DataColumn
        
        Private columnMainOrSub As Global.System.Data.DataColumn
        
        Private columnLevelAccount As Global.System.Data.DataColumn
        
        Private columnAccID1 As Global.System.Data.DataColumn
        
        Private columnMainAccountNo1 As Global.System.Data.DataColumn
        
        Private columnAccNameEng As Global.System.Data.DataColumn
        
        Private columnTaxNo As Global.System.Data.DataColumn
        
        Private columnAccID As Global.System.Data.DataColumn
        
        Public Sub New()
                MyBase.New
                Me.TableName = "TreeAccount"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Public ReadOnly Property AccID1Column() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAccID1
                End Get
            End Property
            
        Public ReadOnly Property AccIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAccID
                End Get
            End Property
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New TreeAccountDataTable()
            End Function
            
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnAccName = MyBase.Columns("AccName")
            Me.columnMainFinalAccount = MyBase.Columns("MainFinalAccount")
            Me.columnMaxBalance = MyBase.Columns("MaxBalance")
            Me.columnAccPeriod = MyBase.Columns("AccPeriod")
            Me.columnMainOrSub = MyBase.Columns("MainOrSub")
            Me.columnLevelAccount = MyBase.Columns("LevelAccount")
            Me.columnAccID1 = MyBase.Columns("AccID1")
            Me.columnMainAccountNo1 = MyBase.Columns("MainAccountNo1")
            Me.columnAccNameEng = MyBase.Columns("AccNameEng")
            Me.columnTaxNo = MyBase.Columns("TaxNo")
            Me.columnAccID = MyBase.Columns("AccID")
        End Sub
        
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnAccName = New Global.System.Data.DataColumn("AccName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccName)
            Me.columnMainFinalAccount = New Global.System.Data.DataColumn("MainFinalAccount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainFinalAccount)
            Me.columnMaxBalance = New Global.System.Data.DataColumn("MaxBalance", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaxBalance)
            Me.columnAccPeriod = New Global.System.Data.DataColumn("AccPeriod", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccPeriod)
            Me.columnMainOrSub = New Global.System.Data.DataColumn("MainOrSub", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainOrSub)
            Me.columnLevelAccount = New Global.System.Data.DataColumn("LevelAccount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLevelAccount)
            Me.columnAccID1 = New Global.System.Data.DataColumn("AccID1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccID1)
            Me.columnMainAccountNo1 = New Global.System.Data.DataColumn("MainAccountNo1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainAccountNo1)
            Me.columnAccNameEng = New Global.System.Data.DataColumn("AccNameEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccNameEng)
            Me.columnTaxNo = New Global.System.Data.DataColumn("TaxNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaxNo)
            Me.columnAccID = New Global.System.Data.DataColumn("AccID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccID)
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New TreeAccountRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(TreeAccountRow)
            End Function
        End Class
    
    Partial Public Class TreeAccountRow
        Inherits Global.System.Data.DataRow
        
        Private tableTreeAccount As TreeAccountDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableTreeAccount = CType(Me.Table,TreeAccountDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewMovementsEntryDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewMovementsEntryRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewMovementsEntry"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewMovementsEntryDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewMovementsEntryRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewMovementsEntryRow)
            End Function
        End Class
    
    Partial Public Class ViewMovementsEntryRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewMovementsEntry As ViewMovementsEntryDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewMovementsEntry = CType(Me.Table,ViewMovementsEntryDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewChartOfAccountDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewChartOfAccountRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewChartOfAccount"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewChartOfAccountDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewChartOfAccountRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewChartOfAccountRow)
            End Function
        End Class
    
    Partial Public Class ViewChartOfAccountRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewChartOfAccount As ViewChartOfAccountDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewChartOfAccount = CType(Me.Table,ViewChartOfAccountDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewAllVouchersDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewAllVouchersRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewAllVouchers"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewAllVouchersDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewAllVouchersRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewAllVouchersRow)
            End Function
        End Class
    
    Partial Public Class ViewAllVouchersRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewAllVouchers As ViewAllVouchersDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewAllVouchers = CType(Me.Table,ViewAllVouchersDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewDebitOrCreditDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewDebitOrCreditRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewDebitOrCredit"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewDebitOrCreditDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewDebitOrCreditRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewDebitOrCreditRow)
            End Function
        End Class
    
    Partial Public Class ViewDebitOrCreditRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewDebitOrCredit As ViewDebitOrCreditDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewDebitOrCredit = CType(Me.Table,ViewDebitOrCreditDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewTradingAccountDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewTradingAccountRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewTradingAccount"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewTradingAccountDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewTradingAccountRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewTradingAccountRow)
            End Function
        End Class
    
    Partial Public Class ViewTradingAccountRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewTradingAccount As ViewTradingAccountDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewTradingAccount = CType(Me.Table,ViewTradingAccountDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewDueDateDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewDueDateRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewDueDate"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewDueDateDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewDueDateRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewDueDateRow)
            End Function
        End Class
    
    Partial Public Class ViewDueDateRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewDueDate As ViewDueDateDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewDueDate = CType(Me.Table,ViewDueDateDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewReivewBalanceDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewReivewBalanceRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewReivewBalance"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewReivewBalanceDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewReivewBalanceRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewReivewBalanceRow)
            End Function
        End Class
    
    Partial Public Class ViewReivewBalanceRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewReivewBalance As ViewReivewBalanceDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewReivewBalance = CType(Me.Table,ViewReivewBalanceDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewGaidEntryDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewGaidEntryRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewGaidEntry"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewGaidEntryDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewGaidEntryRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewGaidEntryRow)
            End Function
        End Class
    
    Partial Public Class ViewGaidEntryRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewGaidEntry As ViewGaidEntryDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewGaidEntry = CType(Me.Table,ViewGaidEntryDataTable)
            End Sub
        End Class
    
    Partial Public Class InventoryOfCash1DataTable
        Inherits Global.System.Data.TypedTableBase(Of InventoryOfCash1Row)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "InventoryOfCash1"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New InventoryOfCash1DataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New InventoryOfCash1Row(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(InventoryOfCash1Row)
            End Function
        End Class
    
    Partial Public Class InventoryOfCash1Row
        Inherits Global.System.Data.DataRow
        
        Private tableInventoryOfCash1 As InventoryOfCash1DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableInventoryOfCash1 = CType(Me.Table,InventoryOfCash1DataTable)
            End Sub
        End Class
    
    Partial Public Class InventoryOfChecks1DataTable
        Inherits Global.System.Data.TypedTableBase(Of InventoryOfChecks1Row)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "InventoryOfChecks1"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New InventoryOfChecks1DataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New InventoryOfChecks1Row(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(InventoryOfChecks1Row)
            End Function
        End Class
    
    Partial Public Class InventoryOfChecks1Row
        Inherits Global.System.Data.DataRow
        
        Private tableInventoryOfChecks1 As InventoryOfChecks1DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableInventoryOfChecks1 = CType(Me.Table,InventoryOfChecks1DataTable)
            End Sub
        End Class
    
    Partial Public Class ItemsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ItemsRow)
        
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
        
        Private columnLocation As Global.System.Data.DataColumn
        
        Private columnProfitSales As Global.System.Data.DataColumn
        
        Private columnShowItemNoBar As Global.System.Data.DataColumn
        
        Private columnShowItemNameBar As Global.System.Data.DataColumn
        
        Private columnRequestQuantity As Global.System.Data.DataColumn
        
        Private columnRequestPoint As Global.System.Data.DataColumn
        
        Private columnItemNameEng As Global.System.Data.DataColumn
        
        Private columnAmountVan As Global.System.Data.DataColumn
        
        Private columnStatsItems As Global.System.Data.DataColumn
        
        Private columnStatsTax As Global.System.Data.DataColumn
        
        Private columnTypeItems As Global.System.Data.DataColumn
        
        Private columnIteWeight As Global.System.Data.DataColumn
        
        Public Sub New()
                MyBase.New
                Me.TableName = "Items"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ItemsDataTable()
            End Function
            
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
            Me.columnLocation = MyBase.Columns("Location")
            Me.columnProfitSales = MyBase.Columns("ProfitSales")
            Me.columnShowItemNoBar = MyBase.Columns("ShowItemNoBar")
            Me.columnShowItemNameBar = MyBase.Columns("ShowItemNameBar")
            Me.columnRequestQuantity = MyBase.Columns("RequestQuantity")
            Me.columnRequestPoint = MyBase.Columns("RequestPoint")
            Me.columnItemNameEng = MyBase.Columns("ItemNameEng")
            Me.columnAmountVan = MyBase.Columns("AmountVan")
            Me.columnStatsItems = MyBase.Columns("StatsItems")
            Me.columnStatsTax = MyBase.Columns("StatsTax")
            Me.columnTypeItems = MyBase.Columns("TypeItems")
            Me.columnIteWeight = MyBase.Columns("IteWeight")
        End Sub
        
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
            Me.columnImages = New Global.System.Data.DataColumn("Images", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImages)
            Me.columnBarcodeValue = New Global.System.Data.DataColumn("BarcodeValue", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBarcodeValue)
            Me.columnLocation = New Global.System.Data.DataColumn("Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocation)
            Me.columnProfitSales = New Global.System.Data.DataColumn("ProfitSales", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfitSales)
            Me.columnShowItemNoBar = New Global.System.Data.DataColumn("ShowItemNoBar", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShowItemNoBar)
            Me.columnShowItemNameBar = New Global.System.Data.DataColumn("ShowItemNameBar", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShowItemNameBar)
            Me.columnRequestQuantity = New Global.System.Data.DataColumn("RequestQuantity", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRequestQuantity)
            Me.columnRequestPoint = New Global.System.Data.DataColumn("RequestPoint", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRequestPoint)
            Me.columnItemNameEng = New Global.System.Data.DataColumn("ItemNameEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnItemNameEng)
            Me.columnAmountVan = New Global.System.Data.DataColumn("AmountVan", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmountVan)
            Me.columnStatsItems = New Global.System.Data.DataColumn("StatsItems", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatsItems)
            Me.columnStatsTax = New Global.System.Data.DataColumn("StatsTax", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatsTax)
            Me.columnTypeItems = New Global.System.Data.DataColumn("TypeItems", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeItems)
            Me.columnIteWeight = New Global.System.Data.DataColumn("IteWeight", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIteWeight)
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ItemsRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ItemsRow)
            End Function
        End Class
    
    Partial Public Class ItemsRow
        Inherits Global.System.Data.DataRow
        
        Private tableItems As ItemsDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableItems = CType(Me.Table,ItemsDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewMovmentItemsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewMovmentItemsRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewMovmentItems"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewMovmentItemsDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewMovmentItemsRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewMovmentItemsRow)
            End Function
        End Class
    
    Partial Public Class ViewMovmentItemsRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewMovmentItems As ViewMovmentItemsDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewMovmentItems = CType(Me.Table,ViewMovmentItemsDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewBalanceCostCenterDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewBalanceCostCenterRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewBalanceCostCenter"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewBalanceCostCenterDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewBalanceCostCenterRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewBalanceCostCenterRow)
            End Function
        End Class
    
    Partial Public Class ViewBalanceCostCenterRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewBalanceCostCenter As ViewBalanceCostCenterDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewBalanceCostCenter = CType(Me.Table,ViewBalanceCostCenterDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewBalanceCostCenterDetDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewBalanceCostCenterDetRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewBalanceCostCenterDet"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewBalanceCostCenterDetDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewBalanceCostCenterDetRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewBalanceCostCenterDetRow)
            End Function
        End Class
    
    Partial Public Class ViewBalanceCostCenterDetRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewBalanceCostCenterDet As ViewBalanceCostCenterDetDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewBalanceCostCenterDet = CType(Me.Table,ViewBalanceCostCenterDetDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewChartOfAccountCustomerDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewChartOfAccountCustomerRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewChartOfAccountCustomer"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewChartOfAccountCustomerDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewChartOfAccountCustomerRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewChartOfAccountCustomerRow)
            End Function
        End Class
    
    Partial Public Class ViewChartOfAccountCustomerRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewChartOfAccountCustomer As ViewChartOfAccountCustomerDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewChartOfAccountCustomer = CType(Me.Table,ViewChartOfAccountCustomerDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewStatmentsBalanceDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewStatmentsBalanceRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewStatmentsBalance"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewStatmentsBalanceDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewStatmentsBalanceRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewStatmentsBalanceRow)
            End Function
        End Class
    
    Partial Public Class ViewStatmentsBalanceRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewStatmentsBalance As ViewStatmentsBalanceDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewStatmentsBalance = CType(Me.Table,ViewStatmentsBalanceDataTable)
            End Sub
        End Class
    
    Partial Public Class SalesmanMovementSalesComDataTable
        Inherits Global.System.Data.TypedTableBase(Of SalesmanMovementSalesComRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "SalesmanMovementSalesCom"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New SalesmanMovementSalesComDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New SalesmanMovementSalesComRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(SalesmanMovementSalesComRow)
            End Function
        End Class
    
    Partial Public Class SalesmanMovementSalesComRow
        Inherits Global.System.Data.DataRow
        
        Private tableSalesmanMovementSalesCom As SalesmanMovementSalesComDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableSalesmanMovementSalesCom = CType(Me.Table,SalesmanMovementSalesComDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewalesmanBalanceComDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewalesmanBalanceComRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewalesmanBalanceCom"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewalesmanBalanceComDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewalesmanBalanceComRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewalesmanBalanceComRow)
            End Function
        End Class
    
    Partial Public Class ViewalesmanBalanceComRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewalesmanBalanceCom As ViewalesmanBalanceComDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewalesmanBalanceCom = CType(Me.Table,ViewalesmanBalanceComDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewItemsMoveDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewItemsMoveRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewItemsMove"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewItemsMoveDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewItemsMoveRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewItemsMoveRow)
            End Function
        End Class
    
    Partial Public Class ViewItemsMoveRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewItemsMove As ViewItemsMoveDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewItemsMove = CType(Me.Table,ViewItemsMoveDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewItemsMoveSalesmanDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewItemsMoveSalesmanRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewItemsMoveSalesman"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewItemsMoveSalesmanDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewItemsMoveSalesmanRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewItemsMoveSalesmanRow)
            End Function
        End Class
    
    Partial Public Class ViewItemsMoveSalesmanRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewItemsMoveSalesman As ViewItemsMoveSalesmanDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewItemsMoveSalesman = CType(Me.Table,ViewItemsMoveSalesmanDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewItemsMove1DataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewItemsMove1Row)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewItemsMove1"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewItemsMove1DataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewItemsMove1Row(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewItemsMove1Row)
            End Function
        End Class
    
    Partial Public Class ViewItemsMove1Row
        Inherits Global.System.Data.DataRow
        
        Private tableViewItemsMove1 As ViewItemsMove1DataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewItemsMove1 = CType(Me.Table,ViewItemsMove1DataTable)
            End Sub
        End Class
    
    Partial Public Class EViewMovementItemsDataTable
        Inherits Global.System.Data.TypedTableBase(Of EViewMovementItemsRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "EViewMovementItems"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New EViewMovementItemsDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New EViewMovementItemsRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(EViewMovementItemsRow)
            End Function
        End Class
    
    Partial Public Class EViewMovementItemsRow
        Inherits Global.System.Data.DataRow
        
        Private tableEViewMovementItems As EViewMovementItemsDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableEViewMovementItems = CType(Me.Table,EViewMovementItemsDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewAllTranUserDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewAllTranUserRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewAllTranUser"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewAllTranUserDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewAllTranUserRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewAllTranUserRow)
            End Function
        End Class
    
    Partial Public Class ViewAllTranUserRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewAllTranUser As ViewAllTranUserDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewAllTranUser = CType(Me.Table,ViewAllTranUserDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewProfitISalesmanDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewProfitISalesmanRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewProfitISalesman"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewProfitISalesmanDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewProfitISalesmanRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewProfitISalesmanRow)
            End Function
        End Class
    
    Partial Public Class ViewProfitISalesmanRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewProfitISalesman As ViewProfitISalesmanDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewProfitISalesman = CType(Me.Table,ViewProfitISalesmanDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewItemsDataTable
        
        Private columnItemName As Global.System.Data.DataColumn
        
        Private columnItemID As Global.System.Data.DataColumn
        
        Private columnBranchID As Global.System.Data.DataColumn
        
        Private columnQuantityIn As Global.System.Data.DataColumn
        
        Private columnWareHouseID As Global.System.Data.DataColumn
        
        Private columnPriceCost As Global.System.Data.DataColumn
        
        Private columnQuantityAv As Global.System.Data.DataColumn
        
        Private columnBWCode As Global.System.Data.DataColumn
        
        Private columnWarehouseName As Global.System.Data.DataColumn
        
        Private columnMDCodeGroup1 As Global.System.Data.DataColumn
        
        Private columnPriceAverage As Global.System.Data.DataColumn
        
        Private columnPriceSales As Global.System.Data.DataColumn
        
        Private columnMDCodeGroup As Global.System.Data.DataColumn
        
        Private columnMDCodeUnit As Global.System.Data.DataColumn
        
        Private columnMDCodeGroup2 As Global.System.Data.DataColumn
        
        Private columnMDCodeGroup3 As Global.System.Data.DataColumn
        
        Private columnMDCodeGroup4 As Global.System.Data.DataColumn
        
        Private columnFactoryNo As Global.System.Data.DataColumn
        
        Private columnOtherData As Global.System.Data.DataColumn
        
        Private columnBarcode As Global.System.Data.DataColumn
        
        Private columnImages As Global.System.Data.DataColumn
        
        Private columnBarcodeValue As Global.System.Data.DataColumn
        
        Private columnLocation As Global.System.Data.DataColumn
        
        Private columnRequestQuantity As Global.System.Data.DataColumn
        
        Private columnRequestPoint As Global.System.Data.DataColumn
        
        Private columnProfitSales As Global.System.Data.DataColumn
        
        Private columnShowItemNoBar As Global.System.Data.DataColumn
        
        Private columnShowItemNameBar As Global.System.Data.DataColumn
        
        Private columnStatsItems As Global.System.Data.DataColumn
        
        Private columnTypeItems As Global.System.Data.DataColumn
        
        Private columnMinPrice As Global.System.Data.DataColumn
        
        Private columnWholePrice As Global.System.Data.DataColumn
        
        Private columnGroups As Global.System.Data.DataColumn
        
        Private columnUnits As Global.System.Data.DataColumn
        
        Private columnQty As Global.System.Data.DataColumn
        
        Private columnUnitBarcode As Global.System.Data.DataColumn
        
        Private columnExpireDate As Global.System.Data.DataColumn
        
        Private columnNote As Global.System.Data.DataColumn
        
        Private columnCompName As Global.System.Data.DataColumn
        
        Private columnUnitPriceCostOpen As Global.System.Data.DataColumn
        
        Private columnUnitPriceMarket As Global.System.Data.DataColumn
        
        Private columnUnitPriceSalesman As Global.System.Data.DataColumn
        
        Private columnAmountVan As Global.System.Data.DataColumn
        
        Private columnStatsTax As Global.System.Data.DataColumn
        
        Private columnUnitDefaut As Global.System.Data.DataColumn
        
        Private columnBatchNo As Global.System.Data.DataColumn
        
        Private columnExpireDayNo As Global.System.Data.DataColumn
        
        Private columnMDCodeGroup5 As Global.System.Data.DataColumn
        
        Private columnItemNameEng As Global.System.Data.DataColumn
        
        Private columnIteWeight As Global.System.Data.DataColumn
        
        Private columnProviderID As Global.System.Data.DataColumn
        
        Private columnStatusSerialNo As Global.System.Data.DataColumn
        
        Private columnColorName As Global.System.Data.DataColumn
        
        Private columnSizeName As Global.System.Data.DataColumn
        
        Private columnModelName As Global.System.Data.DataColumn
        
        Private columnUnitID As Global.System.Data.DataColumn
        
        Private columnWarehouseNameEng As Global.System.Data.DataColumn
        
        Private columnGroupsEng As Global.System.Data.DataColumn
        
        Private columnUnitsEng As Global.System.Data.DataColumn
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewItems"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Public ReadOnly Property PriceSalesColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPriceSales
                End Get
            End Property
            
        Public ReadOnly Property MDCodeGroupColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnMDCodeGroup
                End Get
            End Property
            
        Public ReadOnly Property MDCodeUnitColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnMDCodeUnit
                End Get
            End Property
            
        Public ReadOnly Property MDCodeGroup2Column() As Global.System.Data.DataColumn
                Get
                    Return Me.columnMDCodeGroup2
                End Get
            End Property
            
        Public ReadOnly Property MDCodeGroup3Column() As Global.System.Data.DataColumn
                Get
                    Return Me.columnMDCodeGroup3
                End Get
            End Property
            
        Public ReadOnly Property MDCodeGroup4Column() As Global.System.Data.DataColumn
                Get
                    Return Me.columnMDCodeGroup4
                End Get
            End Property
            
        Public ReadOnly Property FactoryNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnFactoryNo
                End Get
            End Property
            
        Public ReadOnly Property OtherDataColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnOtherData
                End Get
            End Property
            
        Public ReadOnly Property BarcodeColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBarcode
                End Get
            End Property
            
        Public ReadOnly Property ImagesColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnImages
                End Get
            End Property
            
        Public ReadOnly Property BarcodeValueColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBarcodeValue
                End Get
            End Property
            
        Public ReadOnly Property LocationColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnLocation
                End Get
            End Property
            
        Public ReadOnly Property RequestQuantityColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnRequestQuantity
                End Get
            End Property
            
        Public ReadOnly Property RequestPointColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnRequestPoint
                End Get
            End Property
            
        Public ReadOnly Property ProfitSalesColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnProfitSales
                End Get
            End Property
            
        Public ReadOnly Property ShowItemNoBarColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnShowItemNoBar
                End Get
            End Property
            
        Public ReadOnly Property ShowItemNameBarColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnShowItemNameBar
                End Get
            End Property
            
        Public ReadOnly Property StatsItemsColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnStatsItems
                End Get
            End Property
            
        Public ReadOnly Property TypeItemsColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnTypeItems
                End Get
            End Property
            
        Public ReadOnly Property MinPriceColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnMinPrice
                End Get
            End Property
            
        Public ReadOnly Property WholePriceColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnWholePrice
                End Get
            End Property
            
        Public ReadOnly Property GroupsColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnGroups
                End Get
            End Property
            
        Public ReadOnly Property UnitsColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnUnits
                End Get
            End Property
            
        Public ReadOnly Property QtyColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnQty
                End Get
            End Property
            
        Public ReadOnly Property UnitBarcodeColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnUnitBarcode
                End Get
            End Property
            
        Public ReadOnly Property ExpireDateColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnExpireDate
                End Get
            End Property
            
        Public ReadOnly Property NoteColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnNote
                End Get
            End Property
            
        Public ReadOnly Property CompNameColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCompName
                End Get
            End Property
            
        Public ReadOnly Property UnitPriceCostOpenColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnUnitPriceCostOpen
                End Get
            End Property
            
        Public ReadOnly Property UnitPriceMarketColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnUnitPriceMarket
                End Get
            End Property
            
        Public ReadOnly Property UnitPriceSalesmanColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnUnitPriceSalesman
                End Get
            End Property
            
        Public ReadOnly Property AmountVanColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAmountVan
                End Get
            End Property
            
        Public ReadOnly Property StatsTaxColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnStatsTax
                End Get
            End Property
            
        Public ReadOnly Property UnitDefautColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnUnitDefaut
                End Get
            End Property
            
        Public ReadOnly Property BatchNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBatchNo
                End Get
            End Property
            
        Public ReadOnly Property ExpireDayNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnExpireDayNo
                End Get
            End Property
            
        Public ReadOnly Property MDCodeGroup5Column() As Global.System.Data.DataColumn
                Get
                    Return Me.columnMDCodeGroup5
                End Get
            End Property
            
        Public ReadOnly Property ItemNameEngColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnItemNameEng
                End Get
            End Property
            
        Public ReadOnly Property IteWeightColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnIteWeight
                End Get
            End Property
            
        Public Event ViewItemsRowChanging As ViewItemsRowChangeEventHandler
        
        Public Event ViewItemsRowChanged As ViewItemsRowChangeEventHandler
        
        Public Event ViewItemsRowDeleting As ViewItemsRowChangeEventHandler
        
        Public Event ViewItemsRowDeleted As ViewItemsRowChangeEventHandler
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewItemsDataTable()
            End Function
        End Class
    
    Partial Public Class ViewItemsRow
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewItems = CType(Me.Table,ViewItemsDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewMovementsItemsProfitDataTable
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewMovementsItemsProfitDataTable()
            End Function
            
        Friend Sub InitVars()
            Me.columnFromDate = MyBase.Columns("FromDate")
            Me.columnToDate = MyBase.Columns("ToDate")
            Me.columnCASIN = MyBase.Columns("CASIN")
            Me.columnCRSIN = MyBase.Columns("CRSIN")
            Me.columnCSRSIN = MyBase.Columns("CSRSIN")
            Me.columnCRRSIN = MyBase.Columns("CRRSIN")
            Me.columnNETTotal = MyBase.Columns("NETTotal")
            Me.columnQuantity = MyBase.Columns("Quantity")
        End Sub
        
        Private Sub InitClass()
            Me.columnFromDate = New Global.System.Data.DataColumn("FromDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFromDate)
            Me.columnToDate = New Global.System.Data.DataColumn("ToDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnToDate)
            Me.columnCASIN = New Global.System.Data.DataColumn("CASIN", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCASIN)
            Me.columnCRSIN = New Global.System.Data.DataColumn("CRSIN", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCRSIN)
            Me.columnCSRSIN = New Global.System.Data.DataColumn("CSRSIN", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCSRSIN)
            Me.columnCRRSIN = New Global.System.Data.DataColumn("CRRSIN", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCRRSIN)
            Me.columnNETTotal = New Global.System.Data.DataColumn("NETTotal", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNETTotal)
            Me.columnQuantity = New Global.System.Data.DataColumn("Quantity", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantity)
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewMovementsItemsProfitRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewMovementsItemsProfitRow)
            End Function
        End Class
    
    Partial Public Class ViewMovementsItemsProfitRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewMovementsItemsProfit As ViewMovementsItemsProfitDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewMovementsItemsProfit = CType(Me.Table,ViewMovementsItemsProfitDataTable)
            End Sub
        End Class
    
    Partial Public Class View_FexidAsstesDataTable
        
        Private columnAccName As Global.System.Data.DataColumn
        
        Private columnAssetCode As Global.System.Data.DataColumn
        
        Private columnBranchID As Global.System.Data.DataColumn
        
        Private columnProviderName As Global.System.Data.DataColumn
        
        Private columnAssetNo As Global.System.Data.DataColumn
        
        Private columnPurchasePrice As Global.System.Data.DataColumn
        
        Private columnPurchaseDate As Global.System.Data.DataColumn
        
        Private columnDatestrartDep As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
        Private columnLocation As Global.System.Data.DataColumn
        
        Private columnPerDep As Global.System.Data.DataColumn
        
        Private columnGroupNo As Global.System.Data.DataColumn
        
        Private columnDepType As Global.System.Data.DataColumn
        
        Private columnDone As Global.System.Data.DataColumn
        
        Private columnUserID As Global.System.Data.DataColumn
        
        Private columnAccDeID As Global.System.Data.DataColumn
        
        Private columnAccExID As Global.System.Data.DataColumn
        
        Private columnAssetID As Global.System.Data.DataColumn
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnMainFinalAccount As Global.System.Data.DataColumn
        
        Private columnMaxBalance As Global.System.Data.DataColumn
        
        Private columnMainAccountNo As Global.System.Data.DataColumn
        
        Private columnAccPeriod As Global.System.Data.DataColumn
        
        Private columnMainOrSub As Global.System.Data.DataColumn
        
        Private columnLevelAccount As Global.System.Data.DataColumn
        
        Private columnJoinCostCenter As Global.System.Data.DataColumn
        
        Private columnAssetStats As Global.System.Data.DataColumn
        
        Private columnDateRemove As Global.System.Data.DataColumn
        
        Private columnAmountRemove As Global.System.Data.DataColumn
        
        Private columnAccCashID As Global.System.Data.DataColumn
        
        Private columnCostCenterID As Global.System.Data.DataColumn
        
        Private columnMName As Global.System.Data.DataColumn
        
        Private columnCostCenter As Global.System.Data.DataColumn
        
        Private columnAssetCode1 As Global.System.Data.DataColumn
        
        Private columnAccID As Global.System.Data.DataColumn
        
        Private columnAccProfitID As Global.System.Data.DataColumn
        
        Private columnNotesRemove As Global.System.Data.DataColumn
        
        Private columnDatestrartDepHi As Global.System.Data.DataColumn
        
        Private columnDateRemoveHi As Global.System.Data.DataColumn
        
        Private columnAmountAdded As Global.System.Data.DataColumn
        
        Private columnAccNameEng As Global.System.Data.DataColumn
        
        Private columnBWBrWaName As Global.System.Data.DataColumn
        
        Private columnBWBrWaNameEng As Global.System.Data.DataColumn
        
        Private columnBranchCode As Global.System.Data.DataColumn
        
        Private columnFxiNo As Global.System.Data.DataColumn
        
        Public Sub New()
                MyBase.New
                Me.TableName = "View_FexidAsstes"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
        End Class
    
    Partial Public Class View_FexidAsstesRow
        Inherits Global.System.Data.DataRow
        
        Private tableView_FexidAsstes As View_FexidAsstesDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableView_FexidAsstes = CType(Me.Table,View_FexidAsstesDataTable)
            End Sub
        End Class
    
    Partial Public Class View_FexidAsstesDepDataTable
        Inherits Global.System.Data.TypedTableBase(Of View_FexidAsstesDepRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "View_FexidAsstesDep"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New View_FexidAsstesDepDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New View_FexidAsstesDepRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(View_FexidAsstesDepRow)
            End Function
        End Class
    
    Partial Public Class View_FexidAsstesDepRow
        Inherits Global.System.Data.DataRow
        
        Private tableView_FexidAsstesDep As View_FexidAsstesDepDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableView_FexidAsstesDep = CType(Me.Table,View_FexidAsstesDepDataTable)
            End Sub
        End Class
    
    Partial Public Class MovementBalanceDataTable
        Inherits Global.System.Data.TypedTableBase(Of MovementBalanceRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "MovementBalance"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New MovementBalanceDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New MovementBalanceRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(MovementBalanceRow)
            End Function
        End Class
    
    Partial Public Class MovementBalanceRow
        Inherits Global.System.Data.DataRow
        
        Private tableMovementBalance As MovementBalanceDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableMovementBalance = CType(Me.Table,MovementBalanceDataTable)
            End Sub
        End Class
    
    Partial Public Class AllInvoicesDetailsPaymentDataTable
        Inherits Global.System.Data.TypedTableBase(Of AllInvoicesDetailsPaymentRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "AllInvoicesDetailsPayment"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New AllInvoicesDetailsPaymentDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New AllInvoicesDetailsPaymentRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(AllInvoicesDetailsPaymentRow)
            End Function
        End Class
    
    Partial Public Class AllInvoicesDetailsPaymentRow
        Inherits Global.System.Data.DataRow
        
        Private tableAllInvoicesDetailsPayment As AllInvoicesDetailsPaymentDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableAllInvoicesDetailsPayment = CType(Me.Table,AllInvoicesDetailsPaymentDataTable)
            End Sub
        End Class
    
    Partial Public Class CustomersPointsDataTable
        Inherits Global.System.Data.TypedTableBase(Of CustomersPointsRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "CustomersPoints"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New CustomersPointsDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New CustomersPointsRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(CustomersPointsRow)
            End Function
        End Class
    
    Partial Public Class CustomersPointsRow
        Inherits Global.System.Data.DataRow
        
        Private tableCustomersPoints As CustomersPointsDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableCustomersPoints = CType(Me.Table,CustomersPointsDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewIndexOfItemsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewIndexOfItemsRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewIndexOfItems"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewIndexOfItemsDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewIndexOfItemsRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewIndexOfItemsRow)
            End Function
        End Class
    
    Partial Public Class ViewIndexOfItemsRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewIndexOfItems As ViewIndexOfItemsDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewIndexOfItems = CType(Me.Table,ViewIndexOfItemsDataTable)
            End Sub
        End Class
    
    Partial Public Class CostProductionDataTable
        Inherits Global.System.Data.TypedTableBase(Of CostProductionRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnCostNo As Global.System.Data.DataColumn
        
        Private columnCostName As Global.System.Data.DataColumn
        
        Private columnCostStats As Global.System.Data.DataColumn
        
        Private columnCostPercent As Global.System.Data.DataColumn
        
        Private columnAccID As Global.System.Data.DataColumn
        
        Private columnCostValue As Global.System.Data.DataColumn
        
        Private columnCostType As Global.System.Data.DataColumn
        
        Private columnCostNameEng As Global.System.Data.DataColumn
        
        Public Sub New()
                MyBase.New
                Me.TableName = "CostProduction"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Public ReadOnly Property CostNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCostNo
                End Get
            End Property
            
        Public ReadOnly Property AccIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAccID
                End Get
            End Property
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New CostProductionDataTable()
            End Function
            
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnCostNo = MyBase.Columns("CostNo")
            Me.columnCostName = MyBase.Columns("CostName")
            Me.columnCostStats = MyBase.Columns("CostStats")
            Me.columnCostPercent = MyBase.Columns("CostPercent")
            Me.columnAccID = MyBase.Columns("AccID")
            Me.columnCostValue = MyBase.Columns("CostValue")
            Me.columnCostType = MyBase.Columns("CostType")
            Me.columnCostNameEng = MyBase.Columns("CostNameEng")
        End Sub
        
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnCostNo = New Global.System.Data.DataColumn("CostNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostNo)
            Me.columnCostName = New Global.System.Data.DataColumn("CostName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostName)
            Me.columnCostStats = New Global.System.Data.DataColumn("CostStats", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostStats)
            Me.columnCostPercent = New Global.System.Data.DataColumn("CostPercent", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostPercent)
            Me.columnAccID = New Global.System.Data.DataColumn("AccID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccID)
            Me.columnCostValue = New Global.System.Data.DataColumn("CostValue", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostValue)
            Me.columnCostType = New Global.System.Data.DataColumn("CostType", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostType)
            Me.columnCostNameEng = New Global.System.Data.DataColumn("CostNameEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostNameEng)
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New CostProductionRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(CostProductionRow)
            End Function
        End Class
    
    Partial Public Class CostProductionRow
        Inherits Global.System.Data.DataRow
        
        Private tableCostProduction As CostProductionDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableCostProduction = CType(Me.Table,CostProductionDataTable)
            End Sub
        End Class
    
    Partial Public Class View_ItemsProductionUnitDataTable
        Inherits Global.System.Data.TypedTableBase(Of View_ItemsProductionUnitRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "View_ItemsProductionUnit"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New View_ItemsProductionUnitDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New View_ItemsProductionUnitRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(View_ItemsProductionUnitRow)
            End Function
        End Class
    
    Partial Public Class View_ItemsProductionUnitRow
        Inherits Global.System.Data.DataRow
        
        Private tableView_ItemsProductionUnit As View_ItemsProductionUnitDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableView_ItemsProductionUnit = CType(Me.Table,View_ItemsProductionUnitDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewAllInvoice_InvoiceDetailsProductionDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewAllInvoice_InvoiceDetailsProductionRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewAllInvoice_InvoiceDetailsProduction"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewAllInvoice_InvoiceDetailsProductionDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewAllInvoice_InvoiceDetailsProductionRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewAllInvoice_InvoiceDetailsProductionRow)
            End Function
        End Class
    
    Partial Public Class ViewAllInvoice_InvoiceDetailsProductionRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewAllInvoice_InvoiceDetailsProduction As ViewAllInvoice_InvoiceDetailsProductionDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewAllInvoice_InvoiceDetailsProduction = CType(Me.Table,ViewAllInvoice_InvoiceDetailsProductionDataTable)
            End Sub
        End Class
    
    Partial Public Class CostProductionEDataTable
        Inherits Global.System.Data.TypedTableBase(Of CostProductionERow)
        
        Private columnCostNo As Global.System.Data.DataColumn
        
        Public Sub New()
                MyBase.New
                Me.TableName = "CostProductionE"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Public ReadOnly Property CostNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCostNo
                End Get
            End Property
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New CostProductionEDataTable()
            End Function
            
        Friend Sub InitVars()
            Me.columnCostNo = MyBase.Columns("CostNo")
        End Sub
        
        Private Sub InitClass()
            Me.columnCostNo = New Global.System.Data.DataColumn("CostNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostNo)
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New CostProductionERow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(CostProductionERow)
            End Function
        End Class
    
    Partial Public Class CostProductionERow
        Inherits Global.System.Data.DataRow
        
        Private tableCostProductionE As CostProductionEDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableCostProductionE = CType(Me.Table,CostProductionEDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewPrintCustomerProviderDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewPrintCustomerProviderRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewPrintCustomerProvider"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewPrintCustomerProviderDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewPrintCustomerProviderRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewPrintCustomerProviderRow)
            End Function
        End Class
    
    Partial Public Class ViewPrintCustomerProviderRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewPrintCustomerProvider As ViewPrintCustomerProviderDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewPrintCustomerProvider = CType(Me.Table,ViewPrintCustomerProviderDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewAllInvoice_InvoiceDetailsBranchesDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewAllInvoice_InvoiceDetailsBranchesRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewAllInvoice_InvoiceDetailsBranches"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewAllInvoice_InvoiceDetailsBranchesDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewAllInvoice_InvoiceDetailsBranchesRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewAllInvoice_InvoiceDetailsBranchesRow)
            End Function
        End Class
    
    Partial Public Class ViewAllInvoice_InvoiceDetailsBranchesRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewAllInvoice_InvoiceDetailsBranches As ViewAllInvoice_InvoiceDetailsBranchesDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewAllInvoice_InvoiceDetailsBranches = CType(Me.Table,ViewAllInvoice_InvoiceDetailsBranchesDataTable)
            End Sub
        End Class
    
    Partial Public Class DistributionExpensesDataTable
        Inherits Global.System.Data.TypedTableBase(Of DistributionExpensesRow)
        
        Private columnFromDate As Global.System.Data.DataColumn
        
        Private columnToDate As Global.System.Data.DataColumn
        
        Private columnCostNotes As Global.System.Data.DataColumn
        
        Private columnCostID As Global.System.Data.DataColumn
        
        Private columnTimeIN As Global.System.Data.DataColumn
        
        Private columnInvoiceCode As Global.System.Data.DataColumn
        
        Private columnDateGr As Global.System.Data.DataColumn
        
        Private columnNote As Global.System.Data.DataColumn
        
        Private columnBranchTo As Global.System.Data.DataColumn
        
        Private columnCostAmount As Global.System.Data.DataColumn
        
        Private columnDisType As Global.System.Data.DataColumn
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnCosName As Global.System.Data.DataColumn
        
        Public Sub New()
                MyBase.New
                Me.TableName = "DistributionExpenses"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Public ReadOnly Property CostIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCostID
                End Get
            End Property
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New DistributionExpensesDataTable()
            End Function
            
        Friend Sub InitVars()
            Me.columnFromDate = MyBase.Columns("FromDate")
            Me.columnToDate = MyBase.Columns("ToDate")
            Me.columnCostNotes = MyBase.Columns("CostNotes")
            Me.columnCostID = MyBase.Columns("CostID")
            Me.columnTimeIN = MyBase.Columns("TimeIN")
            Me.columnInvoiceCode = MyBase.Columns("InvoiceCode")
            Me.columnDateGr = MyBase.Columns("DateGr")
            Me.columnNote = MyBase.Columns("Note")
            Me.columnBranchTo = MyBase.Columns("BranchTo")
            Me.columnCostAmount = MyBase.Columns("CostAmount")
            Me.columnDisType = MyBase.Columns("DisType")
            Me.columnID = MyBase.Columns("ID")
            Me.columnCosName = MyBase.Columns("CosName")
        End Sub
        
        Private Sub InitClass()
            Me.columnFromDate = New Global.System.Data.DataColumn("FromDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFromDate)
            Me.columnToDate = New Global.System.Data.DataColumn("ToDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnToDate)
            Me.columnCostNotes = New Global.System.Data.DataColumn("CostNotes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostNotes)
            Me.columnCostID = New Global.System.Data.DataColumn("CostID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostID)
            Me.columnTimeIN = New Global.System.Data.DataColumn("TimeIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTimeIN)
            Me.columnInvoiceCode = New Global.System.Data.DataColumn("InvoiceCode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceCode)
            Me.columnDateGr = New Global.System.Data.DataColumn("DateGr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateGr)
            Me.columnNote = New Global.System.Data.DataColumn("Note", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNote)
            Me.columnBranchTo = New Global.System.Data.DataColumn("BranchTo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranchTo)
            Me.columnCostAmount = New Global.System.Data.DataColumn("CostAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostAmount)
            Me.columnDisType = New Global.System.Data.DataColumn("DisType", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDisType)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnCosName = New Global.System.Data.DataColumn("CosName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCosName)
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New DistributionExpensesRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(DistributionExpensesRow)
            End Function
        End Class
    
    Partial Public Class DistributionExpensesRow
        Inherits Global.System.Data.DataRow
        
        Private tableDistributionExpenses As DistributionExpensesDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableDistributionExpenses = CType(Me.Table,DistributionExpensesDataTable)
            End Sub
        End Class
    
    Partial Public Class View_ExpensesInvoiceProductionDataTable
        Inherits Global.System.Data.TypedTableBase(Of View_ExpensesInvoiceProductionRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "View_ExpensesInvoiceProduction"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New View_ExpensesInvoiceProductionDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New View_ExpensesInvoiceProductionRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(View_ExpensesInvoiceProductionRow)
            End Function
        End Class
    
    Partial Public Class View_ExpensesInvoiceProductionRow
        Inherits Global.System.Data.DataRow
        
        Private tableView_ExpensesInvoiceProduction As View_ExpensesInvoiceProductionDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableView_ExpensesInvoiceProduction = CType(Me.Table,View_ExpensesInvoiceProductionDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewAllInvoiceDataTable
        
        Private columnInID As Global.System.Data.DataColumn
        
        Private columnInvoiceCode As Global.System.Data.DataColumn
        
        Private columnInvoiceID As Global.System.Data.DataColumn
        
        Private columnCashierID As Global.System.Data.DataColumn
        
        Private columnBranchID As Global.System.Data.DataColumn
        
        Private columnPrCuID As Global.System.Data.DataColumn
        
        Private columnUserID As Global.System.Data.DataColumn
        
        Private columnFinancialID As Global.System.Data.DataColumn
        
        Private columnDueDate As Global.System.Data.DataColumn
        
        Private columnProvInvNo As Global.System.Data.DataColumn
        
        Private columnProvInvDate As Global.System.Data.DataColumn
        
        Private columnDateGr As Global.System.Data.DataColumn
        
        Private columnDateHi As Global.System.Data.DataColumn
        
        Private columnTotalInv As Global.System.Data.DataColumn
        
        Private columnDiscountInv As Global.System.Data.DataColumn
        
        Private columnNetInv As Global.System.Data.DataColumn
        
        Private columnNote As Global.System.Data.DataColumn
        
        Private columnDone As Global.System.Data.DataColumn
        
        Private columnUpdatePrice As Global.System.Data.DataColumn
        
        Private columnPayType As Global.System.Data.DataColumn
        
        Private columnOrderPurchase As Global.System.Data.DataColumn
        
        Private columnFrmValue As Global.System.Data.DataColumn
        
        Private columnCustomerName As Global.System.Data.DataColumn
        
        Private columnPriceID As Global.System.Data.DataColumn
        
        Private columnQutationID As Global.System.Data.DataColumn
        
        Private columnReturnInvoiceID As Global.System.Data.DataColumn
        
        Private columnDateEnd As Global.System.Data.DataColumn
        
        Private columnSalesManCode As Global.System.Data.DataColumn
        
        Private columnBookMark As Global.System.Data.DataColumn
        
        Private columnPofitInvoice As Global.System.Data.DataColumn
        
        Private columnBonusPercent As Global.System.Data.DataColumn
        
        Private columnCopyNo As Global.System.Data.DataColumn
        
        Private columnTimeIN As Global.System.Data.DataColumn
        
        Private columnSalName As Global.System.Data.DataColumn
        
        Private columnBranchTo As Global.System.Data.DataColumn
        
        Private columnProviderCustomerCode As Global.System.Data.DataColumn
        
        Private columnPCName As Global.System.Data.DataColumn
        
        Private columnUserName As Global.System.Data.DataColumn
        
        Private columnQuantity As Global.System.Data.DataColumn
        
        Private columnComissCard As Global.System.Data.DataColumn
        
        Private columnPointAmount As Global.System.Data.DataColumn
        
        Private columnAccChangeID As Global.System.Data.DataColumn
        
        Private columnMobileCustomer As Global.System.Data.DataColumn
        
        Private columnChangeAmount As Global.System.Data.DataColumn
        
        Private columnRemainAmount As Global.System.Data.DataColumn
        
        Private columnPaymentAmount As Global.System.Data.DataColumn
        
        Private columnAddressCustomer As Global.System.Data.DataColumn
        
        Private columnCardNoCustomer As Global.System.Data.DataColumn
        
        Private columnAddressSales As Global.System.Data.DataColumn
        
        Private columnAccID As Global.System.Data.DataColumn
        
        Private columnAmount As Global.System.Data.DataColumn
        
        Private columnMDCode As Global.System.Data.DataColumn
        
        Private columnAccCashID As Global.System.Data.DataColumn
        
        Private columnCheckNo As Global.System.Data.DataColumn
        
        Private columnCheckDate As Global.System.Data.DataColumn
        
        Private columnMName As Global.System.Data.DataColumn
        
        Private columnMAccID As Global.System.Data.DataColumn
        
        Private columnAccCheckID As Global.System.Data.DataColumn
        
        Private columnPaymentInv As Global.System.Data.DataColumn
        
        Private columnRemainInv As Global.System.Data.DataColumn
        
        Private columnAmountCash As Global.System.Data.DataColumn
        
        Private columnAmountVBank As Global.System.Data.DataColumn
        
        Private columnCityID As Global.System.Data.DataColumn
        
        Private columnCountryID As Global.System.Data.DataColumn
        
        Private columnCustomer As Global.System.Data.DataColumn
        
        Private columnCostCenterID As Global.System.Data.DataColumn
        
        Private columnRoundAmount As Global.System.Data.DataColumn
        
        Private columnReturnAmountCash As Global.System.Data.DataColumn
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewAllInvoice"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Public Event ViewAllInvoiceRowChanging As ViewAllInvoiceRowChangeEventHandler
        
        Public Event ViewAllInvoiceRowChanged As ViewAllInvoiceRowChangeEventHandler
        
        Public Event ViewAllInvoiceRowDeleting As ViewAllInvoiceRowChangeEventHandler
        
        Public Event ViewAllInvoiceRowDeleted As ViewAllInvoiceRowChangeEventHandler
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewAllInvoiceDataTable()
            End Function
            
        Friend Sub InitVars()
            Me.columnInID = MyBase.Columns("InID")
            Me.columnInvoiceCode = MyBase.Columns("InvoiceCode")
            Me.columnInvoiceID = MyBase.Columns("InvoiceID")
            Me.columnCashierID = MyBase.Columns("CashierID")
            Me.columnBranchID = MyBase.Columns("BranchID")
            Me.columnPrCuID = MyBase.Columns("PrCuID")
            Me.columnUserID = MyBase.Columns("UserID")
            Me.columnFinancialID = MyBase.Columns("FinancialID")
            Me.columnDueDate = MyBase.Columns("DueDate")
            Me.columnProvInvNo = MyBase.Columns("ProvInvNo")
            Me.columnProvInvDate = MyBase.Columns("ProvInvDate")
            Me.columnDateGr = MyBase.Columns("DateGr")
            Me.columnDateHi = MyBase.Columns("DateHi")
            Me.columnTotalInv = MyBase.Columns("TotalInv")
            Me.columnDiscountInv = MyBase.Columns("DiscountInv")
            Me.columnNetInv = MyBase.Columns("NetInv")
            Me.columnNote = MyBase.Columns("Note")
            Me.columnDone = MyBase.Columns("Done")
            Me.columnUpdatePrice = MyBase.Columns("UpdatePrice")
            Me.columnPayType = MyBase.Columns("PayType")
            Me.columnOrderPurchase = MyBase.Columns("OrderPurchase")
            Me.columnFrmValue = MyBase.Columns("FrmValue")
            Me.columnCustomerName = MyBase.Columns("CustomerName")
            Me.columnPriceID = MyBase.Columns("PriceID")
            Me.columnQutationID = MyBase.Columns("QutationID")
            Me.columnReturnInvoiceID = MyBase.Columns("ReturnInvoiceID")
            Me.columnDateEnd = MyBase.Columns("DateEnd")
            Me.columnSalesManCode = MyBase.Columns("SalesManCode")
            Me.columnBookMark = MyBase.Columns("BookMark")
            Me.columnPofitInvoice = MyBase.Columns("PofitInvoice")
            Me.columnBonusPercent = MyBase.Columns("BonusPercent")
            Me.columnCopyNo = MyBase.Columns("CopyNo")
            Me.columnTimeIN = MyBase.Columns("TimeIN")
            Me.columnSalName = MyBase.Columns("SalName")
            Me.columnBranchTo = MyBase.Columns("BranchTo")
            Me.columnProviderCustomerCode = MyBase.Columns("ProviderCustomerCode")
            Me.columnPCName = MyBase.Columns("PCName")
            Me.columnUserName = MyBase.Columns("UserName")
            Me.columnQuantity = MyBase.Columns("Quantity")
            Me.columnComissCard = MyBase.Columns("ComissCard")
            Me.columnPointAmount = MyBase.Columns("PointAmount")
            Me.columnAccChangeID = MyBase.Columns("AccChangeID")
            Me.columnMobileCustomer = MyBase.Columns("MobileCustomer")
            Me.columnChangeAmount = MyBase.Columns("ChangeAmount")
            Me.columnRemainAmount = MyBase.Columns("RemainAmount")
            Me.columnPaymentAmount = MyBase.Columns("PaymentAmount")
            Me.columnAddressCustomer = MyBase.Columns("AddressCustomer")
            Me.columnCardNoCustomer = MyBase.Columns("CardNoCustomer")
            Me.columnAddressSales = MyBase.Columns("AddressSales")
            Me.columnAccID = MyBase.Columns("AccID")
            Me.columnAmount = MyBase.Columns("Amount")
            Me.columnMDCode = MyBase.Columns("MDCode")
            Me.columnAccCashID = MyBase.Columns("AccCashID")
            Me.columnCheckNo = MyBase.Columns("CheckNo")
            Me.columnCheckDate = MyBase.Columns("CheckDate")
            Me.columnMName = MyBase.Columns("MName")
            Me.columnMAccID = MyBase.Columns("MAccID")
            Me.columnAccCheckID = MyBase.Columns("AccCheckID")
            Me.columnPaymentInv = MyBase.Columns("PaymentInv")
            Me.columnRemainInv = MyBase.Columns("RemainInv")
            Me.columnAmountCash = MyBase.Columns("AmountCash")
            Me.columnAmountVBank = MyBase.Columns("AmountVBank")
            Me.columnCityID = MyBase.Columns("CityID")
            Me.columnCountryID = MyBase.Columns("CountryID")
            Me.columnCustomer = MyBase.Columns("Customer")
            Me.columnCostCenterID = MyBase.Columns("CostCenterID")
            Me.columnRoundAmount = MyBase.Columns("RoundAmount")
            Me.columnReturnAmountCash = MyBase.Columns("ReturnAmountCash")
        End Sub
    End Class
    
    Partial Public Class ViewAllInvoiceRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewAllInvoice As ViewAllInvoiceDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewAllInvoice = CType(Me.Table,ViewAllInvoiceDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewAllVouchers_VouchersDetailsDataTable
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewAllVouchers_VouchersDetailsDataTable()
            End Function
            
        Friend Sub InitVars()
            Me.columnVoucherCode = MyBase.Columns("VoucherCode")
            Me.columnUserID = MyBase.Columns("UserID")
            Me.columnFrmValueVoucher = MyBase.Columns("FrmValueVoucher")
            Me.columnDateGr = MyBase.Columns("DateGr")
            Me.columnDateHi = MyBase.Columns("DateHi")
            Me.columnDateVoucher = MyBase.Columns("DateVoucher")
            Me.columnFromAccID = MyBase.Columns("FromAccID")
            Me.columnVoucherDetails = MyBase.Columns("VoucherDetails")
            Me.columnDone = MyBase.Columns("Done")
            Me.columnVoucherTotal = MyBase.Columns("VoucherTotal")
            Me.columnRefDocNo = MyBase.Columns("RefDocNo")
            Me.columnRefDocDate = MyBase.Columns("RefDocDate")
            Me.columnFinancialID = MyBase.Columns("FinancialID")
        End Sub
        
        Private Sub InitClass()
            Me.columnVoucherCode = New Global.System.Data.DataColumn("VoucherCode", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoucherCode)
            Me.columnUserID = New Global.System.Data.DataColumn("UserID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserID)
            Me.columnFrmValueVoucher = New Global.System.Data.DataColumn("FrmValueVoucher", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFrmValueVoucher)
            Me.columnDateGr = New Global.System.Data.DataColumn("DateGr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateGr)
            Me.columnDateHi = New Global.System.Data.DataColumn("DateHi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateHi)
            Me.columnDateVoucher = New Global.System.Data.DataColumn("DateVoucher", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateVoucher)
            Me.columnFromAccID = New Global.System.Data.DataColumn("FromAccID", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFromAccID)
            Me.columnVoucherDetails = New Global.System.Data.DataColumn("VoucherDetails", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoucherDetails)
            Me.columnDone = New Global.System.Data.DataColumn("Done", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDone)
            Me.columnVoucherTotal = New Global.System.Data.DataColumn("VoucherTotal", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoucherTotal)
            Me.columnRefDocNo = New Global.System.Data.DataColumn("RefDocNo", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefDocNo)
            Me.columnRefDocDate = New Global.System.Data.DataColumn("RefDocDate", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRefDocDate)
            Me.columnFinancialID = New Global.System.Data.DataColumn("FinancialID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFinancialID)
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewAllVouchers_VouchersDetailsRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewAllVouchers_VouchersDetailsRow)
            End Function
        End Class
    
    Partial Public Class ViewAllVouchers_VouchersDetailsRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewAllVouchers_VouchersDetails As ViewAllVouchers_VouchersDetailsDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewAllVouchers_VouchersDetails = CType(Me.Table,ViewAllVouchers_VouchersDetailsDataTable)
            End Sub
        End Class
    
    Partial Public Class View_PostDocmentDataTable
        Inherits Global.System.Data.TypedTableBase(Of View_PostDocmentRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "View_PostDocment"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New View_PostDocmentDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New View_PostDocmentRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(View_PostDocmentRow)
            End Function
        End Class
    
    Partial Public Class View_PostDocmentRow
        Inherits Global.System.Data.DataRow
        
        Private tableView_PostDocment As View_PostDocmentDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableView_PostDocment = CType(Me.Table,View_PostDocmentDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewMovementItemsRDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewMovementItemsRRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewMovementItemsR"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewMovementItemsRDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewMovementItemsRRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewMovementItemsRRow)
            End Function
        End Class
    
    Partial Public Class ViewMovementItemsRRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewMovementItemsR As ViewMovementItemsRDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewMovementItemsR = CType(Me.Table,ViewMovementItemsRDataTable)
            End Sub
        End Class
    
    Partial Public Class SalesmanMovementSalesDataTable
        Inherits Global.System.Data.TypedTableBase(Of SalesmanMovementSalesRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "SalesmanMovementSales"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New SalesmanMovementSalesDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New SalesmanMovementSalesRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(SalesmanMovementSalesRow)
            End Function
        End Class
    
    Partial Public Class SalesmanMovementSalesRow
        Inherits Global.System.Data.DataRow
        
        Private tableSalesmanMovementSales As SalesmanMovementSalesDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableSalesmanMovementSales = CType(Me.Table,SalesmanMovementSalesDataTable)
            End Sub
        End Class
    
    Partial Public Class ItemMovementOnlyDataTable
        Inherits Global.System.Data.TypedTableBase(Of ItemMovementOnlyRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ItemMovementOnly"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ItemMovementOnlyDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ItemMovementOnlyRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ItemMovementOnlyRow)
            End Function
        End Class
    
    Partial Public Class ItemMovementOnlyRow
        Inherits Global.System.Data.DataRow
        
        Private tableItemMovementOnly As ItemMovementOnlyDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableItemMovementOnly = CType(Me.Table,ItemMovementOnlyDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewPrintSalesmenDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewPrintSalesmenRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewPrintSalesmen"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewPrintSalesmenDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewPrintSalesmenRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewPrintSalesmenRow)
            End Function
        End Class
    
    Partial Public Class ViewPrintSalesmenRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewPrintSalesmen As ViewPrintSalesmenDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewPrintSalesmen = CType(Me.Table,ViewPrintSalesmenDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewEmployeesDataTable
        
        Private columnEmployeeID As Global.System.Data.DataColumn
        
        Private columnEmployeeCode As Global.System.Data.DataColumn
        
        Private columnEmployeeNameA As Global.System.Data.DataColumn
        
        Private columnEmployeeNameE As Global.System.Data.DataColumn
        
        Private columnPasswords As Global.System.Data.DataColumn
        
        Private columnGenderID As Global.System.Data.DataColumn
        
        Private columnDOBHI As Global.System.Data.DataColumn
        
        Private columnDOBGR As Global.System.Data.DataColumn
        
        Private columnReligionID As Global.System.Data.DataColumn
        
        Private columnQualification As Global.System.Data.DataColumn
        
        Private columnMajor As Global.System.Data.DataColumn
        
        Private columnMaritalStatus As Global.System.Data.DataColumn
        
        Private columnDependents As Global.System.Data.DataColumn
        
        Private columnPassportNo As Global.System.Data.DataColumn
        
        Private columnPassportExpires As Global.System.Data.DataColumn
        
        Private columnNationalNo As Global.System.Data.DataColumn
        
        Private columnNationalExpires As Global.System.Data.DataColumn
        
        Private columnResidenceNo As Global.System.Data.DataColumn
        
        Private columnResidenceExpires As Global.System.Data.DataColumn
        
        Private columnDrivingLicNo As Global.System.Data.DataColumn
        
        Private columnDrivingLicExpires As Global.System.Data.DataColumn
        
        Private columnMedicalInsurance As Global.System.Data.DataColumn
        
        Private columnMedicalInsExpires As Global.System.Data.DataColumn
        
        Private columnSocialInsurance As Global.System.Data.DataColumn
        
        Private columnBankName As Global.System.Data.DataColumn
        
        Private columnBankAccountNo As Global.System.Data.DataColumn
        
        Private columnAddressA As Global.System.Data.DataColumn
        
        Private columnAddressE As Global.System.Data.DataColumn
        
        Private columnPhone As Global.System.Data.DataColumn
        
        Private columnMobile As Global.System.Data.DataColumn
        
        Private columnEmail As Global.System.Data.DataColumn
        
        Private columnSponsorNameID As Global.System.Data.DataColumn
        
        Private columnSponsorPhone As Global.System.Data.DataColumn
        
        Private columnSponsorAddress As Global.System.Data.DataColumn
        
        Private columnBranchID As Global.System.Data.DataColumn
        
        Private columnDepartmentID As Global.System.Data.DataColumn
        
        Private columnManager As Global.System.Data.DataColumn
        
        Private columnHireDate As Global.System.Data.DataColumn
        
        Private columnCategoryID As Global.System.Data.DataColumn
        
        Private columnJobID As Global.System.Data.DataColumn
        
        Private columnPermissionString As Global.System.Data.DataColumn
        
        Private columnStatus As Global.System.Data.DataColumn
        
        Private columnAccID As Global.System.Data.DataColumn
        
        Private columnEmpImage As Global.System.Data.DataColumn
        
        Private columnAccIDDe As Global.System.Data.DataColumn
        
        Private columnAccIDE As Global.System.Data.DataColumn
        
        Private columnAccIDO As Global.System.Data.DataColumn
        
        Private columnGenderA As Global.System.Data.DataColumn
        
        Private columnGenderE As Global.System.Data.DataColumn
        
        Private columnQualificationNameA As Global.System.Data.DataColumn
        
        Private columnQualificationNameE As Global.System.Data.DataColumn
        
        Private columnCConNameArb As Global.System.Data.DataColumn
        
        Private columnCConNameEng As Global.System.Data.DataColumn
        
        Private columnStTypeNameE As Global.System.Data.DataColumn
        
        Private columnStTypeNameA As Global.System.Data.DataColumn
        
        Private columnReligionNameA As Global.System.Data.DataColumn
        
        Private columnReligionNameE As Global.System.Data.DataColumn
        
        Private columnMaritalStatusNameA As Global.System.Data.DataColumn
        
        Private columnMaritalStatusNameE As Global.System.Data.DataColumn
        
        Private columnJobNameA As Global.System.Data.DataColumn
        
        Private columnJobNameE As Global.System.Data.DataColumn
        
        Private columnJobDescription As Global.System.Data.DataColumn
        
        Private columnBloodTypeName As Global.System.Data.DataColumn
        
        Private columnBloodType As Global.System.Data.DataColumn
        
        Private columnDepartmentNameA As Global.System.Data.DataColumn
        
        Private columnDepartmentNameE As Global.System.Data.DataColumn
        
        Private columnActive As Global.System.Data.DataColumn
        
        Private columnProfessionsID As Global.System.Data.DataColumn
        
        Private columnBWCode As Global.System.Data.DataColumn
        
        Private columnBWBrWaName As Global.System.Data.DataColumn
        
        Private columnNameProfessionsA As Global.System.Data.DataColumn
        
        Private columnNameProfessionsE As Global.System.Data.DataColumn
        
        Private columnSName As Global.System.Data.DataColumn
        
        Private columnSPhone As Global.System.Data.DataColumn
        
        Private columnSFax As Global.System.Data.DataColumn
        
        Private columnSAddress As Global.System.Data.DataColumn
        
        Private columnNationality As Global.System.Data.DataColumn
        
        Private columnSType As Global.System.Data.DataColumn
        
        Private columnBankNameA As Global.System.Data.DataColumn
        
        Private columnChType As Global.System.Data.DataColumn
        
        Private columnAccIDL As Global.System.Data.DataColumn
        
        Private columnCostCenterID As Global.System.Data.DataColumn
        
        Private columnTypeEm As Global.System.Data.DataColumn
        
        Private columnSalaryNet As Global.System.Data.DataColumn
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewEmployees"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Public ReadOnly Property EmployeeNameAColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnEmployeeNameA
                End Get
            End Property
            
        Public ReadOnly Property EmployeeNameEColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnEmployeeNameE
                End Get
            End Property
            
        Public ReadOnly Property PasswordsColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPasswords
                End Get
            End Property
            
        Public ReadOnly Property GenderIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnGenderID
                End Get
            End Property
            
        Public ReadOnly Property DOBHIColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnDOBHI
                End Get
            End Property
            
        Public ReadOnly Property DOBGRColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnDOBGR
                End Get
            End Property
            
        Public ReadOnly Property ReligionIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnReligionID
                End Get
            End Property
            
        Public ReadOnly Property QualificationColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnQualification
                End Get
            End Property
            
        Public ReadOnly Property MajorColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnMajor
                End Get
            End Property
            
        Public ReadOnly Property MaritalStatusColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnMaritalStatus
                End Get
            End Property
            
        Public ReadOnly Property DependentsColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnDependents
                End Get
            End Property
            
        Public ReadOnly Property PassportNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPassportNo
                End Get
            End Property
            
        Public ReadOnly Property PassportExpiresColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPassportExpires
                End Get
            End Property
            
        Public ReadOnly Property NationalNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnNationalNo
                End Get
            End Property
            
        Public ReadOnly Property NationalExpiresColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnNationalExpires
                End Get
            End Property
            
        Public ReadOnly Property ResidenceNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnResidenceNo
                End Get
            End Property
            
        Public ReadOnly Property ResidenceExpiresColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnResidenceExpires
                End Get
            End Property
            
        Public ReadOnly Property DrivingLicNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnDrivingLicNo
                End Get
            End Property
            
        Public ReadOnly Property DrivingLicExpiresColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnDrivingLicExpires
                End Get
            End Property
            
        Public ReadOnly Property MedicalInsuranceColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnMedicalInsurance
                End Get
            End Property
            
        Public ReadOnly Property MedicalInsExpiresColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnMedicalInsExpires
                End Get
            End Property
            
        Public ReadOnly Property SocialInsuranceColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnSocialInsurance
                End Get
            End Property
            
        Public ReadOnly Property BankNameColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBankName
                End Get
            End Property
            
        Public ReadOnly Property BankAccountNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBankAccountNo
                End Get
            End Property
            
        Public ReadOnly Property AddressAColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAddressA
                End Get
            End Property
            
        Public ReadOnly Property AddressEColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAddressE
                End Get
            End Property
            
        Public ReadOnly Property PhoneColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPhone
                End Get
            End Property
            
        Public ReadOnly Property MobileColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnMobile
                End Get
            End Property
            
        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnEmail
                End Get
            End Property
            
        Public ReadOnly Property SponsorNameIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnSponsorNameID
                End Get
            End Property
            
        Public ReadOnly Property SponsorPhoneColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnSponsorPhone
                End Get
            End Property
            
        Public ReadOnly Property SponsorAddressColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnSponsorAddress
                End Get
            End Property
            
        Public ReadOnly Property BranchIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBranchID
                End Get
            End Property
            
        Public ReadOnly Property DepartmentIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnDepartmentID
                End Get
            End Property
            
        Public ReadOnly Property ManagerColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnManager
                End Get
            End Property
            
        Public ReadOnly Property HireDateColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnHireDate
                End Get
            End Property
            
        Public ReadOnly Property CategoryIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCategoryID
                End Get
            End Property
            
        Public ReadOnly Property JobIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnJobID
                End Get
            End Property
            
        Public ReadOnly Property PermissionStringColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPermissionString
                End Get
            End Property
            
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnStatus
                End Get
            End Property
            
        Public ReadOnly Property AccIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAccID
                End Get
            End Property
            
        Public ReadOnly Property EmpImageColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnEmpImage
                End Get
            End Property
            
        Public ReadOnly Property AccIDDeColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAccIDDe
                End Get
            End Property
            
        Public ReadOnly Property AccIDEColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAccIDE
                End Get
            End Property
            
        Public ReadOnly Property AccIDOColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAccIDO
                End Get
            End Property
            
        Public ReadOnly Property GenderAColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnGenderA
                End Get
            End Property
            
        Public ReadOnly Property GenderEColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnGenderE
                End Get
            End Property
            
        Public ReadOnly Property QualificationNameAColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnQualificationNameA
                End Get
            End Property
            
        Public ReadOnly Property QualificationNameEColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnQualificationNameE
                End Get
            End Property
            
        Public ReadOnly Property CConNameArbColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCConNameArb
                End Get
            End Property
            
        Public ReadOnly Property CConNameEngColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCConNameEng
                End Get
            End Property
            
        Public ReadOnly Property StTypeNameEColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnStTypeNameE
                End Get
            End Property
            
        Public ReadOnly Property StTypeNameAColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnStTypeNameA
                End Get
            End Property
            
        Public ReadOnly Property ReligionNameAColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnReligionNameA
                End Get
            End Property
            
        Public ReadOnly Property ReligionNameEColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnReligionNameE
                End Get
            End Property
            
        Public ReadOnly Property MaritalStatusNameAColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnMaritalStatusNameA
                End Get
            End Property
            
        Public ReadOnly Property MaritalStatusNameEColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnMaritalStatusNameE
                End Get
            End Property
            
        Public ReadOnly Property JobNameAColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnJobNameA
                End Get
            End Property
            
        Public ReadOnly Property JobNameEColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnJobNameE
                End Get
            End Property
            
        Public ReadOnly Property JobDescriptionColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnJobDescription
                End Get
            End Property
            
        Public ReadOnly Property BloodTypeNameColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBloodTypeName
                End Get
            End Property
            
        Public ReadOnly Property BloodTypeColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBloodType
                End Get
            End Property
            
        Public ReadOnly Property DepartmentNameAColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnDepartmentNameA
                End Get
            End Property
            
        Public ReadOnly Property DepartmentNameEColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnDepartmentNameE
                End Get
            End Property
            
        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnActive
                End Get
            End Property
            
        Public ReadOnly Property ProfessionsIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnProfessionsID
                End Get
            End Property
            
        Public ReadOnly Property BWCodeColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBWCode
                End Get
            End Property
            
        Public ReadOnly Property BWBrWaNameColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBWBrWaName
                End Get
            End Property
            
        Public ReadOnly Property NameProfessionsAColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnNameProfessionsA
                End Get
            End Property
            
        Public ReadOnly Property NameProfessionsEColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnNameProfessionsE
                End Get
            End Property
            
        Public ReadOnly Property SNameColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnSName
                End Get
            End Property
            
        Public ReadOnly Property SPhoneColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnSPhone
                End Get
            End Property
            
        Public ReadOnly Property SFaxColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnSFax
                End Get
            End Property
            
        Public ReadOnly Property SAddressColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnSAddress
                End Get
            End Property
            
        Public ReadOnly Property NationalityColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnNationality
                End Get
            End Property
            
        Public ReadOnly Property STypeColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnSType
                End Get
            End Property
            
        Public Event ViewEmployeesRowChanging As ViewEmployeesRowChangeEventHandler
        
        Public Event ViewEmployeesRowChanged As ViewEmployeesRowChangeEventHandler
        
        Public Event ViewEmployeesRowDeleting As ViewEmployeesRowChangeEventHandler
        
        Public Event ViewEmployeesRowDeleted As ViewEmployeesRowChangeEventHandler
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewEmployeesDataTable()
            End Function
            
        Friend Sub InitVars()
            Me.columnEmployeeID = MyBase.Columns("EmployeeID")
            Me.columnEmployeeCode = MyBase.Columns("EmployeeCode")
            Me.columnEmployeeNameA = MyBase.Columns("EmployeeNameA")
            Me.columnEmployeeNameE = MyBase.Columns("EmployeeNameE")
            Me.columnPasswords = MyBase.Columns("Passwords")
            Me.columnGenderID = MyBase.Columns("GenderID")
            Me.columnDOBHI = MyBase.Columns("DOBHI")
            Me.columnDOBGR = MyBase.Columns("DOBGR")
            Me.columnReligionID = MyBase.Columns("ReligionID")
            Me.columnQualification = MyBase.Columns("Qualification")
            Me.columnMajor = MyBase.Columns("Major")
            Me.columnMaritalStatus = MyBase.Columns("MaritalStatus")
            Me.columnDependents = MyBase.Columns("Dependents")
            Me.columnPassportNo = MyBase.Columns("PassportNo")
            Me.columnPassportExpires = MyBase.Columns("PassportExpires")
            Me.columnNationalNo = MyBase.Columns("NationalNo")
            Me.columnNationalExpires = MyBase.Columns("NationalExpires")
            Me.columnResidenceNo = MyBase.Columns("ResidenceNo")
            Me.columnResidenceExpires = MyBase.Columns("ResidenceExpires")
            Me.columnDrivingLicNo = MyBase.Columns("DrivingLicNo")
            Me.columnDrivingLicExpires = MyBase.Columns("DrivingLicExpires")
            Me.columnMedicalInsurance = MyBase.Columns("MedicalInsurance")
            Me.columnMedicalInsExpires = MyBase.Columns("MedicalInsExpires")
            Me.columnSocialInsurance = MyBase.Columns("SocialInsurance")
            Me.columnBankName = MyBase.Columns("BankName")
            Me.columnBankAccountNo = MyBase.Columns("BankAccountNo")
            Me.columnAddressA = MyBase.Columns("AddressA")
            Me.columnAddressE = MyBase.Columns("AddressE")
            Me.columnPhone = MyBase.Columns("Phone")
            Me.columnMobile = MyBase.Columns("Mobile")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnSponsorNameID = MyBase.Columns("SponsorNameID")
            Me.columnSponsorPhone = MyBase.Columns("SponsorPhone")
            Me.columnSponsorAddress = MyBase.Columns("SponsorAddress")
            Me.columnBranchID = MyBase.Columns("BranchID")
            Me.columnDepartmentID = MyBase.Columns("DepartmentID")
            Me.columnManager = MyBase.Columns("Manager")
            Me.columnHireDate = MyBase.Columns("HireDate")
            Me.columnCategoryID = MyBase.Columns("CategoryID")
            Me.columnJobID = MyBase.Columns("JobID")
            Me.columnPermissionString = MyBase.Columns("PermissionString")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnAccID = MyBase.Columns("AccID")
            Me.columnEmpImage = MyBase.Columns("EmpImage")
            Me.columnAccIDDe = MyBase.Columns("AccIDDe")
            Me.columnAccIDE = MyBase.Columns("AccIDE")
            Me.columnAccIDO = MyBase.Columns("AccIDO")
            Me.columnGenderA = MyBase.Columns("GenderA")
            Me.columnGenderE = MyBase.Columns("GenderE")
            Me.columnQualificationNameA = MyBase.Columns("QualificationNameA")
            Me.columnQualificationNameE = MyBase.Columns("QualificationNameE")
            Me.columnCConNameArb = MyBase.Columns("CConNameArb")
            Me.columnCConNameEng = MyBase.Columns("CConNameEng")
            Me.columnStTypeNameE = MyBase.Columns("StTypeNameE")
            Me.columnStTypeNameA = MyBase.Columns("StTypeNameA")
            Me.columnReligionNameA = MyBase.Columns("ReligionNameA")
            Me.columnReligionNameE = MyBase.Columns("ReligionNameE")
            Me.columnMaritalStatusNameA = MyBase.Columns("MaritalStatusNameA")
            Me.columnMaritalStatusNameE = MyBase.Columns("MaritalStatusNameE")
            Me.columnJobNameA = MyBase.Columns("JobNameA")
            Me.columnJobNameE = MyBase.Columns("JobNameE")
            Me.columnJobDescription = MyBase.Columns("JobDescription")
            Me.columnBloodTypeName = MyBase.Columns("BloodTypeName")
            Me.columnBloodType = MyBase.Columns("BloodType")
            Me.columnDepartmentNameA = MyBase.Columns("DepartmentNameA")
            Me.columnDepartmentNameE = MyBase.Columns("DepartmentNameE")
            Me.columnActive = MyBase.Columns("Active")
            Me.columnProfessionsID = MyBase.Columns("ProfessionsID")
            Me.columnBWCode = MyBase.Columns("BWCode")
            Me.columnBWBrWaName = MyBase.Columns("BWBrWaName")
            Me.columnNameProfessionsA = MyBase.Columns("NameProfessionsA")
            Me.columnNameProfessionsE = MyBase.Columns("NameProfessionsE")
            Me.columnSName = MyBase.Columns("SName")
            Me.columnSPhone = MyBase.Columns("SPhone")
            Me.columnSFax = MyBase.Columns("SFax")
            Me.columnSAddress = MyBase.Columns("SAddress")
            Me.columnNationality = MyBase.Columns("Nationality")
            Me.columnSType = MyBase.Columns("SType")
            Me.columnBankNameA = MyBase.Columns("BankNameA")
            Me.columnChType = MyBase.Columns("ChType")
            Me.columnAccIDL = MyBase.Columns("AccIDL")
            Me.columnCostCenterID = MyBase.Columns("CostCenterID")
            Me.columnTypeEm = MyBase.Columns("TypeEm")
            Me.columnSalaryNet = MyBase.Columns("SalaryNet")
        End Sub
    End Class
    
    Partial Public Class ViewEmployeesRow
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewEmployees = CType(Me.Table,ViewEmployeesDataTable)
            End Sub
        End Class
    
    Partial Public Class UsersGroupsDataTable
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New UsersGroupsDataTable()
            End Function
            
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnGroupUserNo = MyBase.Columns("GroupUserNo")
            Me.columnGroupUserName = MyBase.Columns("GroupUserName")
            Me.columnGroupUserNameEng = MyBase.Columns("GroupUserNameEng")
            Me.columnPermssisonString = MyBase.Columns("PermssisonString")
            Me.columnPermssisonStringHr = MyBase.Columns("PermssisonStringHr")
            Me.columnFrmValue = MyBase.Columns("FrmValue")
        End Sub
        
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnGroupUserNo = New Global.System.Data.DataColumn("GroupUserNo", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupUserNo)
            Me.columnGroupUserName = New Global.System.Data.DataColumn("GroupUserName", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupUserName)
            Me.columnGroupUserNameEng = New Global.System.Data.DataColumn("GroupUserNameEng", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupUserNameEng)
            Me.columnPermssisonString = New Global.System.Data.DataColumn("PermssisonString", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPermssisonString)
            Me.columnPermssisonStringHr = New Global.System.Data.DataColumn("PermssisonStringHr", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPermssisonStringHr)
            Me.columnFrmValue = New Global.System.Data.DataColumn("FrmValue", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFrmValue)
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New UsersGroupsRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(UsersGroupsRow)
            End Function
        End Class
    
    Partial Public Class UsersGroupsRow
        Inherits Global.System.Data.DataRow
        
        Private tableUsersGroups As UsersGroupsDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableUsersGroups = CType(Me.Table,UsersGroupsDataTable)
            End Sub
        End Class
    
    Partial Public Class CarrierGoodDataTable
        Inherits Global.System.Data.TypedTableBase(Of CarrierGoodRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnCaNo As Global.System.Data.DataColumn
        
        Private columnCaNameArb As Global.System.Data.DataColumn
        
        Private columnCaNameEng As Global.System.Data.DataColumn
        
        Private columnCaPerson As Global.System.Data.DataColumn
        
        Private columnCaPhone As Global.System.Data.DataColumn
        
        Private columnCaFax As Global.System.Data.DataColumn
        
        Private columnCaAddress As Global.System.Data.DataColumn
        
        Private columnCaMobile As Global.System.Data.DataColumn
        
        Public Sub New()
                MyBase.New
                Me.TableName = "CarrierGood"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New CarrierGoodDataTable()
            End Function
            
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnCaNo = MyBase.Columns("CaNo")
            Me.columnCaNameArb = MyBase.Columns("CaNameArb")
            Me.columnCaNameEng = MyBase.Columns("CaNameEng")
            Me.columnCaPerson = MyBase.Columns("CaPerson")
            Me.columnCaPhone = MyBase.Columns("CaPhone")
            Me.columnCaFax = MyBase.Columns("CaFax")
            Me.columnCaAddress = MyBase.Columns("CaAddress")
            Me.columnCaMobile = MyBase.Columns("CaMobile")
        End Sub
        
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnCaNo = New Global.System.Data.DataColumn("CaNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaNo)
            Me.columnCaNameArb = New Global.System.Data.DataColumn("CaNameArb", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaNameArb)
            Me.columnCaNameEng = New Global.System.Data.DataColumn("CaNameEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaNameEng)
            Me.columnCaPerson = New Global.System.Data.DataColumn("CaPerson", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaPerson)
            Me.columnCaPhone = New Global.System.Data.DataColumn("CaPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaPhone)
            Me.columnCaFax = New Global.System.Data.DataColumn("CaFax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaFax)
            Me.columnCaAddress = New Global.System.Data.DataColumn("CaAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaAddress)
            Me.columnCaMobile = New Global.System.Data.DataColumn("CaMobile", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaMobile)
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New CarrierGoodRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(CarrierGoodRow)
            End Function
        End Class
    
    Partial Public Class CarrierGoodRow
        Inherits Global.System.Data.DataRow
        
        Private tableCarrierGood As CarrierGoodDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableCarrierGood = CType(Me.Table,CarrierGoodDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewCompanyDataDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewCompanyDataRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewCompanyData"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewCompanyDataDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewCompanyDataRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewCompanyDataRow)
            End Function
        End Class
    
    Partial Public Class ViewCompanyDataRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewCompanyData As ViewCompanyDataDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewCompanyData = CType(Me.Table,ViewCompanyDataDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewAllInvoice_InvoiceDetailsDataTable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnInvoiceCode As Global.System.Data.DataColumn
        
        Private columnItemID As Global.System.Data.DataColumn
        
        Private columnUnitID As Global.System.Data.DataColumn
        
        Private columnWarehouseID As Global.System.Data.DataColumn
        
        Private columnQuantity As Global.System.Data.DataColumn
        
        Private columnQuantityBouns As Global.System.Data.DataColumn
        
        Private columnQuantityFull As Global.System.Data.DataColumn
        
        Private columnPrice As Global.System.Data.DataColumn
        
        Private columnTotalDetails As Global.System.Data.DataColumn
        
        Private columnDiscountDetails As Global.System.Data.DataColumn
        
        Private columnNetDetails As Global.System.Data.DataColumn
        
        Private columnCostPrice As Global.System.Data.DataColumn
        
        Private columnQutationID As Global.System.Data.DataColumn
        
        Private columnFinancialID As Global.System.Data.DataColumn
        
        Private columnBranchID As Global.System.Data.DataColumn
        
        Private columnFrmValue As Global.System.Data.DataColumn
        
        Private columnPayType As Global.System.Data.DataColumn
        
        Private columnInvoiceID As Global.System.Data.DataColumn
        
        Private columnDateGr As Global.System.Data.DataColumn
        
        Private columnBranchName As Global.System.Data.DataColumn
        
        Private columnItemName As Global.System.Data.DataColumn
        
        Private columnUnit As Global.System.Data.DataColumn
        
        Private columnSalName As Global.System.Data.DataColumn
        
        Private columnUserName As Global.System.Data.DataColumn
        
        Private columnTotalInv As Global.System.Data.DataColumn
        
        Private columnDiscountInv As Global.System.Data.DataColumn
        
        Private columnNetInv As Global.System.Data.DataColumn
        
        Private columnNote As Global.System.Data.DataColumn
        
        Private columnBranchNameTo As Global.System.Data.DataColumn
        
        Private columnPriceID As Global.System.Data.DataColumn
        
        Private columnDateEnd As Global.System.Data.DataColumn
        
        Private columnDueDate As Global.System.Data.DataColumn
        
        Private columnReturnInvoiceID As Global.System.Data.DataColumn
        
        Private columnUpdatePrice As Global.System.Data.DataColumn
        
        Private columnWarehouse As Global.System.Data.DataColumn
        
        Private columnPrCuID As Global.System.Data.DataColumn
        
        Private columnSalesManCode As Global.System.Data.DataColumn
        
        Private columnCostCenterID As Global.System.Data.DataColumn
        
        Private columnAccID As Global.System.Data.DataColumn
        
        Private columnPhoneSa As Global.System.Data.DataColumn
        
        Private columnMobileSa As Global.System.Data.DataColumn
        
        Private columnPhoneCu As Global.System.Data.DataColumn
        
        Private columnProviderCustomerCode As Global.System.Data.DataColumn
        
        Private columnMDCodeGroup As Global.System.Data.DataColumn
        
        Private columncashierName As Global.System.Data.DataColumn
        
        Private columnComissCard As Global.System.Data.DataColumn
        
        Private columnPointAmount As Global.System.Data.DataColumn
        
        Private columnChangeAmount As Global.System.Data.DataColumn
        
        Private columnAccChangeID As Global.System.Data.DataColumn
        
        Private columnRemainAmount As Global.System.Data.DataColumn
        
        Private columnPaymentAmount As Global.System.Data.DataColumn
        
        Private columnCardNoCustomer As Global.System.Data.DataColumn
        
        Private columnAddressSales As Global.System.Data.DataColumn
        
        Private columnCheckDate As Global.System.Data.DataColumn
        
        Private columnCheckNo As Global.System.Data.DataColumn
        
        Private columnAmountVBank As Global.System.Data.DataColumn
        
        Private columnAmountCash As Global.System.Data.DataColumn
        
        Private columnRemainInv As Global.System.Data.DataColumn
        
        Private columnPaymentInv As Global.System.Data.DataColumn
        
        Private columnAccCheckID As Global.System.Data.DataColumn
        
        Private columnMobileCustomer As Global.System.Data.DataColumn
        
        Private columnAccCashID As Global.System.Data.DataColumn
        
        Private columnMobileSales As Global.System.Data.DataColumn
        
        Private columnNameSales As Global.System.Data.DataColumn
        
        Private columnTimeIN As Global.System.Data.DataColumn
        
        Private columnTransfer As Global.System.Data.DataColumn
        
        Private columnNetInvFc As Global.System.Data.DataColumn
        
        Private columnCurrencyID As Global.System.Data.DataColumn
        
        Private columnCurrencyName As Global.System.Data.DataColumn
        
        Private columnCurrencyCode As Global.System.Data.DataColumn
        
        Private columnCurrencyPart As Global.System.Data.DataColumn
        
        Private columnLocalOrForiegn As Global.System.Data.DataColumn
        
        Private columnAddressCustomer As Global.System.Data.DataColumn
        
        Private columnPCName As Global.System.Data.DataColumn
        
        Private columnPCAddress As Global.System.Data.DataColumn
        
        Private columnMobileCu As Global.System.Data.DataColumn
        
        Private columnOtherPrice As Global.System.Data.DataColumn
        
        Private columnBWCode As Global.System.Data.DataColumn
        
        Private columnWarehouseTo As Global.System.Data.DataColumn
        
        Private columnPrintName As Global.System.Data.DataColumn
        
        Private columnOtherData As Global.System.Data.DataColumn
        
        Private columnNotesItem As Global.System.Data.DataColumn
        
        Private columnSerialNo As Global.System.Data.DataColumn
        
        Private columnProductItem As Global.System.Data.DataColumn
        
        Private columnOfferItem As Global.System.Data.DataColumn
        
        Private columnTypeProduction As Global.System.Data.DataColumn
        
        Private columnQuantityAv As Global.System.Data.DataColumn
        
        Private columnAmount As Global.System.Data.DataColumn
        
        Private columnCopyNo As Global.System.Data.DataColumn
        
        Private columnOrderPurchase As Global.System.Data.DataColumn
        
        Private columnBookMark As Global.System.Data.DataColumn
        
        Private columnCarID As Global.System.Data.DataColumn
        
        Private columnEmployeeNameA As Global.System.Data.DataColumn
        
        Private columnEmployeeNameE As Global.System.Data.DataColumn
        
        Private columnEmployeeCode As Global.System.Data.DataColumn
        
        Private columnActive As Global.System.Data.DataColumn
        
        Private columnStTypeNameE As Global.System.Data.DataColumn
        
        Private columnStTypeNameA As Global.System.Data.DataColumn
        
        Private columnStatus As Global.System.Data.DataColumn
        
        Private columnDepartmentID As Global.System.Data.DataColumn
        
        Private columnLicenseDate As Global.System.Data.DataColumn
        
        Private columnPlantNo As Global.System.Data.DataColumn
        
        Private columnSturchNo As Global.System.Data.DataColumn
        
        Private columnTypeCar As Global.System.Data.DataColumn
        
        Private columnColorCar As Global.System.Data.DataColumn
        
        Private columnModelCar As Global.System.Data.DataColumn
        
        Private columnOwner As Global.System.Data.DataColumn
        
        Private columnEndFDate As Global.System.Data.DataColumn
        
        Private columnStratIDate As Global.System.Data.DataColumn
        
        Private columnStratFDate As Global.System.Data.DataColumn
        
        Private columnEndIDate As Global.System.Data.DataColumn
        
        Private columnInsCompany As Global.System.Data.DataColumn
        
        Private columnInsAmount As Global.System.Data.DataColumn
        
        Private columnDateHi As Global.System.Data.DataColumn
        
        Private columnBranchCustomer As Global.System.Data.DataColumn
        
        Private columnBranchMobile As Global.System.Data.DataColumn
        
        Private columnBranchAddress As Global.System.Data.DataColumn
        
        Private columnBranchPhone As Global.System.Data.DataColumn
        
        Private columnCustomerID As Global.System.Data.DataColumn
        
        Private columnProvInvNo As Global.System.Data.DataColumn
        
        Private columnProvInvDate As Global.System.Data.DataColumn
        
        Private columnAccNameStock As Global.System.Data.DataColumn
        
        Private columnBonusPercent As Global.System.Data.DataColumn
        
        Private columnTypeReturn As Global.System.Data.DataColumn
        
        Private columnTypeOrderPos As Global.System.Data.DataColumn
        
        Private columnTablePosNo As Global.System.Data.DataColumn
        
        Private columnOrderPosNo As Global.System.Data.DataColumn
        
        Private columnPointActive As Global.System.Data.DataColumn
        
        Private columnDeliveryID As Global.System.Data.DataColumn
        
        Private columnPostionID As Global.System.Data.DataColumn
        
        Private columnPerTaxAmount As Global.System.Data.DataColumn
        
        Private columnTaxAmount As Global.System.Data.DataColumn
        
        Private columnBookingID As Global.System.Data.DataColumn
        
        Private columnTimeDelivery As Global.System.Data.DataColumn
        
        Private columnDateDelivery As Global.System.Data.DataColumn
        
        Private columnTaxDetails As Global.System.Data.DataColumn
        
        Private columnTaxPerItem As Global.System.Data.DataColumn
        
        Private columnAmountVan As Global.System.Data.DataColumn
        
        Private columnRoundAmount As Global.System.Data.DataColumn
        
        Private columnBranchTax As Global.System.Data.DataColumn
        
        Private columnTaxNo As Global.System.Data.DataColumn
        
        Private columnBookingAmount As Global.System.Data.DataColumn
        
        Private columnPCType As Global.System.Data.DataColumn
        
        Private columnPrintName1 As Global.System.Data.DataColumn
        
        Private columnItemNameSp As Global.System.Data.DataColumn
        
        Private columnItemSpID As Global.System.Data.DataColumn
        
        Private columnUnitSpID As Global.System.Data.DataColumn
        
        Private columnQuantitySpFull As Global.System.Data.DataColumn
        
        Private columnComisEmp As Global.System.Data.DataColumn
        
        Private columnBatchNo As Global.System.Data.DataColumn
        
        Private columnEmployeeID As Global.System.Data.DataColumn
        
        Private columnUnitEng As Global.System.Data.DataColumn
        
        Private columncashierNameEng As Global.System.Data.DataColumn
        
        Private columnItemNameEng As Global.System.Data.DataColumn
        
        Private columnItemNameSpEng As Global.System.Data.DataColumn
        
        Private columnWarehouseEng As Global.System.Data.DataColumn
        
        Private columnPCNameEng As Global.System.Data.DataColumn
        
        Private columnSalNameEng As Global.System.Data.DataColumn
        
        Private columnBranchNameToEng As Global.System.Data.DataColumn
        
        Private columnWarehouseToEng As Global.System.Data.DataColumn
        
        Private columnBWAccID As Global.System.Data.DataColumn
        
        Private columnSalesmanAccID As Global.System.Data.DataColumn
        
        Private columnHisWarhouse As Global.System.Data.DataColumn
        
        Private columnMDCodeGroup1 As Global.System.Data.DataColumn
        
        Private columnMDCodeGroup2 As Global.System.Data.DataColumn
        
        Private columnMDCodeGroup3 As Global.System.Data.DataColumn
        
        Private columnMDCodeGroup4 As Global.System.Data.DataColumn
        
        Private columnMDCodeGroup5 As Global.System.Data.DataColumn
        
        Private columnStatsTax As Global.System.Data.DataColumn
        
        Private columnSpecialNo As Global.System.Data.DataColumn
        
        Private columnSpeciaQty As Global.System.Data.DataColumn
        
        Private columnSpeciaPrice As Global.System.Data.DataColumn
        
        Private columnSpeciaState As Global.System.Data.DataColumn
        
        Private columnCostCenter As Global.System.Data.DataColumn
        
        Private columnCostCenterEng As Global.System.Data.DataColumn
        
        Private columnAccNameStockEng As Global.System.Data.DataColumn
        
        Private columnUserID As Global.System.Data.DataColumn
        
        Private columnBankCardTypeID As Global.System.Data.DataColumn
        
        Private columnQrCode As Global.System.Data.DataColumn
        
        Private columnBranchCode As Global.System.Data.DataColumn
        
        Private columnInvNo As Global.System.Data.DataColumn
        
        Private columnWaybillNo As Global.System.Data.DataColumn
        
        Private columnPCTaxNo As Global.System.Data.DataColumn
        
        Private columnCustPoint As Global.System.Data.DataColumn
        
        Private columnPreparationID As Global.System.Data.DataColumn
        
        Private columnBWImageStamp As Global.System.Data.DataColumn
        
        Private columnBWBrWaNameEng As Global.System.Data.DataColumn
        
        Private columnRInvNo As Global.System.Data.DataColumn
        
        Private columnInvoiceID1 As Global.System.Data.DataColumn
        
        Private columnReturnInvoiceID1 As Global.System.Data.DataColumn
        
        Private columnTypeItems As Global.System.Data.DataColumn
        
        Private columnContractNo As Global.System.Data.DataColumn
        
        Private columnReferenceNo As Global.System.Data.DataColumn
        
        Private columnSupplyInDate As Global.System.Data.DataColumn
        
        Private columnPCIDistrict As Global.System.Data.DataColumn
        
        Private columnPCGroupVATNo As Global.System.Data.DataColumn
        
        Private columnPCExtraNo As Global.System.Data.DataColumn
        
        Private columnPCBulidNo As Global.System.Data.DataColumn
        
        Private columnIdnitityNo As Global.System.Data.DataColumn
        
        Private columnTypeIdnitityNo As Global.System.Data.DataColumn
        
        Private columnPcStatus As Global.System.Data.DataColumn
        
        Private columnPeriodID As Global.System.Data.DataColumn
        
        Private columnPBox As Global.System.Data.DataColumn
        
        Private columnZip As Global.System.Data.DataColumn
        
        Private columnCityNameArb As Global.System.Data.DataColumn
        
        Private columnCityNameEng As Global.System.Data.DataColumn
        
        Private columnCConNameArb As Global.System.Data.DataColumn
        
        Private columnCConNameEng As Global.System.Data.DataColumn
        
        Private columnTaxCode As Global.System.Data.DataColumn
        
        Private columnSupplyItemDate As Global.System.Data.DataColumn
        
        Private columnContractDetails As Global.System.Data.DataColumn
        
        Private columnEmailCustomer As Global.System.Data.DataColumn
        
        Private columnIdentNoCustomer As Global.System.Data.DataColumn
        
        Private columnCustomerBranchID As Global.System.Data.DataColumn
        
        Private columnCurrencyNameEng As Global.System.Data.DataColumn
        
        Private columnCurrencyCodeEng As Global.System.Data.DataColumn
        
        Private columnCurrencyPartEng As Global.System.Data.DataColumn
        
        Private columnCaNameArb As Global.System.Data.DataColumn
        
        Private columnCaNameEng As Global.System.Data.DataColumn
        
        Private columnCaMobile As Global.System.Data.DataColumn
        
        Private columnCaAddress As Global.System.Data.DataColumn
        
        Private columnCarrierGoodID As Global.System.Data.DataColumn
        
        Private columnTaxExempReasonID As Global.System.Data.DataColumn
        
        Private columnItemTaxCode As Global.System.Data.DataColumn
        
        Private columnInvoiceTypeTax As Global.System.Data.DataColumn
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewAllInvoice_InvoiceDetails"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Public ReadOnly Property ProviderCustomerCodeColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnProviderCustomerCode
                End Get
            End Property
            
        Public ReadOnly Property MDCodeGroupColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnMDCodeGroup
                End Get
            End Property
            
        Public ReadOnly Property cashierNameColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columncashierName
                End Get
            End Property
            
        Public ReadOnly Property ComissCardColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnComissCard
                End Get
            End Property
            
        Public ReadOnly Property PointAmountColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPointAmount
                End Get
            End Property
            
        Public ReadOnly Property ChangeAmountColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnChangeAmount
                End Get
            End Property
            
        Public ReadOnly Property AccChangeIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAccChangeID
                End Get
            End Property
            
        Public ReadOnly Property RemainAmountColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnRemainAmount
                End Get
            End Property
            
        Public ReadOnly Property PaymentAmountColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPaymentAmount
                End Get
            End Property
            
        Public ReadOnly Property CardNoCustomerColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCardNoCustomer
                End Get
            End Property
            
        Public ReadOnly Property AddressSalesColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAddressSales
                End Get
            End Property
            
        Public ReadOnly Property CheckDateColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCheckDate
                End Get
            End Property
            
        Public ReadOnly Property CheckNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCheckNo
                End Get
            End Property
            
        Public ReadOnly Property AmountVBankColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAmountVBank
                End Get
            End Property
            
        Public ReadOnly Property AmountCashColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAmountCash
                End Get
            End Property
            
        Public ReadOnly Property RemainInvColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnRemainInv
                End Get
            End Property
            
        Public ReadOnly Property PaymentInvColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPaymentInv
                End Get
            End Property
            
        Public ReadOnly Property AccCheckIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAccCheckID
                End Get
            End Property
            
        Public ReadOnly Property MobileCustomerColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnMobileCustomer
                End Get
            End Property
            
        Public ReadOnly Property AccCashIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAccCashID
                End Get
            End Property
            
        Public ReadOnly Property MobileSalesColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnMobileSales
                End Get
            End Property
            
        Public ReadOnly Property NameSalesColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnNameSales
                End Get
            End Property
            
        Public ReadOnly Property TimeINColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnTimeIN
                End Get
            End Property
            
        Public ReadOnly Property TransferColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnTransfer
                End Get
            End Property
            
        Public ReadOnly Property NetInvFcColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnNetInvFc
                End Get
            End Property
            
        Public ReadOnly Property CurrencyIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCurrencyID
                End Get
            End Property
            
        Public ReadOnly Property CurrencyNameColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCurrencyName
                End Get
            End Property
            
        Public ReadOnly Property CurrencyCodeColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCurrencyCode
                End Get
            End Property
            
        Public ReadOnly Property CurrencyPartColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCurrencyPart
                End Get
            End Property
            
        Public ReadOnly Property LocalOrForiegnColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnLocalOrForiegn
                End Get
            End Property
            
        Public ReadOnly Property AddressCustomerColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAddressCustomer
                End Get
            End Property
            
        Public ReadOnly Property PCNameColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPCName
                End Get
            End Property
            
        Public ReadOnly Property PCAddressColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPCAddress
                End Get
            End Property
            
        Public ReadOnly Property MobileCuColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnMobileCu
                End Get
            End Property
            
        Public ReadOnly Property OtherPriceColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnOtherPrice
                End Get
            End Property
            
        Public ReadOnly Property BWCodeColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBWCode
                End Get
            End Property
            
        Public ReadOnly Property WarehouseToColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnWarehouseTo
                End Get
            End Property
            
        Public ReadOnly Property PrintNameColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPrintName
                End Get
            End Property
            
        Public ReadOnly Property OtherDataColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnOtherData
                End Get
            End Property
            
        Public ReadOnly Property NotesItemColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnNotesItem
                End Get
            End Property
            
        Public ReadOnly Property SerialNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnSerialNo
                End Get
            End Property
            
        Public ReadOnly Property ProductItemColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnProductItem
                End Get
            End Property
            
        Public ReadOnly Property OfferItemColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnOfferItem
                End Get
            End Property
            
        Public ReadOnly Property TypeProductionColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnTypeProduction
                End Get
            End Property
            
        Public ReadOnly Property QuantityAvColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnQuantityAv
                End Get
            End Property
            
        Public ReadOnly Property AmountColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAmount
                End Get
            End Property
            
        Public ReadOnly Property CopyNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCopyNo
                End Get
            End Property
            
        Public ReadOnly Property OrderPurchaseColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnOrderPurchase
                End Get
            End Property
            
        Public ReadOnly Property BookMarkColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBookMark
                End Get
            End Property
            
        Public ReadOnly Property CarIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCarID
                End Get
            End Property
            
        Public ReadOnly Property EmployeeNameAColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnEmployeeNameA
                End Get
            End Property
            
        Public ReadOnly Property EmployeeNameEColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnEmployeeNameE
                End Get
            End Property
            
        Public ReadOnly Property EmployeeCodeColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnEmployeeCode
                End Get
            End Property
            
        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnActive
                End Get
            End Property
            
        Public ReadOnly Property StTypeNameEColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnStTypeNameE
                End Get
            End Property
            
        Public ReadOnly Property StTypeNameAColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnStTypeNameA
                End Get
            End Property
            
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnStatus
                End Get
            End Property
            
        Public ReadOnly Property DepartmentIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnDepartmentID
                End Get
            End Property
            
        Public ReadOnly Property LicenseDateColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnLicenseDate
                End Get
            End Property
            
        Public ReadOnly Property PlantNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPlantNo
                End Get
            End Property
            
        Public ReadOnly Property SturchNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnSturchNo
                End Get
            End Property
            
        Public ReadOnly Property TypeCarColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnTypeCar
                End Get
            End Property
            
        Public ReadOnly Property ColorCarColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnColorCar
                End Get
            End Property
            
        Public ReadOnly Property ModelCarColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnModelCar
                End Get
            End Property
            
        Public ReadOnly Property OwnerColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnOwner
                End Get
            End Property
            
        Public ReadOnly Property EndFDateColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnEndFDate
                End Get
            End Property
            
        Public ReadOnly Property StratIDateColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnStratIDate
                End Get
            End Property
            
        Public ReadOnly Property StratFDateColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnStratFDate
                End Get
            End Property
            
        Public ReadOnly Property EndIDateColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnEndIDate
                End Get
            End Property
            
        Public ReadOnly Property InsCompanyColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnInsCompany
                End Get
            End Property
            
        Public ReadOnly Property InsAmountColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnInsAmount
                End Get
            End Property
            
        Public ReadOnly Property DateHiColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnDateHi
                End Get
            End Property
            
        Public ReadOnly Property BranchCustomerColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBranchCustomer
                End Get
            End Property
            
        Public ReadOnly Property BranchMobileColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBranchMobile
                End Get
            End Property
            
        Public ReadOnly Property BranchAddressColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBranchAddress
                End Get
            End Property
            
        Public ReadOnly Property BranchPhoneColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBranchPhone
                End Get
            End Property
            
        Public ReadOnly Property CustomerIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCustomerID
                End Get
            End Property
            
        Public ReadOnly Property ProvInvNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnProvInvNo
                End Get
            End Property
            
        Public ReadOnly Property ProvInvDateColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnProvInvDate
                End Get
            End Property
            
        Public ReadOnly Property AccNameStockColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAccNameStock
                End Get
            End Property
            
        Public ReadOnly Property BonusPercentColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBonusPercent
                End Get
            End Property
            
        Public ReadOnly Property TypeReturnColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnTypeReturn
                End Get
            End Property
            
        Public ReadOnly Property TypeOrderPosColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnTypeOrderPos
                End Get
            End Property
            
        Public ReadOnly Property TablePosNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnTablePosNo
                End Get
            End Property
            
        Public ReadOnly Property OrderPosNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnOrderPosNo
                End Get
            End Property
            
        Public ReadOnly Property PointActiveColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPointActive
                End Get
            End Property
            
        Public ReadOnly Property DeliveryIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnDeliveryID
                End Get
            End Property
            
        Public ReadOnly Property PostionIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPostionID
                End Get
            End Property
            
        Public ReadOnly Property PerTaxAmountColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPerTaxAmount
                End Get
            End Property
            
        Public ReadOnly Property TaxAmountColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnTaxAmount
                End Get
            End Property
            
        Public ReadOnly Property BookingIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBookingID
                End Get
            End Property
            
        Public ReadOnly Property TimeDeliveryColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnTimeDelivery
                End Get
            End Property
            
        Public ReadOnly Property DateDeliveryColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnDateDelivery
                End Get
            End Property
            
        Public ReadOnly Property TaxDetailsColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnTaxDetails
                End Get
            End Property
            
        Public ReadOnly Property TaxPerItemColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnTaxPerItem
                End Get
            End Property
            
        Public ReadOnly Property AmountVanColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAmountVan
                End Get
            End Property
            
        Public ReadOnly Property RoundAmountColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnRoundAmount
                End Get
            End Property
            
        Public ReadOnly Property BranchTaxColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBranchTax
                End Get
            End Property
            
        Public ReadOnly Property TaxNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnTaxNo
                End Get
            End Property
            
        Public ReadOnly Property BookingAmountColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBookingAmount
                End Get
            End Property
            
        Public ReadOnly Property PCTypeColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPCType
                End Get
            End Property
            
        Public ReadOnly Property PrintName1Column() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPrintName1
                End Get
            End Property
            
        Public ReadOnly Property ItemNameSpColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnItemNameSp
                End Get
            End Property
            
        Public ReadOnly Property ItemSpIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnItemSpID
                End Get
            End Property
            
        Public ReadOnly Property UnitSpIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnUnitSpID
                End Get
            End Property
            
        Public ReadOnly Property QuantitySpFullColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnQuantitySpFull
                End Get
            End Property
            
        Public ReadOnly Property ComisEmpColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnComisEmp
                End Get
            End Property
            
        Public ReadOnly Property BatchNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBatchNo
                End Get
            End Property
            
        Public ReadOnly Property EmployeeIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnEmployeeID
                End Get
            End Property
            
        Public ReadOnly Property UnitEngColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnUnitEng
                End Get
            End Property
            
        Public ReadOnly Property cashierNameEngColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columncashierNameEng
                End Get
            End Property
            
        Public ReadOnly Property ItemNameEngColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnItemNameEng
                End Get
            End Property
            
        Public ReadOnly Property ItemNameSpEngColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnItemNameSpEng
                End Get
            End Property
            
        Public ReadOnly Property WarehouseEngColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnWarehouseEng
                End Get
            End Property
            
        Public ReadOnly Property PCNameEngColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPCNameEng
                End Get
            End Property
            
        Public ReadOnly Property SalNameEngColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnSalNameEng
                End Get
            End Property
            
        Public ReadOnly Property BranchNameToEngColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBranchNameToEng
                End Get
            End Property
            
        Public ReadOnly Property WarehouseToEngColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnWarehouseToEng
                End Get
            End Property
            
        Public ReadOnly Property BWAccIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBWAccID
                End Get
            End Property
            
        Public ReadOnly Property SalesmanAccIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnSalesmanAccID
                End Get
            End Property
            
        Public ReadOnly Property HisWarhouseColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnHisWarhouse
                End Get
            End Property
            
        Public ReadOnly Property MDCodeGroup1Column() As Global.System.Data.DataColumn
                Get
                    Return Me.columnMDCodeGroup1
                End Get
            End Property
            
        Public ReadOnly Property MDCodeGroup2Column() As Global.System.Data.DataColumn
                Get
                    Return Me.columnMDCodeGroup2
                End Get
            End Property
            
        Public ReadOnly Property MDCodeGroup3Column() As Global.System.Data.DataColumn
                Get
                    Return Me.columnMDCodeGroup3
                End Get
            End Property
            
        Public ReadOnly Property MDCodeGroup4Column() As Global.System.Data.DataColumn
                Get
                    Return Me.columnMDCodeGroup4
                End Get
            End Property
            
        Public ReadOnly Property MDCodeGroup5Column() As Global.System.Data.DataColumn
                Get
                    Return Me.columnMDCodeGroup5
                End Get
            End Property
            
        Public ReadOnly Property StatsTaxColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnStatsTax
                End Get
            End Property
            
        Public ReadOnly Property SpecialNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnSpecialNo
                End Get
            End Property
            
        Public ReadOnly Property SpeciaQtyColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnSpeciaQty
                End Get
            End Property
            
        Public ReadOnly Property SpeciaPriceColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnSpeciaPrice
                End Get
            End Property
            
        Public ReadOnly Property SpeciaStateColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnSpeciaState
                End Get
            End Property
            
        Public ReadOnly Property CostCenterColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCostCenter
                End Get
            End Property
            
        Public ReadOnly Property CostCenterEngColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCostCenterEng
                End Get
            End Property
            
        Public ReadOnly Property AccNameStockEngColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAccNameStockEng
                End Get
            End Property
            
        Public ReadOnly Property UserIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnUserID
                End Get
            End Property
            
        Public ReadOnly Property BankCardTypeIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBankCardTypeID
                End Get
            End Property
            
        Public ReadOnly Property QrCodeColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnQrCode
                End Get
            End Property
            
        Public ReadOnly Property BranchCodeColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBranchCode
                End Get
            End Property
            
        Public ReadOnly Property InvNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnInvNo
                End Get
            End Property
            
        Public ReadOnly Property WaybillNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnWaybillNo
                End Get
            End Property
            
        Public ReadOnly Property PCTaxNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPCTaxNo
                End Get
            End Property
            
        Public ReadOnly Property CustPointColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCustPoint
                End Get
            End Property
            
        Public ReadOnly Property PreparationIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPreparationID
                End Get
            End Property
            
        Public ReadOnly Property BWImageStampColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBWImageStamp
                End Get
            End Property
            
        Public ReadOnly Property BWBrWaNameEngColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnBWBrWaNameEng
                End Get
            End Property
            
        Public ReadOnly Property RInvNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnRInvNo
                End Get
            End Property
            
        Public ReadOnly Property InvoiceID1Column() As Global.System.Data.DataColumn
                Get
                    Return Me.columnInvoiceID1
                End Get
            End Property
            
        Public ReadOnly Property ReturnInvoiceID1Column() As Global.System.Data.DataColumn
                Get
                    Return Me.columnReturnInvoiceID1
                End Get
            End Property
            
        Public ReadOnly Property TypeItemsColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnTypeItems
                End Get
            End Property
            
        Public ReadOnly Property ContractNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnContractNo
                End Get
            End Property
            
        Public ReadOnly Property ReferenceNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnReferenceNo
                End Get
            End Property
            
        Public ReadOnly Property SupplyInDateColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnSupplyInDate
                End Get
            End Property
            
        Public ReadOnly Property PCIDistrictColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPCIDistrict
                End Get
            End Property
            
        Public ReadOnly Property PCGroupVATNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPCGroupVATNo
                End Get
            End Property
            
        Public ReadOnly Property PCExtraNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPCExtraNo
                End Get
            End Property
            
        Public ReadOnly Property PCBulidNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPCBulidNo
                End Get
            End Property
            
        Public ReadOnly Property IdnitityNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnIdnitityNo
                End Get
            End Property
            
        Public ReadOnly Property TypeIdnitityNoColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnTypeIdnitityNo
                End Get
            End Property
            
        Public ReadOnly Property PcStatusColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPcStatus
                End Get
            End Property
            
        Public ReadOnly Property PeriodIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPeriodID
                End Get
            End Property
            
        Public ReadOnly Property PBoxColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnPBox
                End Get
            End Property
            
        Public ReadOnly Property ZipColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnZip
                End Get
            End Property
            
        Public ReadOnly Property CityNameArbColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCityNameArb
                End Get
            End Property
            
        Public ReadOnly Property CityNameEngColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCityNameEng
                End Get
            End Property
            
        Public ReadOnly Property CConNameArbColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCConNameArb
                End Get
            End Property
            
        Public ReadOnly Property CConNameEngColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCConNameEng
                End Get
            End Property
            
        Public ReadOnly Property TaxCodeColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnTaxCode
                End Get
            End Property
            
        Public ReadOnly Property SupplyItemDateColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnSupplyItemDate
                End Get
            End Property
            
        Public ReadOnly Property ContractDetailsColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnContractDetails
                End Get
            End Property
            
        Public ReadOnly Property EmailCustomerColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnEmailCustomer
                End Get
            End Property
            
        Public ReadOnly Property IdentNoCustomerColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnIdentNoCustomer
                End Get
            End Property
            
        Public ReadOnly Property CustomerBranchIDColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnCustomerBranchID
                End Get
            End Property
            
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewAllInvoice_InvoiceDetailsRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewAllInvoice_InvoiceDetailsRow)
            End Function
        End Class
    
    Partial Public Class ViewAllInvoice_InvoiceDetailsRow
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewAllInvoice_InvoiceDetails = CType(Me.Table,ViewAllInvoice_InvoiceDetailsDataTable)
            End Sub
        End Class
    
    Partial Public Class CategoriesVatDataTable
        Inherits Global.System.Data.TypedTableBase(Of CategoriesVatRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "CategoriesVat"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New CategoriesVatDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New CategoriesVatRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(CategoriesVatRow)
            End Function
        End Class
    
    Partial Public Class CategoriesVatRow
        Inherits Global.System.Data.DataRow
        
        Private tableCategoriesVat As CategoriesVatDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableCategoriesVat = CType(Me.Table,CategoriesVatDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewProfitItemsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewProfitItemsRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewProfitItems"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewProfitItemsDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewProfitItemsRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewProfitItemsRow)
            End Function
        End Class
    
    Partial Public Class ViewProfitItemsRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewProfitItems As ViewProfitItemsDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewProfitItems = CType(Me.Table,ViewProfitItemsDataTable)
            End Sub
        End Class
    
    Partial Public Class MovementCashDataTable
        Inherits Global.System.Data.TypedTableBase(Of MovementCashRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "MovementCash"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New MovementCashDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New MovementCashRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(MovementCashRow)
            End Function
        End Class
    
    Partial Public Class MovementCashRow
        Inherits Global.System.Data.DataRow
        
        Private tableMovementCash As MovementCashDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableMovementCash = CType(Me.Table,MovementCashDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewalesmanBalanceDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewalesmanBalanceRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewalesmanBalance"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewalesmanBalanceDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewalesmanBalanceRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewalesmanBalanceRow)
            End Function
        End Class
    
    Partial Public Class ViewalesmanBalanceRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewalesmanBalance As ViewalesmanBalanceDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewalesmanBalance = CType(Me.Table,ViewalesmanBalanceDataTable)
            End Sub
        End Class
    
    Partial Public Class ViewChartOfAccountEmpDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewChartOfAccountEmpRow)
        
        Public Sub New()
                MyBase.New
                Me.TableName = "ViewChartOfAccountEmp"
                Me.BeginInit
                Me.InitClass
                Me.EndInit
            End Sub
            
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
            
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
                MyBase.New(info, context)
                Me.InitVars
            End Sub
            
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ViewChartOfAccountEmpDataTable()
            End Function
            
        Friend Sub InitVars()
        End Sub
        
        Private Sub InitClass()
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ViewChartOfAccountEmpRow(builder)
            End Function
            
        Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ViewChartOfAccountEmpRow)
            End Function
        End Class
    
    Partial Public Class ViewChartOfAccountEmpRow
        Inherits Global.System.Data.DataRow
        
        Private tableViewChartOfAccountEmp As ViewChartOfAccountEmpDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableViewChartOfAccountEmp = CType(Me.Table,ViewChartOfAccountEmpDataTable)
            End Sub
        End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Delegate Sub UsersGroupsRowChangeEventHandler(ByVal sender As Object, ByVal e As UsersGroupsRowChangeEvent)
        
    Public Class UsersGroupsRowChangeEvent
            Inherits Global.System.EventArgs
        
            Private eventRow As UsersGroupsRow
        
            Private eventAction As Global.System.Data.DataRowAction
        
            Public Sub New(ByVal row As UsersGroupsRow, ByVal action As Global.System.Data.DataRowAction)
                MyBase.New
                Me.eventRow = row
                Me.eventAction = action
            End Sub
        
            Public ReadOnly Property Row() As UsersGroupsRow
                Get
                    Return Me.eventRow
                End Get
            End Property
        
            Public ReadOnly Property Action() As Global.System.Data.DataRowAction
                Get
                    Return Me.eventAction
                End Get
            End Property
        End Class
        
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Delegate Sub ViewAllInvoiceRowChangeEventHandler(ByVal sender As Object, ByVal e As ViewAllInvoiceRowChangeEvent)
        
    Public Class ViewAllInvoiceRowChangeEvent
            Inherits Global.System.EventArgs
        
            Private eventRow As ViewAllInvoiceRow
        
            Private eventAction As Global.System.Data.DataRowAction
        
            Public Sub New(ByVal row As ViewAllInvoiceRow, ByVal action As Global.System.Data.DataRowAction)
                MyBase.New
                Me.eventRow = row
                Me.eventAction = action
            End Sub
        
            Public ReadOnly Property Row() As ViewAllInvoiceRow
                Get
                    Return Me.eventRow
                End Get
            End Property
        
            Public ReadOnly Property Action() As Global.System.Data.DataRowAction
                Get
                    Return Me.eventAction
                End Get
            End Property
        End Class
        
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Delegate Sub ViewAllVouchers_VouchersDetailsRowChangeEventHandler(ByVal sender As Object, ByVal e As ViewAllVouchers_VouchersDetailsRowChangeEvent)
        
    Public Class ViewAllVouchers_VouchersDetailsRowChangeEvent
            Inherits Global.System.EventArgs
        
            Private eventRow As ViewAllVouchers_VouchersDetailsRow
        
            Private eventAction As Global.System.Data.DataRowAction
        
            Public Sub New(ByVal row As ViewAllVouchers_VouchersDetailsRow, ByVal action As Global.System.Data.DataRowAction)
                MyBase.New
                Me.eventRow = row
                Me.eventAction = action
            End Sub
        
            Public ReadOnly Property Row() As ViewAllVouchers_VouchersDetailsRow
                Get
                    Return Me.eventRow
                End Get
            End Property
        
            Public ReadOnly Property Action() As Global.System.Data.DataRowAction
                Get
                    Return Me.eventAction
                End Get
            End Property
        End Class
        
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Delegate Sub ViewEmployeesRowChangeEventHandler(ByVal sender As Object, ByVal e As ViewEmployeesRowChangeEvent)
        
    Public Class ViewEmployeesRowChangeEvent
            Inherits Global.System.EventArgs
        
            Private eventRow As ViewEmployeesRow
        
            Private eventAction As Global.System.Data.DataRowAction
        
            Public Sub New(ByVal row As ViewEmployeesRow, ByVal action As Global.System.Data.DataRowAction)
                MyBase.New
                Me.eventRow = row
                Me.eventAction = action
            End Sub
        
            Public ReadOnly Property Row() As ViewEmployeesRow
                Get
                    Return Me.eventRow
                End Get
            End Property
        
            Public ReadOnly Property Action() As Global.System.Data.DataRowAction
                Get
                    Return Me.eventAction
                End Get
            End Property
        End Class
        
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Delegate Sub ViewItemsRowChangeEventHandler(ByVal sender As Object, ByVal e As ViewItemsRowChangeEvent)
        
    Public Class ViewItemsRowChangeEvent
            Inherits Global.System.EventArgs
        
            Private eventRow As ViewItemsRow
        
            Private eventAction As Global.System.Data.DataRowAction
        
            Public Sub New(ByVal row As ViewItemsRow, ByVal action As Global.System.Data.DataRowAction)
                MyBase.New
                Me.eventRow = row
                Me.eventAction = action
            End Sub
        
            Public ReadOnly Property Row() As ViewItemsRow
                Get
                    Return Me.eventRow
                End Get
            End Property
        
            Public ReadOnly Property Action() As Global.System.Data.DataRowAction
                Get
                    Return Me.eventAction
                End Get
            End Property
        End Class
        
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Delegate Sub ViewMovementsItemsProfitRowChangeEventHandler(ByVal sender As Object, ByVal e As ViewMovementsItemsProfitRowChangeEvent)
        
    Public Class ViewMovementsItemsProfitRowChangeEvent
            Inherits Global.System.EventArgs
        
            Private eventRow As ViewMovementsItemsProfitRow
        
            Private eventAction As Global.System.Data.DataRowAction
        
            Public Sub New(ByVal row As ViewMovementsItemsProfitRow, ByVal action As Global.System.Data.DataRowAction)
                MyBase.New
                Me.eventRow = row
                Me.eventAction = action
            End Sub
        
            Public ReadOnly Property Row() As ViewMovementsItemsProfitRow
                Get
                    Return Me.eventRow
                End Get
            End Property
        
            Public ReadOnly Property Action() As Global.System.Data.DataRowAction
                Get
                    Return Me.eventAction
                End Get
            End Property
        End Class
        
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Delegate Sub View_FexidAsstesRowChangeEventHandler(ByVal sender As Object, ByVal e As View_FexidAsstesRowChangeEvent)
        
    Public Class View_FexidAsstesRowChangeEvent
            Inherits Global.System.EventArgs
        
            Private eventRow As View_FexidAsstesRow
        
            Private eventAction As Global.System.Data.DataRowAction
        
            Public Sub New(ByVal row As View_FexidAsstesRow, ByVal action As Global.System.Data.DataRowAction)
                MyBase.New
                Me.eventRow = row
                Me.eventAction = action
            End Sub
        
            Public ReadOnly Property Row() As View_FexidAsstesRow
                Get
                    Return Me.eventRow
                End Get
            End Property
        
            Public ReadOnly Property Action() As Global.System.Data.DataRowAction
                Get
                    Return Me.eventAction
                End Get
            End Property
        End Class
    End Class
