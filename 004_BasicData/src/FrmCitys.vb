' Maintains the Cities table through one form: the user picks a country, browses its cities in a
' list, and adds, edits or deletes one city at a time. The screen alternates between a browse mode
' (BTNENABLEDTRUE) and an edit mode (BtnEnableFalse), and the field X decides whether Save inserts
' or updates. Each database call opens its own SqlConnection from SqlConstring, and each insert,
' update and delete is followed by a SaveAllTransfer call. Option Compare Text makes string
' comparisons here case-insensitive, including the currentLanguage checks.
Option Compare Text
Imports System.Data.SqlClient
Imports Classes

Public Class FrmCitys
    Private WithEvents BS As New BindingSource
    Private ReadOnly Clsmain As New ClsClasses
    ''' <summary>
    ''' Save mode flag: True sends BTNSAVEANDUPDATERECORD to UPDATERECORD, False to SAVERECORD.
    ''' NEWRECORDE and UNDORECORD set it False, BTNEDITRECORD sets it True.
    ''' </summary>
    Dim X As Boolean = True
    Dim xd As String
    Private ds As New DataSet
    ''' <summary>
    ''' Holds the CityID of a newly inserted city; SAVERECORD sets it just before closing the form,
    ''' so it can be read after the form is gone.
    ''' </summary>
    Public CIID As String = ""
    Private ReadOnly ClsPer As New ClsPermissions
    ''' <summary>
    ''' The country combo must be filled before FillCom, because FillCom filters cities by
    ''' CmbCounrty.SelectedValue. A currentLanguage other than the two matched values leaves both
    ''' lists unfilled.
    ''' </summary>
    Private Sub FrmCitys_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("Country", "CConNameArb", "CountryID", CmbCounrty)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("Country", "CConNameEng", "CountryID", CmbCounrty)

        End If
        FillCom()
        BTNENABLEDTRUE()
    End Sub
    ''' <summary>
    ''' Reloads the city list for the currently selected country, showing Arabic or English names by
    ''' currentLanguage; it is called again after updates, deletes and user country changes.
    ''' </summary>
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("Cities", "CityNameArb", "CityID", "CountryID", CmbCounrty.SelectedValue, LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("Cities", "CityNameEng", "CityID", "CountryID", CmbCounrty.SelectedValue, LisBSearch)

        End If
    End Sub

    ''' <summary>
    ''' Loads one city into the text boxes, matching both the selected country and the given CityID.
    ''' The function has no Return, so its result is always Nothing; callers use it only for its
    ''' side effect.
    ''' </summary>
    Public Function ShowCountry(CiID As String)
        Dim connection As New SqlConnection
        connection.ConnectionString = SqlConstring
        Try
            connection.Open()
            Dim SqlCommand As New SqlCommand
            SqlCommand.Connection = connection
            Dim SqlText As String = ""
            SqlText = "select * from Cities  where CountryID = @CountryID and CityID=@CityID"
            SqlCommand.CommandText = SqlText
            SqlCommand.Parameters.Add("@CountryID", SqlDbType.Int).Value = CmbCounrty.SelectedValue
            SqlCommand.Parameters.Add("@CityID", SqlDbType.Int).Value = CiID

            Dim readerObj As SqlDataReader
            readerObj = SqlCommand.ExecuteReader()
            ' With no matching row the text boxes keep whatever they held before.
            If readerObj.Read Then
                TxtCodeCountry.Text = readerObj("CityID").ToString()
                TxtNameCountA.Text = readerObj("CityNameArb").ToString()
                TxtNameCountE.Text = readerObj("CityNameEng").ToString()
                TxtZipCode.Text = readerObj("CityKey").ToString()

            End If
        Catch ex As Exception
        Finally
            ' Runs on success and on error, so the connection is closed even when Open or the
            ' query throws, whose exception is dropped without a message.
            connection.Close()

        End Try

    End Function


    ''' <summary>
    ''' Keyboard shortcuts mirror the buttons: F2 New, F3 Edit, F5 Save, F6 Undo, F8 Delete, Escape
    ''' Close. Each fires only while its button is enabled, so shortcuts follow the current mode.
    ''' The function never assigns a result, so it returns False and the key continues through
    ''' normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Turns Enter into Tab so the user moves to the next field instead of submitting.
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                Call DELETERECORD()
            Else
                Exit Function
            End If
        End If

        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                Call NEWRECORDE()
            Else
                Exit Function
            End If
        End If

        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                Call UNDORECORD()
            Else
                Exit Function
            End If
        End If

        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                Call BTNEDITRECORD()
            Else
                Exit Function
            End If
        End If

        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                Call BTNSAVEANDUPDATERECORD()
            Else
                Exit Function
            End If
        End If
        ' BtnExit is disabled in edit mode, so Escape cannot close the form while a record is
        ' being edited.
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Call Me.Close()
            Else
                Exit Function
            End If
        End If

    End Function
    ''' <summary>
    ''' Walks the control tree depth-first, recursing before handling each control, so nested text
    ''' boxes, combos and panels are all disabled.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                Dim txt As TextBox = ctl
                txt.Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                Dim Cmb As ComboBox = ctl
                Cmb.Enabled = False
            End If
            If TypeOf ctl Is Panel Then
                Dim pan As Panel = ctl
                pan.Enabled = False
            End If
        Next
    End Sub
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableTrueTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                Dim txt As TextBox = ctl
                txt.Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                Dim Cmb As ComboBox = ctl
                Cmb.Enabled = True
            End If
            If TypeOf ctl Is Panel Then
                Dim pan As Panel = ctl
                pan.Enabled = True
            End If

        Next
    End Sub

    ''' <summary>
    ''' Browse mode: data entry is disabled and New, Edit, Delete and Exit are available.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        EnableFalseTextBox(Me)
        ' These two must be re-enabled after EnableFalseTextBox(Me), which has just disabled every
        ' ComboBox in the form.
        LisBSearch.Enabled = True
        CmbCounrty.Enabled = True
    End Sub
    ''' <summary>
    ''' Edit mode: fields are enabled, while the list and country combo are locked so the selected
    ''' city cannot change mid-edit.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        EnableTrueTextBox(Me)
        LisBSearch.Enabled = False
        CmbCounrty.Enabled = False
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Does nothing unless Validations passes; then X picks insert or update.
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

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Call BTNSAVEANDUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Inserts a city from the text boxes under the selected country. On a nonzero row count it
    ''' records the new id in CIID and closes the form.
    ''' </summary>
    Private Sub SAVERECORD()
        Dim connection As New SqlConnection
        connection.ConnectionString = SqlConstring
        connection.Open()
        Dim SqlCommand As New SqlCommand
        SqlCommand.Connection = connection
        SqlCommand.CommandType = CommandType.Text
        Try
            SqlCommand.Parameters.Clear()
            SqlCommand.CommandText = "Insert into Cities  (CityID,CountryID,CityNameArb,CityNameEng,CityKey) values (@CityID,@CountryID,@CityNameArb,@CityNameEng,@CKey)"
            SqlCommand.Parameters.Add("@CityID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@CityNameArb", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@CityNameEng", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@CKey", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' Text values are assigned to Int parameters and converted when the command runs; a
            ' non-numeric code fails there and the exception is dropped.
            SqlCommand.Parameters(0).Value = TxtCodeCountry.Text
            SqlCommand.Parameters(1).Value = CmbCounrty.SelectedValue
            SqlCommand.Parameters(2).Value = TxtNameCountA.Text
            SqlCommand.Parameters(3).Value = TxtNameCountE.Text
            SqlCommand.Parameters(4).Value = TxtZipCode.Text
            Dim RES As Integer = SqlCommand.ExecuteNonQuery()

            ' The log call runs whenever ExecuteNonQuery returns, even if zero rows were affected.
            Clsmain.SaveAllTransfer("إضافة مدينه", 21, 0, TxtCodeCountry.Text, 0)
            If RES > 0 Then
                CIID = TxtCodeCountry.Text
                Me.Close()
                TxtCodeCountry.ReadOnly = True
                BTNENABLEDTRUE()
                BtnNew.Focus()
            End If
        Catch ex As Exception
        End Try
        SqlCommand.Dispose()
        connection.Close()
    End Sub
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        Call NEWRECORDE()


    End Sub
    ''' <summary>
    ''' Starts a new record: X False means the next save inserts. CLEARDATA runs before the code is
    ''' filled, otherwise the proposed CityID from MaxRecord2 would be erased.
    ''' </summary>
    Private Sub NEWRECORDE()
        X = False
        TxtCodeCountry.ReadOnly = False
        CLEARDATA()
        TxtCodeCountry.Text = Clsmain.MaxRecord2("Cities", "CityID")
        BtnEnableFalse()
        TxtNameCountA.Focus()
    End Sub

    ''' <summary>
    ''' A user without permission 581 must pass FrmConfimPasswordPIN; if F.P is 0 the form stays in
    ''' browse mode and X is unchanged.
    ''' </summary>
    Private Sub BTNEDITRECORD()
        '21Edit
        If Not ClsPer.HasPermission(PermissionString, 581) Then
            Dim F As New FrmConfimPasswordPIN
            F.ShowDialog()
            If F.P = 0 Then
                Exit Sub
            End If
        End If

        X = True
        BtnEnableFalse()
    End Sub

    ''' <summary>
    ''' Only the Arabic name is required. Example: a name of three spaces trims to "", shows the
    ''' message, focuses the box and returns False.
    ''' </summary>
    Public Function Validations() As Boolean
        Dim Flase As Boolean = True
        If TxtNameCountA.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
            TxtNameCountA.Focus()
            Flase = False
            Exit Function
        End If
        Return Flase
    End Function

    ''' <summary>
    ''' Leaves edit mode without reloading the text boxes, so edited values stay visible until
    ''' another city is selected.
    ''' </summary>
    Private Sub UNDORECORD()
        BS.CancelEdit()
        X = False
        BTNENABLEDTRUE()
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        Call BTNEDITRECORD()
    End Sub
    ''' <summary>
    ''' Updates the city whose CityID is in TxtCodeCountry; the country and both names can change,
    ''' but the code is the key used to find the row.
    ''' </summary>
    Private Sub UPDATERECORD()
        Dim connection As New SqlConnection
        connection.ConnectionString = SqlConstring
        connection.Open()

        Dim SqlCommand As New SqlCommand
        SqlCommand.Connection = connection
        SqlCommand.CommandType = CommandType.Text

        Try
            SqlCommand.Parameters.Clear()
            SqlCommand.CommandText = "update   Cities  set CountryID=@CountryID,CityNameArb=@CityNameArb,CityNameEng=@CityNameEng,CityKey=@CKey  where CityID=@CityID"
            SqlCommand.Parameters.Add("@CityID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@CityNameArb", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@CityNameEng", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@CKey", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(0).Value = TxtCodeCountry.Text
            SqlCommand.Parameters(1).Value = CmbCounrty.SelectedValue
            SqlCommand.Parameters(2).Value = TxtNameCountA.Text
            SqlCommand.Parameters(3).Value = TxtNameCountE.Text
            SqlCommand.Parameters(4).Value = TxtZipCode.Text

            Dim RES As Integer = SqlCommand.ExecuteNonQuery()
            Clsmain.SaveAllTransfer("تعديل مدينه", 21, 1, TxtCodeCountry.Text, 0)
            If RES > 0 Then
                TxtCodeCountry.ReadOnly = True
                BTNENABLEDTRUE()
                BtnNew.Focus()
                ' Refreshes the list so a renamed city or a move to another country shows at once.
                FillCom()
            End If
        Catch ex As Exception
        End Try
        SqlCommand.Dispose()
        connection.Close()
    End Sub

    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        UNDORECORD()
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Call DELETERECORD()
    End Sub
    ''' <summary>
    ''' Asks for confirmation before checking permission 581, so a user lacking it sees the PIN
    ''' dialog only after answering Yes.
    ''' </summary>
    Private Sub DELETERECORD()
        ' An empty code means no city is loaded, so there is nothing to delete.
        If TxtCodeCountry.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        Dim result As String
        result = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If result = DialogResult.Yes Then

            '21Delete
            If Not ClsPer.HasPermission(PermissionString, 581) Then
                Dim F As New FrmConfimPasswordPIN
                F.ShowDialog()
                If F.P = 0 Then
                    Exit Sub
                End If
            End If

            Dim connection As New SqlConnection
            connection.ConnectionString = SqlConstring
            connection.Open()

            Dim SqlCommand As New SqlCommand

            SqlCommand.Connection = connection
            SqlCommand.CommandType = CommandType.Text
            Try
                SqlCommand.CommandText = "Delete from dbo.Cities   where  CityID =@CityID"
                SqlCommand.Parameters.AddWithValue("@CityID", TxtCodeCountry.Text)
                Dim RES As Integer = SqlCommand.ExecuteNonQuery()
                Clsmain.SaveAllTransfer("حذف مدينه", 21, 2, TxtCodeCountry.Text, 0)
                If RES > 0 Then
                    CLEARDATA()
                    FillCom()
                End If
            Catch ex As Exception
                ' Any failure of the delete, such as the database rejecting it, shows this message
                ' and leaves the list unchanged.
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            End Try
            SqlCommand.Dispose()
            connection.Close()
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Only direct children of the form are visited, so a text box inside a panel or group keeps
    ''' its text. On Error Resume Next keeps any failure from stopping the loop.
    ''' </summary>
    Private Sub CLEARDATA()
        On Error Resume Next

        For Each ctrl As Control In Me.Controls
            If TypeOf (ctrl) Is TextBox Then
                ctrl.Text = ""
            End If
        Next

    End Sub
    ''' <summary>
    ''' Lets through Enter (13), Backspace (8) and characters IsNumeric accepts; typing "a", for
    ''' example, is discarded.
    ''' </summary>
    Private Sub TxtCodeCountry_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtCodeCountry.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub LisBSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try

            ' SelectedValue may be Nothing or not yet a city id while the list is being filled, so
            ' any error is ignored here.
            ShowCountry(LisBSearch.SelectedValue)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbCounrty_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCounrty.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only for user choices, not when the combo is filled in code,
    ''' so the city list reloads just on real country changes.
    ''' </summary>
    Private Sub CmbCounrty_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbCounrty.SelectionChangeCommitted
        FillCom()
    End Sub

    ''' <summary>
    ''' Switches the input language to match the field: Arabic for the Arabic name here, English for
    ''' the English name below.
    ''' </summary>
    Private Sub TxtNameCountA_GotFocus(sender As Object, e As EventArgs) Handles TxtNameCountA.GotFocus
        Clsmain.SetKeyboardLanguage("AR")
    End Sub

    Private Sub TxtNameCountA_TextChanged(sender As Object, e As EventArgs) Handles TxtNameCountA.TextChanged

    End Sub

    Private Sub TxtNameCountE_GotFocus(sender As Object, e As EventArgs) Handles TxtNameCountE.GotFocus
        Clsmain.SetKeyboardLanguage("EN")
    End Sub

    Private Sub TxtNameCountE_TextChanged(sender As Object, e As EventArgs) Handles TxtNameCountE.TextChanged

    End Sub

    ''' <summary>
    ''' PermissionString must be loaded here, before any Edit or Delete call, because both check it
    ''' through ClsPer.HasPermission. The first city in the list is then shown.
    ''' </summary>
    Private Sub FrmCitys_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        ShowCountry(LisBSearch.SelectedValue)
    End Sub
End Class
