' Aggregates what one invoice recorded for an item and unit, so that a return can reuse its price,
' tax rate, discount, cost, salesman price and quantity. Two methods run the same query over
' ViewAllInvoice_InvoiceDetails, and the second also filters by warehouse. Both write into the
' same six public fields. Lines where OfferItem equals ItemID are left out of every total, and a
' thrown exception leaves the fields as an earlier call set them.
Imports System.Data.SqlClient

Public Class ClsInvoiceReturnItems
    Public ItemReturnSales As Decimal = 0
    Public ItemReturnTaxPer As Decimal = 0
    Public ItemReturnDiscount As Decimal = 0
    Public ItemReturnCost As Decimal = 0
    Public ItemReturnSalesman As Decimal = 0
    Public ItemReturnQty As Decimal = 0

    Sub GetInvoiceReturnNotWarehouseItems(ByVal ItemNo As String, ByVal UnitID As String, ByVal BraNo As String, ByVal InvoiceNo As String, ByVal Frm As String)
        Try
            Dim cnGIEI As New SqlConnection
            cnGIEI.ConnectionString = ModClasses.SqlConstring
            Dim cmGIEI As New SqlCommand
            cmGIEI.Connection = cnGIEI
            If cnGIEI.State = ConnectionState.Closed Then cnGIEI.Open()

            ' Qty is in base units (Quantity times QuantityFull), and cost and salesman price are
            ' per base unit. Price is the line total averaged over quantity: lines of 2 and 3
            ' units totalling 50 and 75 give 125 / 5 = 25. Discount is the percentage of gross
            ' (Quantity times Price). NULLIF turns a zero divisor into NULL instead of raising a
            ' division error.
            cmGIEI.CommandText = "SELECT SUM(Quantity*QuantityFull) As Qty,MIN(CostPrice / NULLIF(QuantityFull, 0)) As CostPrice,MIN(OtherPrice / NULLIF(QuantityFull, 0)) As OtherPrice,ISNULL(Sum(TotalDetails)/NULLIF(Sum(Quantity),0),0) As Price ,Min(TaxPerItem) As TaxPerItem,Sum(DiscountDetails*100)/NULLIF(Sum(Quantity*Price),0) As Discount FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And UnitID=@UnitID  And BranchID= @BraNo And FrmValue=@Frm and InvoiceID=@InvoiceNo and OfferItem<>ItemID"
            cmGIEI.Parameters.AddWithValue("@ItemNo", ItemNo)
            cmGIEI.Parameters.AddWithValue("@UnitID", UnitID)
            cmGIEI.Parameters.AddWithValue("@BraNo", BraNo)
            cmGIEI.Parameters.AddWithValue("@Frm", Frm)
            cmGIEI.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
            Dim drGIEI As SqlDataReader = cmGIEI.ExecuteReader

            If drGIEI.Read Then
                ' An aggregate query without GROUP BY returns one row even when no lines match, so
                ' Read succeeds, and Val turns each NULL aggregate (empty text) into 0.
                ItemReturnSales = Val(drGIEI("Price").ToString)
                ItemReturnTaxPer = Val(drGIEI("TaxPerItem").ToString)
                ItemReturnDiscount = Val(drGIEI("Discount").ToString)
                ItemReturnCost = Val(drGIEI("CostPrice").ToString)
                ItemReturnSalesman = Val(drGIEI("OtherPrice").ToString)
                ItemReturnQty = Val(drGIEI("Qty").ToString)
            End If
            cmGIEI.Dispose()
            drGIEI.Close()
            cnGIEI.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same calculation as the method above, limited to the lines recorded against WareNo.
    ''' </summary>
    Sub GetInvoiceReturnWithWarehouseItems(ByVal ItemNo As String, ByVal UnitID As String, ByVal WareNo As String, ByVal BraNo As String, ByVal InvoiceNo As String, ByVal Frm As String)
        Try
            Dim cnGIEI As New SqlConnection
            cnGIEI.ConnectionString = ModClasses.SqlConstring
            Dim cmGIEI As New SqlCommand
            cmGIEI.Connection = cnGIEI
            If cnGIEI.State = ConnectionState.Closed Then cnGIEI.Open()

            cmGIEI.CommandText = "SELECT SUM(Quantity*QuantityFull) As Qty, MIN(CostPrice / NULLIF(QuantityFull, 0)) AS CostPrice,MIN(OtherPrice / NULLIF(QuantityFull, 0)) AS OtherPrice,ISNULL(Sum(TotalDetails)/NULLIF(Sum(Quantity),0),0) AS Price ,Min(TaxPerItem) AS TaxPerItem,Sum(DiscountDetails*100)/NULLIF(Sum(Quantity*Price),0) As Discount FROM  ViewAllInvoice_InvoiceDetails WHERE ItemID = @ItemNo And UnitID=@UnitID And  WareHouseID = @WareNo  And BranchID= @BraNo And FrmValue=@Frm and InvoiceID=@InvoiceNo and OfferItem<>ItemID"
            cmGIEI.Parameters.AddWithValue("@ItemNo", ItemNo)
            cmGIEI.Parameters.AddWithValue("@UnitID", UnitID)
            cmGIEI.Parameters.AddWithValue("@WareNo", WareNo)
            cmGIEI.Parameters.AddWithValue("@BraNo", BraNo)
            cmGIEI.Parameters.AddWithValue("@Frm", Frm)
            cmGIEI.Parameters.AddWithValue("@InvoiceNo", InvoiceNo)
            Dim drGIEI As SqlDataReader = cmGIEI.ExecuteReader

            If drGIEI.Read Then
                ItemReturnSales = Val(drGIEI("Price").ToString)
                ItemReturnTaxPer = Val(drGIEI("TaxPerItem").ToString)
                ItemReturnDiscount = Val(drGIEI("Discount").ToString)
                ItemReturnCost = Val(drGIEI("CostPrice").ToString)
                ItemReturnSalesman = Val(drGIEI("OtherPrice").ToString)
                ItemReturnQty = Val(drGIEI("Qty").ToString)
            End If
            cmGIEI.Dispose()
            drGIEI.Close()
            cnGIEI.Close()
        Catch ex As Exception
        End Try
    End Sub
End Class
