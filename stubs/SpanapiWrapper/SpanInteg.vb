' Stand-in for the SpanapiWrapper bank card (mada) terminal library, a device that can't be had here:
' it reports no terminal on any port, so the terminal settings screen saves its choice and skips the
' test purchase. Only the members the program calls.
Public Class SpanInteg
    ''' <summary>Code that the calls return when no terminal answers on the port.</summary>
    Public Const NoTerminal As Long = -1

    ''' <summary>0 when a terminal answers on the port; here never.</summary>
    Public Function CheckExistance(ByVal port As String) As Long
        Return NoTerminal
    End Function

    ''' <summary>Sends a transaction to the terminal and writes its XML reply into response; with no
    ''' terminal nothing is sent and the reply stays empty.</summary>
    Public Function PerformMadaEcrTrxWithCom(ByVal port As String, ByVal transType As String, ByVal refNo As String, ByVal amount As String, ByVal extra As String, ByVal response As System.Text.StringBuilder, ByRef language As Long) As Long
        Return NoTerminal
    End Function
End Class
