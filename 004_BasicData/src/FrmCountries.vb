' Maintains the Country table from a Windows form. A search list loads the chosen country into
' four text boxes, and New, Edit, Save, Undo and Delete write changes back through parameterized
' SQL commands. The form switches between a browse mode, where inputs are disabled and the list is
' usable, and an edit mode, where inputs are enabled and only Save and Undo work. The flag X, set
' by New or Edit, decides whether Save inserts or updates. Each write is logged through
' Clsmain.SaveAllTransfer, and Edit and Delete first check the permission string loaded when the
' form is shown.
Option Compare Text
Imports System.Data.SqlClient
Imports Classes


Public Class FrmCountries
    Private WithEvents BS As New System.Windows.Forms.BindingSource
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' True makes Save run UPDATERECORD and False makes it run SAVERECORD. NEWRECORDE and
    ''' UNDORECORD clear it, and BTNEDITRECORD sets it.
    ''' </summary>
    Dim X As Boolean = True
    Dim xd As String
    Dim ds As New DataSet
    ''' <summary>
    ''' Gets the code only after an insert affects a row, otherwise it stays "". Because it is a
    ''' public field, it can still be read from outside the form after Me.Close.
    ''' </summary>
    Public COID As String = ""


    ''' <summary>
    ''' Fills the list and enters browse mode here. The first record is shown later, in Shown, after
    ''' the permission string has been loaded.
    ''' </summary>
    Private Sub FrmCountries_Load(sender As Object, e As EventArgs) Handles Me.Load
        FillCom()
        BTNENABLEDTRUE()
    End Sub
    Sub FillCom()
        ' Option Compare Text makes this comparison case-insensitive, so "AR-SA" also matches. A
        ' language matching neither branch leaves the list unfilled.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("Country", "CConNameArb", "CountryID", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("Country", "CConNameEng", "CountryID", LisBSearch)
        End If
    End Sub
    ''' <summary>
    ''' Reads the row with the given key. If no row is found, the text boxes keep what they held
    ''' before. Any error is ignored, and Finally closes the connection on every path. No return
    ''' value is assigned.
    ''' </summary>
    Public Function ShowCountry(ByVal CuID As String)
        Dim constring As New SqlConnection
        constring.ConnectionString = SqlConstring
        Try
            constring.Open()
            Dim command As SqlCommand
            Dim readr As SqlDataReader
            Dim sqlstring As String = ""
            command = New SqlCommand
            command.Connection = constring
            sqlstring = "select * from Country  where CountryID = @CountryID"
            command.CommandText = sqlstring
            command.Parameters.AddWithValue("@CountryID", CuID)
            readr = command.ExecuteReader
            If readr.Read Then
                TxtCodeCountry.Text = readr.Item("CountryID").ToString
                TxtNameCountA.Text = readr.Item("CConNameArb").ToString
                TxtNameCountE.Text = readr.Item("CConNameEng").ToString
                TxtZipCode.Text = readr.Item("CKey").ToString
            End If
        Catch ex As Exception
        Finally
            constring.Close()
        End Try
    End Function

    ''' <summary>
    ''' Enter becomes Tab, so it moves between fields. Each function key mirrors a button and runs
    ''' only while that button is enabled, so shortcuts follow the same mode rules. For example, F5
    ''' does nothing in browse mode because Save is disabled there.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then Call DELETERECORD() Else : Exit Function
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then Call NEWRECORDE() Else : Exit Function
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then Call UNDORECORD() Else : Exit Function
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then Call BTNEDITRECORD() Else : Exit Function
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then Call BTNSAVEANDUPDATERECORD() Else : Exit Function
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then Me.Close() Else : Exit Function
        End If
    End Function
    ''' <summary>
    ''' Works depth-first: the children of each control are handled before its own type is checked.
    ''' Every TextBox, ComboBox or Panel at any depth is disabled.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        Dim ctl As Control
        For Each ctl In root.Controls
            'Recurse into sub controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = False
            End If
            If TypeOf ctl Is Panel Then
                DirectCast(ctl, Panel).Enabled = False
            End If
        Next ctl
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox, walking the same depth-first order but enabling the same three
    ''' control types.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        Dim ctl As Control
        For Each ctl In root.Controls
            ' Recurse into sub controls
            EnableTrueTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = True
            End If
            If TypeOf ctl Is Panel Then
                DirectCast(ctl, Panel).Enabled = True
            End If
        Next ctl
    End Sub

    ''' <summary>
    ''' Browse mode: navigation and record buttons are on, Save and Undo are off, and every input
    ''' below the form is disabled.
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

    End Sub
    ''' <summary>
    ''' Edit mode: the reverse of BTNENABLEDTRUE. Only Save and Undo stay usable, and inputs are
    ''' enabled.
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

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Nothing is written unless Validations passes. X then chooses between insert and update.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() Then
            If X = False Then
                Call SAVERECORD()
            ElseIf X = True Then
                Call UPDATERECORD()
            End If
        End If
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    Private Sub SAVERECORD()
        Dim Consta As New SqlConnection
        Consta.ConnectionString = SqlConstring
        Consta.Open()
        Dim CmdString As New SqlCommand
        With CmdString
            .Connection = Consta
            .CommandType = CommandType.Text
            Try
                .Parameters.Clear()
                .CommandText = ("Insert into Country  (CountryID,CConNameArb,CConNameEng,CKey) values (@CountryID,@CConNameArb,@CConNameEng,@CKey)")
                ' The Int parameter receives the code box text, which is converted when the
                ' command runs. The KeyPress filter keeps that box to digits.
                .Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
                .Parameters.Add("@CConNameArb", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                .Parameters.Add("@CConNameEng", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                .Parameters.Add("@CKey", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

                .Parameters(0).Value = TxtCodeCountry.Text
                .Parameters(1).Value = TxtNameCountA.Text
                .Parameters(2).Value = TxtNameCountE.Text
                .Parameters(3).Value = TxtZipCode.Text
                Dim R As Integer = .ExecuteNonQuery()
                ' Logged right after ExecuteNonQuery, whether or not a row was affected. The third
                ' argument is 0 here, 1 for an update and 3 for a delete.
                Clsmain.SaveAllTransfer("إضافة بلد", 20, 0, TxtCodeCountry.Text, 0)
                If R > 0 Then
                    COID = TxtCodeCountry.Text
                    Me.Close()
                    TxtCodeCountry.ReadOnly = True
                    Call BTNENABLEDTRUE()
                    BtnNew.Focus()

                End If
            Catch ex As Exception

            End Try
        End With
        CmdString.Dispose()
        Consta.Close()
    End Sub


    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        NEWRECORDE()
    End Sub
    ''' <summary>
    ''' Clears old values first, makes the code editable, and then fills it with Clsmain.MaxRecord2
    ''' for Country/CountryID before switching to edit mode.
    ''' </summary>
    Private Sub NEWRECORDE()
        X = False
        TxtCodeCountry.ReadOnly = False
        Call CLEARDATA()
        TxtCodeCountry.Text = Clsmain.MaxRecord2("Country", "CountryID")
        Call BtnEnableFalse()
        TxtNameCountA.Focus()
    End Sub
    Private Sub BTNEDITRECORD()
        ' If PermissionString lacks 581, a PIN dialog appears, and a P of 0 from it cancels the
        ' edit. DELETERECORD uses the same check.
        If Not ClsPer.HasPermission(PermissionString, 581) Then
            Dim PER As New FrmConfimPasswordPIN
            PER.ShowDialog()
            If PER.P = 0 Then Exit Sub
        End If
        X = True
        Call BtnEnableFalse()
    End Sub

    ''' <summary>
    ''' Only the Arabic name is checked. For example, "   " trims to "", which shows a message,
    ''' focuses the box and returns False. The English name and zip text are not checked.
    ''' </summary>
    Function Validations() As Boolean

        Validations = True

        If TxtNameCountA.Text.Trim = "" Then

            MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
            TxtNameCountA.Focus()
            Return False
        End If

    End Function
    ''' <summary>
    ''' Returns to browse mode with X cleared. The text boxes keep their current text until another
    ''' country is selected.
    ''' </summary>
    Private Sub UNDORECORD()
        BS.CancelEdit()
        X = False
        Call BTNENABLEDTRUE()
    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub
    Private Sub UPDATERECORD()
        Dim constring As New SqlConnection
        constring.ConnectionString = SqlConstring
        constring.Open()
        Dim comstring As New SqlCommand
        With comstring
            .Connection = constring
            .CommandType = CommandType.Text

            Try
                .Parameters.Clear()
                ' CountryID appears only in the WHERE clause, so the key is never changed. A
                ' successful update refreshes the search list so renamed entries show.
                .CommandText = ("update Country set  CConNameArb=@CConNameArb,CConNameEng=@CConNameEng,CKey=@CKey where CountryID=@CountryID ")
                .Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
                .Parameters.Add("@CConNameArb", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                .Parameters.Add("@CConNameEng", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                .Parameters.Add("@CKey", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

                .Parameters(0).Value = TxtCodeCountry.Text
                .Parameters(1).Value = TxtNameCountA.Text
                .Parameters(2).Value = TxtNameCountE.Text
                .Parameters(3).Value = TxtZipCode.Text
                Dim R As Integer = .ExecuteNonQuery()
                Clsmain.SaveAllTransfer("تعديل بلد", 20, 1, TxtCodeCountry.Text, 0)
                If R > 0 Then
                    TxtCodeCountry.ReadOnly = True
                    Call BTNENABLEDTRUE()
                    BtnNew.Focus()
                    FillCom()

                End If
            Catch ex As Exception
            End Try
        End With
        comstring.Dispose()
        constring.Close()
    End Sub

    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        UNDORECORD()
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETERECORD()
    End Sub

    Private Sub DELETERECORD()

        ' An empty code box shows a message and stops before any confirmation.
        If TxtCodeCountry.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        Else
            Dim P As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If P = vbYes Then

                ' Permission is checked only after the user confirms, using the same PIN fallback
                ' as editing.
                If Not ClsPer.HasPermission(PermissionString, 581) Then
                    Dim PER As New FrmConfimPasswordPIN
                    PER.ShowDialog()
                    If PER.P = 0 Then Exit Sub
                End If


                Dim constring As New SqlConnection
                constring.ConnectionString = SqlConstring
                constring.Open()
                Dim comstring As New SqlCommand
                With comstring
                    .Connection = constring
                    .CommandType = CommandType.Text
                    Try
                        .CommandText = "Delete from dbo.country   where  CountryID =@CountryID"
                        .Parameters.AddWithValue("@CountryID", TxtCodeCountry.Text)

                        Dim R As Integer = .ExecuteNonQuery()
                        Clsmain.SaveAllTransfer("حذف بلد", 20, 3, TxtCodeCountry.Text, 0)
                        If R > 0 Then
                            Call CLEARDATA()
                            FillCom()

                        End If
                    Catch ex As Exception
                        ' Any failure of the delete or its log call shows the NotDeleteN message,
                        ' and the record stays on screen.
                        MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                    End Try
                End With
                comstring.Dispose()
                constring.Close()
            Else
                Exit Sub
            End If

        End If
    End Sub
    ''' <summary>
    ''' Visits only the form's direct children, so text boxes nested inside containers keep their
    ''' text. On Error Resume Next continues past any control that fails.
    ''' </summary>
    Private Sub CLEARDATA()
        On Error Resume Next
        For Each ctrl As Control In Controls
            If TypeOf ctrl Is TextBox Then
                CType(ctrl, TextBox).Text = ""
            End If
        Next ctrl

    End Sub

    Private Sub TxtCodeCountry_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtCodeCountry.KeyPress
        ' Keeps keystrokes that are Enter (13), Backspace (8) or numeric. For example, '5' passes
        ' while 'a' is discarded by setting Handled.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Every selection change reloads the text boxes, and any error from the lookup is ignored.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            Me.ShowCountry(LisBSearch.SelectedValue)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Passes "AR" to Clsmain.SetKeyboardLanguage each time the Arabic name gains focus.
    ''' </summary>
    Private Sub TxtNameCountA_GotFocus(sender As Object, e As EventArgs) Handles TxtNameCountA.GotFocus
        Clsmain.SetKeyboardLanguage("AR")
    End Sub

    Private Sub TxtNameCountA_TextChanged(sender As Object, e As EventArgs) Handles TxtNameCountA.TextChanged

    End Sub

    ''' <summary>
    ''' Passes "EN" for the English name box.
    ''' </summary>
    Private Sub TxtNameCountE_GotFocus(sender As Object, e As EventArgs) Handles TxtNameCountE.GotFocus
        Clsmain.SetKeyboardLanguage("EN")
    End Sub

    Private Sub TxtNameCountE_TextChanged(sender As Object, e As EventArgs) Handles TxtNameCountE.TextChanged

    End Sub

    Private Sub FrmCountries_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Loads PermissionString from UserDataPermission for the logged-in user and branch. The
        ' permission checks in BTNEDITRECORD and DELETERECORD read this value, then the current
        ' list selection is displayed.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        Me.ShowCountry(LisBSearch.SelectedValue)
    End Sub
End Class
