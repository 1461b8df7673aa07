' Stand-in for the ZATCA reporting/clearance service (see Models.vb): the service is not available
' here, so every invoice comes back neither reported nor cleared, with the reason.
Imports EInvoiceKSADemo.Helpers.Zatca.Interfaces
Imports EInvoiceKSADemo.Helpers.Zatca.Models

Namespace EInvoiceKSADemo.Helpers.Zatca.Helpers
    Public Class ZatcaAPICaller
        Implements IZatcaAPICaller

        Public Function ReportSingleInvoiceAsync(ByVal Model As InputInvoiceModel, ByVal TypeIn As Integer) As Task(Of InvoiceModelResult) Implements IZatcaAPICaller.ReportSingleInvoiceAsync
            Dim r As New InvoiceModelResult With {.ReportingStatus = "NOT_REPORTED", .ClearanceStatus = "NOT_CLEARED", .ValidationResults = New ValidationResults()}
            r.ValidationResults.ErrorMessages.Add("The ZATCA service is not available.")
            Return Task.FromResult(r)
        End Function
    End Class
End Namespace
