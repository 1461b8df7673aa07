''' <summary>
''' The job order returns (FrmValue 31) as the reports and journals open them; see FrmSalesDocument.
''' </summary>
Public Class FrmReturnInvoiceJobOrder
    Inherits FrmSalesDocument

    Public Sub New()
        FrmValue = 31
        Name = "FrmReturnInvoiceJobOrder"
        Text = "Job order return"
    End Sub
End Class
