Option Strict Off
Option Explicit On

Partial Public Class DSReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ViewAllInvoice_InvoiceDetailsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UnitSpID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.UnitSpIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UnitSpID' in table 'ViewAllInvoice_InvoiceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.UnitSpIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property QuantitySpFull() As Double
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.QuantitySpFullColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QuantitySpFull' in table 'ViewAllInvoice_InvoiceDetails' is" & _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.QuantitySpFullColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ComisEmp() As Double
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.ComisEmpColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ComisEmp' in table 'ViewAllInvoice_InvoiceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.ComisEmpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property BatchNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.BatchNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BatchNo' in table 'ViewAllInvoice_InvoiceDetails' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.BatchNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EmployeeID() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.EmployeeIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployeeID' in table 'ViewAllInvoice_InvoiceDetails' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.EmployeeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UnitEng() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.UnitEngColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UnitEng' in table 'ViewAllInvoice_InvoiceDetails' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.UnitEngColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property cashierNameEng() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.cashierNameEngColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cashierNameEng' in table 'ViewAllInvoice_InvoiceDetails' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.cashierNameEngColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ItemNameEng() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.ItemNameEngColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemNameEng' in table 'ViewAllInvoice_InvoiceDetails' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.ItemNameEngColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ItemNameSpEng() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.ItemNameSpEngColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemNameSpEng' in table 'ViewAllInvoice_InvoiceDetails' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.ItemNameSpEngColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property WarehouseEng() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.WarehouseEngColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WarehouseEng' in table 'ViewAllInvoice_InvoiceDetails' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.WarehouseEngColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PCNameEng() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.PCNameEngColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PCNameEng' in table 'ViewAllInvoice_InvoiceDetails' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.PCNameEngColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SalNameEng() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.SalNameEngColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalNameEng' in table 'ViewAllInvoice_InvoiceDetails' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.SalNameEngColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property BranchNameToEng() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.BranchNameToEngColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BranchNameToEng' in table 'ViewAllInvoice_InvoiceDetails' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.BranchNameToEngColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property WarehouseToEng() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.WarehouseToEngColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WarehouseToEng' in table 'ViewAllInvoice_InvoiceDetails' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.WarehouseToEngColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property BWAccID() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.BWAccIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BWAccID' in table 'ViewAllInvoice_InvoiceDetails' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.BWAccIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SalesmanAccID() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.SalesmanAccIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalesmanAccID' in table 'ViewAllInvoice_InvoiceDetails' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.SalesmanAccIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property HisWarhouse() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.HisWarhouseColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HisWarhouse' in table 'ViewAllInvoice_InvoiceDetails' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.HisWarhouseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MDCodeGroup1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.MDCodeGroup1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MDCodeGroup1' in table 'ViewAllInvoice_InvoiceDetails' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.MDCodeGroup1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MDCodeGroup2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.MDCodeGroup2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MDCodeGroup2' in table 'ViewAllInvoice_InvoiceDetails' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.MDCodeGroup2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MDCodeGroup3() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.MDCodeGroup3Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MDCodeGroup3' in table 'ViewAllInvoice_InvoiceDetails' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.MDCodeGroup3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MDCodeGroup4() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.MDCodeGroup4Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MDCodeGroup4' in table 'ViewAllInvoice_InvoiceDetails' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.MDCodeGroup4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MDCodeGroup5() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.MDCodeGroup5Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MDCodeGroup5' in table 'ViewAllInvoice_InvoiceDetails' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.MDCodeGroup5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property StatsTax() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.StatsTaxColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StatsTax' in table 'ViewAllInvoice_InvoiceDetails' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.StatsTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SpecialNo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.SpecialNoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SpecialNo' in table 'ViewAllInvoice_InvoiceDetails' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.SpecialNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SpeciaQty() As Double
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.SpeciaQtyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SpeciaQty' in table 'ViewAllInvoice_InvoiceDetails' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.SpeciaQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SpeciaPrice() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.SpeciaPriceColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SpeciaPrice' in table 'ViewAllInvoice_InvoiceDetails' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.SpeciaPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SpeciaState() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.SpeciaStateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SpeciaState' in table 'ViewAllInvoice_InvoiceDetails' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.SpeciaStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property CostCenter() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.CostCenterColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CostCenter' in table 'ViewAllInvoice_InvoiceDetails' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.CostCenterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property CostCenterEng() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.CostCenterEngColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CostCenterEng' in table 'ViewAllInvoice_InvoiceDetails' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.CostCenterEngColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AccNameStockEng() As String
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.AccNameStockEngColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccNameStockEng' in table 'ViewAllInvoice_InvoiceDetails' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.AccNameStockEngColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UserID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.UserIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserID' in table 'ViewAllInvoice_InvoiceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.UserIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property BankCardTypeID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.BankCardTypeIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BankCardTypeID' in table 'ViewAllInvoice_InvoiceDetails' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.BankCardTypeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property QrCode() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.QrCodeColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QrCode' in table 'ViewAllInvoice_InvoiceDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.QrCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property BranchCode() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableViewAllInvoice_InvoiceDetails.BranchCodeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BranchCode' in table 'ViewAllInvoice_InvoiceDetails' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableViewAllInvoice_InvoiceDetails.BranchCodeColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
