' Replacement for the COM object Scripting.FileSystemObject (Windows' Scripting Runtime, no COM
' here), with only the member that the program calls, done with System.IO. Its ProgId is the COM
' one, so CreateObject("Scripting.FileSystemObject") finds it too.
Imports System.IO
Imports System.Runtime.InteropServices

<ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject

    ''' <summary>
    ''' Copies a file. A Destination that ends in a path separator, or that is a folder, gets the
    ''' file under its own name; an existing file is replaced only when OverWriteFiles is True.
    ''' </summary>
    Public Sub CopyFile(Source As String, Destination As String, Optional OverWriteFiles As Boolean = True)
        Dim target = Destination
        Dim name = Source.Split("\"c, "/"c).Last()
        If target.EndsWith("\") OrElse target.EndsWith("/") Then
            target &= name
        ElseIf Directory.Exists(target) Then
            target = Path.Combine(target, name)
        End If
        File.Copy(Source, target, OverWriteFiles)
    End Sub

End Class

''' <summary>The COM class name under which the interop assembly also offers FileSystemObject.</summary>
Public Class FileSystemObjectClass
    Inherits FileSystemObject
End Class
