' Maintains the MainData rows whose MFrmValue is 15 through one Windows form: a list shows the
' rows, picking one loads its fields, and the New, Edit, Save, Undo, Delete and Print buttons and
' their function keys drive the edits. The field X decides whether Save inserts (False, set by
' New) or updates (True, set by Edit), and Validations runs before either. BTNENABLEDTRUE sets a
' browse state and BtnEnableFalse an edit state, and each also locks or unlocks the input
' controls. Inserts and updates run stored procedures, deletes and lookups run parameterised SQL,
' and each write is logged through SaveAllTransfer. Option Compare Text makes every string
' comparison here, including the "ar-Sa"/"en-Us" checks, case-insensitive.
Option Compare Text
Imports System.Data.SqlClient

Public Class FrmModelstems
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Save mode flag: False makes BTNSAVEANDUPDATERECORD insert, True makes it update. It starts
    ''' True, so a save without pressing New first is treated as an update.
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New Classes.ClsPermissions
    Private Sub FrmModelstems_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only the English setting changes the layout; the Arabic branch leaves the designer
        ' positions as they are.
        If currentLanguage = "ar-Sa" Then


        ElseIf currentLanguage = "en-Us" Then
            flipflop()

        End If
        ' Index 1 makes TxtSearch_TextChanged search by name by default; index 0 searches by
        ' number.
        CmbSearch.SelectedIndex = 1
        FillCom()
        ' The permission string is read for the logged-in user and branch before any button state
        ' is set, because SetThisFormPermissions reads it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        ' The order matters: BTNENABLEDTRUE turns every button on, SetThisFormPermissions then
        ' turns some off, and ArchiveFiles may turn the editing buttons off again, so each later
        ' step overrides the one before.
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        ' Called by hand so the record already selected after FillCom shows in the text boxes when
        ' the form opens.
        LisBSearch_SelectedIndexChanged(sender, e)

    End Sub

    ''' <summary>
    ''' Mirrors the controls inside each top-level GroupBox from left to right by setting each new
    ''' Left to the box width minus the old right edge. Example: in a box 400 wide, a control at
    ''' Left 10 with Width 100 moves to Left 290. Only direct children of GroupBoxes that sit
    ''' directly on the form are moved.
    ''' </summary>
    Sub flipflop()
        For Each item As Control In Controls
            If TypeOf item Is GroupBox Then
                For Each ctrl As Control In item.Controls
                    With ctrl
                        .Location = New Point(Val(item.Width - (.Left + .Width)), .Top)
                    End With
                Next
            End If

        Next
    End Sub
    Public Sub ArchiveFiles()
        ' When FYear is True, every editing button is disabled whatever the permissions allow.
        ' Print and Exit stay as they were.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False

        End If
    End Sub
    Sub SetThisFormPermissions()
        ' Each button is enabled only if HasPermission accepts the matching code for the
        ' permission string loaded in Load.
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 651)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 652)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 653)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 654)
    End Sub

    ''' <summary>
    ''' Fills LisBSearch with MDCode as the value and, as the display text, the name column for the
    ''' current language, limited to rows with MFrmValue 15. If the language matches neither
    ''' setting, the list is not refilled.
    ''' </summary>
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then

            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "15", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "15", LisBSearch)
        End If

    End Sub
    ''' <summary>
    ''' Empties every TextBox and ComboBox on the form and one level inside its containers. Controls
    ''' nested deeper are not cleared. oControl is typed Object, so its Controls member is resolved
    ''' late.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each oControl As Object In Me.Controls

            If TypeOf oControl Is TextBox Or TypeOf oControl Is ComboBox Then
                oControl.Text = ""
            End If

            For Each CC As Control In oControl.Controls

                If TypeOf CC Is TextBox Or TypeOf CC Is ComboBox Then
                    With CC
                        .Text = ""
                    End With
                End If

            Next

        Next
    End Sub
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click

        BTNADDRECORD()
    End Sub

    ''' <summary>
    ''' Puts the form into insert mode. CLEARDATA must run before the two MaxRecord calls, or it
    ''' would wipe the new ID and number they write into TxtUnitID and TxtUnitNo.
    ''' </summary>
    Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtUnitID.Text = Clsmain.MaxRecord2("MainData", "MDCode")
        TxtUnitNo.Text = Clsmain.MaxRecord4("MainData", "MDCodeID", "MFrmValue", 15)

        TxtUnitArb.Focus()
    End Sub
    ''' <summary>
    ''' Walks the control tree depth first and disables every TextBox, ComboBox and Panel. After the
    ''' walk at each level, the two search controls are switched back on, so searching still works
    ''' in browse state.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then CType(ctrl, TextBox).Enabled = False
            If TypeOf ctrl Is ComboBox Then CType(ctrl, ComboBox).Enabled = False

            If TypeOf ctrl Is Panel Then CType(ctrl, Panel).Enabled = False
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox, used when entering edit state.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then CType(ctrl, TextBox).Enabled = True
            If TypeOf ctrl Is ComboBox Then CType(ctrl, ComboBox).Enabled = True
            If TypeOf ctrl Is Panel Then CType(ctrl, Panel).Enabled = True
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Browse state: editing is off, and navigation and the action buttons are on. It sets New,
    ''' Edit, Delete and Print to True without looking at permissions.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()

        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        LisBSearch.Enabled = True
        EnableFalseTextBox(Me)
    End Sub
    ''' <summary>
    ''' Edit state: only Save and Undo stay usable, and the list is locked so the record being
    ''' edited cannot be swapped out under the user.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        LisBSearch.Enabled = False
        EnableTrueTextBox(Me)
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()

        ' Nothing is written unless Validations returns True. After that, X alone picks insert or
        ' update.
        If Validations() Then
            If X = False Then
                SAVERECORD()
            ElseIf X = True Then
                UPDATERECORD()
            End If
        End If
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click

        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' When the name in the other language is blank, it copies the current-language name into it,
    ''' so the record is never saved with an empty second name.
    ''' </summary>
    Sub TestLanguege()

        If currentLanguage = "ar-Sa" And TxtUnitEng.Text.Trim = "" Then
            TxtUnitEng.Text = TxtUnitArb.Text
        ElseIf currentLanguage = "en-Us" And TxtUnitArb.Text.Trim = "" Then
            TxtUnitArb.Text = TxtUnitEng.Text
        End If


    End Sub
    ''' <summary>
    ''' Returns through the function-name variable. It starts True, and each failed check shows a
    ''' message, focuses the field and sets it to False. Checks in order: number present,
    ''' current-language name present, number unused (insert only), and name not used by another
    ''' number.
    ''' </summary>
    Function Validations() As Boolean
        TestLanguege()
        Validations = True
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtUnitNo.Focus()
            Validations = False

        Else
            If currentLanguage = "ar-Sa" Then
                If TxtUnitArb.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitArb.Focus()
                    Validations = False
                    Exit Function
                End If

            ElseIf currentLanguage = "en-Us" Then
                If TxtUnitEng.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitEng.Focus()
                    Validations = False
                    Exit Function
                End If
            End If

            If X = False Then
                ' In insert mode the number must not already exist among the MFrmValue 15 rows;
                ' only a returned "0" passes.
                If Clsmain.GetCount5("MainData", "MDCodeID", Me.TxtUnitNo.Text, "MFrmValue", 15) = "0" Then

                Else
                    MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitNo.Focus()
                    Validations = False
                    Exit Function
                End If
            End If

            If currentLanguage = "ar-Sa" Then
                ' GetCountNot7 is given the current number as an extra column and value, so in
                ' edit mode a record keeping its own name should not count as a duplicate.
                ' Anything but "0" is rejected.
                If Clsmain.GetCountNot7("MainData", "MName", Me.TxtUnitArb.Text, "MFrmValue", 15, "MDCodeID", TxtUnitNo.Text) = "0" Then

                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitArb.Focus()
                    Validations = False
                End If
            ElseIf currentLanguage = "en-Us" Then

                If Clsmain.GetCountNot7("MainData", "MNameEng", Me.TxtUnitEng.Text, "MFrmValue", 15, "MDCodeID", TxtUnitNo.Text) = "0" Then

                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitEng.Focus()
                    Validations = False
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Inserts through the Insert_MainDataBasic stored procedure. The parameters are filled by
    ''' position, so the value indexes below must match the order of the Add calls.
    ''' </summary>
    Sub SAVERECORD()
        Dim conn As New SqlClient.SqlConnection
        conn.ConnectionString = SqlConstring
        ' The connection opens outside the Try, so a failure to connect is raised to the caller
        ' instead of being caught below.
        conn.Open()
        Dim comm As New SqlClient.SqlCommand
        comm.Connection = conn
        comm.CommandType = CommandType.StoredProcedure

        Try
            ''''' insert Main data
            comm.CommandText = "Insert_MainDataBasic"
            'Define the parameters' type and direction
            comm.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            comm.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            comm.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            comm.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            comm.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            comm.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            comm.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            comm.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            'Add a value to the parameters
            comm.Parameters(0).Value = TxtUnitID.Text
            ' Values come in as text and are converted to the declared SqlDbType when the command
            ' runs, so a non-numeric TxtUnitNo fails inside the Try.
            comm.Parameters(1).Value = TxtUnitNo.Text
            comm.Parameters(2).Value = BranchID
            comm.Parameters(3).Value = TxtUnitArb.Text
            comm.Parameters(4).Value = TxtUnitNotes.Text
            ' MFrmValue is fixed at 15 to match the filter used by every read and delete on this
            ' form, and MAccID is always 0.
            comm.Parameters(5).Value = 15
            comm.Parameters(6).Value = 0
            comm.Parameters(7).Value = TxtUnitEng.Text


            Dim RowsAffected As Integer = comm.ExecuteNonQuery()
            ' The log entry is written after the procedure runs, whatever the row count; its third
            ' argument is 0 here, 1 for updates and 2 for deletes.
            Clsmain.SaveAllTransfer("إضافة موديل الصنف", 94, 0, TxtUnitNo.Text, 0)


            ' The form goes back to browse state and the list is rebuilt only when a row was
            ' written. If an exception occurs, these steps are skipped and the form stays in edit
            ' mode.
            If RowsAffected > 0 Then

                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()

            End If
        Catch ex As Exception

        End Try

        comm.Dispose()
        conn.Close()
    End Sub
    ''' <summary>
    ''' Same parameter layout and position-based values as SAVERECORD, sent to Update_MainDataBasic.
    ''' The row is identified by the procedure from MDCode and MDCodeID.
    ''' </summary>
    Sub UPDATERECORD()

        Dim conn As New SqlClient.SqlConnection
        conn.ConnectionString = SqlConstring
        conn.Open()
        Dim comm As New SqlClient.SqlCommand
        comm.Connection = conn
        comm.CommandType = CommandType.StoredProcedure
        Try

            'Set the command text (stored procedure name or SQL statement)
            comm.CommandText = "Update_MainDataBasic"
            'Define the parameters' type and direction
            comm.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            comm.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            comm.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            comm.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            comm.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            comm.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            comm.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            comm.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            'Add a value to the parameters
            comm.Parameters(0).Value = TxtUnitID.Text
            comm.Parameters(1).Value = TxtUnitNo.Text
            comm.Parameters(2).Value = BranchID
            comm.Parameters(3).Value = TxtUnitArb.Text
            comm.Parameters(4).Value = TxtUnitNotes.Text
            comm.Parameters(5).Value = 15
            comm.Parameters(6).Value = 0
            comm.Parameters(7).Value = TxtUnitEng.Text

            Dim RowsAffected As Integer = comm.ExecuteNonQuery()
            Clsmain.SaveAllTransfer("تعديل موديل الصنف", 94, 1, TxtUnitNo.Text, 0)

            If RowsAffected > 0 Then

                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' FillCom repopulates the list and loses the selection, so the old index is saved
                ' and set again. Setting it raises SelectedIndexChanged, which reloads the record
                ' into the fields.
                Dim inn As Integer = LisBSearch.SelectedIndex

                FillCom()
                LisBSearch.SelectedIndex = inn

            End If

        Catch ex As Exception
        End Try
        comm.Dispose()
        conn.Close()
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Enters edit mode for the loaded record. Without permission 581, the FrmConfimPasswordPIN
    ''' dialog is shown modally, and a P value of 0 cancels.
    ''' </summary>
    Sub BTNUPDATERECORD()
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        Dim P As Integer
        If Not ClsPer.HasPermission(PermissionString, 581) Then
            Dim Ff As New Classes.FrmConfimPasswordPIN
            Ff.ShowDialog()
            P = Ff.P
            If P = 0 Then
                Exit Sub
            End If
        End If
        X = True
        BtnEnableFalse()
    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click

        BTNUNDORECORD()
    End Sub

    ''' <summary>
    ''' Drops any unsaved edits by going back to browse state and reloading the selected record from
    ''' the database.
    ''' </summary>
    Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtUnitNo.ReadOnly = True
        ShowBranches(LisBSearch.SelectedValue)
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()

    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab so it moves focus between fields. Each function key runs the same
    ''' routine as its button, but only while that button is enabled, so keys follow the same state
    ''' and permission rules. No return value is set, so the function returns False and the key is
    ''' still processed normally afterwards.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = (Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = (Keys.F8) Then

            If BtnDelete.Enabled = True Then


                DELETEDRECORD()


            Else

            End If

        End If

        'PrintF4
        If keyData = (Keys.F4) Then

            If BtnPrint.Enabled = True Then


                BTNPRINTED()

            Else

            End If

        End If
        If keyData = (Keys.F2) Then

            If BtnNew.Enabled = True Then


                BTNADDRECORD()

            Else

            End If


        End If

        If keyData = (Keys.F6) Then

            If BtnUndo.Enabled = True Then

                BTNUNDORECORD()

            Else

            End If


        End If


        If keyData = (Keys.F3) Then

            If BtnEdit.Enabled = True Then

                BTNUPDATERECORD()

            Else

            End If

        End If


        If keyData = (Keys.F5) Then

            If BtnSave.Enabled = True Then

                BTNSAVEANDUPDATERECORD()

            Else

            End If

        End If
        If keyData = (Keys.Escape) Then


            If BtnExit.Enabled = True Then

                Me.Close()

            Else

            End If

        End If
    End Function
    ''' <summary>
    ''' Deletes the record whose number is in TxtUnitNo, limited to MFrmValue 15, after a Yes/No
    ''' confirmation and the same 581 check as editing.
    ''' </summary>
    Sub DELETEDRECORD()

        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If

        Dim MSG As String
        MSG = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If MSG = vbYes Then
            Dim P As Integer
            If Not ClsPer.HasPermission(PermissionString, 581) Then
                Dim Ff As New Classes.FrmConfimPasswordPIN
                Ff.ShowDialog()
                P = Ff.P
                If P = 0 Then
                    Exit Sub
                End If
            End If
            Dim conn As New SqlClient.SqlConnection
            conn.ConnectionString = SqlConstring
            conn.Open()
            Dim comm As New SqlClient.SqlCommand
            comm.Connection = conn
            comm.CommandType = CommandType.Text
            Try

                comm.CommandText = "Delete from dbo.MainData " & "  where  MDCodeID = @MDCodeID And MFrmValue=15"
                comm.Parameters.AddWithValue("@MDCodeID", TxtUnitNo.Text)
                Dim RowsAffected As Integer

                ' Unlike save and update, a database error here is shown to the user through the
                ' NotDeleteN message.
                RowsAffected = comm.ExecuteNonQuery()
                Clsmain.SaveAllTransfer("حذف موديل الصنف", 94, 2, TxtUnitNo.Text, 0)
                ' On success the fields are cleared and the list is rebuilt so the deleted row
                ' disappears. The button state is left unchanged.
                If RowsAffected > 0 Then
                    CLEARDATA()
                    FillCom()

                End If
            Catch ex As Exception
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))

            End Try
            comm.Dispose()
            conn.Close()
        Else


        End If
    End Sub

    ''' <summary>
    ''' Any error while loading, such as a selected value that is not set yet during list filling,
    ''' is caught here and ignored.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Loads one MainData row by MDCode into the five text boxes. If no row matches, the boxes keep
    ''' their old contents. Errors are caught and ignored, and the function returns Nothing.
    ''' </summary>
    Function ShowBranches(ByVal ValueID As String)

        Try
            Dim conn As New SqlClient.SqlConnection
            conn.ConnectionString = SqlConstring
            Dim comm As New SqlClient.SqlCommand
            comm.Connection = conn
            Dim reader As SqlClient.SqlDataReader
            conn.Open()
            comm.CommandText = "select * from MainData where MDCode = @MDCode And MFrmValue=15"
            comm.Parameters.AddWithValue("@MDCode", ValueID)
            reader = comm.ExecuteReader()
            If reader.Read Then

                TxtUnitID.Text = reader.Item("MDCode").ToString
                TxtUnitNo.Text = reader.Item("MDCodeID").ToString
                TxtUnitArb.Text = reader.Item("MName").ToString
                TxtUnitEng.Text = reader.Item("MNameEng").ToString
                TxtUnitNotes.Text = reader.Item("MNotes").ToString

            End If

            reader.Close()
            conn.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Refreshes the list on every keystroke. Index 0 filters on MDCodeID, and index 1 on the name
    ''' column for the current language. The list's value column stays MDCode in both cases.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MDCodeID", TxtSearch.Text, "MFrmValue", 15, LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then

                Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MName", TxtSearch.Text, "MFrmValue", 15, LisBSearch)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo8("MainData", "MNameEng", "MDCode", "MNameEng", TxtSearch.Text, "MFrmValue", 15, LisBSearch)

            End If
        End If


    End Sub
    Private Sub TxtUnitNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtUnitNo.KeyPress
        ' Enter (13), null (0) and Backspace (8) always pass, and any other character is blocked
        ' unless IsNumeric accepts it, so typing "7" is kept and "a" is dropped.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 Then
            If Not IsNumeric(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub TxtUnitNo_TextChanged(sender As Object, e As EventArgs) Handles TxtUnitNo.TextChanged
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Builds the report query from the current search and opens the report viewer. Single quotes
    ''' are doubled before being placed in the LIKE text, so O'Neil becomes N'O''Neil%'. An empty
    ''' search prints every MFrmValue 15 row.
    ''' </summary>
    Function BTNPRINTED()

        Try
            Dim sSql As String = ""
            Dim RP As New Reports.DSReport
            If TxtSearch.Text = "" Then
                sSql = "Select * from ViewMainData where MFrmValue=15"
            Else
                If CmbSearch.SelectedIndex = 0 Then

                    sSql = "Select * from ViewMainData where MFrmValue=15 and MDCodeID  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                ElseIf CmbSearch.SelectedIndex = 1 Then
                    If currentLanguage = "ar-Sa" Then
                        sSql = "Select * from ViewMainData where MFrmValue=15 and MName  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"

                    ElseIf currentLanguage = "en-Us" Then

                        sSql = "Select * from ViewMainData where MFrmValue=15 and MNameEng  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"

                    End If


                End If
            End If

            Dim Rpath As String = ""
            If currentLanguage = "ar-Sa" Then
                ' The report file, one per language, is expected in the application's startup
                ' folder.
                Rpath = Application.StartupPath & "\ModelsData.rpt"
            ElseIf currentLanguage = "en-Us" Then
                Rpath = Application.StartupPath & "\ModelsDataEng.rpt"
            End If
            Dim ClsRP As New Reports.ClsReport
            ' The query, dataset, report path and view name are handed to ClsReport before
            ' FrmMainReport is shown.
            ClsRP.SetvaluesForReport(sSql, RP, Rpath, "ViewMainData")
            Dim FRp As New Reports.FrmMainReport
            FRp.Show()
        Catch ex As Exception


        End Try

    End Function
    Private Sub TxtUnitArb_GotFocus(sender As Object, e As EventArgs) Handles TxtUnitArb.GotFocus
        ' Switches the keyboard input language when the Arabic name box gets focus. The English
        ' box does the same with "EN" below.
        Clsmain.SetKeyboardLanguage("AR")
    End Sub
    ''' <summary>
    ''' Empty; despite its name, it is attached to TxtUnitArb.TextChanged.
    ''' </summary>
    Private Sub TxtUnitEng_TextChanged(sender As Object, e As EventArgs) Handles TxtUnitArb.TextChanged

    End Sub

    Private Sub TxtUnitEng_GotFocus(sender As Object, e As EventArgs) Handles TxtUnitEng.GotFocus
        Clsmain.SetKeyboardLanguage("EN")
    End Sub
End Class
