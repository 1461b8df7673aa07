Partial Public Class DSReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class View_FexidAsstesDataTable
        Inherits Global.System.Data.TypedTableBase(Of View_FexidAsstesRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property AmountRemoveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmountRemove
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property AccCashIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccCashID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CostCenterIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCostCenterID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property MNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CostCenterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCostCenter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property AssetCode1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAssetCode1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property AccIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property AccProfitIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccProfitID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NotesRemoveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotesRemove
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DatestrartDepHiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDatestrartDepHi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DateRemoveHiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateRemoveHi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property AmountAddedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmountAdded
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property AccNameEngColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccNameEng
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property BWBrWaNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBWBrWaName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property BWBrWaNameEngColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBWBrWaNameEng
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property BranchCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBranchCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property FxiNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFxiNo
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As View_FexidAsstesRow
            Get
                Return CType(Me.Rows(index),View_FexidAsstesRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event View_FexidAsstesRowChanging As View_FexidAsstesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event View_FexidAsstesRowChanged As View_FexidAsstesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event View_FexidAsstesRowDeleting As View_FexidAsstesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event View_FexidAsstesRowDeleted As View_FexidAsstesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddView_FexidAsstesRow(ByVal row As View_FexidAsstesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddView_FexidAsstesRow( _
                    ByVal AccName As String,  _
                    ByVal AssetCode As String,  _
                    ByVal BranchID As Integer,  _
                    ByVal ProviderName As String,  _
                    ByVal AssetNo As String,  _
                    ByVal PurchasePrice As Double,  _
                    ByVal PurchaseDate As String,  _
                    ByVal DatestrartDep As String,  _
                    ByVal Notes As String,  _
                    ByVal Location As String,  _
                    ByVal PerDep As Double,  _
                    ByVal GroupNo As Integer,  _
                    ByVal DepType As Integer,  _
                    ByVal Done As Boolean,  _
                    ByVal UserID As Integer,  _
                    ByVal AccDeID As String,  _
                    ByVal AccExID As String,  _
                    ByVal AssetID As Integer,  _
                    ByVal ID As Integer,  _
                    ByVal MainFinalAccount As Integer,  _
                    ByVal MaxBalance As Decimal,  _
                    ByVal MainAccountNo As String,  _
                    ByVal AccPeriod As String,  _
                    ByVal MainOrSub As Integer,  _
                    ByVal LevelAccount As Integer,  _
                    ByVal JoinCostCenter As Boolean,  _
                    ByVal AssetStats As Integer,  _
                    ByVal DateRemove As String,  _
                    ByVal AmountRemove As Double,  _
                    ByVal AccCashID As String,  _
                    ByVal CostCenterID As Integer,  _
                    ByVal MName As String,  _
                    ByVal CostCenter As String,  _
                    ByVal AssetCode1 As Integer,  _
                    ByVal AccID As String,  _
                    ByVal AccProfitID As String,  _
                    ByVal NotesRemove As String,  _
                    ByVal DatestrartDepHi As String,  _
                    ByVal DateRemoveHi As String,  _
                    ByVal AmountAdded As Double,  _
                    ByVal AccNameEng As String,  _
                    ByVal BWBrWaName As String,  _
                    ByVal BWBrWaNameEng As String,  _
                    ByVal BranchCode As Integer,  _
                    ByVal FxiNo As String) As View_FexidAsstesRow
            Dim rowView_FexidAsstesRow As View_FexidAsstesRow = CType(Me.NewRow,View_FexidAsstesRow)
            Dim columnValuesArray() As Object = New Object() {AccName, AssetCode, BranchID, ProviderName, AssetNo, PurchasePrice, PurchaseDate, DatestrartDep, Notes, Location, PerDep, GroupNo, DepType, Done, UserID, AccDeID, AccExID, AssetID, ID, MainFinalAccount, MaxBalance, MainAccountNo, AccPeriod, MainOrSub, LevelAccount, JoinCostCenter, AssetStats, DateRemove, AmountRemove, AccCashID, CostCenterID, MName, CostCenter, AssetCode1, AccID, AccProfitID, NotesRemove, DatestrartDepHi, DateRemoveHi, AmountAdded, AccNameEng, BWBrWaName, BWBrWaNameEng, BranchCode, FxiNo}
            rowView_FexidAsstesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowView_FexidAsstesRow)
            Return rowView_FexidAsstesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByAssetID(ByVal AssetID As Integer) As View_FexidAsstesRow
            Return CType(Me.Rows.Find(New Object() {AssetID}),View_FexidAsstesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As View_FexidAsstesDataTable = CType(MyBase.Clone,View_FexidAsstesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New View_FexidAsstesDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnAccName = MyBase.Columns("AccName")
            Me.columnAssetCode = MyBase.Columns("AssetCode")
            Me.columnBranchID = MyBase.Columns("BranchID")
            Me.columnProviderName = MyBase.Columns("ProviderName")
            Me.columnAssetNo = MyBase.Columns("AssetNo")
            Me.columnPurchasePrice = MyBase.Columns("PurchasePrice")
            Me.columnPurchaseDate = MyBase.Columns("PurchaseDate")
            Me.columnDatestrartDep = MyBase.Columns("DatestrartDep")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnLocation = MyBase.Columns("Location")
            Me.columnPerDep = MyBase.Columns("PerDep")
            Me.columnGroupNo = MyBase.Columns("GroupNo")
            Me.columnDepType = MyBase.Columns("DepType")
            Me.columnDone = MyBase.Columns("Done")
            Me.columnUserID = MyBase.Columns("UserID")
            Me.columnAccDeID = MyBase.Columns("AccDeID")
            Me.columnAccExID = MyBase.Columns("AccExID")
            Me.columnAssetID = MyBase.Columns("AssetID")
            Me.columnID = MyBase.Columns("ID")
            Me.columnMainFinalAccount = MyBase.Columns("MainFinalAccount")
            Me.columnMaxBalance = MyBase.Columns("MaxBalance")
            Me.columnMainAccountNo = MyBase.Columns("MainAccountNo")
            Me.columnAccPeriod = MyBase.Columns("AccPeriod")
            Me.columnMainOrSub = MyBase.Columns("MainOrSub")
            Me.columnLevelAccount = MyBase.Columns("LevelAccount")
            Me.columnJoinCostCenter = MyBase.Columns("JoinCostCenter")
            Me.columnAssetStats = MyBase.Columns("AssetStats")
            Me.columnDateRemove = MyBase.Columns("DateRemove")
            Me.columnAmountRemove = MyBase.Columns("AmountRemove")
            Me.columnAccCashID = MyBase.Columns("AccCashID")
            Me.columnCostCenterID = MyBase.Columns("CostCenterID")
            Me.columnMName = MyBase.Columns("MName")
            Me.columnCostCenter = MyBase.Columns("CostCenter")
            Me.columnAssetCode1 = MyBase.Columns("AssetCode1")
            Me.columnAccID = MyBase.Columns("AccID")
            Me.columnAccProfitID = MyBase.Columns("AccProfitID")
            Me.columnNotesRemove = MyBase.Columns("NotesRemove")
            Me.columnDatestrartDepHi = MyBase.Columns("DatestrartDepHi")
            Me.columnDateRemoveHi = MyBase.Columns("DateRemoveHi")
            Me.columnAmountAdded = MyBase.Columns("AmountAdded")
            Me.columnAccNameEng = MyBase.Columns("AccNameEng")
            Me.columnBWBrWaName = MyBase.Columns("BWBrWaName")
            Me.columnBWBrWaNameEng = MyBase.Columns("BWBrWaNameEng")
            Me.columnBranchCode = MyBase.Columns("BranchCode")
            Me.columnFxiNo = MyBase.Columns("FxiNo")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnAccName = New Global.System.Data.DataColumn("AccName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccName)
            Me.columnAssetCode = New Global.System.Data.DataColumn("AssetCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAssetCode)
            Me.columnBranchID = New Global.System.Data.DataColumn("BranchID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranchID)
            Me.columnProviderName = New Global.System.Data.DataColumn("ProviderName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProviderName)
            Me.columnAssetNo = New Global.System.Data.DataColumn("AssetNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAssetNo)
            Me.columnPurchasePrice = New Global.System.Data.DataColumn("PurchasePrice", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchasePrice)
            Me.columnPurchaseDate = New Global.System.Data.DataColumn("PurchaseDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchaseDate)
            Me.columnDatestrartDep = New Global.System.Data.DataColumn("DatestrartDep", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatestrartDep)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnLocation = New Global.System.Data.DataColumn("Location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocation)
            Me.columnPerDep = New Global.System.Data.DataColumn("PerDep", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPerDep)
            Me.columnGroupNo = New Global.System.Data.DataColumn("GroupNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupNo)
            Me.columnDepType = New Global.System.Data.DataColumn("DepType", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepType)
            Me.columnDone = New Global.System.Data.DataColumn("Done", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDone)
            Me.columnUserID = New Global.System.Data.DataColumn("UserID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserID)
            Me.columnAccDeID = New Global.System.Data.DataColumn("AccDeID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccDeID)
            Me.columnAccExID = New Global.System.Data.DataColumn("AccExID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccExID)
            Me.columnAssetID = New Global.System.Data.DataColumn("AssetID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAssetID)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnMainFinalAccount = New Global.System.Data.DataColumn("MainFinalAccount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainFinalAccount)
            Me.columnMaxBalance = New Global.System.Data.DataColumn("MaxBalance", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaxBalance)
            Me.columnMainAccountNo = New Global.System.Data.DataColumn("MainAccountNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainAccountNo)
            Me.columnAccPeriod = New Global.System.Data.DataColumn("AccPeriod", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccPeriod)
            Me.columnMainOrSub = New Global.System.Data.DataColumn("MainOrSub", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainOrSub)
            Me.columnLevelAccount = New Global.System.Data.DataColumn("LevelAccount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLevelAccount)
            Me.columnJoinCostCenter = New Global.System.Data.DataColumn("JoinCostCenter", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJoinCostCenter)
            Me.columnAssetStats = New Global.System.Data.DataColumn("AssetStats", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAssetStats)
            Me.columnDateRemove = New Global.System.Data.DataColumn("DateRemove", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateRemove)
            Me.columnAmountRemove = New Global.System.Data.DataColumn("AmountRemove", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmountRemove)
            Me.columnAccCashID = New Global.System.Data.DataColumn("AccCashID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccCashID)
            Me.columnCostCenterID = New Global.System.Data.DataColumn("CostCenterID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostCenterID)
            Me.columnMName = New Global.System.Data.DataColumn("MName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMName)
            Me.columnCostCenter = New Global.System.Data.DataColumn("CostCenter", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostCenter)
            Me.columnAssetCode1 = New Global.System.Data.DataColumn("AssetCode1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAssetCode1)
            Me.columnAccID = New Global.System.Data.DataColumn("AccID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccID)
            Me.columnAccProfitID = New Global.System.Data.DataColumn("AccProfitID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccProfitID)
            Me.columnNotesRemove = New Global.System.Data.DataColumn("NotesRemove", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotesRemove)
            Me.columnDatestrartDepHi = New Global.System.Data.DataColumn("DatestrartDepHi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatestrartDepHi)
            Me.columnDateRemoveHi = New Global.System.Data.DataColumn("DateRemoveHi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateRemoveHi)
            Me.columnAmountAdded = New Global.System.Data.DataColumn("AmountAdded", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmountAdded)
            Me.columnAccNameEng = New Global.System.Data.DataColumn("AccNameEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccNameEng)
            Me.columnBWBrWaName = New Global.System.Data.DataColumn("BWBrWaName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBWBrWaName)
            Me.columnBWBrWaNameEng = New Global.System.Data.DataColumn("BWBrWaNameEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBWBrWaNameEng)
            Me.columnBranchCode = New Global.System.Data.DataColumn("BranchCode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranchCode)
            Me.columnFxiNo = New Global.System.Data.DataColumn("FxiNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFxiNo)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnAssetID}, true))
            Me.columnAccName.MaxLength = 50
            Me.columnProviderName.MaxLength = 100
            Me.columnAssetNo.MaxLength = 50
            Me.columnPurchaseDate.MaxLength = 50
            Me.columnDatestrartDep.MaxLength = 50
            Me.columnNotes.MaxLength = 1073741823
            Me.columnLocation.MaxLength = 50
            Me.columnAccDeID.MaxLength = 50
            Me.columnAccExID.MaxLength = 50
            Me.columnAssetID.AllowDBNull = false
            Me.columnAssetID.Unique = true
            Me.columnID.AllowDBNull = false
            Me.columnMainAccountNo.MaxLength = 50
            Me.columnAccPeriod.MaxLength = 50
            Me.columnDateRemove.MaxLength = 50
            Me.columnAccCashID.MaxLength = 50
            Me.columnMName.MaxLength = 100
            Me.columnCostCenter.MaxLength = 100
            Me.columnAssetCode1.Caption = "AssetCode"
            Me.columnAccID.MaxLength = 50
            Me.columnAccProfitID.MaxLength = 50
            Me.columnNotesRemove.MaxLength = 1073741823
            Me.columnDatestrartDepHi.MaxLength = 50
            Me.columnDateRemoveHi.MaxLength = 50
            Me.columnAmountAdded.ReadOnly = true
            Me.columnAccNameEng.MaxLength = 100
            Me.columnBWBrWaName.MaxLength = 100
            Me.columnBWBrWaNameEng.MaxLength = 100
            Me.columnFxiNo.ReadOnly = true
            Me.columnFxiNo.MaxLength = 61
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewView_FexidAsstesRow() As View_FexidAsstesRow
            Return CType(Me.NewRow,View_FexidAsstesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New View_FexidAsstesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(View_FexidAsstesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.View_FexidAsstesRowChangedEvent) Is Nothing) Then
                RaiseEvent View_FexidAsstesRowChanged(Me, New View_FexidAsstesRowChangeEvent(CType(e.Row,View_FexidAsstesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.View_FexidAsstesRowChangingEvent) Is Nothing) Then
                RaiseEvent View_FexidAsstesRowChanging(Me, New View_FexidAsstesRowChangeEvent(CType(e.Row,View_FexidAsstesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.View_FexidAsstesRowDeletedEvent) Is Nothing) Then
                RaiseEvent View_FexidAsstesRowDeleted(Me, New View_FexidAsstesRowChangeEvent(CType(e.Row,View_FexidAsstesRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
