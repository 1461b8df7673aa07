' Holds account-tree and balance helpers, inventory-quantity updates, an approval update and
' combo-box filling routines on the shared ClsClasses partial class. Every method that touches the
' database builds its own connection from SqlConstring on each call. The account path runs SaveAcc
' or UpdateAcc against TreeAccount. UpdateBalance then climbs the parent chain, using GetCountNo,
' GetMainNo and GetMainNoBalance to find accounts lacking an AccountBalance row and
' SAVERECORDBALANCE to insert a zeroed one. Lookups fall back to 0 when no row is found or the
' query throws, because most methods swallow exceptions in empty Catch blocks. BranchID and
' FinancialID are shared values not passed in as arguments.
Imports System.Data.SqlClient
Partial Public Class ClsClasses

    ''' <summary>
    ''' Counts AccountBalance rows for one account, branch and financial period; UpdateBalance reads
    ''' 0 as "no balance row yet". The result is set to 0 before the query, so it stays 0 when
    ''' anything throws. Val turns the count text into a Double, so one row yields 1. A Nothing
    ''' AccID is sent as an empty string.
    ''' </summary>
    Public Function GetCountNo(ByVal AccID As String, ByVal BrID As String, ByVal FinID As String) As Object
        Try
            GetCountNo = 0
            Dim Sqlconnection As New SqlConnection
            Sqlconnection.ConnectionString = SqlConstring
            Dim Sqlcommand As New SqlCommand
            Sqlcommand.Connection = Sqlconnection
            If Sqlconnection.State = ConnectionState.Closed Then Sqlconnection.Open()
            Sqlcommand.CommandText = "SELECT  Count(*) As C  from AccountBalance where AccID = @AccID and BranchID=@BranchID and FinancialID=@FinancialID"
            Sqlcommand.Parameters.AddWithValue("@AccID", If(AccID, ""))
            Sqlcommand.Parameters.AddWithValue("@BranchID", BrID)
            Sqlcommand.Parameters.AddWithValue("@FinancialID", FinID)
            Dim Sqlreader As SqlDataReader = Sqlcommand.ExecuteReader
            If Sqlreader.Read Then GetCountNo = Val(Sqlreader("C").ToString)
            Sqlcommand.Dispose()
            Sqlreader.Close()
            Sqlconnection.Close()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Reads the MainAccountNo stored on the account's TreeAccount row as text. It stays the
    ''' Integer 0 when no row matches or the query fails, and SAVERECORDBALANCE then receives it as
    ''' "0" through CStr.
    ''' </summary>
    Public Function GetMainNo(ByVal AccID As String) As Object
        Try
            GetMainNo = 0
            Dim Sqlconnection As New SqlConnection
            Sqlconnection.ConnectionString = SqlConstring
            Dim Sqlcommand As New SqlCommand
            Sqlcommand.Connection = Sqlconnection
            If Sqlconnection.State = ConnectionState.Closed Then Sqlconnection.Open()
            Sqlcommand.CommandText = "SELECT  MainAccountNo  from TreeAccount where AccID = @AccID"
            Sqlcommand.Parameters.AddWithValue("@AccID", If(AccID, ""))
            Dim Sqlreader As SqlDataReader = Sqlcommand.ExecuteReader
            If Sqlreader.Read Then GetMainNo = Sqlreader("MainAccountNo").ToString
            Sqlcommand.Dispose()
            Sqlreader.Close()
            Sqlconnection.Close()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Reads MainAccountNo from the account's AccountBalance row for the given branch and period
    ''' rather than from TreeAccount, and only the first distinct value is read. UpdateBalance uses
    ''' the 0 fallback, returned when there is no row or an error, as its signal to stop.
    ''' </summary>
    Public Function GetMainNoBalance(ByVal AccID As String, ByVal BraID As String, ByVal FinID As String) As Object
        Try
            GetMainNoBalance = 0
            Dim Sqlconnection As New SqlConnection
            Sqlconnection.ConnectionString = SqlConstring
            Dim Sqlcommand As New SqlCommand
            Sqlcommand.Connection = Sqlconnection
            If Sqlconnection.State = ConnectionState.Closed Then Sqlconnection.Open()
            Sqlcommand.CommandText = "Select Distinct(MainAccountNo) from AccountBalance where AccID = @AccID and BranchID=@BranchID and FinancialID=@FinancialID "
            Sqlcommand.Parameters.AddWithValue("@AccID", If(AccID, ""))
            Sqlcommand.Parameters.AddWithValue("@BranchID", BraID)
            Sqlcommand.Parameters.AddWithValue("@FinancialID", FinID)
            Dim Sqlreader As SqlDataReader = Sqlcommand.ExecuteReader
            If Sqlreader.Read Then GetMainNoBalance = Sqlreader("MainAccountNo").ToString
            Sqlcommand.Dispose()
            Sqlreader.Close()
            Sqlconnection.Close()
        Catch ex As Exception

        End Try
    End Function

    Public Function UpdateBalance(ByVal Debit As String, ByVal Credit As String, ByVal I As String, ByVal AccID As String, ByVal BraID As String, ByVal FiniID As String) As Object
        Dim CountNo As String = ""
        Dim MainNo As String = ""
        While I = 0
            ' CStr of the Double count gives text such as "0" or "1", and the test against 0 below
            ' compares it as a number.
            CountNo = CStr(GetCountNo(AccID, BraID, FiniID))
            If CountNo = 0 Then
                ' The parent is taken from TreeAccount here because the new balance row must carry
                ' it; the step below then reads it back from that row.
                MainNo = CStr(GetMainNo(AccID))
                SAVERECORDBALANCE(AccID, FiniID, BraID, MainNo)
            End If
            ' Moving to the parent through AccountBalance means that a failed insert leaves no
            ' row. GetMainNoBalance then returns 0 and the walk stops instead of repeating the
            ' same account.
            AccID = CStr(GetMainNoBalance(AccID, BraID, FiniID))
            If AccID = "0" Then
                I = 1
            Else
                I = 0
            End If
        End While
    End Function

    ''' <summary>
    ''' Calls Insert_AccountBalance with every amount set to 0, so the new row only links the
    ''' account to its branch, period and parent. The connection is opened before the Try, so a
    ''' connection failure reaches the caller, while errors from the procedure are swallowed.
    ''' </summary>
    Public Sub SAVERECORDBALANCE(ByVal AccID As String, ByVal FinID As String, ByVal BrID As String, ByVal MainAccNo As String)
        Dim Sqlconnection As New SqlConnection
        Sqlconnection.ConnectionString = SqlConstring
        If Sqlconnection.State = ConnectionState.Closed Then Sqlconnection.Open()
        Dim Sqlcommand As New SqlCommand
        Sqlcommand.Connection = Sqlconnection
        Sqlcommand.CommandType = CommandType.StoredProcedure
        Try
            Sqlcommand.Parameters.Clear()
            Sqlcommand.CommandText = "Insert_AccountBalance"
            Sqlcommand.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Sqlcommand.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            Sqlcommand.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Sqlcommand.Parameters.Add("@StartDebit", SqlDbType.Money).Direction = ParameterDirection.Input
            Sqlcommand.Parameters.Add("@StartCredit", SqlDbType.Money).Direction = ParameterDirection.Input
            Sqlcommand.Parameters.Add("@BalanceDebit", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Sqlcommand.Parameters.Add("@BalanceCredit", SqlDbType.Money).Direction = ParameterDirection.Input
            Sqlcommand.Parameters.Add("@MainAccountNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Sqlcommand.Parameters.Add("@VirualBalance", SqlDbType.Money).Direction = ParameterDirection.Input
            ' Values are assigned by index, so they must keep the order of the Add calls above:
            ' index 0 is AccID and index 7 is MainAccountNo.
            Sqlcommand.Parameters(0).Value = AccID
            Sqlcommand.Parameters(1).Value = FinID
            Sqlcommand.Parameters(2).Value = BrID
            Sqlcommand.Parameters(3).Value = 0
            Sqlcommand.Parameters(4).Value = 0
            Sqlcommand.Parameters(5).Value = 0
            Sqlcommand.Parameters(6).Value = 0
            Sqlcommand.Parameters(7).Value = MainAccNo
            Sqlcommand.Parameters(8).Value = 0
            Dim Result As Integer = Sqlcommand.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Sqlcommand.Dispose()
        Sqlconnection.Close()
    End Sub

    ''' <summary>
    ''' Inserts an account under MainAcc through Insert_TreeAccount and then makes sure balance rows
    ''' exist for it and its parents. When the insert affects rows, UpdateBalance follows. If the
    ''' inner block throws, UpdateBalance runs with zeros and the shared BranchID and FinancialID.
    ''' </summary>
    Public Function SaveAcc(ByVal AccNo As String, ByVal AccName As String, ByVal MainAcc As String, ByVal DeOrCr As String, ByVal TaxNo As String, ByVal AccNameEng As String, ByVal StDe As String, ByVal StCr As String) As Object
        Try
            Dim Sqlconnection As New SqlConnection
            Sqlconnection.ConnectionString = SqlConstring
            If Sqlconnection.State = ConnectionState.Closed Then Sqlconnection.Open()
            Dim Sqlcommand As New SqlCommand
            Sqlcommand.Connection = Sqlconnection
            Sqlcommand.CommandType = CommandType.StoredProcedure
            Try
                Sqlcommand.Parameters.Clear()
                Sqlcommand.CommandText = "Insert_TreeAccount"
                Sqlcommand.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Sqlcommand.Parameters.Add("@AccName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                Sqlcommand.Parameters.Add("@MainFinalAccount", SqlDbType.Int).Direction = ParameterDirection.Input
                Sqlcommand.Parameters.Add("@MaxBalance", SqlDbType.Money).Direction = ParameterDirection.Input
                Sqlcommand.Parameters.Add("@MainAccountNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Sqlcommand.Parameters.Add("@AccPeriod", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Sqlcommand.Parameters.Add("@MainOrSub", SqlDbType.Int).Direction = ParameterDirection.Input
                Sqlcommand.Parameters.Add("@LevelAccount", SqlDbType.Int).Direction = ParameterDirection.Input
                Sqlcommand.Parameters.Add("@JoinCostCenter", SqlDbType.Bit).Direction = ParameterDirection.Input
                Sqlcommand.Parameters.Add("@AccNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                Sqlcommand.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Sqlcommand.Parameters.Add("@TypeCash", SqlDbType.Int).Direction = ParameterDirection.Input
                Sqlcommand.Parameters(0).Value = AccNo
                Sqlcommand.Parameters(1).Value = AccName
                ' MainFinalAccount is copied from the parent, taken from GetEnter4 for the
                ' TreeAccount row whose AccID equals MainAcc.
                Sqlcommand.Parameters(2).Value = GetEnter4("TreeAccount", "MainFinalAccount", "AccID", MainAcc)
                Sqlcommand.Parameters(3).Value = 0
                Sqlcommand.Parameters(4).Value = MainAcc
                Sqlcommand.Parameters(5).Value = 0
                ' MainOrSub is set to 1 for every account created here.
                Sqlcommand.Parameters(6).Value = 1
                ' The new account sits one level below its parent, so a parent at level 2 gives 3;
                ' late binding adds GetEnter4's result and 1 as numbers.
                Sqlcommand.Parameters(7).Value = GetEnter4("TreeAccount", "LevelAccount", "AccID", MainAcc) + 1
                ' The DeOrCr argument fills the JoinCostCenter bit parameter, so it must convert
                ' to a bit value.
                Sqlcommand.Parameters(8).Value = DeOrCr
                Sqlcommand.Parameters(9).Value = AccNameEng
                Sqlcommand.Parameters(10).Value = TaxNo
                Sqlcommand.Parameters(11).Value = 0
                Dim Result As Integer = Sqlcommand.ExecuteNonQuery()
                ' SaveAllTransfer runs whatever the affected-row count is, but it is skipped if
                ' ExecuteNonQuery throws.
                SaveAllTransfer("إضافة حساب", 9, 0, AccNo, 0)
                If Result > 0 Then UpdateBalance(StDe, StCr, AccNo, BranchID)
            Catch ex As Exception
                UpdateBalance(0, 0, 0, AccNo, BranchID, FinancialID)
            End Try
            Sqlcommand.Dispose()
            Sqlconnection.Close()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Runs SQL supplied by the caller and returns the first column of the first row as text. It
    ''' returns 0 when there is no row, when the value is NULL or empty (DBNull.ToString gives ""),
    ''' or when anything throws, so a MAX over an empty table yields 0 rather than "".
    ''' </summary>
    Public Function MaxAccount(ByVal Sql As String) As Object
        Try
            MaxAccount = 0
            Dim Sqlconnection As New SqlConnection
            Sqlconnection.ConnectionString = SqlConstring
            Dim Sqlcommand As New SqlCommand
            Sqlcommand.Connection = Sqlconnection
            If Sqlconnection.State = ConnectionState.Closed Then Sqlconnection.Open()
            Sqlcommand.CommandText = Sql
            Dim Sqlreader As SqlDataReader = Sqlcommand.ExecuteReader
            If Sqlreader.Read Then
                MaxAccount = Sqlreader(0).ToString
            Else
                MaxAccount = 0
            End If
            If MaxAccount.ToString = "" Then MaxAccount = 0
            Sqlreader.Close()
            Sqlcommand.Dispose()
            Sqlconnection.Close()
        Catch ex As Exception
            MaxAccount = 0
        End Try
    End Function

    ''' <summary>
    ''' Sets ApprovalsID to 1 on the AllInvoices rows that match the invoice, the branch and
    ''' FrmValue. BranchApproID is an Integer written into the SQL text, while the other two values
    ''' go in as parameters. SaveAllTransfer is called only when at least one row changed, and the
    ''' function itself returns Nothing.
    ''' </summary>
    Public Function UpdateApproveOrders(ByVal InvoiceApproNo As String, ByVal BranchApproID As Integer, ByVal FrmValue As String) As Object
        Dim Sqlconnection As New SqlConnection
        Sqlconnection.ConnectionString = SqlConstring
        If Sqlconnection.State = ConnectionState.Closed Then Sqlconnection.Open()
        Dim Sqlcommand As New SqlCommand
        Sqlcommand.Connection = Sqlconnection
        Sqlcommand.CommandType = CommandType.Text
        Try
            Sqlcommand.Parameters.Clear()
            Sqlcommand.CommandText = "Update AllInvoices Set  ApprovalsID =1 Where  InvoiceID=@InvoiceID and BranchID=" & BranchApproID & " and FrmValue=@FrmValue"
            Sqlcommand.Parameters.AddWithValue("@InvoiceID", InvoiceApproNo)
            Sqlcommand.Parameters.AddWithValue("@FrmValue", FrmValue)
            Dim Result As Integer = Sqlcommand.ExecuteNonQuery()
            If Result > 0 Then SaveAllTransfer("تعميد طلب نواقص", 216, 3, InvoiceApproNo, BranchApproID)
        Catch ex As Exception

        End Try
        Sqlcommand.Dispose()
        Sqlconnection.Close()
    End Function

    ''' <summary>
    ''' Rewrites only the Arabic and English names and the tax number of a TreeAccount row; the
    ''' parent, level and other columns are untouched. SaveAllTransfer is called after the update
    ''' whatever the row count. A changed row also triggers UpdateBalance with the shared BranchID
    ''' and FinancialID, so the account's balance chain exists.
    ''' </summary>
    Public Function UpdateAcc(ByVal AccNo As String, ByVal AccName As String, ByVal TaxNo As String, ByVal AccNameEng As String) As Object
        Dim Sqlconnection As New SqlConnection
        Sqlconnection.ConnectionString = SqlConstring
        If Sqlconnection.State = ConnectionState.Closed Then Sqlconnection.Open()
        Dim Sqlcommand As New SqlCommand
        Sqlcommand.Connection = Sqlconnection
        Sqlcommand.CommandType = CommandType.Text
        Try
            Sqlcommand.Parameters.Clear()
            Sqlcommand.CommandText = "Update TreeAccount Set  AccName =@AccName,AccNameEng =@AccNameEng,TaxNo =@TaxNo where AccID=@AccID"
            Sqlcommand.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Sqlcommand.Parameters.Add("@AccName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Sqlcommand.Parameters.Add("@AccNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Sqlcommand.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Sqlcommand.Parameters(0).Value = AccNo
            Sqlcommand.Parameters(1).Value = AccName
            Sqlcommand.Parameters(2).Value = AccNameEng
            Sqlcommand.Parameters(3).Value = TaxNo
            Dim Result As Integer = Sqlcommand.ExecuteNonQuery()
            SaveAllTransfer("تعديل حساب", 9, 1, AccNo, 0)
            If Result > 0 Then UpdateBalance(0, 0, 0, AccNo, BranchID, FinancialID)
        Catch ex As Exception

        End Try
        Sqlcommand.Dispose()
        Sqlconnection.Close()
    End Function

    ''' <summary>
    ''' Sets QuantityAv to an absolute value for one item, warehouse, batch and branch. Val reads
    ''' the leading number of CurrQty, so "12.5" sets 12.5, "7 pcs" sets 7 and "" sets 0. The number
    ''' is placed into the SQL text rather than passed as a parameter. No row is created when none
    ''' matches.
    ''' </summary>
    Public Function UpdateBalanceQty(ByVal CurrQty As String, ByVal WareID As String, ByVal ItemsNo As String, ByVal BatchNo As String, ByVal BrID As String) As Object
        Dim Sqlconnection As New SqlConnection
        Sqlconnection.ConnectionString = SqlConstring
        If Sqlconnection.State = ConnectionState.Closed Then Sqlconnection.Open()
        Dim Sqlcommand As New SqlCommand
        Sqlcommand.Connection = Sqlconnection
        Sqlcommand.CommandType = CommandType.Text
        Try
            Sqlcommand.Parameters.Clear()
            Sqlcommand.CommandText = "Update  Quantity  Set [QuantityAv]=" & Val(CurrQty) & "   where ItemID= @ItemID and WareHouseID=@WareHouseID and BatchNo=@BatchNo and BranchID=@BranchID"
            Sqlcommand.Parameters.AddWithValue("@ItemID", If(ItemsNo, ""))
            Sqlcommand.Parameters.AddWithValue("@WareHouseID", WareID)
            Sqlcommand.Parameters.AddWithValue("@BatchNo", If(BatchNo, ""))
            Sqlcommand.Parameters.AddWithValue("@BranchID", BrID)
            Dim Result As Integer = Sqlcommand.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Sqlcommand.Dispose()
        Sqlconnection.Close()
    End Function

    ''' <summary>
    ''' Deletes an account through Delete_CardAcc for the shared FinancialID, but only when
    ''' GetCount3 yields 0 for TreeAccount's MainAccountNo column with this ID; otherwise nothing
    ''' happens. IDs that are empty or "0" are rejected first, and every error is swallowed.
    ''' </summary>
    Public Sub DeleteAccountNo(ByVal AccNoID As String)
        Try
            If AccNoID = "" Or AccNoID = "0" Then Exit Sub
            If Val(GetCount3("TreeAccount", "MainAccountNo", AccNoID)) = 0 Then
                Dim Sqlconnection As New SqlConnection
                Sqlconnection.ConnectionString = SqlConstring
                Sqlconnection.Open()
                Dim Sqlcommand As New SqlCommand
                Sqlcommand.Connection = Sqlconnection
                Sqlcommand.CommandType = CommandType.StoredProcedure
                Sqlcommand.Parameters.Clear()
                Sqlcommand.CommandText = "Delete_CardAcc"
                Sqlcommand.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Sqlcommand.Parameters.Add("@FinancialID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Sqlcommand.Parameters(0).Value = AccNoID
                Sqlcommand.Parameters(1).Value = FinancialID
                Dim Result As Integer = Sqlcommand.ExecuteNonQuery()
                ' The deletion is recorded through SaveAllTransfer only when the procedure reports
                ' affected rows.
                If Result > 0 Then SaveAllTransfer("حذف حساب", 9, 2, AccNoID, 0)
                Sqlcommand.Dispose()
                Sqlconnection.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This overload zeroes both QuantityAv and QuantityIn on every Quantity row of the item,
    ''' across all warehouses, batches and branches.
    ''' </summary>
    Public Function UpdateBalanceQty(ByVal ItemsNo As String) As Object
        Dim Sqlconnection As New SqlConnection
        Sqlconnection.ConnectionString = SqlConstring
        If Sqlconnection.State = ConnectionState.Closed Then Sqlconnection.Open()
        Dim Sqlcommand As New SqlCommand
        Sqlcommand.Connection = Sqlconnection
        Sqlcommand.CommandType = CommandType.Text
        Try
            Sqlcommand.Parameters.Clear()
            Sqlcommand.CommandText = "Update  Quantity  Set [QuantityAv]=0,[QuantityIn]=0  where ItemID= @ItemID"
            Sqlcommand.Parameters.AddWithValue("@ItemID", If(ItemsNo, ""))
            Sqlcommand.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Sqlcommand.Dispose()
        Sqlconnection.Close()
    End Function

    ''' <summary>
    ''' Binds COMBO to the distinct FIELD/FIELD1 pairs from TABLE, filtered by FIELD2 = FIELD3 (sent
    ''' as a parameter), FIELD4 = FIELD5 and FIELD6 &lt;&gt; FIELD7. FIELD5 and FIELD7 are spliced
    ''' in as raw SQL, so a text value must arrive already quoted, as in 'A', or it is read as a
    ''' column name. COMBO is late-bound and must expose DataSource, DisplayMember and ValueMember.
    ''' </summary>
    Public Sub FILLCOMBOBOXIN10(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal FIELD6 As String, ByVal FIELD7 As String, ByVal COMBO As Object)
        Try
            Dim Ds As New DataSet
            Dim Sql As String = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE  " & FIELD2 & "=@Value3 and " & FIELD4 & "= " & FIELD5 & "  and " & FIELD6 & "<>" & FIELD7 & "  "
            Dim Adapter As New SqlDataAdapter(Sql, SqlConstring)
            Adapter.SelectCommand.Parameters.AddWithValue("@Value3", If(FIELD3, ""))
            ' Fill opens and closes the adapter's own connection when it is closed, so no explicit
            ' Open is needed.
            Adapter.Fill(Ds, "TBL")
            COMBO.DataSource = Ds.Tables("TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            Adapter.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Works like FILLCOMBOBOXIN10, except that the last condition is FIELD6 = FIELD7 instead of
    ''' &lt;&gt;.
    ''' </summary>
    Public Sub FILLCOMBOBOX10(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal FIELD4 As String, ByVal FIELD5 As String, ByVal FIELD6 As String, ByVal FIELD7 As String, ByVal COMBO As Object)
        Try
            Dim Ds As New DataSet
            Dim Sql As String = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE  " & FIELD2 & "=@Value3 and " & FIELD4 & "= " & FIELD5 & "  and " & FIELD6 & "= " & FIELD7 & "  "
            Dim Adapter As New SqlDataAdapter(Sql, SqlConstring)
            Adapter.SelectCommand.Parameters.AddWithValue("@Value3", If(FIELD3, ""))
            Adapter.Fill(Ds, "TBL")
            ' Here the display and value members are set before DataSource, so the binding applies
            ' them at once; FILLCOMBOBOXIN10 sets them afterwards.
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            COMBO.DataSource = Ds.Tables("TBL")
            Adapter.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each member carries an explicit value, so the numbers do not follow declaration order:
    ''' Add_Users_Data is 52 while the next three are 49 to 51. Reordering members leaves values
    ''' unchanged, but editing a number changes the integer that every caller sees.
    ''' </summary>
    Public Enum Permissions As Integer
        Login = 1
        Property_definition = 2
        Upload = 3
        Set_Server = 4
        Sale_to_Customer = 5
        Purchase_from_Customer = 6
        Pricing = 7
        Pay_Back_Supplier = 8
        Banks = 9
        Purchase_from_Supplier = 10
        Users = 11
        Access_Permission = 12
        Inventory = 13
        Correct_Account = 14
        Customers = 15
        Suppliers = 16
        Product_Definition = 17
        Product_Types = 18
        Account_Types = 19
        Gold_Status = 20
        Customer_Status = 21
        Backup = 22
        Users_Download = 23
        View_Errors = 24
        Delete_Errors = 25
        Auto_Operation = 26
        StartOp = 27
        StopOp = 28
        Time_Cycle = 29
        Vouchers = 30
        No_Purchase = 31
        Accounting = 32
        Ledger = 33
        Reports = 34
        Status = 35
        Sales_Management = 36
        Entities = 37
        Settings = 38
        Tools = 39
        File = 40
        Save_Bank = 41
        Save_Voucher = 42
        Search_Voucher = 43
        Add_Customer_Data = 44
        Edit_Customer_Data = 45
        Search_Customer_Data = 46
        Print_Customer_Data = 47
        Details_Customer_Data = 48
        Add_Users_Data = 52
        Edit_Users_Data = 49
        Search_Users_Data = 50
        Print_Users_Data = 51
        Add_Supplier_Data = 53
        Edit_Supplier_Data = 54
        Search_Supplier_Data = 55
        Print_Supplier_Data = 56
        Delete_Supplier_Data = 57
        Add_Product_Definition_Data = 58
        Edit_Product_Definition_Data = 59
        Print_Product_Definition_Data = 60
        Delete_Product_Definition_Data = 61
        Add_Backup = 62
        Backup_Backup = 63
        Restore_Backup = 64
    End Enum
End Class
