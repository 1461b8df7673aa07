' Replacement for BarcodeLib (a barcode image library that no package registry serves), with only the
' members that the program calls. The bar pattern of each symbology comes from ZXing.Net's writers,
' and of Standard 2 of 5 (which ZXing.Net lacks, and which the label screen picks for item numbers
' of four digits or more) from the table below; this class draws it at the asked size with the
' label and alignment asked for. Other symbologies that ZXing.Net cannot write (PostNet, Code 11,
' Telepen, UPC add-ons) raise an error.
Imports System.Diagnostics
Imports System.Drawing
Imports System.Text
Imports ZXing
Imports ZXing.Common

Public Enum TYPE
    UNSPECIFIED
    UPCA
    UPCE
    UPC_SUPPLEMENTAL_2DIGIT
    UPC_SUPPLEMENTAL_5DIGIT
    EAN13
    EAN8
    Interleaved2of5
    Standard2of5
    Industrial2of5
    CODE39
    CODE39Extended
    Codabar
    PostNet
    BOOKLAND
    JAN13
    MSI_Mod10
    CODE11
    CODE128
    CODE128A
    CODE128B
    CODE128C
    ITF14
    CODE93
    TELEPEN
    LOGMARS
End Enum

Public Enum AlignmentPositions
    CENTER
    LEFT
    RIGHT
End Enum

Public Enum LabelPositions
    TOPLEFT
    TOPCENTER
    TOPRIGHT
    BOTTOMLEFT
    BOTTOMCENTER
    BOTTOMRIGHT
End Enum

Public Class Barcode

    Public Property IncludeLabel As Boolean
    Public Property Alignment As AlignmentPositions = AlignmentPositions.CENTER
    Public Property LabelPosition As LabelPositions = LabelPositions.BOTTOMCENTER
    Public Property RotateFlipType As RotateFlipType = RotateFlipType.RotateNoneFlipNone
    Public Property LabelFont As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
    ''' <summary>The label's text, when it is not the encoded value itself (it may hold several lines).</summary>
    Public Property Txtbelow As String = ""
    ''' <summary>The bars of the last encoded value, one character a module: 1 a bar, 0 a space.</summary>
    Public ReadOnly Property EncodedValue As String = ""
    ''' <summary>Milliseconds the last Encode took.</summary>
    Public ReadOnly Property EncodingTime As Double

    Public Function Encode(iType As TYPE, StringToEncode As String, ForeColor As Color, BackColor As Color, Width As Integer, Height As Integer) As Image
        Dim watch = Stopwatch.StartNew()
        Dim bars = Modules(iType, StringToEncode)
        _EncodedValue = bars
        Dim img As New Bitmap(Math.Max(Width, 1), Math.Max(Height, 1))
        Dim label = If(String.IsNullOrEmpty(Txtbelow), StringToEncode, Txtbelow)
        Using g = Graphics.FromImage(img)
            g.Clear(BackColor)
            Dim labelHeight = If(IncludeLabel, CInt(Math.Ceiling(g.MeasureString(label, LabelFont).Height)), 0)
            Dim barTop = If(IncludeLabel AndAlso LabelPosition <= LabelPositions.TOPRIGHT, labelHeight, 0)
            Dim barHeight = Math.Max(img.Height - labelHeight, 1)
            Dim moduleWidth = Math.Max(img.Width \ bars.Length, 1)
            Dim left = Offset(Alignment, img.Width, bars.Length * moduleWidth)
            Using pen As New SolidBrush(ForeColor)
                For i = 0 To bars.Length - 1
                    If bars(i) = "1"c Then g.FillRectangle(pen, left + i * moduleWidth, barTop, moduleWidth, barHeight)
                Next
                If IncludeLabel Then
                    Dim textWidth = CInt(g.MeasureString(label, LabelFont).Width)
                    Dim textAlign = If(LabelPosition Mod 3 = 0, AlignmentPositions.LEFT, If(LabelPosition Mod 3 = 1, AlignmentPositions.CENTER, AlignmentPositions.RIGHT))
                    Dim textTop = If(barTop > 0, 0, img.Height - labelHeight)
                    g.FillRectangle(New SolidBrush(BackColor), 0, textTop, img.Width, labelHeight)
                    g.DrawString(label, LabelFont, pen, Offset(textAlign, img.Width, textWidth), textTop)
                End If
            End Using
        End Using
        img.RotateFlip(RotateFlipType)
        _EncodingTime = watch.Elapsed.TotalMilliseconds
        Return img
    End Function

    Private Shared Function Offset(align As AlignmentPositions, room As Integer, used As Integer) As Integer
        Select Case align
            Case AlignmentPositions.LEFT : Return 0
            Case AlignmentPositions.RIGHT : Return Math.Max(room - used, 0)
            Case Else : Return Math.Max((room - used) \ 2, 0)
        End Select
    End Function

    ''' <summary>The module pattern (1 bar, 0 space) of a value in a symbology, from ZXing.Net.</summary>
    Private Shared Function Modules(iType As TYPE, value As String) As String
        If String.IsNullOrEmpty(value) Then Throw New ArgumentException("Input data not allowed to be blank.")
        If iType = TYPE.Standard2of5 Then Return Standard2of5(value)
        Dim format As BarcodeFormat
        Select Case iType
            Case TYPE.UPCA : format = BarcodeFormat.UPC_A
            Case TYPE.UPCE : format = BarcodeFormat.UPC_E
            Case TYPE.EAN13, TYPE.JAN13, TYPE.BOOKLAND : format = BarcodeFormat.EAN_13
            Case TYPE.EAN8 : format = BarcodeFormat.EAN_8
            Case TYPE.Interleaved2of5, TYPE.ITF14 : format = BarcodeFormat.ITF
            Case TYPE.CODE39, TYPE.CODE39Extended, TYPE.LOGMARS : format = BarcodeFormat.CODE_39
            Case TYPE.CODE93 : format = BarcodeFormat.CODE_93
            Case TYPE.Codabar : format = BarcodeFormat.CODABAR
            Case TYPE.MSI_Mod10 : format = BarcodeFormat.MSI
            Case TYPE.CODE128, TYPE.CODE128A, TYPE.CODE128B, TYPE.CODE128C : format = BarcodeFormat.CODE_128
            Case Else : Throw New NotSupportedException("Barcode type " & iType.ToString() & " is not supported.")
        End Select
        Dim hints As New Dictionary(Of EncodeHintType, Object) From {{EncodeHintType.MARGIN, 0}}
        Dim matrix As BitMatrix = New MultiFormatWriter().encode(value, format, 0, 0, hints)
        Dim sb As New StringBuilder(matrix.Width)
        For x = 0 To matrix.Width - 1
            sb.Append(If(matrix(x, 0), "1"c, "0"c))
        Next
        Return sb.ToString()
    End Function

    ''' <summary>The wide (W) and narrow (N) bars of each digit in Standard 2 of 5.</summary>
    Private Shared ReadOnly Digits2of5 As String() = {"NNWWN", "WNNNW", "NWNNW", "WWNNN", "NNWNW", "WNWNN", "NWWNN", "NNNWW", "WNNWN", "NWNWN"}

    ''' <summary>
    ''' Standard 2 of 5: only the bars carry data, five a digit of which two are wide, between the
    ''' start bars WWN and the stop bars WNW; every space is narrow. A wide bar is three modules.
    ''' </summary>
    Private Shared Function Standard2of5(value As String) As String
        If Not value.All(Function(c) c >= "0"c AndAlso c <= "9"c) Then Throw New ArgumentException("Standard 2 of 5 encodes digits only.")
        Dim sb As New StringBuilder()
        For Each bars In {"WWN"}.Concat(value.Select(Function(c) Digits2of5(AscW(c) - AscW("0"c)))).Concat({"WNW"})
            For Each bar In bars
                sb.Append(If(bar = "W"c, "111", "1")).Append("0"c)
            Next
        Next
        Return sb.ToString().TrimEnd("0"c)
    End Function

End Class
