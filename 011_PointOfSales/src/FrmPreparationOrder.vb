''' <summary>
''' The preparation orders (FrmValue 38) as the reports and journals open them; see FrmSalesDocument.
''' </summary>
Public Class FrmPreparationOrder
    Inherits FrmSalesDocument

    Public Sub New()
        FrmValue = 38
        Name = "FrmPreparationOrder"
        Text = "Preparation order"
    End Sub
End Class
