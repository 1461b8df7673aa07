''' <summary>
''' Shows and edits the single set of WhatsApp Business settings kept in the WhatsAppBusiness table.
''' On load, SelectDisplayData copies the first row into the text boxes and the two selectors DUType
''' and DuTypeTemplete, or blanks them when the table is empty. Saving empties the table and inserts
''' a row built from the controls. Deleting empties it after a Yes answer, and both close the form
''' when rows were affected. Each query opens its own connection from the module-level SqlConstring
''' and swallows database errors, so a failure leaves the form as it was. Enter moves focus as Tab
''' does, and Escape closes the form.
''' </summary>
Public Class FrmWhatsAppSetting
    ''' <summary>
    ''' Supplies the localized message and caption texts shown after saving and before deleting.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    Private Sub FrmWhatsAppSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SelectDisplayData()
    End Sub
    ''' <summary>
    ''' No Return is reached, so the function yields False and the key is still processed as usual
    ''' after Enter queues a Tab keystroke or Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Reads only the first row. Any exception, such as a failed connection, is caught and ignored,
    ''' leaving the controls at their designer values.
    ''' </summary>
    Function SelectDisplayData()
        Try
            Dim MyConnection As SqlClient.SqlConnection
            Dim myCommand As SqlClient.SqlCommand
            Dim myReader As SqlClient.SqlDataReader
            MyConnection = New SqlClient.SqlConnection
            MyConnection.ConnectionString = SqlConstring
            myCommand = New SqlClient.SqlCommand
            myCommand.Connection = MyConnection
            MyConnection.Open()
            myCommand.CommandText = "Select * from WhatsAppBusiness"
            myReader = myCommand.ExecuteReader()
            If myReader.Read Then
                Me.TxtBusinessID.Text = myReader("WhatsAppBusinessId").ToString
                Me.TxtBusinessAccountID.Text = myReader("WhatsAppBusinessAccountID").ToString
                Me.TxtBusinessPhoneNumberID.Text = myReader("WhatsAppBusinessPhoneNumberId").ToString
                Me.TxtAccessToken.Text = myReader("WhatsBusinessAccessToken").ToString
                Me.TxtNameTemplete.Text = myReader("WhatsBusinessTemplateName").ToString
                ' Setting DUType.SelectedIndex after the text boxes are filled can raise
                ' DUType_SelectedItemChanged, which clears the business ID and account ID just
                ' loaded when the index is non-zero. The stored text is converted to an Integer,
                ' and a value that isn't a valid index throws, so the Catch skips the template
                ' type below.
                Me.DUType.SelectedIndex = myReader("CompanyType").ToString
                Me.DuTypeTemplete.SelectedIndex = myReader("TemplatesType").ToString
            Else
                Me.TxtBusinessID.Text = ""
                Me.TxtBusinessAccountID.Text = ""
                Me.TxtBusinessPhoneNumberID.Text = ""
                Me.TxtAccessToken.Text = ""
                Me.TxtNameTemplete.Text = ""
                ' With no row, both selectors fall back to their first entry, index 0.
                Me.DUType.SelectedIndex = 0
                Me.DuTypeTemplete.SelectedIndex = 0
            End If
            myReader.Close()
            MyConnection.Close()
        Catch ex As Exception
        End Try
    End Function
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        SAVERECORD()
    End Sub
    ''' <summary>
    ''' Keeps the table at one row by deleting every row before inserting the current values, so
    ''' SelectDisplayData's first-row read finds this record.
    ''' </summary>
    Private Sub SAVERECORD()
        Dim MyConnection As SqlClient.SqlConnection
        Dim myCommand As SqlClient.SqlCommand
        Dim TEX As Integer
        MyConnection = New SqlClient.SqlConnection
        MyConnection.ConnectionString = SqlConstring
        MyConnection.Open()
        myCommand = New SqlClient.SqlCommand
        myCommand.Connection = MyConnection
        myCommand.CommandType = CommandType.Text
        Try
            myCommand.Parameters.Clear()
            myCommand.CommandText = "Delete From WhatsAppBusiness"
            ' This count is overwritten below, and only the insert's count decides success.
            TEX = myCommand.ExecuteNonQuery()
            myCommand.Parameters.Clear()
            ' The two selector indices are written straight into the SQL as numbers, in column
            ' order TemplatesType then CompanyType. For example, DuTypeTemplete at 1 and DUType at
            ' 0 end the value list with ,1,0). The text fields are passed as parameters.
            myCommand.CommandText = "Insert INTO WhatsAppBusiness (WhatsBusinessTemplateName,WhatsBusinessAccessToken,WhatsAppBusinessId,WhatsAppBusinessAccountID,WhatsAppBusinessPhoneNumberId,TemplatesType,CompanyType) VALUES (@TemplateName,@AccessToken,@BusinessId,@BusinessAccountID,@BusinessPhoneNumberId," & Me.DuTypeTemplete.SelectedIndex & "," & Me.DUType.SelectedIndex & ") "
            myCommand.Parameters.AddWithValue("@TemplateName", Me.TxtNameTemplete.Text)
            myCommand.Parameters.AddWithValue("@AccessToken", Me.TxtAccessToken.Text)
            myCommand.Parameters.AddWithValue("@BusinessId", Me.TxtBusinessID.Text)
            myCommand.Parameters.AddWithValue("@BusinessAccountID", Me.TxtBusinessAccountID.Text)
            myCommand.Parameters.AddWithValue("@BusinessPhoneNumberId", Me.TxtBusinessPhoneNumberID.Text)
            TEX = myCommand.ExecuteNonQuery()
            ' A failed insert raises into the empty Catch, so the form stays open with no message.
            If TEX > 0 Then
                MessageBox.Show(Clsmain.GetMsg("SaveSettingN"), Clsmain.GetMsg("HeaderRepN"))
                Me.Close()
            End If

        Catch ex As Exception
        End Try
        ' Runs whether or not the Try block failed, since its exceptions are caught.
        myCommand.Dispose()
        MyConnection.Close()
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETERECORD()
    End Sub

    ''' <summary>
    ''' Empties the whole table after the user answers Yes, while No leaves everything unchanged.
    ''' </summary>
    Private Sub DELETERECORD()
        Dim RESULT1 As String

        RESULT1 = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If RESULT1 = vbYes Then


            Dim MyConnection As SqlClient.SqlConnection
            Dim myCommand As SqlClient.SqlCommand
            Dim TEX As Integer
            MyConnection = New SqlClient.SqlConnection
            MyConnection.ConnectionString = SqlConstring
            MyConnection.Open()
            myCommand = New SqlClient.SqlCommand
            myCommand.Connection = MyConnection
            myCommand.CommandType = CommandType.Text
            Try
                myCommand.Parameters.Clear()
                myCommand.CommandText = "Delete From WhatsAppBusiness"
                TEX = myCommand.ExecuteNonQuery()
                ' When the table was already empty, TEX is 0 and the form stays open.
                If TEX > 0 Then
                    Me.Close()
                End If
            Catch ex As Exception
            End Try
            myCommand.Dispose()
            MyConnection.Close()
        End If
    End Sub

    ''' <summary>
    ''' Index 0 enables the template name, business ID and account ID boxes. Any other index
    ''' disables and clears the two ID boxes, so a later save stores empty strings for them. The
    ''' template name box is only enabled here, never disabled.
    ''' </summary>
    Private Sub DUType_SelectedItemChanged(sender As Object, e As EventArgs) Handles DUType.SelectedItemChanged
        If DUType.SelectedIndex = 0 Then
            TxtNameTemplete.Enabled = True
            TxtBusinessID.Enabled = True
            TxtBusinessAccountID.Enabled = True
        Else
            TxtBusinessID.Enabled = False
            TxtBusinessAccountID.Enabled = False
            TxtBusinessID.Text = ""
            TxtBusinessAccountID.Text = ""
        End If
    End Sub
End Class
