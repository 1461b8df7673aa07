' Stand-in for the DPUruNet fingerprint reader SDK (a device that can't be had here): it reports no
' reader, so the login and enrolment screens run without one. Only the members the program calls.
Namespace DPUruNet
    Public Class Constants
        Public Enum ResultCode
            DP_SUCCESS = 0
            DP_DEVICE_FAILURE = 1
        End Enum
        Public Enum ReaderStatuses
            DP_STATUS_READY
            DP_STATUS_BUSY
            DP_STATUS_NEED_CALIBRATION
            DP_STATUS_FAILURE
        End Enum
        Public Enum CapturePriority
            DP_PRIORITY_COOPERATIVE
        End Enum
        Public Enum CaptureProcessing
            DP_IMG_PROC_DEFAULT
        End Enum
        Public Enum CaptureQuality
            DP_QUALITY_GOOD
            DP_QUALITY_CANCELED
        End Enum
        Public Class Formats
            Public Enum Fid
                ANSI
            End Enum
            Public Enum Fmd
                ANSI
            End Enum
        End Class
    End Class

    Public Class Fid
        Public Class Fiv
            Public RawImage As Byte() = {}
            Public Width As Integer
            Public Height As Integer
        End Class
        Public Views As New List(Of Fiv)
    End Class

    Public Class Fmd
        Public Shared Function SerializeXml(ByVal Value As Fmd) As String
            ' Gives an empty string whatever the template, where the SDK writes the template out
            ' as XML.
            Return ""
        End Function
        Public Shared Function DeserializeXml(ByVal Xml As String) As Fmd
            ' Ignores the XML and returns a blank template, where the SDK rebuilds the saved one.
            Return New Fmd
        End Function
    End Class

    Public Class DataResult(Of T)
        Public ResultCode As Constants.ResultCode = Constants.ResultCode.DP_DEVICE_FAILURE
        Public Data As T
    End Class

    Public Class CaptureResult
        Public ResultCode As Constants.ResultCode = Constants.ResultCode.DP_DEVICE_FAILURE
        Public Quality As Constants.CaptureQuality = Constants.CaptureQuality.DP_QUALITY_CANCELED
        Public Data As Fid
    End Class

    Public Class IdentifyResult
        Public ResultCode As Constants.ResultCode = Constants.ResultCode.DP_DEVICE_FAILURE
        Public Indexes As Integer()() = {}
    End Class

    Public Class FeatureExtraction
        Public Shared Function CreateFmdFromFid(ByVal Data As Fid, ByVal Format As Constants.Formats.Fmd) As DataResult(Of Fmd)
            ' Always a failed result with no template, whatever the image.
            Return New DataResult(Of Fmd)
        End Function
    End Class

    Public Class Comparison
        Public Shared Function Identify(ByVal Probe As Fmd, ByVal ProbeView As Integer, ByVal Candidates As Fmd(), ByVal Threshold As Integer, ByVal Count As Integer) As IdentifyResult
            ' Always reports failure with no matches, where the SDK compares the probe with the
            ' candidates.
            Return New IdentifyResult
        End Function
    End Class

    Public Class Reader
        Implements IDisposable
        Public Delegate Sub CaptureCallback(ByVal Result As CaptureResult)
        Public Event On_Captured As CaptureCallback

        Public Class ReaderDescription
            Public SerialNumber As String = ""
        End Class
        Public Class ReaderStatus
            Public Status As Constants.ReaderStatuses = Constants.ReaderStatuses.DP_STATUS_FAILURE
        End Class
        Public Class ReaderCapabilities
            Public Resolutions As Integer() = {0}
        End Class

        Public ReadOnly Property Description As New ReaderDescription
        Public ReadOnly Property Status As New ReaderStatus
        Public ReadOnly Property Capabilities As New ReaderCapabilities

        ''' <summary>
        ''' Fails every time, where the SDK opens the device.
        ''' </summary>
        Public Function Open(ByVal Priority As Constants.CapturePriority) As Constants.ResultCode
            Return Constants.ResultCode.DP_DEVICE_FAILURE
        End Function
        Public Function GetStatus() As Constants.ResultCode
            Return Constants.ResultCode.DP_DEVICE_FAILURE
        End Function
        Public Function CaptureAsync(ByVal Format As Constants.Formats.Fid, ByVal Processing As Constants.CaptureProcessing, ByVal Resolution As Integer) As Constants.ResultCode
            ' Never starts a capture and never raises On_Captured.
            Return Constants.ResultCode.DP_DEVICE_FAILURE
        End Function
        Public Sub Calibrate()
        End Sub
        Public Sub CancelCapture()
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>The readers attached to this machine: always none here.</summary>
    Public Class ReaderCollection
        Inherits List(Of Reader)
        Public Shared Function GetReaders() As ReaderCollection
            Return New ReaderCollection
        End Function
    End Class
End Namespace
