Imports System.Data.SqlClient
''' <summary>
''' Sales invoices and returns (FrmValue 9 and 10) not yet cleared or reported to the tax
''' authority (ClearanceStatus and UploadGAZT unset), as the alerts screen counts them, with the
''' last warning or error noted on each. A row opens its document.
''' </summary>
Public Class FrmReportOfInvoicesClearance
    Inherits FrmSalesReport

    Public Sub New()
        Name = "FrmReportOfInvoicesClearance"
        Text = "Invoices awaiting clearance"
        SumColumns = {"NetInv"}
    End Sub

    Protected Overrides Function GetAdapter() As SqlDataAdapter
        Dim PCName As String = If(currentLanguage = "en-Us", "PCNameEng", "PCName")
        Return New SqlDataAdapter("Select InvoiceID,FrmValue,DateGr,isnull((Select " & PCName & " from ProviderCustomers where ProviderCustomerID=AllInvoices.PrCuID),CustomerName) as PCName,NetInv,TypeErrorWarinig,NotesGAZT from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue in (9,10) and ClearanceStatus=0 and UploadGAZT=0 and DateGr BETWEEN @FromDate AND @ToDate Order By InvoiceCode", SqlConstring)
    End Function
End Class
