' Backs up the SQL Server database to a configured folder when the user confirms exit, then closes
' the application. On load it reads the folder from the settings row whose exit-backup flag is
' true, creating the folder if missing. Confirming exit either runs the backup on a background
' worker, exiting once it returns or fails, or exits at once when no folder was found.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.IO
Public Class FrmExitSystem
    Dim Clsmain As New Classes.ClsClasses
    Dim PathFile As String = ""
    Private Sub PBExit_Click(sender As Object, e As EventArgs) Handles PBExit.Click
        ' BackupPathFile returns Nothing when no row matches or an error occurs; VB string
        ' comparison treats Nothing as "", so those cases exit immediately.
        If PathFile <> "" Then
            Timer1.Start()
            LblBackup.Visible = True
            PBBackup.Visible = True
            BackgroundWorker1.RunWorkerAsync()
        Else
            FClos = "1"
            Application.Exit()
        End If
        ' Runs after either branch because Application.Exit returns to its caller.
        Clsmain.SaveAllTransfer("خروج المستخدم", -1, 2, UserLoginID, BranchID)
    End Sub
    Private Sub PBCancel_Click(sender As Object, e As EventArgs) Handles PBCancel.Click
        ' Cancel sets the flag to "0", whereas every exit path sets "1".
        FClos = "0"
        Me.Close()
    End Sub
    Function BackupPathFile()
        Try
            Dim SqlConnin As New SqlClient.SqlConnection
            SqlConnin.ConnectionString = SqlConstring
            SqlConnin.Open()
            Dim strPath As String = "SELECT BackupPath from SettingSystem where CeateBackupExitP='True'"
            Dim SqlCommand As New SqlClient.SqlCommand(strPath, SqlConnin)
            Dim Rd As SqlClient.SqlDataReader = SqlCommand.ExecuteReader
            If Rd.Read Then
                Dim myFolder As String = Rd(0).ToString
                If (Not System.IO.Directory.Exists(myFolder)) Then
                    System.IO.Directory.CreateDirectory(myFolder)
                End If
                BackupPathFile = Rd(0).ToString
            End If
            SqlCommand.Dispose()
            Rd.Close()
            SqlConnin.Close()
        Catch ex As Exception
        End Try
    End Function
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        BackupBath(PathFile)
    End Sub
    ''' <summary>
    ''' Example: "D:\Bk" gains a trailing backslash, giving "D:\Bk\" &amp; DBName &amp;
    ''' "yyyy_MM_dd_hh_mm_ss.bak"; an empty path yields just the file name.
    ''' </summary>
    Function BackupBath(ByVal BaNa As String)
        Dim LastCha = BaNa
        If LastCha <> "" Then
            LastCha = BaNa
            LastCha = LastCha.Substring(LastCha.Length - 1)
            If LastCha = "\" Then
                BackupBath = BaNa
            Else


                BackupBath = BaNa & "\"
            End If
        Else
            BackupBath = ""
        End If

        ' "hh" is the 12-hour clock with no AM/PM marker.
        BackupBath = BackupBath & DBName & Format(Date.Today, "yyyy_MM_dd") & "_" & Format(Date.Now, "hh_mm_ss") & ".bak"
        Call BtnCeateBackup(BackupBath)
    End Function
    ''' <summary>
    ''' Stops polling once the worker is no longer busy.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If BackgroundWorker1.IsBusy Then
        Else
            Timer1.Stop()
        End If
    End Sub
    Sub BtnCeateBackup(ByVal BaHO As String)
        Try
            Dim SqlConnin As New SqlClient.SqlConnection
            SqlConnin.ConnectionString = SqlConstring
            SqlConnin.Open()
            Dim SqlCommand As New SqlClient.SqlCommand
            SqlCommand.Connection = SqlConnin
            SqlCommand.CommandType = CommandType.Text
            SqlCommand.Parameters.Clear()
            Timer1.Enabled = True
            ' NOINIT appends to an existing file of that name; STATS = 10 reports progress every
            ' ten percent.
            SqlCommand.CommandText = "BACKUP DATABASE @DBName TO  DISK = @BackupFile WITH NOFORMAT, NOINIT,  NAME = @BackupName, SKIP, NOREWIND, NOUNLOAD,  STATS = 10"
            SqlCommand.Parameters.AddWithValue("@DBName", DBName)
            SqlCommand.Parameters.AddWithValue("@BackupFile", BaHO)
            SqlCommand.Parameters.AddWithValue("@BackupName", DBName & "-Full Database Backup")
            ' Blocks the worker thread until the backup completes.
            Dim I As Integer = SqlCommand.ExecuteNonQuery()
            FClos = "1"
            Application.Exit()
            SqlCommand.Dispose()
            SqlConnin.Close()
        Catch ex As Exception
            FClos = "1"
            Application.Exit()
        End Try
    End Sub

    Private Sub FrmExitSystem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PathFile = BackupPathFile()
    End Sub
End Class
