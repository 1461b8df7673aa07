' Lists fingerprint device records from the IPAddressDevice table in a grid, lets the user edit
' them, and saves by replacing the whole table. Loading fills a shared DataTable bound to the
' grid. F3 or Edit unlocks the grid. F5 or Save deletes every stored row and reinserts each grid
' row that has a name, inside one transaction, then relocks the grid. When not editing,
' double-clicking a row copies its IP address and terminal number into public fields and closes
' the form.
Imports System.Data.SqlClient
Imports Classes

Public Class FrmFingerprintDevices
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Set only by a double-click in read-only mode; if the form closes any other way, both stay
    ''' Nothing.
    ''' </summary>
    Public AddressIP As String
    Public DeviceNo As String

    ''' <summary>
    ''' Kept for the form's lifetime and rebound on every load.
    ''' </summary>
    Dim Tb As New DataTable
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Private Sub FrmFingerprintDevices_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadDevice()
    End Sub
    ''' <summary>
    ''' Any exception is swallowed, so a failed query leaves the grid showing whatever it held
    ''' before.
    ''' </summary>
    Function LoadDevice()
        Try
            Ad = New SqlDataAdapter("Select IPAddress,NameDeveic,TerminalNo from IPAddressDevice", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            ' Tb is reused, so without clearing, a reload after saving would append a second copy
            ' of every row.
            Tb.Clear()
            Ad.Fill(Tb)

            DGVINVOICE.DataSource = Tb
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' The enabled state of the Save and Edit buttons acts as the mode flag: F3 only enters edit
    ''' mode when Edit is enabled, and F5 only saves while Save is enabled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

        If keyData = Keys.Escape Then
            Me.Close()
        End If

        If keyData = Keys.F3 Then
            If BtnEdit.Enabled Then
                BTNUPDATERECORD()
            Else

            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled Then
                BTNSAVEANDUPDATERECORD()
            End If
        End If

    End Function
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()

        Dim numberOfRecordsAffected As Integer

        Dim SqlConnection As New SqlConnection
        SqlConnection.ConnectionString = SqlConstring
        If SqlConnection.State = ConnectionState.Closed Then
            SqlConnection.Open()
        End If

        Dim SqlCommand As New SqlCommand
        SqlCommand.Connection = SqlConnection
        ' The delete and the inserts share one transaction, so a failure partway through rolls
        ' back and leaves the previous rows intact.
        Dim SqlTransaction As SqlTransaction = SqlConnection.BeginTransaction
        SqlCommand.Transaction = SqlTransaction

        Try

            SqlCommand.CommandType = CommandType.Text
            SqlCommand.CommandText = "Delete from IPAddressDevice"
            SqlCommand.ExecuteNonQuery()
            SqlCommand.Parameters.Clear()

            SqlCommand.CommandText = "INSERT INTO [IPAddressDevice] (NameDeveic,IPAddress,TerminalNo,Status,UserNo,PassNo) VALUES(@NameDeveic,@IPAddress,@TerminalNo,@Status,@UserNo,@PassNo)"
            SqlCommand.Parameters.Add("@NameDeveic", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@IPAddress", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@TerminalNo ", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@Status", SqlDbType.Bit).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@UserNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@PassNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            For Each row As DataGridViewRow In DGVINVOICE.Rows

                If Not row.IsNewRow Then

                    ' Rows with an empty device name are skipped. Every inserted row gets Status
                    ' True and empty UserNo and PassNo.
                    If row.Cells("NameDeveic").Value.ToString <> "" Then

                            SqlCommand.Parameters(0).Value = row.Cells("NameDeveic").Value.ToString
                            SqlCommand.Parameters(1).Value = row.Cells("IPAddress").Value.ToString
                            ' Val reads leading digits, so "12a" becomes 12 and "abc" becomes 0.
                            SqlCommand.Parameters(2).Value = Val(row.Cells("TerminalNo").Value.ToString)
                            SqlCommand.Parameters(3).Value =True
                            SqlCommand.Parameters(4).Value = ""
                            SqlCommand.Parameters(5).Value = ""
                            numberOfRecordsAffected = SqlCommand.ExecuteNonQuery()

                    End If
                End If

            Next

            SqlTransaction.Commit()
            ' This holds only the last insert's count. If no row had a name, the delete is still
            ' committed, but the grid stays in edit mode.
            If numberOfRecordsAffected > 0 Then
                LoadDevice()
                BtnSave.Enabled = False
                BtnEdit.Enabled = True
                DGVINVOICE.ReadOnly = True
                DGVINVOICE.AllowUserToAddRows = False
                DGVINVOICE.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Else

            End If

        Catch ex As Exception
            ' After a rollback, the grid stays editable so the user can correct and retry.
            SqlTransaction.Rollback()

        End Try
        SqlCommand.Dispose()
        SqlConnection.Close()

    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Puts the form in edit mode, which disables double-click selection and F3 until the next
    ''' successful save.
    ''' </summary>
    Sub BTNUPDATERECORD()
        BtnSave.Enabled = True
        BtnEdit.Enabled = False
        DGVINVOICE.ReadOnly = False
        DGVINVOICE.AllowUserToAddRows = True
        DGVINVOICE.SelectionMode = DataGridViewSelectionMode.CellSelect
    End Sub
    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' Selection works only in read-only mode. A RowIndex below zero means the header row was
        ' clicked.
        If BtnSave.Enabled Then  Exit Sub
        If e.RowIndex < 0 OrElse DGVINVOICE.CurrentRow Is Nothing Then Exit Sub
        AddressIP = DGVINVOICE.CurrentRow.Cells("IPAddress").Value.ToString
        DeviceNo = DGVINVOICE.CurrentRow.Cells("TerminalNo").Value.ToString
        Me.Close()
    End Sub

End Class
