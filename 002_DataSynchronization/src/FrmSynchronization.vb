' Edits the connection settings kept as one row in the Synchronization table and starts or resets
' synchronization. On load, LoadDisplay copies the first row into the text boxes and radio
' buttons. Save runs Validations and then UPDATERECORD, which replaces the table's contents with a
' single row built from the same controls. The Manual column links to the three radio buttons in
' both directions: 1 is RBManual, 3 is RbExitRep and 0 is RbNotSy. A separate button clears the
' synchronization tracking tables after the user confirms.
Imports System.Data.SqlClient
Public Class FrmSynchronization
    ''' <summary>
    ''' Supplies the localized message text looked up by key, the internet check and the registry
    ''' lookup used below.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    Private Sub FrmSynchronization_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDisplay()
    End Sub

    ''' <summary>
    ''' Enter is turned into a Tab so focus moves to the next field, and Escape closes the form. No
    ''' value is returned, so the result is False and the key is not marked as handled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Only the first row is read. If the table is empty, the controls keep their designer values.
    ''' An exception ends the load inside the Catch with no message.
    ''' </summary>
    Public Sub LoadDisplay()
        Try
            Dim Conn As New Data.SqlClient.SqlConnection
            Conn.ConnectionString = SqlConstring
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = Conn
            Conn.Open()
            cmd.CommandText = "select * from Synchronization"
            Dim Dr As SqlClient.SqlDataReader
            Dr = cmd.ExecuteReader
            If Dr.Read Then
                TxtID.Text = Dr!ID.ToString
                TxtServerName.Text = Dr!NameServerM.ToString
                TxtPublication.Text = Dr!NameServerPc.ToString
                txtwebuserurl.Text = Dr!WebSyncUrl_Login.ToString
                txtwebpasswordurl.Text = Dr!WebSyncUrl_Password.ToString
                ' The string is converted to a number for each comparison. For example, "3"
                ' selects RbExitRep, and any value other than 0, 1 or 3 leaves every radio button
                ' as it was.
                If Dr!Manual.ToString = 1 Then
                    RBManual.Checked = True
                Else
                    If Dr!Manual.ToString = 3 Then
                        RbExitRep.Checked = True
                    Else
                        If Dr!Manual.ToString = 0 Then
                            RbNotSy.Checked = True
                            ' Setting RbNotSy.Checked also raises RbNotSy_CheckedChanged. Either
                            ' way, the branch test below sets the button state last.
                            BtnSynchronization.Enabled = False
                        End If
                    End If
                End If
                ' After a load, the sync button's state depends only on this test: it is enabled
                ' when the stored branch equals the current BranchID, whatever the Manual code is.
                If BranchID = Dr!BranchID.ToString Then
                    BtnSynchronization.Enabled = True
                Else
                    BtnSynchronization.Enabled = False
                End If

                ' The stored text, such as "True", is converted to Boolean. An empty value cannot
                ' be converted, and the load then ends in the Catch.
                ChGaid.Checked = Dr!SynGaidEntry.ToString
            End If
            Dr.Close()
            Conn.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The old rows are deleted and one new row is inserted, as two separate statements. If the
    ''' insert fails after the delete, the table is left with no row.
    ''' </summary>
    Private Sub UPDATERECORD()
        Dim Row As Integer
        Dim C As String
        Dim Conn As New Data.SqlClient.SqlConnection
        Conn.ConnectionString = SqlConstring
        ' Open is outside the Try, so a connection failure is raised to BtnSave_Click.
        Conn.Open()
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = Conn
        Cmd.CommandType = CommandType.Text
        Try
            Cmd.Parameters.Clear()
            C = "Delete from Synchronization"
            Cmd.CommandText = C
            Row = Cmd.ExecuteNonQuery()
            Cmd.Parameters.Clear()

            C = "INSERT INTO Synchronization ([ID],[NameServerM],[PasswordSeM],[Notes],[LoginNameM],[Manual],[NameServerPc],[PasswordSePc] ,[LoginNamePc] ,[SyncKind] " & _
                " ,[WebSyncUrl] ,[WebSyncUrl_Login]  ,[WebSyncUrl_Password] " & _
                " ,[AltSnapshotFolder_Path],[AltSnapshotFolder_User] ,[AltSnapshotFolder_Password],[RepEvrey],[BranchID],[PC_Name],[SynGaidEntry])" & _
                "VALUES(@ID,@NameServerM,@PasswordSeM,@Notes,@LoginNameM,@Manual,@NameServerPc,@PasswordSePc,@LoginNamePc,@SyncKind" & _
                 ",@WebSyncUrl ,@WebSyncUrl_Login,@WebSyncUrl_Password,@AltSnapshotFolder_Path,@AltSnapshotFolder_User ,@AltSnapshotFolder_Password,@RepEvrey,@BranchID,@PC_Name,@SynGaidEntry)"
            Cmd.CommandText = C
            ' SqlClient binds these parameters by name, so their order here does not have to match
            ' the SQL text. Values are assigned below by index, and the index follows this Add
            ' order. For example, index 0 is @NameServerM, 4 is @Manual and 16 is @ID.
            Cmd.Parameters.Add("@NameServerM", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@PasswordSeM", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@LoginNameM", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@Notes", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@Manual", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@NameServerPc", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@PasswordSePc", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@LoginNamePc", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@SyncKind", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@WebSyncUrl", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@WebSyncUrl_Login", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@WebSyncUrl_Password", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@AltSnapshotFolder_Path", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@AltSnapshotFolder_User", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@AltSnapshotFolder_Password", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@RepEvrey", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@ID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@PC_Name", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@SynGaidEntry", SqlDbType.Bit).Direction = ParameterDirection.Input

            Cmd.Parameters(0).Value = TxtServerName.Text
            Cmd.Parameters(1).Value = ""
            Cmd.Parameters(2).Value = ""
            Cmd.Parameters(3).Value = ""
            ' Encodes the radio button choice with the same codes LoadDisplay reads. If no radio
            ' button is checked, parameter 4 is given no value.
            If RBManual.Checked Then
                Cmd.Parameters(4).Value = 1
            Else
                If RbExitRep.Checked Then
                    Cmd.Parameters(4).Value = 3
                Else
                    If RbNotSy.Checked Then
                        Cmd.Parameters(4).Value = 0
                    End If
                End If
            End If


            Cmd.Parameters(5).Value = TxtPublication.Text
            Cmd.Parameters(6).Value = ""
            Cmd.Parameters(7).Value = ""
            ' SyncKind and RepEvrey are always stored as 0. The fields written as empty strings
            ' are not read back by LoadDisplay.
            Cmd.Parameters(8).Value = 0
            Cmd.Parameters(9).Value = ""
            Cmd.Parameters(10).Value = txtwebuserurl.Text.Trim
            Cmd.Parameters(11).Value = txtwebpasswordurl.Text.Trim
            Cmd.Parameters(12).Value = ""
            Cmd.Parameters(13).Value = ""
            Cmd.Parameters(14).Value = ""
            Cmd.Parameters(15).Value = 0
            ' ID is always 1, so the single row keeps the same ID after every save.
            Cmd.Parameters(16).Value = 1
            Cmd.Parameters(17).Value = BranchID
            ' Records which machine last saved the settings.
            Cmd.Parameters(18).Value = My.Computer.Name
            Cmd.Parameters(19).Value = ChGaid.Checked

            Row = Cmd.ExecuteNonQuery()
            ' The confirmation appears only when the insert reports an affected row. Errors inside
            ' the Try show no message.
            If Row > 0 Then
                MessageBox.Show(Clsmain.GetMsg("SaveRecord"), Clsmain.GetMsg("HeaderRepN"))
            End If
        Catch ex As Exception
        End Try
        ' These lines come after the Try block, so they are reached even when a statement inside
        ' it fails.
        Cmd.Dispose()
        Conn.Close()
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If (Validations() = True) Then
            UPDATERECORD()
        End If
    End Sub
    ''' <summary>
    ''' When "not synchronized" is selected, nothing is checked. Otherwise the fields are tested in
    ''' this order: server, web login, web password, then publication. Only the first empty one gets
    ''' a message and focus, and the function then returns False.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True
        If RbNotSy.Checked Then

        Else
            If TxtServerName.Text.Trim = "" Then
                MessageBox.Show(Clsmain.GetMsg("ServerMain"), Clsmain.GetMsg("HeaderRepN"))
                TxtServerName.Focus()
                Validations = False
            ElseIf txtwebuserurl.Text.Trim = "" Then
                MessageBox.Show(Clsmain.GetMsg("TxtUserNameN"), Clsmain.GetMsg("HeaderRepN"))
                txtwebuserurl.Focus()
                Validations = False
            ElseIf txtwebpasswordurl.Text.Trim = "" Then
                MessageBox.Show(Clsmain.GetMsg("TxtUserPasswordSN"), Clsmain.GetMsg("HeaderRepN"))
                txtwebpasswordurl.Focus()
                Validations = False
            ElseIf TxtPublication.Text.Trim = "" Then
                MessageBox.Show(Clsmain.GetMsg("NameDataBase"), Clsmain.GetMsg("HeaderRepN"))
                TxtPublication.Focus()
                Validations = False
            End If
        End If
        Return Validations
    End Function
    Private Sub BtnSynchronization_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSynchronization.Click
        ' The Synchroniz dialog opens only when the internet check returns True. Otherwise the
        ' click does nothing.
        If Clsmain.ConnectToInternet() = True Then
            Dim frmSyn = New Synchroniz
            frmSyn.ShowDialog()
        End If
    End Sub
    Private Sub BtnAddDataBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddDataBase.Click
        ' Fills the publication box from the registry value "NameDB" under the application's name.
        TxtPublication.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName, "NameDB")
    End Sub

    ''' <summary>
    ''' Keeps the sync button in step with the radio button the user picks after load.
    ''' </summary>
    Private Sub RbNotSy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbNotSy.CheckedChanged
        If RbNotSy.Checked Then
            BtnSynchronization.Enabled = False
        Else
            BtnSynchronization.Enabled = True
        End If
    End Sub

    Private Sub BtnDeleteSynchronization_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteSynchronization.Click
        ' The result of MessageBox.Show is compared with vbYes, which has the same value as
        ' DialogResult.Yes. Only a Yes answer continues.
        Dim Msg As String = MessageBox.Show(Clsmain.GetMsg("SynIns"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If Msg = vbYes Then
            Updatesynchronize()
        End If
    End Sub
    ''' <summary>
    ''' Marks every AllTransUser row with InitializationDate 'True' and then empties three tracking
    ''' tables. Each statement commits on its own, so an error partway leaves the earlier steps
    ''' applied.
    ''' </summary>
    Private Sub Updatesynchronize()
        Dim Row As Integer
        Dim C As String
        Dim Conn As New Data.SqlClient.SqlConnection
        Conn.ConnectionString = SqlConstring
        Conn.Open()
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = Conn
        Cmd.CommandType = CommandType.Text
        Try
            Cmd.Parameters.Clear()
            C = "Update AllTransUser Set InitializationDate='True'"
            Cmd.CommandText = C
            Row = Cmd.ExecuteNonQuery()
            Cmd.Parameters.Clear()
            C = "Delete from SynchronizationConflicts"
            Cmd.CommandText = C
            Row = Cmd.ExecuteNonQuery()
            Cmd.Parameters.Clear()
            C = "Delete from SynchronizationCount"
            Cmd.CommandText = C
            Row = Cmd.ExecuteNonQuery()
            Cmd.Parameters.Clear()
            C = "Delete from SynchronizationUpdate"
            Cmd.CommandText = C
            Row = Cmd.ExecuteNonQuery()
            ' The button is disabled only when all four statements have run without an exception.
            BtnDeleteSynchronization.Enabled = False
        Catch ex As Exception
        End Try
        Cmd.Dispose()
        Conn.Close()
    End Sub

End Class
