''' <summary>
''' The sales returns (FrmValue 10) as the reports and journals open them; see FrmSalesDocument.
''' </summary>
Public Class FrmReturnSalesInvoices
    Inherits FrmSalesDocument

    Public Sub New()
        FrmValue = 10
        Name = "FrmReturnSalesInvoices"
        Text = "Sales return"
    End Sub
End Class
