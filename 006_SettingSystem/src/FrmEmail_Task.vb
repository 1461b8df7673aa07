' Edits the stored email-sender settings and, for a fixed set of documents, the flags for sending
' email automatically on add and on update. On load, the first EmailSettings row fills the text
' boxes and its password is decrypted. Once the form is shown, the grid is bound to
' MainDataDefault rows and each row header gets the Arabic or English name. OK first writes each
' grid row's two flags by MDDCode, then replaces the settings with one encrypted row and closes
' the form if that insert succeeds.
Imports System.Data.SqlClient
Public Class FrmEmail_Task
    Dim cls As New Classes.ClsClasses

    ''' <summary>
    ''' Enter is turned into a Tab key press so the user moves between fields with Enter, and Escape
    ''' closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    Private Sub FrmEmail_Task_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Gives the sender type a default that SelectDataSMS replaces when a settings row exists.
        Me.DUType.SelectedIndex = 0
        SelectDataSMS()

    End Sub
    Public Function SelectDataSMS()
        Try
            Dim ConSql As New SqlConnection
            ConSql.ConnectionString = SqlConstring
            Dim Scom As New SqlCommand
            Scom.Connection = ConSql
            ConSql.Open()

            Scom.CommandText = "Select * from EmailSettings"
            Dim Sread As SqlDataReader

            Sread = Scom.ExecuteReader()
            ' Only the first row is read, and SAVERECORD deletes all rows before inserting one.
            If Sread.Read Then
                ' TypeSender holds the combo's SelectedIndex, so a stored 1 selects the second
                ' item.
                DUType.SelectedIndex = Sread("TypeSender").ToString
                TxtSender.Text = Sread("SenderName").ToString
                TxtUserName.Text = Sread("UserName").ToString
                ' SAVERECORD stores the password encrypted, so it is decrypted here for display.
                TxtPassword.Text = Classes.ClsEncr_Descr.Decrypt(Sread("Password").ToString)
                TxtClientId.Text = Sread("ClientId").ToString
                TxtClientSecret.Text = Sread("ClientSecret").ToString
            Else
                TxtSender.Text = ""
                TxtUserName.Text = ""
                TxtPassword.Text = ""
                TxtClientId.Text = ""
                TxtClientSecret.Text = ""
            End If

            Sread.Close()
            ConSql.Close()
        Catch ex As Exception

        End Try
    End Function
    Private Sub FillData()

        Try
            For Each item As DataGridViewRow In DGVPOST.Rows


                ' The placeholder new row has no bound values, so it is skipped.
                If item.IsNewRow = False Then
                    ' Header text follows currentLanguage by exact string match, and any other
                    ' value leaves the headers unchanged.
                    If currentLanguage = "ar-Sa" Then
                        item.HeaderCell.Value = item.Cells("MDDName").Value.ToString()
                    ElseIf currentLanguage = "en-Us" Then
                        item.HeaderCell.Value = item.Cells("MDDNameEng").Value.ToString()
                    End If

                End If

            Next
        Catch ex As Exception

        End Try
    End Sub
    Private Sub LoadDisplayDocument()
        Dim ds As New DataSet
        Try
            Dim con As New SqlConnection

            con.ConnectionString = SqlConstring

            If con.State = ConnectionState.Closed Then
                con.Open()
            End If

            ' MDDCode identifies each row for the update, and AddEmailAuto and UpdateEmailAuto are
            ' the flags edited in the grid.
            Dim strsql As String = "SELECT MDDCode,MDDValueNo,MDDName,MDDNameEng,AddEmailAuto,UpdateEmailAuto FROM MainDataDefault where  MDDFrmValue=4 and MDDValueNo in (9,10,12,13,14,15,17,30,31,35,37)"

            Dim da As New SqlDataAdapter(strsql, con)

            ds.Clear()
            da.Fill(ds, "MainDataDefault")
            ' FillData and SAVERECORDAUTOSMS read the bound columns by these column names.
            Me.DGVPOST.DataSource = ds.Tables("MainDataDefault")
            da.Dispose()


            con.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        'save default
        SAVERECORDAUTOSMS()
        ' Runs after the flags are saved because a successful insert closes the form.
        SAVERECORD()
    End Sub
    Private Sub SAVERECORDAUTOSMS()

        Dim ConSql As New SqlConnection
        ConSql.ConnectionString = SqlConstring
        ConSql.Open()
        Dim SCom As New SqlCommand
        SCom.Connection = ConSql
        SCom.CommandType = CommandType.Text

        Try
            SCom.Parameters.Clear()



            For Each item As DataGridViewRow In DGVPOST.Rows
                If item.IsNewRow = False Then
                    ' Parameters are cleared for each row so every update carries only that row's
                    ' values.
                    SCom.Parameters.Clear()
                    SCom.CommandText = "Update dbo.MainDataDefault set AddEmailAuto =@AddEmailAuto,UpdateEmailAuto =@UpdateEmailAuto where MDDCode=@MDDCode"
                    ' If returns DBNull.Value when the cell value is Nothing, so an empty cell is
                    ' written as NULL.
                    SCom.Parameters.AddWithValue("@AddEmailAuto", If(item.Cells("AddEmailAuto").Value, DBNull.Value))
                    SCom.Parameters.AddWithValue("@UpdateEmailAuto", If(item.Cells("UpdateEmailAuto").Value, DBNull.Value))
                    SCom.Parameters.AddWithValue("@MDDCode", If(item.Cells("MDDCode").Value, DBNull.Value))
                    Dim iResult As Integer = SCom.ExecuteNonQuery
                End If

            Next
        Catch ex As Exception

        End Try
        SCom.Dispose()
        ConSql.Close()
    End Sub
    Private Sub SAVERECORD()

        Dim ConSql As New SqlConnection
        ConSql.ConnectionString = SqlConstring
        ConSql.Open()
        Dim SCom As New SqlCommand
        SCom.Connection = ConSql
        SCom.CommandType = CommandType.Text

        Try
            SCom.Parameters.Clear()
            ' Deleting every row first makes the insert below the only settings row.
            SCom.CommandText = "Delete From EmailSettings"
            Dim iResult As Integer = SCom.ExecuteNonQuery
            SCom.Parameters.Clear()
            SCom.CommandText = "Insert INTO EmailSettings  (SenderName,UserName,Password,ClientId,ClientSecret,TypeSender) VALUES (@SenderName,@UserName,@Password,@ClientId,@ClientSecret,@TypeSender) "
            SCom.Parameters.AddWithValue("@SenderName", TxtSender.Text)
            SCom.Parameters.AddWithValue("@UserName", TxtUserName.Text)
            SCom.Parameters.AddWithValue("@Password", Classes.ClsEncr_Descr.Encrypt(TxtPassword.Text))
            SCom.Parameters.AddWithValue("@ClientId", TxtClientId.Text)
            SCom.Parameters.AddWithValue("@ClientSecret", TxtClientSecret.Text)
            ' The index is stored rather than the text, matching how SelectDataSMS restores it.
            SCom.Parameters.AddWithValue("@TypeSender", DUType.SelectedIndex)
            iResult = SCom.ExecuteNonQuery
            ' The form stays open when the insert affects no rows.
            If iResult > 0 Then
                Me.Close()
            End If

        Catch ex As Exception

        End Try
        SCom.Dispose()
        ConSql.Close()
    End Sub

    ''' <summary>
    ''' FillData must follow LoadDisplayDocument because it reads the columns that the binding
    ''' creates.
    ''' </summary>
    Private Sub FrmEmail_Task_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        LoadDisplayDocument()
        FillData()
    End Sub
End Class
