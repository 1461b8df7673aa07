' Maintains the Professions table (ID, Arabic name, English name) through a form with a view mode
' and an edit mode. Choosing an item in LisBSearch calls ShowBranches, which loads that row into
' the text boxes, and typing in TxtSearch refills that list. New or Edit sets X and switches to
' edit mode through BtnEnableFalse; Save runs Validations and then SAVERECORD or UPDATERECORD
' according to X. A successful save, or Undo, returns to view mode through BTNENABLEDTRUE, which
' applies the user's permission string last. Option Compare Text makes string comparisons here
' ignore case, so currentLanguage "ar-SA" also matches "ar-Sa".
Option Compare Text
Imports System.Data.SqlClient

Public Class FrmProfessions

    ''' <summary>
    ''' Shared helper instance used for list filling, lookups, messages, audit logging and keyboard
    ''' switching throughout the form.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Mode flag for BTNSAVEANDUPDATERECORD and Validations: False after New selects insert and the
    ''' duplicate-ID check, True after Edit selects update.
    ''' </summary>
    Dim X As Boolean = True
    Dim PermData As New Classes.ClsPermissions
    Private Sub FrmProfessions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CmbSearch.SelectedIndex = 0
        FillCom()

        ' PermissionString must be loaded before BTNENABLEDTRUE runs, because that routine ends in
        ' SetThisFormPermissions, which reads it.
        PermissionString = Clsmain.GetEnter6("UserDataPermissionHR", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        ' Shows the row for the list's current selection so the fields are filled when the form
        ' opens.
        LisBSearch_SelectedIndexChanged(sender, e)
        BTNENABLEDTRUE()

    End Sub


    ''' <summary>
    ''' Applied after BTNENABLEDTRUE has enabled every button, so a missing permission code turns
    ''' the matching button back off.
    ''' </summary>
    Private Sub SetThisFormPermissions()

        BtnNew.Enabled = PermData.HasPermission(PermissionString, 156)
        BtnEdit.Enabled = PermData.HasPermission(PermissionString, 158)
        BtnDelete.Enabled = PermData.HasPermission(PermissionString, 157)
    End Sub

    Private Sub TxtNameArb_GotFocus(sender As Object, e As EventArgs) Handles TxtNameArb.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("AR")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtNameEng_GotFocus(sender As Object, e As EventArgs) Handles TxtNameEng.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Display column follows the interface language while IDProfessions stays the value member, so
    ''' ShowBranches always receives an ID.
    ''' </summary>
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("Professions", "NameProfessionsA", "IDProfessions", LisBSearch)
        Else
            Clsmain.FILLCOMBOBOX4("Professions", "NameProfessionsE", "IDProfessions", LisBSearch)
        End If
    End Sub

    ''' <summary>
    ''' Clears text boxes and combo boxes only among the form's children and their direct children.
    ''' A text box inside a panel that sits in a group box is two levels down and is left unchanged.
    ''' </summary>
    Private Sub CLEARDATA()
        Dim ctrl As Object, contol As Control
        For Each ctrl In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
            For Each contol In ctrl.Controls
                If TypeOf contol Is TextBox Or TypeOf contol Is ComboBox Then
                    contol.Text = ""
                End If
            Next
        Next
    End Sub

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub

    ''' <summary>
    ''' Enters insert mode: X False, cleared fields, edit buttons on, and a proposed ID from
    ''' MaxRecord2 on IDProfessions.
    ''' </summary>
    Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtDepNo.Text = Clsmain.MaxRecord2("Professions", "IDProfessions")
        TxtNameArb.Focus()

    End Sub
    ''' <summary>
    ''' Recursion reaches controls nested at any depth. The last two lines of the outermost call run
    ''' after every nested call, so the search controls always end up enabled.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                DirectCast(ctrl, TextBox).Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                DirectCast(ctrl, ComboBox).Enabled = False
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox: editing fields are opened and the search controls are closed,
    ''' so the selection cannot change during an edit.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                DirectCast(ctrl, TextBox).Enabled = True
            End If
            If TypeOf ctrl Is ComboBox Then
                DirectCast(ctrl, ComboBox).Enabled = True
            End If
        Next
        TxtSearch.Enabled = False
        CmbSearch.Enabled = False

    End Sub

    ''' <summary>
    ''' View mode. The permission call must stay last, or it would be overwritten by the
    ''' unconditional enabling above.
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
    ''' Nothing is written when Validations returns False, and the form stays in edit mode.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()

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
    ''' Each empty name is filled from the other. With Arabic "" and English "Nurse", both become
    ''' "Nurse". With both empty, both stay empty and the Arabic-name message stops the save.
    ''' </summary>
    Function Validations() As Boolean
        If TxtNameArb.Text.Trim = "" Then
            TxtNameArb.Text = TxtNameEng.Text
        End If
        If TxtNameEng.Text.Trim = "" Then
            TxtNameEng.Text = TxtNameArb.Text
        End If
        Validations = True
        If TxtDepNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtDepNo.Focus()
            Validations = False
        ElseIf TxtNameArb.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
            TxtNameArb.Focus()
            Validations = False
        Else
            ' Only inserts check the ID. A GetCount3 result other than "0" means the ID is already
            ' in use.
            If X = False Then
                If Clsmain.GetCount3("Professions", "IDProfessions", TxtDepNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDepNo.Focus()
                    Validations = False
                    Exit Function
                End If
            End If

            ' Runs for both inserts and updates. A nonzero GetCountNot5 result for this Arabic
            ' name with the current ID rejects the name; the English name is not checked.
            If Not Clsmain.GetCountNot5("Professions", "NameProfessionsA", TxtNameArb.Text, "IDProfessions", TxtDepNo.Text) = "0" Then
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtNameArb.Focus()
                Validations = False
            End If
        End If

    End Function

    Sub SAVERECORD()

        Dim Conn As New System.Data.SqlClient.SqlConnection
        Dim cmd As New System.Data.SqlClient.SqlCommand
        Conn.ConnectionString = SqlConstring
        Conn.Open()
        cmd.Connection = Conn
        cmd.CommandType = CommandType.Text
        Try
            ' With no column list, SQL Server assigns values by table column order, so the table
            ' must hold ID, Arabic name and English name in that order.
            cmd.CommandText = "Insert into dbo.Professions values (@IDProfessions,@NameProfessionsA,@NameProfessionsE)"
            cmd.Parameters.Add("@IDProfessions", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@NameProfessionsA", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@NameProfessionsE", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The text is converted to Int at execution. A non-numeric ID throws, and the Catch
            ' leaves the form in edit mode.
            cmd.Parameters(0).Value = TxtDepNo.Text
            cmd.Parameters(1).Value = TxtNameArb.Text
            cmd.Parameters(2).Value = TxtNameEng.Text
            Dim rowaffected As Integer
            rowaffected = cmd.ExecuteNonQuery()
            ' Logged after any completed insert, even one that affects zero rows. The code passes
            ' 0 here, 1 for updates and 2 for deletes.
            Clsmain.SaveAllTransfer("إضافة مهنة", 105, 0, TxtDepNo.Text, "0")
            If rowaffected > 0 Then
                ' Only on success: back to view mode, and the list is reloaded so the new row
                ' appears.
                TxtDepNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
                Beep()
            End If
        Catch ex As Exception
        End Try
        cmd.Dispose()
        Conn.Close()
    End Sub

    Sub UPDATERECORD()
        Dim Conn As New System.Data.SqlClient.SqlConnection
        Dim cmd As New System.Data.SqlClient.SqlCommand
        Conn.ConnectionString = SqlConstring
        Conn.Open()
        cmd.Connection = Conn
        cmd.CommandType = CommandType.Text
        Try
            ' The ID is only the key, so an edit changes the two names but never the ID.
            cmd.CommandText = "UPDATE dbo.Professions SET  NameProfessionsA = @NameProfessionsA,NameProfessionsE=@NameProfessionsE where IDProfessions=@IDProfessions"
            cmd.Parameters.Add("@IDProfessions", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@NameProfessionsA", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@NameProfessionsE", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            cmd.Parameters(0).Value = TxtDepNo.Text
            cmd.Parameters(1).Value = TxtNameArb.Text
            cmd.Parameters(2).Value = TxtNameEng.Text
            Dim rowaffected As Integer
            rowaffected = cmd.ExecuteNonQuery()
            Clsmain.SaveAllTransfer("تعديل مهنة", 105, 1, TxtDepNo.Text, "0")
            If rowaffected > 0 Then
                TxtDepNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
            End If
        Catch ex As Exception
        End Try
        cmd.Dispose()
        Conn.Close()
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub

    ''' <summary>
    ''' An ID is required. Setting X True makes the next Save run UPDATERECORD.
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

    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub

    ''' <summary>
    ''' Edits are discarded by reloading the list's selected row from the database, which also
    ''' replaces a half-entered new record.
    ''' </summary>
    Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtDepNo.ReadOnly = True
        ShowBranches(LisBSearch.SelectedValue)
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' No return value is assigned, so the function returns False and each key still continues
    ''' through normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean


        ' Enter is turned into Tab, so it moves focus to the next field.
        If keyData = (Keys.Enter) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If


        ' Every shortcut checks its button's Enabled state, so keys follow the same mode and
        ' permission rules as the buttons.
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            Else
            End If
        End If

        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                BTNADDRECORD()
            Else
            End If
        End If

        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
            End If
        End If

        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            Else
            End If
        End If

        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
            End If
        End If

        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
            End If
        End If

    End Function

    Sub DELETEDRECORD()


        If TxtDepNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            Dim reply As String
            ' Deletes only when the user answers Yes.
            reply = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If reply = vbYes Then
                Dim Conn As New System.Data.SqlClient.SqlConnection
                Dim cmd As New System.Data.SqlClient.SqlCommand
                Conn.ConnectionString = SqlConstring
                Conn.Open()
                cmd.Connection = Conn
                cmd.CommandType = CommandType.Text
                Try
                    cmd.CommandText = "Delete from dbo.Professions   where  IDProfessions =@IDProfessions"
                    ' Deletes by the ID shown in TxtDepNo, which need not be the selected list
                    ' item if the field was changed.
                    cmd.Parameters.Add("@IDProfessions", SqlDbType.Int).Value = TxtDepNo.Text
                    Dim rowaffected As Integer
                    rowaffected = cmd.ExecuteNonQuery()
                    Clsmain.SaveAllTransfer("حذف مهنة", 105, 2, TxtDepNo.Text, "0")

                    If rowaffected > 0 Then
                        FillCom()
                    End If
                Catch ex As Exception
                    ' Unlike save and update, a failed delete shows a message.
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                End Try
                cmd.Dispose()
                Conn.Close()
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
    ''' Loads one row by ID into the three fields. If no row matches, the fields keep their previous
    ''' text. A missing or non-numeric value throws inside the Try and nothing changes.
    ''' </summary>
    Function ShowBranches(ByVal ValueID As String)

        Try

            Dim cnn As New SqlConnection
            Dim cmd As New SqlCommand
            Dim dr As SqlDataReader
            cnn.ConnectionString = SqlConstring
            cmd.Connection = cnn
            cnn.Open()

            cmd.CommandText = "select * from Professions where IDProfessions =@IDProfessions"
            cmd.Parameters.Add("@IDProfessions", SqlDbType.Int).Value = ValueID
            dr = cmd.ExecuteReader()

            If dr.Read = True Then
                TxtDepNo.Text = dr.Item("IDProfessions").ToString
                TxtNameArb.Text = dr.Item("NameProfessionsA").ToString
                TxtNameEng.Text = dr.Item("NameProfessionsE").ToString
            End If
            dr.Close()
            cnn.Close()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Runs on every keystroke. Index 0 filters on IDProfessions and index 1 on the name column for
    ''' the current language, while the list always shows that language's name.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        If CmbSearch.SelectedIndex = 0 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo6("Professions", "NameProfessionsA", "IDProfessions", "IDProfessions", TxtSearch.Text, LisBSearch)
            Else
                Clsmain.SearchTabNo6("Professions", "NameProfessionsE", "IDProfessions", "IDProfessions", TxtSearch.Text, LisBSearch)

            End If
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo6("Professions", "NameProfessionsA", "IDProfessions", "NameProfessionsA", TxtSearch.Text, LisBSearch)
            Else
                Clsmain.SearchTabNo6("Professions", "NameProfessionsE", "IDProfessions", "NameProfessionsE", TxtSearch.Text, LisBSearch)

            End If
        End If
    End Sub
    Private Sub TxtBranchPhone_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtDepNo.KeyPress
        ' Keeps Enter (13), code 0, Backspace (8) and digits. Any other key, such as "a", is
        ' marked handled and never reaches TxtDepNo.
        If Not Asc(e.KeyChar) = 13 Then
            If Not Asc(e.KeyChar) = 0 Then
                If Not Asc(e.KeyChar) = 8 Then
                    If Not IsNumeric(e.KeyChar) Then e.Handled = True
                End If
            End If
        End If
    End Sub
 
End Class
