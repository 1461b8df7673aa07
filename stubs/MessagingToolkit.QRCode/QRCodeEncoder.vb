' Replacement for MessagingToolkit.QRCode's encoder (not served by NuGet), with the members the
' program calls; the QR symbol itself is made by the QRCoder package.
Imports System.Drawing
Imports System.IO
Imports System.Text
Imports QRCoder

Namespace MessagingToolkit.QRCode.Codec
    Public Class QRCodeEncoder
        Public Enum ENCODE_MODE
            ALPHA_NUMERIC
            NUMERIC
            [BYTE]
        End Enum

        Public Enum ERROR_CORRECTION
            L
            M
            Q
            H
        End Enum

        Public Property QRCodeEncodeMode As ENCODE_MODE = ENCODE_MODE.BYTE
        Public Property QRCodeErrorCorrect As ERROR_CORRECTION = ERROR_CORRECTION.M
        ''' <summary>Pixels per module.</summary>
        Public Property QRCodeScale As Integer = 4
        ''' <summary>Symbol version 1 to 40; 0 picks the smallest that holds the text.</summary>
        Public Property QRCodeVersion As Integer = 7

        Public Function Encode(ByVal content As String, ByVal encoding As Encoding) As Bitmap
            Dim ecc As QRCodeGenerator.ECCLevel = CType([Enum].Parse(GetType(QRCodeGenerator.ECCLevel), QRCodeErrorCorrect.ToString), QRCodeGenerator.ECCLevel)
            Dim version As Integer = If(QRCodeVersion <= 0, -1, QRCodeVersion)
            Dim utf8 As Boolean = encoding IsNot Nothing AndAlso encoding.WebName = "utf-8"
            Using gen As New QRCodeGenerator()
                Using data As QRCodeData = gen.CreateQrCode(content, ecc, utf8, False, QRCodeGenerator.EciMode.Default, version)
                    Dim png() As Byte = New PngByteQRCode(data).GetGraphic(Math.Max(1, QRCodeScale))
                    Using ms As New MemoryStream(png)
                        Return New Bitmap(Image.FromStream(ms))
                    End Using
                End Using
            End Using
        End Function

    End Class
End Namespace
