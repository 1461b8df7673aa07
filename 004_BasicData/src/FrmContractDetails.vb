' Shows and edits the contract term lines for one contract type, which is picked in LisBSearch.
' Load fills that list in the UI language, loads the rows, switches to view mode and then applies
' permission 848 to BtnEdit. Edit (the button or F3) unlocks the grid and locks the type list.
' Save (the button or F5) deletes every row of the type, inserts each non-empty grid line again
' and returns to view mode. When Frm is set, the form works as a picker: a double-click puts the
' row's text in ContractRow and closes the form.
Option Compare Text
Imports System.Data.SqlClient
Imports Classes
Public Class FrmContractDetails
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    Public Frm As String = ""
    Public ContractRow As String = ""
    Private Sub FrmContractDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' PermissionString is read for this user and branch here, before SetThisFormPermissions
        ' checks it at the end of Load.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)

        ' Option Compare Text makes these language checks ignore case, so "AR-SA" matches as well.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDName", "MDDCode", "MDDFrmValue", "16", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDNameEng", "MDDCode", "MDDFrmValue", "16", LisBSearch)
        End If
        If Frm <> "" Then
            ' Frm holds the index to preselect, as text. A changed index raises
            ' SelectedIndexChanged, which loads rows already.
            LisBSearch.SelectedIndex = Frm
            DGVINVOICE.Dock = DockStyle.Fill
            DGVINVOICE.Columns("ConName").Width = 647
        End If
        LoadData()
        BTNENABLEDTRUE()
        ' This runs after BTNENABLEDTRUE, so the permission check wins over its BtnEdit = True.
        SetThisFormPermissions()
    End Sub
    Private Sub SetThisFormPermissions()
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 848)
    End Sub
    Private Sub LoadData()
        Try
            Dim ds As New DataSet
            Dim ad As SqlDataAdapter
            ' Only rows of the selected type are fetched. If anything fails, the Catch leaves the
            ' grid as it was.
            ad = New SqlDataAdapter("Select * from ContractDetails where TypeID=@TypeID", SqlConstring)
            ad.SelectCommand.Parameters.AddWithValue("@TypeID", LisBSearch.SelectedValue)
            Dim cb As New SqlCommandBuilder(ad)
            ds.Clear()
            ad.Fill(ds, "ContractDetails")
            DGVINVOICE.DataSource = ds.Tables("ContractDetails")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BTNENABLEDTRUE()
        ' View mode: Save is off, the grid is read-only with no new-row line, and the type list
        ' can be changed.
        BtnSave.Enabled = False
        BtnEdit.Enabled = True
        BtnExit.Enabled = True

        DGVINVOICE.AllowUserToAddRows = False
        DGVINVOICE.Columns("ConName").ReadOnly = True
        LisBSearch.Enabled = True
    End Sub
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnEdit.Enabled = False
        ' Exit is disabled during editing, and ProcessCmdKey checks it, so Escape cannot close the
        ' form mid-edit either.
        BtnExit.Enabled = False

        DGVINVOICE.AllowUserToAddRows = True
        DGVINVOICE.Columns("ConName").ReadOnly = False
        LisBSearch.Enabled = False
        ' AllowUserToAddRows was just turned on, so the last row is the new-row line. MoveRow
        ' places the cursor there, and the Tab keystroke moves on from that cell.
        MoveRow()
        SendKeys.Send("{Tab}")
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Example: three data rows plus the new-row line give Count 4, so the cell (0, 3)
                ' in the new-row line is selected.
                Dim count As Integer = DGVINVOICE.Rows.Count - 1
                DGVINVOICE.CurrentCell = DGVINVOICE.Item(0, count)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub BTNUPDATERECORD()
        BtnEnableFalse()
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVERECORD()
    End Sub
    Public Sub BTNSAVERECORD()
        SAVERECORD()
    End Sub
    Public Sub SAVERECORD()
        Dim sqlConnection1 As New SqlConnection
        sqlConnection1.ConnectionString = SqlConstring
        sqlConnection1.Open()
        Dim com As New SqlCommand
        Dim myValue As Integer
        com.Connection = sqlConnection1
        com.CommandType = CommandType.Text
        Try

            ' Saving replaces the whole set. Say the grid holds "A", "" and "B": every row of the
            ' type is deleted, then only A and B are inserted.
            com.CommandText = "Delete from ContractDetails  Where TypeID=@TypeID"
            com.Parameters.AddWithValue("@TypeID", LisBSearch.SelectedValue)
            myValue = com.ExecuteNonQuery()

            com.Parameters.Clear()
            com.CommandText =
                            "INSERT INTO ContractDetails([ConName],[TypeID]) VALUES (@ConName, @TypeID)"
            ' Both parameters are declared once and refilled for each row by position: 0 is
            ' ConName and 1 is TypeID.
            com.Parameters.Add("@ConName", SqlDbType.NText).Direction = ParameterDirection.Input
            com.Parameters.Add("@TypeID", SqlDbType.Int).Direction = ParameterDirection.Input
            For Each dr As DataGridViewRow In DGVINVOICE.Rows
                If Not dr.IsNewRow Then
                    ' Blank lines are skipped. Any exception stops the loop and skips
                    ' BTNENABLEDTRUE, so edit mode stays on.
                    If dr.Cells("ConName").Value.ToString <> "" Then
                        com.Parameters(0).Value = dr.Cells("ConName").Value.ToString
                        com.Parameters(1).Value = LisBSearch.SelectedValue
                        myValue = com.ExecuteNonQuery()
                    End If
                End If
            Next
            Clsmain.SaveAllTransfer("تحديث شروط العقد", 227, 0, LisBSearch.SelectedValue, 0)
            BTNENABLEDTRUE()
        Catch ex As Exception
        End Try
        ' These run after the Try block, whether or not it failed.
        com.Dispose()
        sqlConnection1.Close()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Close()
    End Sub
    ''' <summary>
    ''' The shortcuts follow the same enabled states as the buttons. With no Return, the function
    ''' gives False, so the keys still get normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

        If keyData = Keys.F5 Then
            If BtnSave.Enabled Then
                BTNSAVERECORD()
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled Then
                BTNUPDATERECORD()
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled Then
                Close()
            End If
        End If
    End Function

    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim count As Integer = 1
            ' Sr is renumbered 1..n over the data rows after every addition, and the new-row line
            ' is skipped.
            For Each Dr As DataGridViewRow In DGVINVOICE.Rows
                If Not Dr.IsNewRow Then
                    Dr.Cells("Sr").Value = count
                    count = count + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub

    Private Sub LisBSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LisBSearch.SelectedIndexChanged
        LoadData()
    End Sub

    Private Sub LisBSearch_SelectedValueChanged(sender As Object, e As EventArgs) Handles LisBSearch.SelectedValueChanged

    End Sub


    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        ' Having this handler stops the grid's default data-error dialog.
        Try
        Catch ex As Exception
            ex.ToString()
        End Try

    End Sub

    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' Selection only works in picker mode. The chosen ConName text stays readable in
        ' ContractRow after Close.
        If Frm <> "" Then
            ContractRow = DGVINVOICE.CurrentRow.Cells("ConName").Value.ToString
            Close()
        End If
    End Sub

    Private Sub DGVINVOICE_GotFocus(sender As Object, e As EventArgs) Handles DGVINVOICE.GotFocus
        ' The keyboard layout is switched to the UI language whenever the grid gets focus.
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub

End Class
