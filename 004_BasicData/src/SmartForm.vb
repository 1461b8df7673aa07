''' <summary>
''' The scanning window that FrmScanerDoc keeps a WithEvents field for. The form never sets or
''' calls it, so the type holds nothing.
''' </summary>
Public Class SmartForm
End Class
