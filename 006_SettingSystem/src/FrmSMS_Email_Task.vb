' Manages SMS account settings alongside a grid of selected MainDataDefault entries whose
' automatic-SMS add/update flags can be edited. On load, the type combo is filled for the current
' language and the first SMSSettings row is read into the text boxes and DUCalendar. Once the form
' is shown, the grid is bound, each row header gets its localized name, and the CmbType column is
' copied from TypeSMSAuto. OK writes each grid row back first, then rewrites SMSSettings and
' closes the form when the insert affects a row.
Imports System.Data.SqlClient
Public Class FrmSMS_Email_Task
    Dim cls As New Classes.ClsClasses
    Private Sub FrmSMS_Email_Task_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Language codes are compared exactly, so any other value leaves CmbType empty; the combo
        ' lists entries with MDDFrmValue 11, ordered by MDDValueNo.
        If currentLanguage = "ar-Sa" Then
            cls.FILLCOMBOBOX6("MainDataDefault", "MDDName", "MDDValueNo", "MDDFrmValue", "11", "Order by MDDValueNo", CmbType)
        ElseIf currentLanguage = "en-Us" Then
            cls.FILLCOMBOBOX6("MainDataDefault", "MDDNameEng", "MDDValueNo", "MDDFrmValue", "11", "Order by MDDValueNo", CmbType)
        End If
        SelectDataSMS()
    End Sub
    ''' <summary>
    ''' No value is returned, so the function yields False and Enter, now also sent as Tab to move
    ''' focus, still passes on to normal key handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    Private Sub FillDataSMS()
        ' Must run after LoadDisplayDocument binds the grid; it skips the new-row placeholder.
        For Each row As DataGridViewRow In DGVPOST.Rows
            If row.IsNewRow Then Continue For
            row.Cells("CmbType").Value = row.Cells("TypeSMSAuto").Value
        Next
    End Sub
    Private Sub FillData()
        Try
            For Each row As DataGridViewRow In DGVPOST.Rows
                If row.IsNewRow Then Continue For
                ' A null name would throw on ToString, and the Catch then stops labelling the
                ' remaining rows.
                If currentLanguage = "ar-Sa" Then
                    row.HeaderCell.Value = row.Cells("MDDName").Value.ToString
                ElseIf currentLanguage = "en-Us" Then
                    row.HeaderCell.Value = row.Cells("MDDNameEng").Value.ToString
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub LoadDisplayDocument()
        Try
            Dim ds As New DataSet
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            If cn.State = ConnectionState.Closed Then cn.Open()
            Dim strQuery As String
            ' TypeSMSAuto is selected twice, the second time aliased CmbType, so the grid's
            ' CmbType column binds to it.
            strQuery = "SELECT MDDCode,MDDValueNo,MDDName,MDDNameEng,AddSMSAuto,UpdateSMSAuto,TypeSMSAuto,TypeSMSAuto as CmbType FROM MainDataDefault where  MDDFrmValue=4 and MDDValueNo in (9,10,12,13,14,15,17,30,31,35,37)"

            Dim da As New SqlDataAdapter(strQuery, cn)
            ds.Clear()
            da.Fill(ds, "MainDataDefault")
            DGVPOST.DataSource = ds.Tables("MainDataDefault")
            da.Dispose()
            cn.Close()
        Catch ex As Exception
        End Try
    End Sub
    Function SelectDataSMS()
        Try
            Dim cnsql1 As New SqlConnection
            cnsql1.ConnectionString = SqlConstring
            Dim cmd1 As New SqlCommand

            cmd1.Connection = cnsql1
            cnsql1.Open()
            cmd1.CommandText = "Select * from SMSSettings"
            Dim db As SqlDataReader
            db = cmd1.ExecuteReader
            ' Only the first SMSSettings row is used, and TypeID becomes DUCalendar's index
            ' directly; a stored value outside the list throws into the Catch, leaving the fields
            ' already set in place.
            If db.Read Then
                Me.TxtSender.Text = db("SenderName").ToString
                Me.TxtUserName.Text = db("UserName").ToString
                Me.TxtPassword.Text = db("Password").ToString
                Me.DUCalendar.SelectedIndex = CInt(db("TypeID").ToString)
            Else
                Me.TxtSender.Text = ""
                Me.TxtUserName.Text = ""
                Me.TxtPassword.Text = ""
                Me.DUCalendar.SelectedIndex = 0
            End If
            db.Close()
            cnsql1.Close()
        Catch ex As Exception
        End Try
    End Function
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        ' Grid rows are saved first because SAVERECORD may close the form.
        SAVERECORDAUTOSMS()
        SAVERECORD()
    End Sub
    Private Sub SAVERECORD()
        Dim cn As New SqlConnection
        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandType = CommandType.Text
        Dim opok As Integer
        Try
            cmd.Parameters.Clear()
            ' Deleting all rows and then inserting leaves SMSSettings holding exactly this one row
            ' when both succeed.
            cmd.CommandText = "Delete From SMSSettings"
            opok = cmd.ExecuteNonQuery
            cmd.Parameters.Clear()
            ' TypeID stores the selected index as a number, which is how SelectDataSMS restores
            ' it.
            cmd.CommandText = "Insert INTO SMSSettings  (SenderName,UserName,Password,TypeID) VALUES (@SenderName,@UserName,@Password," & DUCalendar.SelectedIndex & ") "
            cmd.Parameters.AddWithValue("@SenderName", TxtSender.Text)
            cmd.Parameters.AddWithValue("@UserName", TxtUserName.Text)
            cmd.Parameters.AddWithValue("@Password", TxtPassword.Text)
            opok = cmd.ExecuteNonQuery
            If opok > 0 Then
                Me.Close()
            End If
        Catch ex As Exception
        End Try
        cmd.Dispose()
        cn.Close()
    End Sub
    Private Sub SAVERECORDAUTOSMS()
        Dim cn As New SqlConnection
        cn.ConnectionString = SqlConstring
        cn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        cmd.CommandType = CommandType.Text
        Dim opok As Integer
        Try
            cmd.Parameters.Clear()

            For Each row As DataGridViewRow In DGVPOST.Rows
                If row.IsNewRow Then Continue For

                cmd.Parameters.Clear()
                ' TypeSMSAuto is set to 1 for every row regardless of the CmbType value shown, and
                ' each update targets the row's own MDDCode.
                cmd.CommandText = "Update dbo.MainDataDefault set AddSMSAuto =@AddSMSAuto,UpdateSMSAuto =@UpdateSMSAuto,TypeSMSAuto=1  Where MDDCode=@MDDCode"
                ' Concatenating with "" turns an empty or DBNull cell into an empty string.
                cmd.Parameters.AddWithValue("@AddSMSAuto", "" & row.Cells("AddSMSAuto").Value)
                cmd.Parameters.AddWithValue("@UpdateSMSAuto", "" & row.Cells("UpdateSMSAuto").Value)
                cmd.Parameters.AddWithValue("@MDDCode", row.Cells("MDDCode").Value)

                opok = cmd.ExecuteNonQuery
            Next
        Catch ex As Exception
        End Try
        cmd.Dispose()
        cn.Close()
    End Sub
    ''' <summary>
    ''' Order matters: the grid must be bound before headers and CmbType values can be set.
    ''' </summary>
    Private Sub FrmSMS_Email_Task_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LoadDisplayDocument()
        FillData()
        FillDataSMS()
    End Sub

    ''' <summary>
    ''' Handling DataError suppresses the grid's default error dialog, for example when a CmbType
    ''' value has no matching combo item.
    ''' </summary>
    Private Sub DGVPOST_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVPOST.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
End Class
