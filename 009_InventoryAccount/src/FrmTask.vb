' A task-messaging form. One grid lists every user with a tick column, so the sender can send a
' title and task text to each ticked user. A second grid shows the messages addressed to the
' logged-in user; that user can read each one, which marks it read, or delete it. Tb/Ad back the
' user grid and Tb1/Ad1 back the message grid, and both read from the shared connection string.
' Each insert, read and delete is then passed to ClsMain.SaveAllTransfer under code 24.
Imports System.Data.SqlClient
Imports Classes

Public Class FrmTask
    ''' <summary>
    ''' Supplies the localized labels through GetMsg and records every insert, read and delete
    ''' through SaveAllTransfer.
    ''' </summary>
    Dim ClsMain As New ClsClasses

    ''' <summary>
    ''' Backs DataGridView2; it is filled once on load by LoadDispayUser.
    ''' </summary>
    Dim Tb As New DataTable
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    ''' <summary>
    ''' Backs DataGridView3; it is cleared and refilled each time LoadDispayMessage runs.
    ''' </summary>
    Dim Tb1 As New DataTable
    Dim Ad1 As SqlDataAdapter
    Dim cmd1 As SqlCommandBuilder

    Dim Myds3 As New DataSet

    Private Sub FrmTask_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Arabic is the layout as designed, so only English needs flipflop to mirror the controls
        ' before the culture is applied.
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If

        My.Application.ChangeUICulture(currentLanguage)

        LoadDispayUser()
        LoadDispayMessage()

    End Sub
    ''' <summary>
    ''' Escape closes the form; every other key falls through the Select.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        Select Case keyData
            Case Keys.Escape
                Me.Close()
        End Select

    End Function
    ''' <summary>
    ''' Mirrors controls horizontally, but only inside TabPages that are direct children of the
    ''' form's top-level controls. Each child keeps its Top, and its new Left is the page width
    ''' minus its old right edge. Example: on a 600-wide page, a control at Left 20 and Width 100
    ''' moves to Left 600 - 120 = 480.
    ''' </summary>
    Public Sub flipflop()
        Dim ctrl As Control
        Dim ctrlContainer As Control

        For Each ctrl In Me.Controls
            ctrlContainer = ctrl
            ctrlContainer = Nothing

            For Each ctrlContainer In ctrl.Controls
                If TypeOf ctrlContainer Is TabPage Then
                    For Each c As Control In ctrlContainer.Controls
                        c.Location = New System.Drawing.Point(Val(ctrlContainer.Width - (c.Left + c.Width)), c.Top)
                    Next
                End If
            Next
        Next

    End Sub
    ''' <summary>
    ''' Filters on UserLoginID, so only messages addressed to the current user appear. Tb1 is
    ''' cleared before Fill so that reloads do not duplicate rows. The preview box is hidden because
    ''' no message is selected after a reload.
    ''' </summary>
    Private Sub LoadDispayMessage()
        Try
            Ad1 = New SqlDataAdapter("SELECT ID,Title,Task,ResponseTask,TimeInsert FROM TasksMessages where UserID=@UserID", SqlConstring)
            Ad1.SelectCommand.Parameters.AddWithValue("@UserID", UserLoginID)
            cmd1 = New SqlCommandBuilder(Ad1)
            Tb1.Clear()
            Ad1.Fill(Tb1)
            DataGridView3.DataSource = Tb1
            TxtMessageShow.Visible = False
        Catch ex As Exception

        End Try
    End Sub
    Private Sub LoadDispayUser()
        Try
            ' Every user comes back with an extra column U holding the text 'False', which serves
            ' as the tick column for choosing recipients.
            Ad = New SqlDataAdapter("SELECT UserID,UserName,'False' as U FROM UsersData ", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb)
            DataGridView2.DataSource = Tb
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Ticks every row in the user grid; InsertUserMessage reads these U values when sending.
    ''' </summary>
    Private Sub SelectALLTrueU()
        For Each r As DataGridViewRow In DataGridView2.Rows
            r.Cells("U").Value = True
        Next
    End Sub
    Private Sub SelectALLFalseU()
        For Each r As DataGridViewRow In DataGridView2.Rows
            r.Cells("U").Value = False
        Next
    End Sub
    Private Sub BtnSelectAllU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelectAllU.Click
        SelectALLTrueU()
    End Sub
    Private Sub BtnUnseletAllU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUnseletAllU.Click
        SelectALLFalseU()
    End Sub

    Private Sub BbtSendMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BbtSendMessage.Click
        InsertUserMessage()
    End Sub

    Private Sub DataGridView3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellClick
        Try
            ' The UD column deletes the message in the current row by its ID and then reloads the
            ' grid. The row index check skips clicks on the header.
            If e.ColumnIndex = DataGridView3.Columns.Item("UD").Index.ToString AndAlso e.RowIndex >= 0 Then
                DeleteUserMessage(DataGridView3.CurrentRow.Cells("ID").Value.ToString)
                LoadDispayMessage()
            End If
            ' The ShowM column reveals the preview box and marks the message as read.
            If e.ColumnIndex = DataGridView3.Columns.Item("ShowM").Index.ToString Then
                TxtMessageShow.Visible = True
                UPDATERECORD(DataGridView3.CurrentRow.Cells("ID").Value.ToString)
            End If
            ' For any clicked cell, the preview text is rebuilt from the current row: a TaskUser
            ' heading, the Task text, a NotesUser heading, then ResponseTask.
            TxtMessageShow.Text = " ---------- ( " & ClsMain.GetMsg("TaskUser") & " ) ----------" & vbCrLf & "" & DataGridView3.CurrentRow.Cells("Task").Value.ToString & vbCrLf & "---------- ( " & ClsMain.GetMsg("NotesUser") & " ) ----------" & vbCrLf & "" & DataGridView3.CurrentRow.Cells("ResponseTask").Value.ToString
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sets ReadTask only when the message ID matches and the message belongs to the logged-in
    ''' user. The action is logged with code 24, action 1 and the message ID, whether or not a row
    ''' was updated.
    ''' </summary>
    Public Sub UPDATERECORD(ByVal ID As String)
        Dim SQLconn As New SqlConnection
        SQLconn.ConnectionString = SqlConstring
        SQLconn.Open()
        Dim SQLcmd As New SqlCommand
        SQLcmd.Connection = SQLconn
        SQLcmd.CommandType = CommandType.Text
        Try
            SQLcmd.CommandText = "Update TasksMessages set ReadTask='True' where UserID =@UserID And ID=@ID"
            SQLcmd.Parameters.AddWithValue("@UserID", UserLoginID)
            SQLcmd.Parameters.AddWithValue("@ID", ID)
            Dim NumRowsEffected As Integer = SQLcmd.ExecuteNonQuery()
            ClsMain.SaveAllTransfer("قراءة مهام", 24, 1, ID, 0)
            If NumRowsEffected > 0 Then
            End If
        Catch ex As Exception

        End Try
        SQLcmd.Dispose()
        SQLconn.Close()
    End Sub

    Private Sub DataGridView3_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellContentClick

    End Sub
    ''' <summary>
    ''' Builds one insert command with six typed parameters, then reuses it for each ticked user by
    ''' reassigning the parameter values. Each new message is stored unread (0) with an empty
    ''' response and a text timestamp in year/month/day hour:minute form. Each insert is logged
    ''' against the recipient's UserID.
    ''' </summary>
    Private Sub InsertUserMessage()
        Try
            Dim SQLconn As New SqlConnection
            SQLconn.ConnectionString = SqlConstring
            SQLconn.Open()

            Dim SQLcmd As New SqlCommand
            SQLcmd.Connection = SQLconn
            SQLcmd.CommandType = CommandType.Text
            Dim v As Integer
            Try
                SQLcmd.Parameters.Clear()
                SQLcmd.CommandText = "Insert Into TasksMessages (UserID,Title,Task,TimeInsert,ReadTask,ResponseTask) " _
                                     & "values (@UserID,@Title,@Task,@TimeInsert,@ReadTask,@ResponseTask)"

                SQLcmd.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
                SQLcmd.Parameters.Add("@Title", SqlDbType.NText).Direction = ParameterDirection.Input
                SQLcmd.Parameters.Add("@Task", SqlDbType.NText).Direction = ParameterDirection.Input
                SQLcmd.Parameters.Add("@TimeInsert", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                SQLcmd.Parameters.Add("@ReadTask", SqlDbType.Bit).Direction = ParameterDirection.Input
                SQLcmd.Parameters.Add("@ResponseTask", SqlDbType.NText).Direction = ParameterDirection.Input

                For Each row As DataGridViewRow In DataGridView2.Rows
                    ' Skips the grid's blank new-entry row, which has no UserID.
                    If row.IsNewRow = False Then
                        If row.Cells("U").Value = True Then
                            SQLcmd.Parameters(0).Value = row.Cells("UserID").Value
                            SQLcmd.Parameters(1).Value = TxtTitle.Text
                            SQLcmd.Parameters(2).Value = TxtMessages.Text
                            SQLcmd.Parameters(3).Value = Format(Now, "yyyy/MM/dd HH:mm")
                            SQLcmd.Parameters(4).Value = 0
                            SQLcmd.Parameters(5).Value = ""
                            v = SQLcmd.ExecuteNonQuery()
                            ClsMain.SaveAllTransfer("إضافة مهام", 24, 0, row.Cells("UserID").Value, 0)
                        End If
                    End If
                Next
                ' v holds only the count from the last insert, so the form closes once that insert
                ' succeeds. If no user is ticked, v stays 0 and the form stays open.
                If v > 0 Then
                    Me.Close()
                End If
            Catch ex As Exception

            End Try
            SQLcmd.Dispose()
            SQLconn.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Deletes by ID alone, without the user filter that UPDATERECORD applies, and then logs the
    ''' deletion as action 2 under code 24.
    ''' </summary>
    Private Sub DeleteUserMessage(ByVal ID As String)
        Try
            Dim SQLconn As New SqlConnection
            SQLconn.ConnectionString = SqlConstring
            SQLconn.Open()

            Dim SQLcmd As New SqlCommand
            SQLcmd.Connection = SQLconn
            SQLcmd.CommandType = CommandType.Text
            Dim v As Integer
            Try
                SQLcmd.Parameters.Clear()
                SQLcmd.CommandText = "Delete from [TasksMessages] where ID =@ID"
                SQLcmd.Parameters.AddWithValue("@ID", ID)
                v = SQLcmd.ExecuteNonQuery()
                ClsMain.SaveAllTransfer("حذف مهام", 24, 2, ID, 0)
                If v > 0 Then
                End If
            Catch ex As Exception

            End Try
            SQLcmd.Dispose()
            SQLconn.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current user's messages on each tab switch, so the grid shows the stored rows.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        LoadDispayMessage()
    End Sub

    ''' <summary>
    ''' Enter in the title box moves focus to the message body.
    ''' </summary>
    Private Sub TxtTitle_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtTitle.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtMessages.Focus()
        End Select
    End Sub

    Private Sub TxtTitle_TextChanged(sender As Object, e As EventArgs) Handles TxtTitle.TextChanged

    End Sub
End Class
