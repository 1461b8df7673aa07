' Runs database backup and restore from a form, supplying the backup folder and the restore file.
' Loading fills the backup folder from a stored setting and mirrors the group-box layout for
' English. The Backup button checks or creates the folder, then hands the path to a modal progress
' form. The Restore button checks that a file is chosen, then runs one SQL batch that takes the
' database offline, restores it from that file and brings it back online.
Imports System.IO
Imports System.IO.Path
Imports System.Data
Public Class FrmBackupRestor
    Dim Clsmain As New Classes.ClsClasses
    Dim j As Integer

    Private Sub FrmBackupRestor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The Arabic layout is kept as designed; only English mirrors the controls horizontally.
        If currentLanguage = "ar-Sa" Then

        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If
        TxtPathBackup.Text = Clsmain.GetEnter2("SettingSystem", "BackupPath")
    End Sub
    ''' <summary>
    ''' Enter becomes Tab so focus moves to the next control, Escape closes the form, and returning
    ''' False still lets the key go on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
        Return False
    End Function

    ''' <summary>
    ''' Mirrors only the direct children of each GroupBox: with a box 400 wide, a control at Left 20
    ''' and Width 100 moves to Left 400 - 120 = 280. Controls placed directly on the form stay where
    ''' they are.
    ''' </summary>
    Sub flipflop()
        For Each Frme As Control In Me.Controls
            If TypeOf Frme Is System.Windows.Forms.GroupBox Then
                For Each Ctrl As Control In Frme.Controls
                    Ctrl.Location = New Point(Val(Frme.Width - (Ctrl.Left + Ctrl.Width)), Ctrl.Top)
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Adds a trailing backslash when one is missing, so "D:\Data" becomes "D:\Data\", and writes
    ''' the result back to the text box. An empty path makes Substring throw; the exception is
    ''' caught, and the text box is left unchanged.
    ''' </summary>
    Function BackupBath(ByVal BaNa As String)

        Try
            Dim s As String = BaNa
            Dim r As String = s.Substring(s.Length - 1)
            If r = "\" Then
                BackupBath = BaNa
            Else
                BackupBath = BaNa + "\"
            End If
            TxtPathBackup.Text = BackupBath
        Catch ex As Exception
        End Try
    End Function


    Sub BtnRestoreBackup()

        Try
            Dim SqlConn As SqlClient.SqlConnection
            SqlConn = New SqlClient.SqlConnection
            SqlConn.ConnectionString = SqlConstring
            SqlConn.Open()
            Dim SqlConprepare As New SqlClient.SqlCommand
            SqlConprepare.Connection = SqlConn
            SqlConprepare.CommandType = CommandType.Text
            ' Timeout is 300 seconds, because a restore can run much longer than a normal command.
            SqlConprepare.CommandTimeout = 300

            Try

                SqlConprepare.Parameters.Clear()
                SqlConprepare.Parameters.AddWithValue("@RestorePath", TxtPathRestore.Text)

                ' The file path is passed as a parameter while the database name is joined into
                ' the text. ROLLBACK IMMEDIATE ends other sessions so the database can go offline
                ' before RESTORE replaces it.
                SqlConprepare.CommandText = "ALTER DATABASE" & " " & DBName & " " & "SET OFFLINE WITH ROLLBACK IMMEDIATE RESTORE DATABASE" & " " & DBName & " " & "FROM  DISK = @RestorePath WITH  FILE = 1,  NOUNLOAD,  STATS = 10" & " ALTER DATABASE" & " " & DBName & " " & "SET ONLINE "


                Dim rae As Integer = SqlConprepare.ExecuteNonQuery()

            Catch ex As Exception
            End Try


            ' Runs whether or not the restore batch threw, since the inner Catch lets execution go
            ' on.
            SqlConprepare.Dispose()
            SqlConn.Close()

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Returns False only when the path is empty; otherwise it creates a missing folder first so
    ''' the backup has a target.
    ''' </summary>
    Public Function Validations() As Boolean
        Validations = True

        If TxtPathBackup.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectTxtNameN"), Clsmain.GetMsg("HeaderRepN"))
            TxtPathBackup.Focus()
            Validations = False
        Else
            If (Not System.IO.Directory.Exists(TxtPathBackup.Text)) Then
                System.IO.Directory.CreateDirectory(TxtPathBackup.Text)
            Else
            End If
        End If

    End Function
    ''' <summary>
    ''' Checks only that a restore file has been chosen; its existence is left to the restore
    ''' itself.
    ''' </summary>
    Public Function Validations1() As Boolean
        Validations1 = True

        If TxtPathRestore.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectTxtNameRestorN"), Clsmain.GetMsg("HeaderRepN"))
            TxtPathRestore.Focus()
            Validations1 = False
        Else

        End If

    End Function
    Private Sub BtnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBackup.Click
        If (Validations()) Then

            Backup()
        End If
    End Sub
    Sub Backup()
        Try
            ' TR and PathBackup must be set before ShowDialog, since the progress form runs
            ' modally with those values. Any exception here exits the whole application.
            Dim Frm As New FrmProgressBackup
            Frm.TR = "_"
            Frm.PathBackup = TxtPathBackup.Text
            Frm.ShowDialog()
        Catch ex As Exception
            Application.Exit()
        End Try
    End Sub
    Private Sub BtnSelectBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrowseRestor.Click
        Try
            If OpenFileDialog1.ShowDialog = DialogResult.OK Then
                TxtPathRestore.Text = OpenFileDialog1.FileName
            End If
        Catch ex As Exception
        End Try

    End Sub
    Private Sub BtnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRestore.Click
        If (Validations1()) Then

            BtnRestoreBackup()
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub btnbrowseBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrowseBackup.Click
        Try
            Dim objFdlg As FolderBrowserDialog = New FolderBrowserDialog

            With objFdlg

                .RootFolder = Environment.SpecialFolder.Desktop
                .SelectedPath = "c:\windows"
                .Description = Clsmain.GetMsg("SelectfolderN")

                If .ShowDialog = DialogResult.OK Then

                    TxtPathBackup.Text = .SelectedPath

                End If

            End With

            ' Runs even after Cancel, so any path already in the box also gets its trailing
            ' backslash.
            Call BackupBath(TxtPathBackup.Text)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtPathBackup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPathBackup.KeyPress
        ' Any typed key other than backspace (code 8) is discarded, so the path comes from the
        ' stored setting or the folder dialog.
        If Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub TxtPathBackup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPathBackup.TextChanged

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub
End Class
