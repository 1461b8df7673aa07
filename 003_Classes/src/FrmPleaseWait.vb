''' <summary>
''' A form class with no members or handlers of its own.
''' </summary>
Public Class FrmPleaseWait

End Class
