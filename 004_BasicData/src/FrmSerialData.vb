' Lets the user view and edit a list of names stored in MainData under MFrmValue 16, along with
' three settings shared by all of them. Loading reads those rows into the grid, takes the settings
' from the first row, and starts the form in view mode. Edit switches to edit mode. Save checks
' the grid's row count against the chosen sum option, deletes every stored row for this form
' value, then inserts one row per non-empty grid name, stamping each with the current settings.
' F3, F5 and Escape act only when the matching button is enabled, so keys follow the same mode as
' the buttons.
Option Compare Text

Imports Classes

Public Class FrmSerialData
    Dim Clsmain As New ClsClasses

    ''' <summary>
    ''' Backing table for the grid; LoadData clears it before filling so a reload replaces rows
    ''' instead of appending them.
    ''' </summary>
    Dim Tb As New DataTable
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder

    Private Sub FrmSerialData_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both selections get index 0 first so they hold a value even when no stored rows exist.
        CmbSum.SelectedIndex = 0
        CmbOption.SelectedIndex = 0
        LoadData()
        BTNENABLEDTRUE()
    End Sub

    Private Sub LoadData()
        Ad = New SqlClient.SqlDataAdapter("Select  MDCodeID,MName,OprType,WeightAdd,ChAddQty from MainData where MFrmValue=16", SqlConstring)
        cmd = New SqlClient.SqlCommandBuilder(Ad)
        Tb.Clear()
        Ad.Fill(Tb)
        DGVINVOICE.DataSource = Tb

        ' Save writes the same three settings onto every row, so the first row is enough to
        ' restore them.
        If Tb.Rows.Count > 0 Then
            CmbSum.SelectedIndex = CInt(Val(Tb.Rows(0)("OprType").ToString))
            CmbOption.SelectedIndex = CInt(Val(Tb.Rows(0)("WeightAdd").ToString))
            ChAddSum.Checked = CBool(Tb.Rows(0)("ChAddQty").ToString)
        End If
    End Sub

    ''' <summary>
    ''' View mode: only Edit and Exit work, and the grid offers no new-row line and no name editing.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnSave.Enabled = False
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        DGVINVOICE.AllowUserToAddRows = False
        DGVINVOICE.Columns("MName").ReadOnly = True
    End Sub

    ''' <summary>
    ''' Edit mode: the grid gains its new-row line, so Rows.Count from here on includes that one
    ''' extra row.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        DGVINVOICE.AllowUserToAddRows = True
        DGVINVOICE.Columns("MName").ReadOnly = False
    End Sub

    Public Sub BTNUPDATERECORD()
        BtnEnableFalse()

    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVERECORD()
    End Sub

    Public Sub BTNSAVERECORD()
        ' Rows.Count - 1 drops the new-row line. With sum option 5, four names plus the new row
        ' give 5 - 1 = 4, which passes; three names fail. Any other non-zero option needs three
        ' names, and option 0 needs none.
        If CmbSum.SelectedIndex() = 5 Then
            If DGVINVOICE.Rows.Count - 1 < 4 Then
                DGVINVOICE.Focus()
                MessageBox.Show(Clsmain.GetMsg("FleidsData"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
        ElseIf CmbSum.SelectedIndex() <> 0 Then
            If DGVINVOICE.Rows.Count - 1 < 3 Then
                DGVINVOICE.Focus()
                MessageBox.Show(Clsmain.GetMsg("FleidsData"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
        End If
        SAVERECORD()
    End Sub

    Sub SAVERECORD()
        Dim ConSave As New SqlClient.SqlConnection
        ConSave.ConnectionString = SqlConstring
        ConSave.Open()
        Dim cmdSave As New SqlClient.SqlCommand
        cmdSave.Connection = ConSave
        cmdSave.CommandType = CommandType.Text
        Dim iRecordsAffected As Integer
        Try
            '*********************************************************************************************************
            cmdSave.CommandText = "Delete from dbo.MainData  where MFrmValue=16"
            ' Rows removed in the grid are simply not reinserted, because the loop below rebuilds
            ' the whole list from the grid.
            iRecordsAffected = cmdSave.ExecuteNonQuery()
            cmdSave.Parameters.Clear()
            '*********************************************************************************************************
            cmdSave.CommandText = "INSERT INTO [dbo].[MainData]([MDCode],[MDCodeID],[MBranchID],[MName],[MNotes],[MFrmValue],[MAccID],[OprType],[WeightAdd],[ChAddQty]) VALUES  (@MDCode, @MDCodeID,@MBranchID,@MName, @MNotes, @MFrmValue, @MAccID,@OprType,@WeightAdd,@ChAddQty)"
            ' The delete left the parameter list empty, so these ten parameters take indexes 0 to
            ' 9 in this order, matching the positional assignments in the loop.
            Dim MDCode = cmdSave.Parameters.Add("@MDCode", SqlDbType.Int) : MDCode.Direction = ParameterDirection.Input
            Dim MDCodeID = cmdSave.Parameters.Add("@MDCodeID", SqlDbType.Int) : MDCodeID.Direction = ParameterDirection.Input
            Dim MBranchID = cmdSave.Parameters.Add("@MBranchID", SqlDbType.Int) : MBranchID.Direction = ParameterDirection.Input
            Dim MName = cmdSave.Parameters.Add("@MName", SqlDbType.NVarChar, 100) : MName.Direction = ParameterDirection.Input
            Dim MNotes = cmdSave.Parameters.Add("@MNotes", SqlDbType.NText) : MNotes.Direction = ParameterDirection.Input
            Dim MFrmValue = cmdSave.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50) : MFrmValue.Direction = ParameterDirection.Input
            Dim MAccID = cmdSave.Parameters.Add("@MAccID", SqlDbType.Int) : MAccID.Direction = ParameterDirection.Input
            Dim OprType = cmdSave.Parameters.Add("@OprType", SqlDbType.Int) : OprType.Direction = ParameterDirection.Input
            Dim WeightAdd = cmdSave.Parameters.Add("@WeightAdd", SqlDbType.Int) : WeightAdd.Direction = ParameterDirection.Input
            Dim ChAddQty = cmdSave.Parameters.Add("@ChAddQty", SqlDbType.Bit) : ChAddQty.Direction = ParameterDirection.Input
            '*********************************************************************************************************
            For Each DGVR As DataGridViewRow In DGVINVOICE.Rows
                If DGVR.IsNewRow = False Then
                    ' Rows with a blank name are skipped and are gone after the save.
                    If DGVR.Cells("MName").Value.ToString <> "" Then
                        ' Both keys are asked for again on each row, after the previous row's
                        ' insert has run.
                        cmdSave.Parameters(0).Value = Clsmain.MaxRecord2("MainData", "MDCode")
                        cmdSave.Parameters(1).Value = Clsmain.MaxRecord4("MainData", "MDCodeID", "MFrmValue", 16)
                        cmdSave.Parameters(2).Value = BranchID
                        cmdSave.Parameters(3).Value = DGVR.Cells("MName").Value.ToString
                        cmdSave.Parameters(4).Value = ""
                        cmdSave.Parameters(5).Value = 16
                        cmdSave.Parameters(6).Value = 0
                        ' The current settings go onto every inserted row.
                        cmdSave.Parameters(7).Value = CmbSum.SelectedIndex
                        cmdSave.Parameters(8).Value = CmbOption.SelectedIndex
                        cmdSave.Parameters(9).Value = ChAddSum.Checked
                        iRecordsAffected = cmdSave.ExecuteNonQuery()
                    End If
                End If
            Next

            '*************************************************************************************************
            Clsmain.SaveAllTransfer("تصميم ملاحظات الصنف", 206, 0, 0, 0)

            ' Runs only if every insert succeeds; if anything throws, the form stays in edit mode,
            ' and the command and connection are still released below.
            BTNENABLEDTRUE()
        Catch ex As Exception
        End Try
        cmdSave.Dispose()
        ConSave.Close()
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F5 saves, F3 enters edit mode and Escape closes, each only while its button is enabled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVERECORD()
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            End If
        End If
    End Function

    ''' <summary>
    ''' Renumbers the Sr column of the whole grid after each add, skipping the new-row line, so
    ''' three names read 1, 2, 3.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1

            For Each DGVR As DataGridViewRow In DGVINVOICE.Rows

                If DGVR.IsNewRow = False Then
                    DGVR.Cells("Sr").Value = i
                    i += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
