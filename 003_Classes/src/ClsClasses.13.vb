' Reads item stock balances, unit prices and per-invoice quantity totals from SQL Server through
' the class's SqlConstring connection string. Each method that reaches the database opens its own
' SqlConnection, runs one parameterised SELECT, reads the first row (SumQuantity keeps the last)
' and closes the connection. No state is shared between methods apart from SqlConstring and, in
' SumQuantity, FinancialID. Results come back untyped: a Double from Val, a column's text from
' ToString, or a preset 0 or "0" that survives when no row matches or the empty Catch swallows an
' exception. The return-quantity methods come in pairs: one totals lines of a given invoice, its R
' twin totals lines of other documents whose ReturnInvoiceID points at it.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports System.Security.Cryptography
Imports System.Web.Script.Serialization
Imports System.Net.Mail
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.StartPanel

Partial Public Class ClsClasses
    ''' <summary>
    ''' Returns the stock balance of one item in one warehouse and branch up to the moment DT,
    ''' rounded to two decimals, counting only invoices of the current FinancialID. DT is compared
    ''' with DateGr + ' ' + TimeIN as text, so it must use that same layout for the &lt;= cut-off to
    ''' select the intended invoices. The result is 0 when no ViewItems row matches or any step
    ''' throws.
    ''' </summary>
    Public Function SumQuantity(ItemID As String, WareHouseID As String, BranchID As String, ByVal DT As String)
        Try
            ' Correlated subqueries per ViewItems row: all QuantityIn from Quantity (no date
            ' filter), plus lines of FrmValue 1,3,6,10,12,24,25,26,28 scaled by QuantityFull,
            ' minus lines of FrmValue 2,4,5,9,13,23,25,26,28. FrmValue 7 lines count
            ' -Quantity+QuantityBouns unscaled, split by sign. ProductItem fixes direction: for 25
            ' zero adds and non-zero subtracts, for 26 and 28 the reverse, and 23 subtracts only
            ' non-zero lines. Every term is wrapped in isnull, so missing data yields 0 rather
            ' than NULL.
            Dim sd As String = "((isnull((Select sum(QuantityIn) from Quantity where Quantity.ItemID=ViewItems.ItemID and Quantity.BranchID=ViewItems.BranchID and Quantity.WareHouseID=ViewItems.WareHouseID),0))+(isnull((Select SUM((Quantity+QuantityBouns)*QuantityFull) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=ViewItems.ItemID and  AllInvoicesDetails.WarehouseID=ViewItems.WarehouseID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=ViewItems.BranchID And DateGr +' '+ TimeIN <=@DT and FinancialID=" & FinancialID & " and  FrmValue in (1,3,6,10,12,24,25,26,28) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0'))),0)+isnull((Select SUM(-Quantity+QuantityBouns) from  AllInvoicesDetails where (-Quantity+QuantityBouns)>=0 and AllInvoicesDetails.ItemID=ViewItems.ItemID and  AllInvoicesDetails.WarehouseID=ViewItems.WarehouseID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=ViewItems.BranchID  And DateGr +' '+ TimeIN <=@DT and FinancialID=" & FinancialID & " and  FrmValue =7)),0))-(isnull((Select SUM((Quantity+QuantityBouns)*QuantityFull) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=ViewItems.ItemID and  AllInvoicesDetails.WarehouseID=ViewItems.WarehouseID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=ViewItems.BranchID  And DateGr +' '+ TimeIN <=@DT and FinancialID=" & FinancialID & " and  FrmValue in (2,4,5,9,13,23,25,26,28) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0'))),0)+isnull((Select -SUM(-Quantity+QuantityBouns) from  AllInvoicesDetails where (-Quantity+QuantityBouns)<0 and AllInvoicesDetails.ItemID=ViewItems.ItemID and  AllInvoicesDetails.WarehouseID=ViewItems.WarehouseID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=ViewItems.BranchID And DateGr +' '+ TimeIN <=@DT and FinancialID=" & FinancialID & " and  FrmValue =7)),0)))"
            ' Preset so that no matching ViewItems row returns 0.
            SumQuantity = 0
            Dim Sqlconn As New SqlConnection
            Sqlconn.ConnectionString = SqlConstring
            ' A freshly created SqlConnection is always Closed, so this test always opens it; the
            ' same pattern recurs in every method below.
            If Sqlconn.State = ConnectionState.Closed Then Sqlconn.Open()
            Dim cmd2 As New SqlCommand
            cmd2.Connection = Sqlconn
            ' Example: QuantityIn 10; an incoming line of Quantity 5, QuantityBouns 1,
            ' QuantityFull 12 adds 72; an outgoing line of 2, 0, 12 subtracts 24; a FrmValue 7
            ' line of Quantity 3, QuantityBouns 1 is -2, so its negated sum 2 is subtracted.
            ' Result 10 + 72 - 24 - 2 = 56, returned as 56 after Round(...,2).
            cmd2.CommandText = "Select Round(" + sd + ",2) as Quantity  from dbo.ViewItems  WHERE  ItemID =@ItemID And WareHouseID=@WareHouseID And BranchID =@BranchID"
            ' @DT is referenced four times inside sd but bound once; Nothing for DT or ItemID
            ' becomes an empty string, while WareHouseID and BranchID are bound as given.
            cmd2.Parameters.AddWithValue("@DT", If(DT, ""))
            cmd2.Parameters.AddWithValue("@ItemID", If(ItemID, ""))
            cmd2.Parameters.AddWithValue("@WareHouseID", WareHouseID)
            cmd2.Parameters.AddWithValue("@BranchID", BranchID)
            Dim read2 As SqlDataReader = cmd2.ExecuteReader
            ' Several ViewItems rows may match the outer filter; the loop overwrites on each, so
            ' the last row read wins. Val parses the rounded text into a Double.
            While read2.Read
                SumQuantity = Val(read2(0).ToString)
            End While
            cmd2.Dispose()
            read2.Close()
            Sqlconn.Close()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Returns one value chosen by the code in Val: 0 UnitSalesPrice, 1 UnitPriceCost, 2
    ''' UnitPriceAverage, 3 UnitMinSalesPrice, 4 UnitWholePrice and 6 UnitPriceCostOpen come from
    ''' the UnitsItems row for item, unit and branch; 5 ProfitSales and 10 StatsTax come from Items.
    ''' A found value is returned as the column's text; any other code, a missing row or an error
    ''' leaves 0.
    ''' </summary>
    Public Function PricsItems(ItemID As String, UnID As String, BraID As String, Val As String)
        Try
            PricsItems = 0
            Dim Sqlconn As New SqlConnection
            Sqlconn.ConnectionString = SqlConstring
            Dim cmd2 As New SqlCommand
            cmd2.Connection = Sqlconn
            If Sqlconn.State = ConnectionState.Closed Then Sqlconn.Open()
            ' Val is a String compared with numbers, so Visual Basic converts it to Double for
            ' each test, and non-numeric text throws into the Catch, leaving 0. The query chosen
            ' here must contain the column read further down, since codes 5 and 10 select only one
            ' column each.
            If Val = 5 Then
                cmd2.CommandText = "SELECT ProfitSales  FROM Items WHERE  ItemID = @ItemID"
            ElseIf Val = 10 Then
                cmd2.CommandText = "SELECT StatsTax  FROM Items WHERE  ItemID = @ItemID"
            Else
                ' Every other code lands here, including ones with no matching branch below, which
                ' run the query and still return 0. Only this query is keyed by unit and branch,
                ' so only it binds @UnID and @BraID.
                cmd2.CommandText = "SELECT UnitSalesPrice,UnitPriceCost,UnitPriceAverage,UnitMinSalesPrice,UnitWholePrice,UnitPriceCostOpen  FROM UnitsItems WHERE  ItemID = @ItemID and UnitID =@UnID and BranchID =@BraID "
                cmd2.Parameters.AddWithValue("@UnID", UnID)
                cmd2.Parameters.AddWithValue("@BraID", BraID)
            End If
            ' @ItemID is bound for all three query forms; Nothing becomes an empty string.
            cmd2.Parameters.AddWithValue("@ItemID", If(ItemID, ""))
            Dim read2 As SqlDataReader = cmd2.ExecuteReader
            ' Only the first row is read; further UnitsItems rows for the same item, unit and
            ' branch are ignored.
            If read2.Read Then
                If Val = 0 Then
                    ' Example: Val "4" with an existing row returns UnitWholePrice as text, such
                    ' as "12.5", which the caller must convert itself.
                    PricsItems = read2("UnitSalesPrice").ToString
                ElseIf Val = 1 Then
                    PricsItems = read2("UnitPriceCost").ToString
                ElseIf Val = 2 Then
                    PricsItems = read2("UnitPriceAverage").ToString
                ElseIf Val = 3 Then
                    PricsItems = read2("UnitMinSalesPrice").ToString
                ElseIf Val = 4 Then
                    PricsItems = read2("UnitWholePrice").ToString
                ElseIf Val = 5 Then
                    PricsItems = read2("ProfitSales").ToString
                ElseIf Val = 6 Then
                    PricsItems = read2("UnitPriceCostOpen").ToString

                ElseIf Val = 10 Then
                    PricsItems = read2("StatsTax").ToString
                End If
            End If
            cmd2.Dispose()
            read2.Close()
            Sqlconn.Close()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Returns the Price charged to customer CustID for the item in unit UnID at branch BraID on
    ''' the single FrmValue 9 invoice with the highest InvoiceID for that branch and customer. If
    ''' the item is missing from that latest invoice the result is 0, even when earlier FrmValue 9
    ''' invoices carry it; a found price comes back as text.
    ''' </summary>
    Public Function PricsCustomerItems(ItemID As String, UnID As String, BraID As String, CustID As String)
        Try
            PricsCustomerItems = 0
            Dim Sqlconn As New SqlConnection
            Sqlconn.ConnectionString = SqlConstring
            Dim cmd2 As New SqlCommand
            cmd2.Connection = Sqlconn
            If Sqlconn.State = ConnectionState.Closed Then Sqlconn.Open()
            ' The subquery yields one InvoiceID; if that invoice has several lines for the same
            ' item and unit, the reader returns whichever SQL Server sends first, as there is no
            ' ORDER BY.
            cmd2.CommandText = "SELECT Price FROM ViewAllInvoice_InvoiceDetails WHERE  FrmValue =9 and ItemID = @ItemID and UnitID =@UnID and BranchID =@BraID and  PrCuID=@CustID and InvoiceID in (Select Max(InvoiceID) from AllInvoices Where FrmValue=9 and BranchID=@BraID and PrCuID=@CustID)"
            cmd2.Parameters.AddWithValue("@ItemID", If(ItemID, ""))
            cmd2.Parameters.AddWithValue("@UnID", UnID)
            cmd2.Parameters.AddWithValue("@BraID", BraID)
            cmd2.Parameters.AddWithValue("@CustID", CustID)

            Dim read2 As SqlDataReader = cmd2.ExecuteReader
            If read2.Read Then
                PricsCustomerItems = read2("Price").ToString
            End If
            cmd2.Dispose()
            read2.Close()
            Sqlconn.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Reports whether any UnitsItems row carries ItemNo as its UnitBarcode, returning the string
    ''' "1" if so, and "0" otherwise, on empty input or on error.
    ''' </summary>
    Public Function GetUnitBarcode(ItemNo As String)
        Try
            GetUnitBarcode = "0"
            ' In Visual Basic Nothing = "" is True, so a Nothing ItemNo also returns "0" here
            ' without touching the database.
            If ItemNo = "" Then
                GetUnitBarcode = "0"

                Exit Function
            End If
            Dim Sqlconn As New SqlConnection
            Sqlconn.ConnectionString = SqlConstring
            Dim cmd2 As New SqlCommand
            cmd2.Connection = Sqlconn
            If Sqlconn.State = ConnectionState.Closed Then Sqlconn.Open()
            ' The match is on UnitBarcode, not ItemID, so ItemNo is treated as a barcode.
            cmd2.CommandText = "SELECT ItemID FROM UnitsItems WHERE  UnitBarcode=@ItemNo"
            cmd2.Parameters.AddWithValue("@ItemNo", ItemNo)
            Dim read2 As SqlDataReader = cmd2.ExecuteReader

            If read2.Read Then
                ' Existence only: the ItemID read is never used, and a barcode found on several
                ' rows still gives "1".
                GetUnitBarcode = "1"

            End If
            cmd2.Dispose()
            read2.Close()
            Sqlconn.Close()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Totals in base units the Quantity of lines for one item, warehouse and batch on the invoice
    ''' identified by InvoiceCode; QuantityBouns is not included. SUM over no rows still returns one
    ''' row holding NULL, whose text is empty and which Val reads as 0, so no match yields 0.
    ''' </summary>
    Public Function GetQuantityCurrentInvoice(ItemNo As String, WareNo As String, InvoiceNo As String, BatchNo As String)
        Try

            GetQuantityCurrentInvoice = "0"

            Dim Sqlconn As New SqlConnection
            Sqlconn.ConnectionString = SqlConstring
            Dim cmd2 As New SqlCommand
            cmd2.Connection = Sqlconn
            If Sqlconn.State = ConnectionState.Closed Then Sqlconn.Open()
            ' QuantityFull scales each line; example: three lines of Quantity 2 at QuantityFull 6
            ' give 36.
            cmd2.CommandText = "SELECT Sum(Quantity*QuantityFull) FROM  AllInvoicesDetails WHERE ItemID = @ItemNo and  WareHouseID = @WareNo and BatchNo=@BatchNo  and InvoiceCode=@InvoiceNo"
            cmd2.Parameters.AddWithValue("@ItemNo", If(ItemNo, ""))
            cmd2.Parameters.AddWithValue("@WareNo", WareNo)
            cmd2.Parameters.AddWithValue("@BatchNo", If(BatchNo, ""))
            cmd2.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
            Dim read2 As SqlDataReader = cmd2.ExecuteReader
            If read2.Read Then

                ' The aggregate always returns a row, so a successful call yields a Double; only a
                ' failure before this point leaves the string "0".
                GetQuantityCurrentInvoice = Val(read2(0).ToString)
            End If
            cmd2.Dispose()
            read2.Close()
            Sqlconn.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Reads QuantityAv from the Quantity row for item, warehouse, branch and batch as a stored
    ''' value rather than a sum. No matching row leaves the string "0", a found row gives a Double,
    ''' and a NULL QuantityAv gives 0 through Val of empty text.
    ''' </summary>
    Public Function GetQuantity(ItemNo As String, WareNo As String, BraNo As String, BachNo As String)
        Try

            GetQuantity = "0"

            Dim Sqlconn As New SqlConnection
            Sqlconn.ConnectionString = SqlConstring
            Dim cmd2 As New SqlCommand
            cmd2.Connection = Sqlconn
            If Sqlconn.State = ConnectionState.Closed Then Sqlconn.Open()
            ' Without an aggregate several rows can match; only the first one read counts.
            cmd2.CommandText = "SELECT QuantityAv FROM  Quantity WHERE ItemID = @ItemNo And  WareHouseID = @WareNo  And BranchID= @BraNo And BatchNo=@BachNo"
            cmd2.Parameters.AddWithValue("@ItemNo", If(ItemNo, ""))
            cmd2.Parameters.AddWithValue("@WareNo", WareNo)
            cmd2.Parameters.AddWithValue("@BraNo", BraNo)
            cmd2.Parameters.AddWithValue("@BachNo", If(BachNo, ""))
            Dim read2 As SqlDataReader = cmd2.ExecuteReader
            If read2.Read Then

                GetQuantity = Val(read2(0).ToString)
            End If
            cmd2.Dispose()
            read2.Close()
            Sqlconn.Close()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Returns "1" when at least one Quantity row for item, warehouse, branch and batch has
    ''' StatusItem equal to 'True', and "0" when none does or the query fails.
    ''' </summary>
    Public Function GetActiveItemsW(ItemNo As String, WareNo As String, BraNo As String, BachNo As String)
        Try

            GetActiveItemsW = "0"

            Dim Sqlconn As New SqlConnection
            Sqlconn.ConnectionString = SqlConstring
            Dim cmd2 As New SqlCommand
            cmd2.Connection = Sqlconn
            If Sqlconn.State = ConnectionState.Closed Then Sqlconn.Open()
            ' COUNT(*) always returns exactly one row, so the Else branch below is what sets "0"
            ' when nothing matches.
            cmd2.CommandText = "SELECT Count(*) As C FROM  Quantity WHERE ItemID = @ItemNo And  WareHouseID = @WareNo  And BranchID= @BraNo And BatchNo=@BachNo and StatusItem='True'"
            cmd2.Parameters.AddWithValue("@ItemNo", If(ItemNo, ""))
            cmd2.Parameters.AddWithValue("@WareNo", WareNo)
            cmd2.Parameters.AddWithValue("@BraNo", BraNo)
            cmd2.Parameters.AddWithValue("@BachNo", If(BachNo, ""))
            Dim read2 As SqlDataReader = cmd2.ExecuteReader
            If read2.Read Then
                If Val(read2("C").ToString) > 0 Then
                    GetActiveItemsW = "1"
                Else
                    GetActiveItemsW = "0"
                End If
            End If
            cmd2.Dispose()
            read2.Close()
            Sqlconn.Close()
        Catch ex As Exception
            ' Unlike the other methods here, the Catch resets the result explicitly, so a failure
            ' after "1" was assigned still returns "0".
            GetActiveItemsW = "0"
        End Try
    End Function
    ''' <summary>
    ''' Totals Quantity times QuantityFull over lines of one invoice, matched by InvoiceID,
    ''' FrmValue, FinancialID, branch, warehouse, item and batch; bonus quantities are summed
    ''' separately by GetQuantityReturnBouns. An empty UnitID counts lines of every unit, each
    ''' scaled by its own QuantityFull; a given UnitID restricts the total to that unit. Example: 2
    ''' of unit A at QuantityFull 12 plus 5 of unit B at 1 give 29 with UnitID empty, or 24 with
    ''' UnitID set to A.
    ''' </summary>
    Public Function GetQuantityReturn(ItemNo As String, UnitID As String, WareNo As String, BraNo As String, InvoiceNo As String, Fy As String, Frm As String, BachNo As String)
        Try

            GetQuantityReturn = "0"

            Dim Sqlconn As New SqlConnection
            Sqlconn.ConnectionString = SqlConstring
            Dim cmd2 As New SqlCommand
            cmd2.Connection = Sqlconn
            If Sqlconn.State = ConnectionState.Closed Then Sqlconn.Open()
            ' UnitID = "" is also True for Nothing, so a missing unit falls into the all-units
            ' query, and @UnitID is bound only when the query text names it.
            If UnitID = "" Then
                cmd2.CommandText = "SELECT sum(Quantity*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And  WareHouseID = @WareNo and BatchNo=@BachNo  And BranchID= @BraNo And FinancialID=@Fy And FrmValue=@Frm and InvoiceID=@InvoiceNo "
            Else
                cmd2.CommandText = "SELECT sum(Quantity*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And  WareHouseID = @WareNo and BatchNo=@BachNo  And BranchID= @BraNo And FinancialID=@Fy And FrmValue=@Frm and InvoiceID=@InvoiceNo And UnitID=@UnitID"
                cmd2.Parameters.AddWithValue("@UnitID", UnitID)
            End If
            cmd2.Parameters.AddWithValue("@ItemNo", If(ItemNo, ""))
            cmd2.Parameters.AddWithValue("@WareNo", WareNo)
            cmd2.Parameters.AddWithValue("@BachNo", If(BachNo, ""))
            cmd2.Parameters.AddWithValue("@BraNo", BraNo)
            cmd2.Parameters.AddWithValue("@Fy", Fy)
            cmd2.Parameters.AddWithValue("@Frm", Frm)
            cmd2.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
            Dim read2 As SqlDataReader = cmd2.ExecuteReader
            If read2.Read Then

                GetQuantityReturn = Val(read2(0).ToString)
            End If
            cmd2.Dispose()
            read2.Close()
            Sqlconn.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Same matching and UnitID handling as GetQuantityReturn, but it sums QuantityBouns times
    ''' QuantityFull, keeping paid and bonus quantities of one invoice apart.
    ''' </summary>
    Public Function GetQuantityReturnBouns(ItemNo As String, UnitID As String, WareNo As String, BraNo As String, InvoiceNo As String, Fy As String, Frm As String, BachNo As String)
        Try

            GetQuantityReturnBouns = "0"

            Dim Sqlconn As New SqlConnection
            Sqlconn.ConnectionString = SqlConstring
            Dim cmd2 As New SqlCommand
            cmd2.Connection = Sqlconn
            If Sqlconn.State = ConnectionState.Closed Then Sqlconn.Open()
            If UnitID = "" Then
                cmd2.CommandText = "SELECT sum(QuantityBouns*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And  WareHouseID = @WareNo and BatchNo=@BachNo  And BranchID= @BraNo And FinancialID=@Fy And FrmValue=@Frm and InvoiceID=@InvoiceNo "
            Else
                cmd2.CommandText = "SELECT sum(QuantityBouns*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And  WareHouseID = @WareNo and BatchNo=@BachNo  And BranchID= @BraNo And FinancialID=@Fy And FrmValue=@Frm and InvoiceID=@InvoiceNo And UnitID=@UnitID"
                cmd2.Parameters.AddWithValue("@UnitID", UnitID)
            End If
            cmd2.Parameters.AddWithValue("@ItemNo", If(ItemNo, ""))
            cmd2.Parameters.AddWithValue("@WareNo", WareNo)
            cmd2.Parameters.AddWithValue("@BachNo", If(BachNo, ""))
            cmd2.Parameters.AddWithValue("@BraNo", BraNo)
            cmd2.Parameters.AddWithValue("@Fy", Fy)
            cmd2.Parameters.AddWithValue("@Frm", Frm)
            cmd2.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
            Dim read2 As SqlDataReader = cmd2.ExecuteReader
            If read2.Read Then

                GetQuantityReturnBouns = Val(read2(0).ToString)
            End If
            cmd2.Dispose()
            read2.Close()
            Sqlconn.Close()
        Catch ex As Exception
        End Try
    End Function
    Public Function GetQuantityReturnR(ItemNo As String, UnitID As String, WareNo As String, BraNo As String, InvoiceNo As String, Fy As String, Frm As String, BachNo As String, InvoiceCode As String)
        Try

            GetQuantityReturnR = "0"

            Dim Sqlconn As New SqlConnection
            Sqlconn.ConnectionString = SqlConstring
            Dim cmd2 As New SqlCommand
            cmd2.Connection = Sqlconn
            If Sqlconn.State = ConnectionState.Closed Then Sqlconn.Open()
            If UnitID = "" Then
                cmd2.CommandText = "SELECT sum(Quantity*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And  WareHouseID = @WareNo and BatchNo=@BachNo  And BranchID= @BraNo And FinancialID=@Fy And FrmValue=@Frm and ReturnInvoiceID=@InvoiceNo And InvoiceCode<>@InvoiceCode "
            Else
                cmd2.CommandText = "SELECT sum(Quantity*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And  WareHouseID = @WareNo and BatchNo=@BachNo  And BranchID= @BraNo And FinancialID=@Fy And FrmValue=@Frm and ReturnInvoiceID=@InvoiceNo And InvoiceCode<>@InvoiceCode And UnitID=@UnitID"
                cmd2.Parameters.AddWithValue("@UnitID", UnitID)
            End If
            cmd2.Parameters.AddWithValue("@ItemNo", If(ItemNo, ""))
            cmd2.Parameters.AddWithValue("@WareNo", WareNo)
            cmd2.Parameters.AddWithValue("@BachNo", If(BachNo, ""))
            cmd2.Parameters.AddWithValue("@BraNo", BraNo)
            cmd2.Parameters.AddWithValue("@Fy", Fy)
            cmd2.Parameters.AddWithValue("@Frm", Frm)
            cmd2.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
            cmd2.Parameters.AddWithValue("@InvoiceCode", If(InvoiceCode, ""))
            Dim read2 As SqlDataReader = cmd2.ExecuteReader
            If read2.Read Then

                GetQuantityReturnR = Val(read2(0).ToString)
            End If
            cmd2.Dispose()
            read2.Close()
            Sqlconn.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Bonus twin of GetQuantityReturnR: same ReturnInvoiceID match, InvoiceCode exclusion and
    ''' UnitID handling, summing QuantityBouns times QuantityFull.
    ''' </summary>
    Public Function GetQuantityReturnBounsR(ItemNo As String, UnitID As String, WareNo As String, BraNo As String, InvoiceNo As String, Fy As String, Frm As String, BachNo As String, InvoiceCode As String)
        Try

            GetQuantityReturnBounsR = "0"

            Dim Sqlconn As New SqlConnection
            Sqlconn.ConnectionString = SqlConstring
            Dim cmd2 As New SqlCommand
            cmd2.Connection = Sqlconn
            If Sqlconn.State = ConnectionState.Closed Then Sqlconn.Open()
            If UnitID = "" Then
                cmd2.CommandText = "SELECT sum(QuantityBouns*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And  WareHouseID = @WareNo and BatchNo=@BachNo  And BranchID= @BraNo And FinancialID=@Fy And FrmValue=@Frm and ReturnInvoiceID=@InvoiceNo And InvoiceCode<>@InvoiceCode "
            Else
                cmd2.CommandText = "SELECT sum(QuantityBouns*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And  WareHouseID = @WareNo and BatchNo=@BachNo  And BranchID= @BraNo And FinancialID=@Fy And FrmValue=@Frm and ReturnInvoiceID=@InvoiceNo And InvoiceCode<>@InvoiceCode And UnitID=@UnitID"
                cmd2.Parameters.AddWithValue("@UnitID", UnitID)
            End If
            cmd2.Parameters.AddWithValue("@ItemNo", If(ItemNo, ""))
            cmd2.Parameters.AddWithValue("@WareNo", WareNo)
            cmd2.Parameters.AddWithValue("@BachNo", If(BachNo, ""))
            cmd2.Parameters.AddWithValue("@BraNo", BraNo)
            cmd2.Parameters.AddWithValue("@Fy", Fy)
            cmd2.Parameters.AddWithValue("@Frm", Frm)
            cmd2.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
            cmd2.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
            Dim read2 As SqlDataReader = cmd2.ExecuteReader
            If read2.Read Then

                GetQuantityReturnBounsR = Val(read2(0).ToString)
            End If
            cmd2.Dispose()
            read2.Close()
            Sqlconn.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Totals Quantity times QuantityFull for lines of one invoice that also match ProductItem and
    ''' SpeciaState, besides item, batch, branch, FinancialID, FrmValue and InvoiceID. There is no
    ''' warehouse filter, so lines from every warehouse of the branch count together; UnitID behaves
    ''' as in GetQuantityReturn.
    ''' </summary>
    Public Function GetQuantityReturnOffer(ItemNo As String, UnitID As String, BraNo As String, InvoiceNo As String, Fy As String, Frm As String, BachNo As String, ProductItem As String, SpeciaState As String)
        Try

            GetQuantityReturnOffer = "0"

            Dim Sqlconn As New SqlConnection
            Sqlconn.ConnectionString = SqlConstring
            Dim cmd2 As New SqlCommand
            cmd2.Connection = Sqlconn
            If Sqlconn.State = ConnectionState.Closed Then Sqlconn.Open()
            If UnitID = "" Then
                cmd2.CommandText = "SELECT Sum(Quantity*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And BatchNo=@BachNo  And BranchID= @BraNo And FinancialID=@Fy And FrmValue=@Frm and InvoiceID=@InvoiceNo  and ProductItem=@ProductItem and SpeciaState=@SpeciaState"
            Else
                cmd2.CommandText = "SELECT Sum(Quantity*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And BatchNo=@BachNo  And BranchID= @BraNo And FinancialID=@Fy And FrmValue=@Frm and InvoiceID=@InvoiceNo  and ProductItem=@ProductItem and SpeciaState=@SpeciaState and UnitID=@UnitID"
                cmd2.Parameters.AddWithValue("@UnitID", UnitID)
            End If
            cmd2.Parameters.AddWithValue("@ItemNo", If(ItemNo, ""))
            cmd2.Parameters.AddWithValue("@BachNo", If(BachNo, ""))
            cmd2.Parameters.AddWithValue("@BraNo", BraNo)
            cmd2.Parameters.AddWithValue("@Fy", Fy)
            cmd2.Parameters.AddWithValue("@Frm", Frm)
            cmd2.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
            cmd2.Parameters.AddWithValue("@ProductItem", If(ProductItem, ""))
            cmd2.Parameters.AddWithValue("@SpeciaState", If(SpeciaState, ""))
            Dim read2 As SqlDataReader = cmd2.ExecuteReader
            If read2.Read Then

                GetQuantityReturnOffer = Val(read2(0).ToString)
            End If
            cmd2.Dispose()
            read2.Close()
            Sqlconn.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' ReturnInvoiceID counterpart of GetQuantityReturnOffer: totals lines of documents referencing
    ''' invoice InvoiceNo with the same ProductItem and SpeciaState, leaving out the document
    ''' InvoiceCode and, like its twin, ignoring warehouse.
    ''' </summary>
    Public Function GetQuantityReturnOfferR(ItemNo As String, UnitID As String, BraNo As String, InvoiceNo As String, Fy As String, Frm As String, BachNo As String, InvoiceCode As String, ProductItem As String, SpeciaState As String)
        Try

            GetQuantityReturnOfferR = "0"

            Dim Sqlconn As New SqlConnection
            Sqlconn.ConnectionString = SqlConstring
            Dim cmd2 As New SqlCommand
            cmd2.Connection = Sqlconn
            If Sqlconn.State = ConnectionState.Closed Then Sqlconn.Open()
            If UnitID = "" Then
                cmd2.CommandText = "SELECT Sum(Quantity*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And BatchNo=@BachNo  And BranchID= @BraNo And FinancialID=@Fy And FrmValue=@Frm and ReturnInvoiceID=@InvoiceNo And InvoiceCode<>@InvoiceCode and ProductItem=@ProductItem and SpeciaState=@SpeciaState"
            Else
                cmd2.CommandText = "SELECT Sum(Quantity*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And BatchNo=@BachNo  And BranchID= @BraNo And FinancialID=@Fy And FrmValue=@Frm and ReturnInvoiceID=@InvoiceNo And InvoiceCode<>@InvoiceCode and ProductItem=@ProductItem and SpeciaState=@SpeciaState And UnitID=@UnitID"
                cmd2.Parameters.AddWithValue("@UnitID", UnitID)
            End If
            cmd2.Parameters.AddWithValue("@ItemNo", If(ItemNo, ""))
            cmd2.Parameters.AddWithValue("@BachNo", If(BachNo, ""))
            cmd2.Parameters.AddWithValue("@BraNo", BraNo)
            cmd2.Parameters.AddWithValue("@Fy", Fy)
            cmd2.Parameters.AddWithValue("@Frm", Frm)
            cmd2.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
            cmd2.Parameters.AddWithValue("@InvoiceCode", If(InvoiceCode, ""))
            cmd2.Parameters.AddWithValue("@ProductItem", If(ProductItem, ""))
            cmd2.Parameters.AddWithValue("@SpeciaState", If(SpeciaState, ""))
            Dim read2 As SqlDataReader = cmd2.ExecuteReader
            If read2.Read Then

                GetQuantityReturnOfferR = Val(read2(0).ToString)
            End If
            cmd2.Dispose()
            read2.Close()
            Sqlconn.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Sums QuantityBouns times QuantityFull for lines of one invoice matching ProductItem. Unlike
    ''' GetQuantityReturnOffer there is no SpeciaState filter, so lines of every SpeciaState for
    ''' that ProductItem are added together.
    ''' </summary>
    Public Function GetQuantityReturnOfferBouns(ItemNo As String, UnitID As String, BraNo As String, InvoiceNo As String, Fy As String, Frm As String, BachNo As String, ProductItem As String)
        Try

            GetQuantityReturnOfferBouns = "0"

            Dim Sqlconn As New SqlConnection
            Sqlconn.ConnectionString = SqlConstring
            Dim cmd2 As New SqlCommand
            cmd2.Connection = Sqlconn
            If Sqlconn.State = ConnectionState.Closed Then Sqlconn.Open()
            If UnitID = "" Then
                cmd2.CommandText = "SELECT Sum(QuantityBouns*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And BatchNo=@BachNo  And BranchID= @BraNo And FinancialID=@Fy And FrmValue=@Frm and InvoiceID=@InvoiceNo  and ProductItem=@ProductItem"
            Else
                cmd2.CommandText = "SELECT Sum(QuantityBouns*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And BatchNo=@BachNo  And BranchID= @BraNo And FinancialID=@Fy And FrmValue=@Frm and InvoiceID=@InvoiceNo  and ProductItem=@ProductItem and UnitID=@UnitID"
                cmd2.Parameters.AddWithValue("@UnitID", UnitID)
            End If
            cmd2.Parameters.AddWithValue("@ItemNo", If(ItemNo, ""))
            cmd2.Parameters.AddWithValue("@BachNo", If(BachNo, ""))
            cmd2.Parameters.AddWithValue("@BraNo", BraNo)
            cmd2.Parameters.AddWithValue("@Fy", Fy)
            cmd2.Parameters.AddWithValue("@Frm", Frm)
            cmd2.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
            cmd2.Parameters.AddWithValue("@ProductItem", If(ProductItem, ""))
            Dim read2 As SqlDataReader = cmd2.ExecuteReader
            If read2.Read Then

                GetQuantityReturnOfferBouns = Val(read2(0).ToString)
            End If
            cmd2.Dispose()
            read2.Close()
            Sqlconn.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' ReturnInvoiceID counterpart of GetQuantityReturnOfferBouns: sums QuantityBouns times
    ''' QuantityFull over documents referencing InvoiceNo with the same ProductItem, excluding
    ''' document InvoiceCode, with neither a warehouse nor a SpeciaState filter.
    ''' </summary>
    Public Function GetQuantityReturnOfferBounsR(ItemNo As String, UnitID As String, BraNo As String, InvoiceNo As String, Fy As String, Frm As String, BachNo As String, InvoiceCode As String, ProductItem As String)
        Try

            GetQuantityReturnOfferBounsR = "0"

            Dim Sqlconn As New SqlConnection
            Sqlconn.ConnectionString = SqlConstring
            Dim cmd2 As New SqlCommand
            cmd2.Connection = Sqlconn
            If Sqlconn.State = ConnectionState.Closed Then Sqlconn.Open()
            If UnitID = "" Then
                cmd2.CommandText = "SELECT Sum(QuantityBouns*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And  BatchNo=@BachNo  And BranchID= @BraNo And FinancialID=@Fy And FrmValue=@Frm and ReturnInvoiceID=@InvoiceNo And InvoiceCode<>@InvoiceCode and ProductItem=@ProductItem"
            Else
                cmd2.CommandText = "SELECT Sum(QuantityBouns*QuantityFull) FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And  BatchNo=@BachNo  And BranchID= @BraNo And FinancialID=@Fy And FrmValue=@Frm and ReturnInvoiceID=@InvoiceNo And InvoiceCode<>@InvoiceCode and ProductItem=@ProductItem And UnitID=@UnitID"
                cmd2.Parameters.AddWithValue("@UnitID", UnitID)
            End If
            cmd2.Parameters.AddWithValue("@ItemNo", If(ItemNo, ""))
            cmd2.Parameters.AddWithValue("@BachNo", If(BachNo, ""))
            cmd2.Parameters.AddWithValue("@BraNo", BraNo)
            cmd2.Parameters.AddWithValue("@Fy", Fy)
            cmd2.Parameters.AddWithValue("@Frm", Frm)
            cmd2.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
            cmd2.Parameters.AddWithValue("@InvoiceCode", If(InvoiceCode, ""))
            cmd2.Parameters.AddWithValue("@ProductItem", If(ProductItem, ""))
            Dim read2 As SqlDataReader = cmd2.ExecuteReader
            If read2.Read Then

                GetQuantityReturnOfferBounsR = Val(read2(0).ToString)
            End If
            cmd2.Dispose()
            read2.Close()
            Sqlconn.Close()
        Catch ex As Exception
        End Try
    End Function

End Class
