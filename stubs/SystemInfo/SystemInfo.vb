' Stand-in for the SystemInfo library (hardware ids for the licence checksum), written from its
' caller ClsRegisteration: the processor, motherboard and first disk serials read through WMI.
' Where WMI gives nothing (no such hardware, or a runtime without WMI such as Mono), the id is "".
Imports System.Management

Namespace SystemInfo
    Public Class ClsSystemInfo
        Private Shared Function Wmi(ByVal WmiClass As String, ByVal Prop As String) As String
            Try
                Using searcher As New ManagementObjectSearcher("SELECT " & Prop & " FROM " & WmiClass)
                    For Each mo As ManagementObject In searcher.Get()
                        Dim v As Object = mo(Prop)
                        If v IsNot Nothing AndAlso v.ToString.Trim <> "" Then Return v.ToString.Trim
                    Next
                End Using
            Catch ex As Exception
            End Try
            Return ""
        End Function

        Public Function GetProcessorSerialNumber() As String
            Return Wmi("Win32_Processor", "ProcessorId")
        End Function

        Public Function GetMotherboardSerialNumber() As String
            Return Wmi("Win32_BaseBoard", "SerialNumber")
        End Function

        Public Function GetHardDiskSerialNumber() As String
            Return Wmi("Win32_PhysicalMedia", "SerialNumber")
        End Function
    End Class
End Namespace
