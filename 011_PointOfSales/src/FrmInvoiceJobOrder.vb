''' <summary>
''' The job order invoices (customer bookings) (FrmValue 30) as the reports and journals open them; see FrmSalesDocument.
''' </summary>
Public Class FrmInvoiceJobOrder
    Inherits FrmSalesDocument

    Public Sub New()
        FrmValue = 30
        Name = "FrmInvoiceJobOrder"
        Text = "Job order invoice"
    End Sub
End Class
