''' <summary>
''' The camera dialog that the item and employee screens open to take a picture; the file it saves
''' comes back in FileNameImage. A camera is a device that this program has no driver for, so the
''' dialog only says that no camera was found and hands back no file.
''' </summary>
Public Class FrmTakeImage
    Inherits Form

    Private ReadOnly LblStatus As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
    Private WithEvents BtnClose As New Button With {.Dock = DockStyle.Bottom, .Height = 32}

    Public Sub New()
        Text = If(currentLanguage = "en-Us", "Take picture", "التقاط صورة")
        LblStatus.Text = If(currentLanguage = "en-Us", "No camera was found.", "لم يتم العثور على كاميرا")
        BtnClose.Text = If(currentLanguage = "en-Us", "Close", "إغلاق")
        ClientSize = New Size(320, 140)
        StartPosition = FormStartPosition.CenterParent
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Controls.Add(LblStatus)
        Controls.Add(BtnClose)
    End Sub

    Private Sub FrmTakeImage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FileNameImage = ""
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Close()
    End Sub
End Class
