' Edits the stored invoice email settings, which are Arabic and English detail text plus an
' optional background image. On load, ShowDataEmail fills the two text boxes from the first row of
' SettingEmailInvoice and then calls SHOWPHOTO to load the image into PCBLog.
' OpenFileDialog1.FileName is shared state that SAVERECORD reads when the form closes. An empty
' name means no image was chosen, "-1" means the image should be cleared, and any other value is a
' path whose bytes are stored.
Imports System.IO
Imports BasicData
Imports Classes

Public Class FrmSettingEmail
    ''' <summary>
    ''' Supplies the row lookup used before saving, the localized message texts and the
    ''' keyboard-language switch used by the text boxes.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    Dim BasicData As New ClsBasicData

    Private Sub FrmSettingEmail_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ShowDataEmail()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Enter is turned into Tab so focus moves to the next field. Escape closes the form, which
    ''' triggers the save in FormClosed.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        If keyData = Keys.F8 Then
            ' Sets the "-1" marker, the same one BtnClean sets, so the next save writes NULL to
            ' BGImage.
            OpenFileDialog1.FileName = "-1"
            PCBLog.Image = Nothing
        End If

        If keyData = Keys.Escape Then
            Me.Close()
        End If

    End Function
    Private Sub BTNSAVEANDUPDATERECORD()
        SAVERECORD()

    End Sub
    Private Sub SAVERECORD()
        Try

            ' An empty result makes the code insert a new row with the fixed ID 1. Any other value
            ' is used as the key of the row to update.
            Dim EmployeeID As String = Clsmain.GetEnter2("SettingEmailInvoice", "ID")

            Dim NonCmd As New SqlClient.SqlCommand
            Dim con As New SqlClient.SqlConnection

            con.ConnectionString = SqlConstring
            con.Open()
            NonCmd.Connection = con
            NonCmd.CommandType = CommandType.Text

            Try
                NonCmd.Parameters.Clear()
                Dim ResalutNo As Integer
                ' In the insert branch, both an empty name and the "-1" marker store NULL for the
                ' image.
                If EmployeeID = "" Then
                    NonCmd.CommandText = "INSERT INTO SettingEmailInvoice (ID,DetailArb,DetailEng,BGImage)VALUES(@ID,@DetailArb,@DetailEng,@BGImage)"
                    NonCmd.Parameters.Add("@ID", SqlDbType.Int).Direction = ParameterDirection.Input
                    NonCmd.Parameters.Add("@DetailArb", SqlDbType.NText).Direction = ParameterDirection.Input
                    NonCmd.Parameters.Add("@DetailEng", SqlDbType.NText).Direction = ParameterDirection.Input

                    NonCmd.Parameters.Add("@BGImage", SqlDbType.Image).Direction = ParameterDirection.Input

                    NonCmd.Parameters(0).Value = 1
                    NonCmd.Parameters(1).Value = TxtNameArb.Text
                    NonCmd.Parameters(2).Value = TxtNameEng.Text

                    If OpenFileDialog1.FileName <> "" Then
                        If OpenFileDialog1.FileName <> "-1" Then
                            Dim fs As New FileStream(OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read)
                            Dim br As New BinaryReader(fs)
                            ' The upper bound is Length - 1, so the array holds exactly Length
                            ' bytes; a 2048-byte file gives indices 0 to 2047.
                            Dim imgbin() As Byte = New Byte(fs.Length - 1) {}
                            br.Read(imgbin, 0, fs.Length)
                            NonCmd.Parameters(3).Value = imgbin
                        Else
                            NonCmd.Parameters(3).Value = DBNull.Value
                        End If
                    Else
                        NonCmd.Parameters(3).Value = DBNull.Value
                    End If

                    ResalutNo = NonCmd.ExecuteNonQuery
                Else

                    ' An empty file name means the user never picked or cleared an image, so the
                    ' UPDATE without BGImage runs and keeps the stored picture.
                    If OpenFileDialog1.FileName <> "" Then

                        NonCmd.CommandText = "UPDATE SettingEmailInvoice SET DetailArb=@DetailArb,DetailEng=@DetailEng,BGImage=@BGImage WHERE  ID=@ID"

                        NonCmd.Parameters.Add("@ID", SqlDbType.Int).Direction = ParameterDirection.Input
                        NonCmd.Parameters.Add("@DetailArb", SqlDbType.NText).Direction = ParameterDirection.Input
                        NonCmd.Parameters.Add("@DetailEng", SqlDbType.NText).Direction = ParameterDirection.Input

                        NonCmd.Parameters.Add("@BGImage", SqlDbType.Image).Direction = ParameterDirection.Input


                        ' The ID arrives as a string and is bound to an Int parameter, so
                        ' SqlClient converts it when the command executes.
                        NonCmd.Parameters(0).Value = EmployeeID
                        NonCmd.Parameters(1).Value = TxtNameArb.Text
                        NonCmd.Parameters(2).Value = TxtNameEng.Text

                        ' Here "-1" overwrites the stored image with NULL instead of leaving it
                        ' unchanged.
                        If OpenFileDialog1.FileName <> "-1" Then
                            Dim fs As New FileStream(OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read)
                            Dim br As New BinaryReader(fs)
                            Dim imgbin() As Byte = New Byte(fs.Length - 1) {}
                            br.Read(imgbin, 0, fs.Length)
                            NonCmd.Parameters(3).Value = imgbin
                        Else
                            NonCmd.Parameters(3).Value = DBNull.Value
                        End If

                        ResalutNo = NonCmd.ExecuteNonQuery

                    Else
                        NonCmd.CommandText = "UPDATE SettingEmailInvoice SET DetailArb=@DetailArb,DetailEng=@DetailEng WHERE  ID=@ID"

                        NonCmd.Parameters.Add("@ID", SqlDbType.Int).Direction = ParameterDirection.Input
                        NonCmd.Parameters.Add("@DetailArb", SqlDbType.NText).Direction = ParameterDirection.Input
                        NonCmd.Parameters.Add("@DetailEng", SqlDbType.NText).Direction = ParameterDirection.Input

                        NonCmd.Parameters(0).Value = EmployeeID
                        NonCmd.Parameters(1).Value = TxtNameArb.Text
                        NonCmd.Parameters(2).Value = TxtNameEng.Text

                        ResalutNo = NonCmd.ExecuteNonQuery
                    End If

                End If

                If ResalutNo > 0 Then

                End If

            Catch ex As Exception

            End Try

            ' Close Connection 
            NonCmd.Dispose()
            ' The inner Try absorbs command failures, so this close still runs after a failed
            ' insert or update.
            con.Close()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loads the stored background image into PCBLog.
    ''' </summary>
    Private Sub SHOWPHOTO()

        Dim con As New SqlClient.SqlConnection

        con.ConnectionString = SqlConstring

        ' There is no WHERE clause, and ExecuteScalar returns the first column of the first row.
        ' With several rows only the first image is shown. With no rows, data is Nothing and
        ' PCBLog keeps whatever it already shows.
        Dim str As String = "SELECT BGImage FROM SettingEmailInvoice"

        If con.State = ConnectionState.Open Then
            con.Close()
        End If

        con.Open()

        Dim com As New SqlClient.SqlCommand(str, con)
        Dim data() As Byte = com.ExecuteScalar

        If Not data Is Nothing Then


            If data.Length > 0 Then

                Dim img As New System.IO.MemoryStream(data, True)
                img.Write(data, 0, data.Length)
                PCBLog.Image = New Bitmap(img)
                img.Close()
            Else
                ' A zero-length stored value clears the preview rather than leaving an old
                ' picture.
                PCBLog.Image = Nothing
            End If
        End If

        con.Close()

    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs)
        BTNSAVEANDUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Only the first row is read. ToString turns a NULL column into an empty string, so missing
    ''' text shows as blank boxes. The reader's connection is closed before SHOWPHOTO opens its own.
    ''' </summary>
    Public Function ShowDataEmail()
        Try

            Dim con As New SqlClient.SqlConnection
            con.ConnectionString = SqlConstring

            Dim com As New SqlClient.SqlCommand
            com.Connection = con
            con.Open()

            com.CommandText = "select * from SettingEmailInvoice"

            Dim reader As SqlClient.SqlDataReader

            reader = com.ExecuteReader()

            If reader.Read Then

                TxtNameArb.Text = reader("DetailArb").ToString
                TxtNameEng.Text = reader("DetailEng").ToString

            End If
            reader.Close()
            con.Close()

            SHOWPHOTO()
        Catch ex As Exception

        End Try


    End Function

    ''' <summary>
    ''' Lets the user pick an image, previews it, copies it into an Images folder under the startup
    ''' path, and leaves the relative path in TxtImageLog. The chosen path stays in
    ''' OpenFileDialog1.FileName for SAVERECORD.
    ''' </summary>
    Private Sub PCBLog_Click(sender As Object, e As EventArgs) Handles PCBLog.Click
        Try
            Dim msg As String = ""
            Dim DataBaseDirectory As String

            OpenFileDialog1.Filter = "JPEGFILES(*.jpg)|*.jpg |ALLFILES(*.*)|*.*"
            With OpenFileDialog1

                .FilterIndex = 1
                .Title = Clsmain.GetMsg("SelectImageN")
                ' The dialog result is not checked. After a cancel, FileName keeps its previous
                ' value, and the code below works from that value.
                .ShowDialog()
                If Len(.FileName) > 0 Then
                    PCBLog.Image = Image.FromFile(OpenFileDialog1.FileName)
                    TxtImageLog.Text = OpenFileDialog1.FileName
                End If

                'check if directory exist
                If System.IO.Directory.Exists(Application.StartupPath + "\Images") Then
                Else
                    'create image directory
                    System.IO.Directory.CreateDirectory(Application.StartupPath + "\Images")
                End If
                DataBaseDirectory = Application.StartupPath + "\Images\"

                'Copy file select in folder data base
                Dim MyFileSystem As New Scripting.FileSystemObject
                ' The third argument allows overwrite, so a file with the same name already in
                ' Images is replaced.
                MyFileSystem.CopyFile(TxtImageLog.Text, DataBaseDirectory, True)
                MyFileSystem = Nothing

                'Take the file name from the path and display the copied picture
                Dim MyTextFile As Array, FilePath As String, i As Integer
                ' Only the last piece after splitting on "\" survives the loop. For example,
                ' "C:\Pics\logo.jpg" leaves "logo.jpg", and msg becomes "\Images\logo.jpg".
                MyTextFile = TxtImageLog.Text.Split("\")
                FilePath = ""
                For i = 0 To MyTextFile.Length - 1
                    FilePath = MyTextFile(i)
                Next
                TxtImageLog.Text = FilePath

                msg = "\Images\" + FilePath

                If System.IO.File.Exists(Application.StartupPath + "\Images\" & TxtImageLog.Text) Then
                    ' The preview is reloaded from the copy in Images rather than from the
                    ' original location.
                    PCBLog.Image = Image.FromFile(DataBaseDirectory & TxtImageLog.Text)

                End If

                Dim FL As New System.IO.FileInfo(.FileName)
                ' 1048576 bytes is 1 MiB. The size is measured on the originally selected file,
                ' and a larger file clears the preview and shows the localized warning.
                If FL.Length > 1048576 Then
                    PCBLog.Image = Nothing
                    MessageBox.Show(Clsmain.GetMsg("SelectImage"), Clsmain.GetMsg("HeaderRep"))

                End If

                FilePath = DataBaseDirectory + FilePath
                ' TxtImageLog ends up holding the path relative to the startup folder, not the
                ' full source path.
                TxtImageLog.Text = msg

            End With

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Switches the active keyboard layout to the installed input language that matches the culture
    ''' name. The focus handlers below call the same-named method on Clsmain, not this one.
    ''' </summary>
    Sub SetKeyboardLanguage(ByVal culName As String)
        ' making a new CultureInfo object out of culName ("EN","AR")
        Dim cul As New System.Globalization.CultureInfo(culName)
        ' making a new InputLanguage object using culName
        Dim inputLang As InputLanguage = InputLanguage.FromCulture(cul)
        ' setting the CurrentInputLanguage to this inputLang 
        InputLanguage.CurrentInputLanguage = inputLang

    End Sub
    Private Sub TxtNameArb_GotFocus(sender As Object, e As EventArgs) Handles TxtNameArb.GotFocus
        Try
            ' Typing in the Arabic detail box starts with an Arabic layout, so the user does not
            ' have to switch by hand.
            Clsmain.SetKeyboardLanguage("AR")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TxtNameEng_GotFocus(sender As Object, e As EventArgs) Handles TxtNameEng.GotFocus
        Try
            ' The English detail box likewise gets an English layout on focus.
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnClean_Click(sender As Object, e As EventArgs) Handles BtnClean.Click
        ' The marker is only acted on when the form closes and saves. Until then, only the preview
        ' is cleared.
        OpenFileDialog1.FileName = "-1"
        PCBLog.Image = Nothing
    End Sub

    Private Sub FrmSettingEmail_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Every way of closing the form, including Escape in ProcessCmdKey, runs a save. Edits and
        ' image changes are therefore written without any explicit save action.
        BTNSAVEANDUPDATERECORD()
    End Sub
End Class
