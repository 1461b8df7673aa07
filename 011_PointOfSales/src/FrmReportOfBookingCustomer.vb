Imports System.Data.SqlClient
''' <summary>
''' Customer bookings (job orders, FrmValue 30) due for delivery up to the booking days ahead that
''' no sales invoice (FrmValue 9, BookingID) has taken up and no job order return (FrmValue 31) has
''' returned, as the alerts screen counts them. A row opens its job order.
''' </summary>
Public Class FrmReportOfBookingCustomer
    Inherits FrmSalesReport

    Public Sub New()
        Name = "FrmReportOfBookingCustomer"
        Text = "Customer bookings"
        SumColumns = {"NetInv"}
    End Sub

    Private Sub FrmReportOfBookingCustomer_Load(sender As Object, e As EventArgs) Handles Me.Load
        DTTo.Value = Today.AddDays(Val(Clsmain.GetEnter2("SettingSystem", "BookingDay").ToString))
    End Sub

    Protected Overrides Function GetAdapter() As SqlDataAdapter
        Dim PCName As String = If(currentLanguage = "en-Us", "PCNameEng", "PCName")
        Return New SqlDataAdapter("Select InvoiceID,FrmValue,DateGr,isnull((Select " & PCName & " from ProviderCustomers where ProviderCustomerID=AllInvoices.PrCuID),CustomerName) as PCName,DateDelivery,TimeDelivery,NetInv from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=30 and DateDelivery BETWEEN @FromDate AND @ToDate and InvoiceID not in (Select isnull(BookingID,0) from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=9) and InvoiceID not in (Select isnull(ReturnInvoiceID,0) from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=31) Order By DateDelivery", SqlConstring)
    End Function
End Class
