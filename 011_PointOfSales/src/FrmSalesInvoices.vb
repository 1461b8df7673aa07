''' <summary>
''' The sales invoices (FrmValue 9) as the reports and journals open them; see FrmSalesDocument.
''' </summary>
Public Class FrmSalesInvoices
    Inherits FrmSalesDocument

    Public Sub New()
        FrmValue = 9
        Name = "FrmSalesInvoices"
        Text = "Sales invoice"
    End Sub
End Class
