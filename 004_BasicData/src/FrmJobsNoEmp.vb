' Maintains the Job table through a browse/edit form: a list of job names (LisBSearch) drives
' which record is loaded into the text boxes, and New, Edit, Save, Undo and Delete move the form
' between a browse state (BTNENABLEDTRUE) and an edit state (BtnEnableFalse). The field X records
' whether Save should insert (False, set by New) or update (True, set by Edit). Every save passes
' through Validations first, and each insert, update or delete is also logged through
' Clsmain.SaveAllTransfer. Function keys in ProcessCmdKey run the same actions, but only while the
' matching button is enabled. Option Compare Text makes the currentLanguage comparisons
' case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports Classes
Public Class FrmJobsNoEmp
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Starts True, so a Save with no prior New is handled as an update; BTNADDRECORD sets it False
    ''' and BTNUPDATERECORD sets it back to True.
    ''' </summary>
    Dim X As Boolean = True
    Dim PermData As New ClsPermissions
    ''' <summary>
    ''' The order matters: the list is filled, then PermissionString is read, then the selected job
    ''' is shown, and browse mode is applied last, because BTNENABLEDTRUE calls
    ''' SetThisFormPermissions, which needs PermissionString.
    ''' </summary>
    Private Sub FrmJobsNoEmp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CmbSearch.SelectedIndex = 0
        FillCom()
        PermissionString = Clsmain.GetEnter6("UserDataPermissionHR", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        LisBSearch_SelectedIndexChanged(sender, e)
        BTNENABLEDTRUE()

    End Sub
    ''' <summary>
    ''' Runs after BTNENABLEDTRUE has enabled New, Edit and Delete unconditionally, and turns each
    ''' one back off when PermissionString lacks the matching task.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim p As New ClsPermissions
        'Check Specific Permission For Each Button
        BtnNew.Enabled = p.HasPermission(PermissionString, TaskType.ADD_NEW_JOB)
        BtnEdit.Enabled = p.HasPermission(PermissionString, TaskType.UPDATE_JOB)
        BtnDelete.Enabled = p.HasPermission(PermissionString, TaskType.Delete_JOB)

    End Sub
    ''' <summary>
    ''' The list shows Arabic names only when currentLanguage is "ar-Sa" and English names for any
    ''' other language; its values are JobID in both cases.
    ''' </summary>
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("Job", "JobNameA", "JobID", Me.LisBSearch)
        Else
            Clsmain.FILLCOMBOBOX4("Job", "JobNameE", "JobID", Me.LisBSearch)
        End If
    End Sub
    ''' <summary>
    ''' Walks only the form's direct children and their direct children, so text boxes or combo
    ''' boxes nested two or more containers deep keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctrl In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
            For Each subCtrl As Control In ctrl.Controls
                If TypeOf subCtrl Is TextBox Or TypeOf subCtrl Is ComboBox Then
                    With subCtrl
                        .Text = ""
                    End With
                End If
            Next
        Next
    End Sub
    Private Sub BtnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    ''' <summary>
    ''' Switches to insert mode: the fields are cleared before edit mode is enabled, and the
    ''' proposed JobID is taken from Clsmain.MaxRecord2 over Job.JobID.
    ''' </summary>
    Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtDepNo.Text = Clsmain.MaxRecord2("Job", "JobID")
        TxtNameArb.Focus()

    End Sub
    ''' <summary>
    ''' Recurses into each child before disabling it, so every nested TextBox and ComboBox ends up
    ''' disabled. The two search controls are re-enabled at the end of every recursive call, so they
    ''' stay usable while browsing.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        Dim ctrl As Control
        For Each ctrl In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                Dim txt As TextBox = CType(ctrl, TextBox)
                txt.Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                Dim txt As ComboBox = CType(ctrl, ComboBox)
                txt.Enabled = False
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Mirror of EnableFalseTextBox. The search box and search-mode combo are disabled while
    ''' editing, so the list selection cannot change under an unsaved record.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        Dim ctrl As Control
        For Each ctrl In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                Dim txt As TextBox = CType(ctrl, TextBox)
                txt.Enabled = True
            End If
            If TypeOf ctrl Is ComboBox Then
                Dim txt As ComboBox = CType(ctrl, ComboBox)
                txt.Enabled = True
            End If
        Next
        TxtSearch.Enabled = False
        CmbSearch.Enabled = False
    End Sub
    ''' <summary>
    ''' Browse state. Some of the buttons enabled here are then limited by SetThisFormPermissions.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        LisBSearch.Enabled = True
        EnableFalseTextBox(Me)
        SetThisFormPermissions()
    End Sub
    ''' <summary>
    ''' Edit state. Exit is disabled too, so Escape in ProcessCmdKey cannot close the form in this
    ''' state.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        LisBSearch.Enabled = False
        EnableTrueTextBox(Me)
    End Sub

    ''' <summary>
    ''' Nothing is written unless Validations returns True; X then chooses between INSERT and
    ''' UPDATE.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            If X = False Then
                SAVERECORD()
            ElseIf X = True Then
                UPDATERECORD()
            End If
        End If

    End Sub

    Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Fills the missing name from the other language before validation. For example, under "ar-Sa"
    ''' with an Arabic name and a blank English name, both columns get the Arabic text.
    ''' </summary>
    Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtNameEng.Text.Trim = "" Then
            TxtNameEng.Text = TxtNameArb.Text
        ElseIf currentLanguage = "en-Us" And TxtNameArb.Text.Trim = "" Then
            TxtNameArb.Text = TxtNameEng.Text
        End If
    End Sub
    ''' <summary>
    ''' Checks in order: JobID present, name in the current language present, JobID not already used
    ''' (insert only), name not used by another row. The first three return at once; a duplicate
    ''' name only clears the flag. A currentLanguage other than "ar-Sa" or "en-Us" skips both name
    ''' checks.
    ''' </summary>
    Function Validations() As Boolean
        TestLanguege()
        Dim flag As Boolean = True
        If TxtDepNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtDepNo.Focus()
            flag = False
            Return flag
        End If
        If currentLanguage = "ar-Sa" Then
            If TxtNameArb.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtNameArb.Focus()
                flag = False
                Return flag
            End If
        ElseIf currentLanguage = "en-Us" Then
            If TxtNameEng.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtNameEng.Focus()
                flag = False
                Return flag
            End If
        End If
        ' Runs only in insert mode (X False); Clsmain.GetCount3 must return the string "0" for the
        ' new JobID to be accepted.
        If Not X = True Then

            If Clsmain.GetCount3("Job", "JobID", TxtDepNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtDepNo.Focus()
                flag = False
                Return flag
            End If
        End If
        If currentLanguage = "ar-Sa" Then
            ' The current JobID is passed along with the name, and only a result of "0" lets the
            ' name through.
            If Clsmain.GetCountNot5("Job", "JobNameA", TxtNameArb.Text, "JobID", TxtDepNo.Text) = "0" Then

            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtNameArb.Focus()
                flag = False
            End If
        ElseIf currentLanguage = "en-Us" Then
            If Clsmain.GetCountNot5("Job", "JobNameE", TxtNameEng.Text, "JobID", TxtDepNo.Text) = "0" Then

            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtNameEng.Focus()
                flag = False
            End If
        End If

        Return flag
    End Function

    ''' <summary>
    ''' Any failure while switching the keyboard layout is ignored, so focusing the field never
    ''' raises an error.
    ''' </summary>
    Private Sub TxtNameArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNameArb.GotFocus
        Try
            Call Clsmain.SetKeyboardLanguage("AR")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TxtNameEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNameEng.GotFocus
        Try
            Call Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Inserts by column position, so the four parameters must stay in the Job table's column
    ''' order. The connection is opened before the Try block, so a failure to open is not caught
    ''' here.
    ''' </summary>
    Sub SAVERECORD()
        Dim SQLCon As New SqlConnection
        SQLCon.ConnectionString = (SqlConstring)
        SQLCon.Open()
        Dim SQLCmd As New SqlCommand
        SQLCmd.Connection = SQLCon
        SQLCmd.CommandType = CommandType.Text
        Try
            SQLCmd.CommandText = "Insert into dbo.Job values (@JobID,@JobNameA,@JobNameE,@JobDescription)"

            ' TxtDepNo's text is passed to an Int parameter, and the conversion happens at
            ' ExecuteNonQuery. The KeyPress handler below limits this box to digits.
            SQLCmd.Parameters.Add("@JobID", SqlDbType.Int).Direction = ParameterDirection.Input
            SQLCmd.Parameters.Add("@JobNameA", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SQLCmd.Parameters.Add("@JobNameE", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SQLCmd.Parameters.Add("@JobDescription", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input


            SQLCmd.Parameters(0).Value = TxtDepNo.Text
            SQLCmd.Parameters(1).Value = TxtNameArb.Text
            SQLCmd.Parameters(2).Value = TxtNameEng.Text
            SQLCmd.Parameters(3).Value = TxtJobDescription.Text

            Dim RowEffect As Integer
            ' The audit entry is written after the insert whether or not any row was affected, but
            ' only if ExecuteNonQuery did not throw.
            RowEffect = SQLCmd.ExecuteNonQuery
            'SAVE RECORD
            Clsmain.SaveAllTransfer("إضافة وظيفة", 100, 0, TxtDepNo.Text, 0)

            ' Browse mode is restored and the list is refilled only when a row was inserted. If
            ' the Try block throws, the error is swallowed and the form stays in edit mode.
            If RowEffect > 0 Then
                TxtDepNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
                Beep()
            End If

        Catch ex As Exception

        End Try


        SQLCmd.Dispose()
        SQLCon.Close()

    End Sub
    ''' <summary>
    ''' Same parameter setup as SAVERECORD, but JobID is used only in the WHERE clause, so the key
    ''' itself is never changed by an edit.
    ''' </summary>
    Sub UPDATERECORD()
        Dim SQLCon As New SqlConnection
        SQLCon.ConnectionString = (SqlConstring)
        SQLCon.Open()
        Dim SQLCmd As New SqlCommand
        SQLCmd.Connection = SQLCon
        SQLCmd.CommandType = CommandType.Text
        Try
            SQLCmd.CommandText = "UPDATE dbo.Job SET  JobNameA = @JobNameA,JobNameE=@JobNameE, JobDescription=@JobDescription where JobID=@JobID"

            SQLCmd.Parameters.Add("@JobID", SqlDbType.Int).Direction = ParameterDirection.Input
            SQLCmd.Parameters.Add("@JobNameA", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SQLCmd.Parameters.Add("@JobNameE", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            SQLCmd.Parameters.Add("@JobDescription", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

            SQLCmd.Parameters(0).Value = TxtDepNo.Text
            SQLCmd.Parameters(1).Value = TxtNameArb.Text
            SQLCmd.Parameters(2).Value = TxtNameEng.Text
            SQLCmd.Parameters(3).Value = TxtJobDescription.Text
            Dim RowEffect As Integer
            RowEffect = SQLCmd.ExecuteNonQuery

            ' Logged with action code 1, where the insert uses 0 and the delete uses 2.
            Clsmain.SaveAllTransfer("تعديل وظيفة", 100, 1, TxtDepNo.Text, 0)
            If RowEffect > 0 Then

                TxtDepNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
            End If

        Catch ex As Exception

        End Try


        SQLCmd.Dispose()
        SQLCon.Close()

    End Sub

    Private Sub BtnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Edit mode needs a loaded record, shown by a non-empty TxtDepNo. X is set before the fields
    ''' are unlocked so that Save runs UPDATERECORD.
    ''' </summary>
    Sub BTNUPDATERECORD()
        If TxtDepNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            X = True
            TxtNameArb.Focus()
            BtnEnableFalse()
        End If

    End Sub

    Private Sub BtnUndo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()

    End Sub
    ''' <summary>
    ''' Discards unsaved edits by reloading the row for the current list selection from the
    ''' database.
    ''' </summary>
    Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtDepNo.ReadOnly = True
        ShowBranches(Me.LisBSearch.SelectedValue)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()

    End Sub
    ''' <summary>
    ''' Never calls MyBase.ProcessCmdKey and returns False on every path, so each key still goes
    ''' through normal handling after its shortcut. Enter is turned into Tab to move to the next
    ''' field.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            Else
                Exit Function
            End If
        End If

        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                BTNADDRECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
                Exit Function
            End If
        End If
    End Function
    ''' <summary>
    ''' Asks for confirmation first. The audit entry is written only when the DELETE statement did
    ''' not throw, and any failure shows the NotDeleteN message.
    ''' </summary>
    Sub DELETEDRECORD()
        If TxtDepNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        Dim Message As String
        Message = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If Message = vbYes Then
            Dim SQLCon As New SqlConnection
            SQLCon.ConnectionString = (SqlConstring)
            SQLCon.Open()
            Dim SQLCmd As New SqlCommand
            SQLCmd.Connection = SQLCon
            SQLCmd.CommandType = CommandType.Text

            Dim RowAffect As Integer

            Try
                SQLCmd.CommandText = "Delete from dbo.Job   where  JobID = @JobID"
                SQLCmd.Parameters.AddWithValue("@JobID", TxtDepNo.Text)
                RowAffect = SQLCmd.ExecuteNonQuery
                Clsmain.SaveAllTransfer("حذف وظيفة", 100, 2, TxtDepNo.Text, 0)
                If RowAffect > 0 Then
                    FillCom()
                End If
            Catch ex As Exception
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))

            End Try
            SQLCmd.Dispose()
            SQLCon.Close()
        Else

        End If
    End Sub

    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(Me.LisBSearch.SelectedValue)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Loads one Job row into the text boxes. If no row matches, the boxes keep their previous
    ''' contents; any error is ignored, and the function returns nothing.
    ''' </summary>
    Function ShowBranches(ByVal ValueID As String)
        Try
            Dim SqlCon As New SqlConnection
            SqlCon.ConnectionString = (SqlConstring)
            Dim sqlcmd As New SqlCommand
            sqlcmd.Connection = SqlCon
            SqlCon.Open()
            sqlcmd.CommandText = "select * from Job where JobID = @JobID"
            sqlcmd.Parameters.AddWithValue("@JobID", ValueID)
            Dim sqlRd As SqlDataReader
            sqlRd = sqlcmd.ExecuteReader
            If sqlRd.Read() Then
                TxtDepNo.Text = sqlRd("JobID").ToString()
                TxtNameArb.Text = sqlRd("JobNameA").ToString()
                TxtNameEng.Text = sqlRd("JobNameE").ToString()
                TxtJobDescription.Text = sqlRd("JobDescription").ToString()

            End If
            sqlRd.Close()
            SqlCon.Close()
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Search mode 0 matches on JobID and mode 1 on the name column of the current language; in
    ''' both modes the list shows names in the current language.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        If CmbSearch.SelectedIndex = 0 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo6("Job", "JobNameA", "JobID", "JobID", TxtSearch.Text, Me.LisBSearch)
            Else
                Clsmain.SearchTabNo6("Job", "JobNameE", "JobID", "JobID", TxtSearch.Text, Me.LisBSearch)
            End If

        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo6("Job", "JobNameA", "JobID", "JobNameA", TxtSearch.Text, Me.LisBSearch)
            Else
                Clsmain.SearchTabNo6("Job", "JobNameE", "JobID", "JobNameE", TxtSearch.Text, Me.LisBSearch)

            End If

        End If
    End Sub

    ''' <summary>
    ''' Lets through only digits, Enter (13), Backspace (8) and code 0. Despite its name, this
    ''' handler is attached to TxtDepNo, the JobID box.
    ''' </summary>
    Private Sub TxtBranchPhone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDepNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub CmbSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbSearch.SelectedIndexChanged

    End Sub
End Class
