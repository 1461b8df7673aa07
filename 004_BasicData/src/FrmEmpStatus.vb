' Maintains the EmpStatus table through a list of records shown in the UI language, text fields
' for the selected record, and buttons or function keys to add, edit, save, undo and delete. Field
' X carries the mode between calls: BTNADDRECORD sets it False, BTNUPDATERECORD sets it True, and
' BTNSAVEANDUPDATERECORD validates and then routes to SAVERECORD or UPDATERECORD. BTNENABLEDTRUE
' puts the form in browse state, with fields locked, search open and buttons gated by permissions,
' while BtnEnableFalse opens the fields and locks the list and search. Each successful write logs
' through Clsmain.SaveAllTransfer and refreshes the list with FillCom, and picking a list entry
' reloads the fields through ShowBranches. Option Compare Text makes every = string test
' case-insensitive, so a language value of "ar-SA" still matches "ar-Sa".
Option Compare Text
Imports System.Data.SqlClient
Public Class FrmEmpStatus
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Mode flag: False means the fields hold a new record to insert, True means an existing record
    ''' to update. It starts True, and Validations runs its duplicate-ID check only when it is
    ''' False.
    ''' </summary>
    Dim X As Boolean = True
    Dim PermData As New Classes.ClsPermissions
    Private Sub FrmEmpStatus_Load(sender As Object, e As EventArgs) Handles Me.Load
        CmbSearch.SelectedIndex = 0
        FillCom()
        ' PermissionString must be loaded before BTNENABLEDTRUE runs, because that method ends
        ' with SetThisFormPermissions, which reads it.
        PermissionString = Clsmain.GetEnter6("UserDataPermissionHR", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        ' Shows the record for whatever entry FillCom left selected, so the fields are filled
        ' before the user acts.
        Call LisBSearch_SelectedIndexChanged(sender, e)
        BTNENABLEDTRUE()

    End Sub

    Private Sub SetThisFormPermissions()
        Dim PermData As New Classes.ClsPermissions
        ' Runs after BTNENABLEDTRUE has enabled these three buttons, so the permission result is
        ' what finally decides New, Edit and Delete.
        BtnNew.Enabled = PermData.HasPermission(PermissionString, 142)
        BtnEdit.Enabled = PermData.HasPermission(PermissionString, 144)
        BtnDelete.Enabled = PermData.HasPermission(PermissionString, 143)
    End Sub


    ''' <summary>
    ''' Fills LisBSearch from EmpStatus with the name column for the current UI language, keyed by
    ''' StTypeID. Any language other than "ar-Sa" gets the English names.
    ''' </summary>
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("EmpStatus", "StTypeNameA", "StTypeID", LisBSearch)
        Else
            Clsmain.FILLCOMBOBOX4("EmpStatus", "StTypeNameE", "StTypeID", LisBSearch)
        End If
    End Sub

    Private Sub CLEARDATA()
        ' Clears text boxes and combo boxes on the form and one level down inside containers.
        ' Anything nested deeper keeps its text.
        For Each c As Object In Me.Controls
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then
                c.Text = ""
            End If
            For Each ctrl As Control In c.Controls
                If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                    With ctrl
                        .Text = ""
                    End With
                End If
            Next
        Next
    End Sub

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    Sub BTNADDRECORD()
        X = False
        ' Clearing has to come before the ID is filled in, or the new ID would be wiped out.
        Call CLEARDATA()
        BtnEnableFalse()
        ' The ID box is prefilled from MaxRecord2 over StTypeID. Validations still rejects it if
        ' that ID already exists.
        TxtDepNo.Text = Clsmain.MaxRecord2("EmpStatus", "StTypeID")
        TxtNameArb.Focus()
        ' Index 0 becomes the stored Active value unless the user picks another entry.
        CmbType.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Walks the whole control tree depth-first and disables every text box and combo box. Each
    ''' recursive call then re-enables TxtSearch and CmbSearch, so after the top call the search
    ''' controls are the only input left open.
    ''' </summary>
    Sub EnableFalseTextBox(root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then CType(ctrl, TextBox).Enabled = False
            If TypeOf ctrl Is ComboBox Then CType(ctrl, ComboBox).Enabled = False
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox: it opens every text box and combo box and ends with the search
    ''' controls disabled, so no search can change the record while it is being edited.
    ''' </summary>
    Sub EnableTrueTextBox(root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then CType(ctrl, TextBox).Enabled = True
            If TypeOf ctrl Is ComboBox Then CType(ctrl, ComboBox).Enabled = True
        Next
        TxtSearch.Enabled = False
        CmbSearch.Enabled = False
    End Sub
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        LisBSearch.Enabled = True
        Call EnableFalseTextBox(Me)
        SetThisFormPermissions()
    End Sub
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        LisBSearch.Enabled = False
        Call EnableTrueTextBox(Me)
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()

        ' Nothing is written unless Validations returns True. X then decides between an insert and
        ' an update.
        If Validations() = True Then
            If X = False Then
                SAVERECORD()
            Else
                If X = True Then
                    UPDATERECORD()
                End If
            End If
        End If

    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    Sub TestLanguege()
        ' Fills a blank name in the other language from the one typed. For example, in the Arabic
        ' UI a blank English name receives the Arabic text, so both name columns are saved
        ' non-empty.
        If (currentLanguage = "ar-Sa" And TxtNameEng.Text.Trim = "") Then
            TxtNameEng.Text = TxtNameArb.Text
        ElseIf (currentLanguage = "en-Us" And TxtNameArb.Text.Trim = "") Then
            TxtNameArb.Text = TxtNameEng.Text
        End If
    End Sub
    ''' <summary>
    ''' Exit Function returns the function's default value of False, so each early exit means a
    ''' failed check. The name-uniqueness failures at the end return False through Y instead.
    ''' </summary>
    Function Validations() As Boolean
        Call TestLanguege()
        Dim Y As Boolean = True
        If TxtDepNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtDepNo.Focus()
            Y = False
            Exit Function
        End If
        If currentLanguage = "ar-Sa" Then
            If TxtNameArb.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtNameArb.Focus()
                Y = False
                Exit Function
            End If
        ElseIf currentLanguage = "en-Us" Then
            If TxtNameEng.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtNameEng.Focus()
                Y = False
                Exit Function
            End If
        End If


        If X = False Then
            ' In add mode, any count other than "0" for this StTypeID means the ID is taken and
            ' the insert is refused.
            If Clsmain.GetCount3("EmpStatus", "StTypeID", TxtDepNo.Text) = "0" Then

            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtDepNo.Focus()
                Y = False
                Exit Function
            End If
        End If

        If currentLanguage = "ar-Sa" Then
            ' The name in the UI language and the current ID go to GetCountNot5. Any result other
            ' than "0" blocks the save in both add and edit mode.
            If Clsmain.GetCountNot5("EmpStatus", "StTypeNameA", TxtNameArb.Text, "StTypeID", TxtDepNo.Text) = "0" Then

            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtNameArb.Focus()
                Y = False
            End If
        ElseIf currentLanguage = "en-Us" Then
            If Clsmain.GetCountNot5("EmpStatus", "StTypeNameE", TxtNameEng.Text, "StTypeID", TxtDepNo.Text) = "0" Then

            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtNameEng.Focus()
                Y = False
            End If
        End If
        Return Y
    End Function

    Sub SAVERECORD()

        Dim CONN As New SqlConnection

        ' The connection is opened before the Try block, so a failure to open reaches the caller
        ' instead of the empty Catch.
        CONN.ConnectionString = SqlConstring
        CONN.Open()
        Dim COM As New SqlCommand
        COM.Connection = CONN
        COM.CommandType = CommandType.Text

        Try
            ' With no column list, the four values fill the table's columns in their defined
            ' order: ID, Arabic name, English name, Active.
            COM.CommandText = "Insert into dbo.EmpStatus values (@StTypeID,@StTypeNameA,@StTypeNameE,@Active)"
            COM.Parameters.Add("@StTypeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            COM.Parameters.Add("@StTypeNameA", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            COM.Parameters.Add("@StTypeNameE", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            COM.Parameters.Add("@Active", SqlDbType.Int).Direction = ParameterDirection.Input

            COM.Parameters(0).Value = TxtDepNo.Text '''' primary key
            COM.Parameters(1).Value = TxtNameArb.Text
            COM.Parameters(2).Value = TxtNameEng.Text
            ' The combo's position is stored as the Active value, and ShowBranches later turns it
            ' back into a SelectedIndex.
            COM.Parameters(3).Value = CmbType.SelectedIndex

            Dim i As Integer = 0
            i = COM.ExecuteNonQuery()
            If i > 0 Then


                ' The third argument marks the kind of change: 0 here, 1 in UPDATERECORD and 2 in
                ' DELETEDRECORD. The record ID is passed as well.
                Clsmain.SaveAllTransfer("إضافة حالات الوظيفة", 103, 0, TxtDepNo.Text, 0)
                TxtDepNo.ReadOnly = True


                ' Returns the form to browse state only when a row was actually inserted.
                ' Otherwise the fields stay open for correction.
                BTNENABLEDTRUE()

                FillCom()
                Beep()
            End If


        Catch ex As Exception

        End Try
        COM.Dispose()
        CONN.Close()
    End Sub


    Sub UPDATERECORD()
        Dim CONN As New SqlConnection


        CONN.ConnectionString = SqlConstring

        CONN.Open()
        Dim COM As New SqlCommand
        COM.Connection = CONN

        COM.CommandType = CommandType.Text
        Try
            ' StTypeID is not changed by this update. It only selects the row, so the ID shown in
            ' TxtDepNo must be the one that was loaded.
            COM.CommandText = "UPDATE dbo.EmpStatus SET  StTypeNameA = @StTypeNameA,StTypeNameE=@StTypeNameE,Active=@Active where StTypeID=@StTypeID"

            COM.Parameters.Add("@StTypeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            COM.Parameters.Add("@StTypeNameA", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            COM.Parameters.Add("@StTypeNameE", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            COM.Parameters.Add("@Active", SqlDbType.Int).Direction = ParameterDirection.Input

            COM.Parameters(0).Value = TxtDepNo.Text '''' primary key
            COM.Parameters(1).Value = TxtNameArb.Text
            COM.Parameters(2).Value = TxtNameEng.Text
            COM.Parameters(3).Value = CmbType.SelectedIndex

            Dim i As Integer = 0
            i = COM.ExecuteNonQuery()
            If i > 0 Then

                Clsmain.SaveAllTransfer("تعديل حالات الوظيفة", 103, 1, TxtDepNo.Text, 0)
                TxtDepNo.ReadOnly = True
                BTNENABLEDTRUE()

                FillCom()

            End If
        Catch ex As Exception

        End Try
        COM.Dispose()
        CONN.Close()
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    Sub BTNUPDATERECORD()

        ' Editing needs a record loaded in the fields. An empty ID shows a message and leaves the
        ' form in browse state.
        If TxtDepNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))


        Else
            X = True
            TxtNameArb.Focus()
            BtnEnableFalse()
        End If
    End Sub

    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    Sub BTNUNDORECORD()
        Call BTNENABLEDTRUE()
        TxtDepNo.ReadOnly = True
        ' Reloads the list's selected record so that unsaved edits or a half-entered new record
        ' are discarded.
        ShowBranches(LisBSearch.SelectedValue)
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Close()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click

        DELETEDRECORD()
    End Sub

    ''' <summary>
    ''' Function keys act only when the matching button is enabled, so permissions and edit state
    ''' apply to shortcuts too. Enter is turned into Tab to move between fields. The function
    ''' returns the default False, so each key still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")

        End If
        If keyData = Keys.F8 Then

            If (BtnDelete.Enabled = True) Then

                DELETEDRECORD()

            Else
            End If
        End If
        If keyData = Keys.F2 Then

            If (BtnNew.Enabled = True) Then

                BTNADDRECORD()

            Else
            End If
        End If
        If (keyData = Keys.F6) Then
            If (BtnUndo.Enabled = True) Then
                BTNUNDORECORD()
            Else
            End If
        End If
        If (keyData = Keys.F3) Then
            If (BtnEdit.Enabled = True) Then
                BTNUPDATERECORD()
            Else
            End If
        End If
        If (keyData = Keys.F5) Then
            If (BtnSave.Enabled = True) Then
                BTNSAVEANDUPDATERECORD()
            Else
            End If
        End If
        If (keyData = Keys.Escape) Then
            If (BtnExit.Enabled = True) Then
                Close()

            Else
            End If
        End If


    End Function

    Sub DELETEDRECORD()
        Dim Result As String

        If TxtDepNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            ' Only a Yes answer leads to the delete. On No nothing happens.
            Result = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)

            If Result = vbYes Then
                Dim CONN As New SqlConnection
                CONN.ConnectionString = SqlConstring
                CONN.Open()
                Dim COM As New SqlCommand
                COM.Connection = CONN
                COM.CommandType = CommandType.Text
                Try
                    COM.CommandText = "Delete from dbo.EmpStatus   where  StTypeID = @StTypeID"
                    COM.Parameters.Add("@StTypeID", SqlDbType.NVarChar, 50).Value = TxtDepNo.Text

                    Dim i As Integer = 0
                    i = COM.ExecuteNonQuery()

                    If i > 0 Then

                        Clsmain.SaveAllTransfer("حذف حالات الوظيفة", 103, 2, TxtDepNo.Text, 0)


                        FillCom()
                    End If
                Catch ex As Exception
                    ' Unlike save and update, a failed delete shows a message, for example when
                    ' the row cannot be removed.
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                End Try
                COM.Dispose()
                CONN.Close()
            Else

            End If
        End If
    End Sub
    Private Sub LisBSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the first EmpStatus row with this StTypeID into the fields. When no row matches, the
    ''' fields keep their current text, and every error is ignored.
    ''' </summary>
    Function ShowBranches(ValueID As String)
        Try

            Dim Cmdsqlconn As New SqlConnection
            Dim cmd As New SqlCommand ' كائن لتنفيذ الاستعلام
            Dim READER As SqlDataReader

            Cmdsqlconn.ConnectionString = SqlConstring
            cmd.Connection = Cmdsqlconn
            Cmdsqlconn.Open()
            cmd.CommandText = "select * from EmpStatus where StTypeID = @StTypeID"
            cmd.Parameters.Add("@StTypeID", SqlDbType.NVarChar, 50).Value = ValueID


            READER = cmd.ExecuteReader

            If READER.Read = True Then
                TxtDepNo.Text = READER("StTypeID").ToString
                TxtNameArb.Text = READER("StTypeNameA").ToString
                TxtNameEng.Text = READER("StTypeNameE").ToString
                ' The Active text is converted implicitly to an index, so a stored 1 selects the
                ' combo's second entry.
                CmbType.SelectedIndex = READER("Active").ToString
            End If
            READER.Close()

            Cmdsqlconn.Close()
        Catch ex As Exception

        End Try
    End Function

    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged

        ' Search mode 0 filters by StTypeID and mode 1 by the name column of the UI language.
        ' Either way the list shows that language's names, keyed by StTypeID.
        If CmbSearch.SelectedIndex = 0 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo6("EmpStatus", "StTypeNameA", "StTypeID", "StTypeID", TxtSearch.Text, LisBSearch)

            Else
                Clsmain.SearchTabNo6("EmpStatus", "StTypeNameE", "StTypeID", "StTypeID", TxtSearch.Text, LisBSearch)

            End If

        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo6("EmpStatus", "StTypeNameA", "StTypeID", "StTypeNameA", TxtSearch.Text, LisBSearch)

            Else
                Clsmain.SearchTabNo6("EmpStatus", "StTypeNameE", "StTypeID", "StTypeNameE", TxtSearch.Text, LisBSearch)

            End If
        End If
    End Sub

    Private Sub TxtBranchPhone_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtDepNo.KeyPress
        ' Allows digits plus Enter (13), NUL (0) and Backspace (8). Typing "a" is swallowed, while
        ' "7" gets through.
        If Not Asc(e.KeyChar) = 13 AndAlso Not Asc(e.KeyChar) = 0 AndAlso Not Asc(e.KeyChar) = 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtNameArb_GotFocus(sender As Object, e As EventArgs) Handles TxtNameArb.GotFocus
        Try

            ' Switches the keyboard layout when the Arabic name field gets focus. Any failure is
            ' ignored so that focus still moves.
            Clsmain.SetKeyboardLanguage("AR")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtNameEng_GotFocus(sender As Object, e As EventArgs) Handles TxtNameEng.GotFocus
        Try

            ' Does the same for the English name field.
            Clsmain.SetKeyboardLanguage("EN")


        Catch ex As Exception

        End Try
    End Sub
End Class
