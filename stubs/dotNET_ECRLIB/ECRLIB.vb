' Stand-in for the dotNET_ECRLIB bank card terminal library, a device that can't be had here: it
' finds no terminal on any port, so the terminal settings screen saves its choice and skips the test
' purchase. Only the members the program calls.
Public Class ECRLIB
    ''' <summary>Opens the port and returns its connection; with no terminal, none.</summary>
    Public Function checkDevice2(ByVal port As String) As Object
        Return Nothing
    End Function

    ''' <summary>True when a terminal answers on the connection.</summary>
    Public Function checkDeviceFn(ByVal connection As Object) As Boolean
        Return False
    End Function

    ''' <summary>Sends a transaction and returns the terminal's reply; Nothing when no terminal answers.</summary>
    Public Function StartAUCECRTran(ByVal transType As Byte(), ByVal hostSerial As Byte(), ByVal roc As Byte(), ByVal amount As Byte(), ByVal connId As Byte(), ByVal rocNo As Byte(), ByVal wavNo As Byte(), ByVal hostName As Byte(), ByVal hostId As Byte(), ByVal port As String, ByVal mode As Integer) As Byte()
        Return Nothing
    End Function
End Class
