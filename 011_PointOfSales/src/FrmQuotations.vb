''' <summary>
''' The quotations (FrmValue 8) as the reports and journals open them; see FrmSalesDocument.
''' </summary>
Public Class FrmQuotations
    Inherits FrmSalesDocument

    Public Sub New()
        FrmValue = 8
        Name = "FrmQuotations"
        Text = "Quotation"
    End Sub
End Class
