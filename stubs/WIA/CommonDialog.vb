' Stand-in for WIA (Windows Image Acquisition, the COM scanner and camera interface of Windows),
' with only the members that the program calls. There is no scanner driver here, so every
' acquisition reports that no device is connected, as WIA does on a machine without one.

Public Enum WiaDeviceType
    UnspecifiedDeviceType = 0
    ScannerDeviceType = 1
    CameraDeviceType = 2
    VideoDeviceType = 3
End Enum

Public Enum WiaImageIntent
    UnspecifiedIntent = 0
    ColorIntent = 1
    GrayscaleIntent = 2
    TextIntent = 4
End Enum

Public Enum WiaImageBias
    MinimizeSize = 65536
    MaximizeQuality = 131072
End Enum

Public Class CommonDialog
    Public Function ShowAcquireImage(Optional DeviceType As WiaDeviceType = WiaDeviceType.UnspecifiedDeviceType, Optional Intent As WiaImageIntent = WiaImageIntent.UnspecifiedIntent, Optional Bias As WiaImageBias = WiaImageBias.MaximizeQuality, Optional FormatID As String = "{00000000-0000-0000-0000-000000000000}", Optional AlwaysSelectDevice As Boolean = False, Optional UseCommonUI As Boolean = True, Optional CancelError As Boolean = False) As ImageFile
        Throw New InvalidOperationException("No WIA device of the selected type is available.")
    End Function
End Class

''' <summary>An acquired image; none is ever acquired here.</summary>
Public Class ImageFile
    Public ReadOnly Property FileExtension As String = ""
    Public Sub SaveFile(Filename As String)
        Throw New InvalidOperationException("The image holds no data.")
    End Sub
End Class
