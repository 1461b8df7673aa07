' Lets the user choose a background image for the application, preview it in PBImage, and save the
' choice. Clicking the picture opens a file dialog. The chosen file is copied into an Images
' folder under the startup path, and the copy's full path is stored as the BG value through
' Clsmain. On load, the form reads BG back and shows that file. The default button shows the
' built-in resource image and stores an empty BG. Every exception is caught and ignored, so a
' failure leaves the form unchanged.
Imports Classes
Public Class FrmChangeBackGround
    Dim Clsmain As New ClsClasses
    Private Sub FrmChangeBackGround_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' If BG is missing or names an unreadable file, the swallowed exception leaves the
            ' designer's image in place.
            PBImage.Image = Image.FromFile(Clsmain.GetRegValue(Clsmain.GetApplicationName(), "BG"))
        Catch ex As Exception
        End Try
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter moves focus to the next control as Tab would, and Escape closes the form.
        If keyData = Keys.Enter Then SendKeys.Send("{TAB}")
        If keyData = Keys.Escape Then Me.Close()
    End Function
    Public Sub ChangeBachground()
        Try
            Dim dpath As String = ""
            Dim flname As String = ""
            Dim shortname As String = ""
            OpenFileDialog1.Filter = "JPEGFILES(*.jpg)|*.jpg |ALLFILES(*.*)|*.*"
            With OpenFileDialog1
                .FilterIndex = 1
                .Title = "SelectIamge"
                .ShowDialog()
                If Len(.FileName) > 0 Then
                    PBImage.Image = Image.FromFile(OpenFileDialog1.FileName)
                End If

                If System.IO.Directory.Exists(Application.StartupPath & "\Images") Then
                Else
                    System.IO.Directory.CreateDirectory(Application.StartupPath & "\Images")
                End If
                dpath = Application.StartupPath & "\Images\"
                Dim fss As New Scripting.FileSystemObject
                ' Passing True overwrites any file of the same name already in Images.
                fss.CopyFile(OpenFileDialog1.FileName, dpath, True)
                fss = Nothing
                Dim spath As Array
                Dim i As Integer
                ' The loop below keeps only the last path segment, so C:\Pics\sky.jpg gives
                ' sky.jpg, and BG becomes the startup path plus \Images\sky.jpg.
                spath = OpenFileDialog1.FileName.Split("\")
                For i = 0 To spath.Length - 1
                    shortname = spath(i)
                Next i
                flname = "\Images\" & shortname
                shortname = dpath & shortname
                Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "BG", shortname)
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnDefualt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDefualt.Click
        Try
            PBImage.Image = My.Resources.BgroundIn
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "BG", "")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PBImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBImage.Click
        ' Clicking the preview is the only way this form starts choosing a new image.
        ChangeBachground()
    End Sub
End Class
