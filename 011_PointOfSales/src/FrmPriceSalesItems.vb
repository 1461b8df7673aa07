Imports System.Data.SqlClient
''' <summary>
''' The prices an item was sold at (sales invoices, FrmValue 9), line by line, for the item that
''' GetItem names and the customer that Account names when the caller gives them. Built like
''' FrmPricePurchaseItems: Price is the line's net after discount per unit.
''' </summary>
Public Class FrmPriceSalesItems
    Inherits FrmSalesReport
    Dim ProID As String = ""
    Dim ItemsNo As String = ""

    Public Sub New()
        Name = "FrmPriceSalesItems"
        Text = "Sales prices of items"
        SumColumns = {"Quantity", "NetDetails"}
    End Sub

    ''' <summary>The customer (ProviderCustomerID) whose sales are shown; call before Show.</summary>
    Function Account(ByVal AccR As String)
        ProID = AccR
        Return Nothing
    End Function

    ''' <summary>The item (ItemID) whose sales prices are shown; call before Show.</summary>
    Function GetItem(ByVal ItemR As String)
        ItemsNo = ItemR
        Return Nothing
    End Function

    Protected Overrides Function GetAdapter() As SqlDataAdapter
        Dim Filter As String = ""
        If ItemsNo <> "" Then Filter &= " and ItemID=@ItemID"
        If ProID <> "" Then Filter &= " and PrCuID=@PrCuID"
        Dim En As Boolean = currentLanguage = "en-Us"
        Dim Ad As New SqlDataAdapter("Select InvNo as InvoiceID,FrmValue,DateGr,ItemID," & If(En, "PCNameEng", "PCName") & " as PCName," & If(En, "ItemNameEng", "ItemName") & " as ItemName," & If(En, "UnitsEng", "Units") & " as Units,Quantity,QuantityBouns,case when Quantity=0 then 0 else Round(((NetDetails-DiscountDetails)/Quantity),2) End as Price,Round((NetDetails-DiscountDetails),2) as NetDetails,TaxDetails from ViewSalesPriceItems where BranchID=@BranchID and FrmValue=9 and DateGr BETWEEN @FromDate AND @ToDate" & Filter & " Order By DateGr", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@ItemID", ItemsNo)
        Ad.SelectCommand.Parameters.AddWithValue("@PrCuID", ProID)
        Return Ad
    End Function
End Class
