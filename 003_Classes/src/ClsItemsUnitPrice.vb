' Looks up one item unit in one branch from ViewUnits and copies its prices, fill quantity, tax
' and status columns into public fields. Two selector codes choose which price column fills
' ItemSalesPrics and which fills ItemSalesmanPrice. The remaining fields always come from fixed
' columns. Results are read from the fields after the call, and a missing row or failed query
' leaves them as they were.
Imports System.Data.SqlClient

Public Class ClsItemsUnitPrice
    Public ItemSalesPrics As Decimal = 0
    Public ItemQtyFill As Decimal = 0
    Public ItemTaxCode As String = ""
    Public ItemCostPrice As Decimal = 0
    Public ItemMinSalesPrics As Decimal = 0
    Public ItemSalesmanPrice As Decimal = 0
    Public ItemCodeID As String = ""
    Public ItemStats As Integer = 0
    Public ItemType As Integer = 0
    Public ItemTaxPer As Decimal = 0
    Public ItemReasonCode As String = ""
    Public ItemStatsSerail As Boolean = "False"
    ''' <summary>
    ''' Val and ValS are text compared with numbers, so VB compares them numerically. The codes map
    ''' as follows: 0 sales, 1 cost, 2 average, 3 minimum sales, 4 wholesale and 6 opening cost
    ''' column. Any other code, for example 5, leaves that price field unchanged from earlier calls.
    ''' </summary>
    Sub GetItemsUintPrice(ByVal ItemID As String, ByVal UnID As String, ByVal BraID As String, ByVal Val As String, ByVal ValS As String)
        Try
            Dim cnGIUP As New SqlConnection
            cnGIUP.ConnectionString = ModClasses.SqlConstring
            Dim cmGIUP As New SqlCommand
            cmGIUP.Connection = cnGIUP
            If cnGIUP.State = ConnectionState.Closed Then cnGIUP.Open()

            cmGIUP.CommandText = "SELECT * FROM ViewUnits WHERE  ItemID = @ItemID and UnitID =@UnID and BranchID =@BraID "
            cmGIUP.Parameters.AddWithValue("@ItemID", ItemID)
            cmGIUP.Parameters.AddWithValue("@UnID", UnID)
            cmGIUP.Parameters.AddWithValue("@BraID", BraID)
            Dim drGIUP As SqlDataReader = cmGIUP.ExecuteReader

            If drGIUP.Read Then
                If Val = 0 Then
                    ItemSalesPrics = drGIUP("UnitSalesPrice").ToString
                ElseIf Val = 1 Then
                    ItemSalesPrics = drGIUP("UnitPriceCost").ToString
                ElseIf Val = 2 Then
                    ItemSalesPrics = drGIUP("UnitPriceAverage").ToString
                ElseIf Val = 3 Then
                    ItemSalesPrics = drGIUP("UnitMinSalesPrice").ToString
                ElseIf Val = 4 Then
                    ItemSalesPrics = drGIUP("UnitWholePrice").ToString
                ElseIf Val = 6 Then
                    ItemSalesPrics = drGIUP("UnitPriceCostOpen").ToString
                End If
                If ValS = 0 Then
                    ItemSalesmanPrice = drGIUP("UnitSalesPrice").ToString
                ElseIf ValS = 1 Then
                    ItemSalesmanPrice = drGIUP("UnitPriceCost").ToString
                ElseIf ValS = 2 Then
                    ItemSalesmanPrice = drGIUP("UnitPriceAverage").ToString
                ElseIf ValS = 3 Then
                    ItemSalesmanPrice = drGIUP("UnitMinSalesPrice").ToString
                ElseIf ValS = 4 Then
                    ItemSalesmanPrice = drGIUP("UnitWholePrice").ToString
                ElseIf ValS = 6 Then
                    ItemSalesmanPrice = drGIUP("UnitPriceCostOpen").ToString
                End If
                ' Each assignment converts the column text implicitly, so a value that cannot
                ' convert jumps to the catch, and the fields after it keep their previous values.
                ' ItemCostPrice always comes from the average price, whatever the selectors say.
                ItemCostPrice = drGIUP("UnitPriceAverage").ToString
                ItemMinSalesPrics = drGIUP("UnitMinSalesPrice").ToString
                ItemQtyFill = drGIUP("Qty").ToString
                ItemTaxCode = drGIUP("TaxCode").ToString
                ItemCodeID = drGIUP("ItemID").ToString
                ItemStats = drGIUP("StatsItems").ToString
                ItemType = drGIUP("TypeItems").ToString
                ItemTaxPer = drGIUP("AmountVan").ToString
                ItemStatsSerail = drGIUP("StatusSerialNo").ToString
                ItemReasonCode = drGIUP("ReasonCode").ToString
            End If
            cmGIUP.Dispose()
            drGIUP.Close()
            cnGIUP.Close()
        Catch ex As Exception

        End Try
    End Sub
End Class
