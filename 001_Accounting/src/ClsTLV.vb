Imports System.Text
Imports QRCoder

''' <summary>
''' The simplified e-invoice QR code of a document that is not cleared: seller name, VAT number,
''' time stamp, total with VAT and VAT total, each as tag/length/value, in Base64, drawn as a PNG.
''' </summary>
Public Class ClsTLV
    Function toQrCode(SellerName As String, VatNo As String, TimeStamp As String, Total As Double, VatTotal As Double) As Byte()
        Dim Tlv As New List(Of Byte)
        Dim Values() As String = {SellerName, VatNo, TimeStamp, Total.ToString("0.00", Globalization.CultureInfo.InvariantCulture), VatTotal.ToString("0.00", Globalization.CultureInfo.InvariantCulture)}
        For Tag As Integer = 1 To Values.Length
            Dim Value() As Byte = Encoding.UTF8.GetBytes(If(Values(Tag - 1), ""))
            Tlv.Add(CByte(Tag))
            Tlv.Add(CByte(Value.Length))
            Tlv.AddRange(Value)
        Next
        Using Generator As New QRCodeGenerator
            Dim Data As QRCodeData = Generator.CreateQrCode(Convert.ToBase64String(Tlv.ToArray), QRCodeGenerator.ECCLevel.L)
            Return New PngByteQRCode(Data).GetGraphic(3)
        End Using
    End Function
End Class
