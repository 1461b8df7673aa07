Imports System.Data.SqlClient
''' <summary>
''' Sales movement by month: cash and credit sales (FrmValue 9) and returns (FrmValue 10) and what
''' remains of them, for the customer that Account names (all customers otherwise). Built like
''' FrmMovementsPurchaseInvoice.
''' </summary>
Public Class FrmMovementsSalesInvoice
    Inherits FrmSalesReport
    Dim ProID As String = ""

    Public Sub New()
        Name = "FrmMovementsSalesInvoice"
        Text = "Sales movement"
        SumColumns = {"CASIN", "CRSIN", "CSRSIN", "CRRSIN", "NETTotal"}
    End Sub

    ''' <summary>The customer (ProviderCustomerID) whose movement is shown; call before Show.</summary>
    Public Function Account(AccR As String)
        ProID = AccR
        Return Nothing
    End Function

    Protected Overrides Function GetAdapter() As SqlDataAdapter
        ' PayType 0 is cash and 1 credit. Returns count against the sales in NETTotal.
        Dim Ad As New SqlDataAdapter("Select Left(DateGr,7) as Period,Sum(case when FrmValue=9 and PayType=0 then NetInv else 0 end) as CASIN,Sum(case when FrmValue=9 and PayType=1 then NetInv else 0 end) as CRSIN,Sum(case when FrmValue=10 and PayType=0 then NetInv else 0 end) as CSRSIN,Sum(case when FrmValue=10 and PayType=1 then NetInv else 0 end) as CRRSIN,Sum(case when FrmValue=9 then NetInv else -NetInv end) as NETTotal from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue in (9,10) and DateGr BETWEEN @FromDate AND @ToDate" & If(ProID <> "", " and PrCuID=@PrCuID", "") & " Group By Left(DateGr,7) Order By Left(DateGr,7)", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@PrCuID", ProID)
        Return Ad
    End Function
End Class
