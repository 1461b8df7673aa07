' Maintains the Qualifications table (ID, Arabic name, English name) through a Windows form that
' switches between a browse state and an edit state. The flag X records whether the edit state is
' adding (False) or editing (True), and BTNSAVEANDUPDATERECORD uses it to pick INSERT or UPDATE
' once Validations passes. The list box LisBSearch drives which record ShowBranches loads into the
' fields. After a successful insert, update or delete, the code logs the action through
' SaveAllTransfer and refills the list. Function keys mirror the toolbar buttons and run only
' while the matching button is enabled.
Option Compare Text
Imports System.Data.SqlClient
Imports Classes
Public Class FrmQualification
    Dim Clsmain As New ClsClasses
    Dim X As Boolean = True

    Private PermData As New ClsPermissions
    Private Sub FrmQualification_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        CmbSearch.SelectedIndex = 0
        FillCom()
        ' PermissionString must be loaded before BTNENABLEDTRUE runs, because
        ' SetThisFormPermissions reads it to narrow the buttons.
        PermissionString = Clsmain.GetEnter6("UserDataPermissionHR", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)

        ' Loads the record for whatever the freshly filled list has selected, so the fields are
        ' not blank on open.
        LisBSearch_SelectedIndexChanged(sender, e)
        BTNENABLEDTRUE()

    End Sub
    ''' <summary>
    ''' Runs last in BTNENABLEDTRUE, after all buttons were switched on, so a missing permission
    ''' disables New, Edit or Delete again. Moving it earlier would let the enabling lines override
    ''' it.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim PermData As New ClsPermissions

        Me.BtnNew.Enabled = PermData.HasPermission(PermissionString, 159)
        Me.BtnEdit.Enabled = PermData.HasPermission(PermissionString, 161)
        Me.BtnDelete.Enabled = PermData.HasPermission(PermissionString, 160)
    End Sub
    Public Sub FillCom()
        ' With Option Compare Text, this comparison ignores case, so "ar-SA" also matches. Any
        ' language other than Arabic lists English names.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("Qualifications", "QualificationNameA", "QualificationID", LisBSearch)

        Else
            Clsmain.FILLCOMBOBOX4("Qualifications", "QualificationNameE", "QualificationID", LisBSearch)

        End If
    End Sub
    ''' <summary>
    ''' Blanks text boxes and combo boxes on the form and in its direct child containers only;
    ''' controls nested deeper keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctrlrow As Control In Me.Controls
            If TypeOf ctrlrow Is TextBox Or TypeOf ctrlrow Is ComboBox Then
                ctrlrow.Text = ""
            End If
            For Each CTRLCHILD As Control In ctrlrow.Controls
                If TypeOf CTRLCHILD Is TextBox Or TypeOf CTRLCHILD Is ComboBox Then
                    With CTRLCHILD
                        .Text = ""
                    End With
                End If

            Next
        Next
    End Sub
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    Public Sub BTNADDRECORD()
        ' False routes the next save to SAVERECORD and turns on the duplicate-ID check in
        ' Validations.
        X = False

        CLEARDATA()
        BtnEnableFalse()

        ' Proposes the next ID from MaxRecord2; the user may still change it, and the KeyPress
        ' handler limits it to digits.
        TxtDepNo.Text = Clsmain.MaxRecord2("Qualifications", "QualificationID")
        TxtNameArb.Focus()

    End Sub
    ''' <summary>
    ''' Recurses depth-first through every nested container. After each level it re-enables the
    ''' search box and combo, so searching stays available in the browse state.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each c As Control In root.Controls
            EnableFalseTextBox(c)

            If TypeOf c Is TextBox Then
                DirectCast(c, TextBox).Enabled = False
            End If
            If TypeOf c Is ComboBox Then
                DirectCast(c, ComboBox).Enabled = False
            End If

        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox; the search controls are disabled so the list cannot change the
    ''' loaded record during editing.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each c As Control In root.Controls
            EnableTrueTextBox(c)

            If TypeOf c Is TextBox Then
                DirectCast(c, TextBox).Enabled = True
            End If
            If TypeOf c Is ComboBox Then
                DirectCast(c, ComboBox).Enabled = True
            End If

        Next
        TxtSearch.Enabled = False
        CmbSearch.Enabled = False
    End Sub
    ''' <summary>
    ''' Browse state: only Save and Undo are off, and all inputs except the search controls are
    ''' locked.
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
    ''' Edit state: only Save and Undo are on, and the list is locked so the record being edited
    ''' stays in place.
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
    Private Sub BTNSAVEANDUPDATERECORD()

        If Validations() = True Then

            ' X is True from the field initializer and after BTNUPDATERECORD; only BTNADDRECORD
            ' sets it False.
            If X = False Then

                SAVERECORD()

            ElseIf X = True Then

                UPDATERECORD()
            End If


        End If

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
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Fills the other-language name when it is empty. For example, in an Arabic UI with the
    ''' English box blank, the Arabic name is copied into it, so both columns get a value.
    ''' </summary>
    Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtNameEng.Text.Trim = "" Then
            TxtNameEng.Text = TxtNameArb.Text
        ElseIf currentLanguage = "en-Us" And TxtNameArb.Text.Trim = "" Then
            TxtNameArb.Text = TxtNameEng.Text
        End If
    End Sub
    ''' <summary>
    ''' Checks run in order: ID present, current-language name present, ID unused when adding, then
    ''' name unique among other IDs. The first three stop at the first failure; the name-uniqueness
    ''' failure sets False without exiting.
    ''' </summary>
    Public Function Validations() As Boolean
        TestLanguege()
        Validations = True
        If TxtDepNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtDepNo.Focus()
            Validations = False
        Else


            ' If currentLanguage is neither Arabic nor English, the name checks here and below are
            ' skipped.
            If currentLanguage = "ar-Sa" Then
                If TxtNameArb.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtNameArb.Focus()
                    Validations = False
                    Exit Function

                End If
            ElseIf currentLanguage = "en-Us" Then
                If TxtNameEng.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtNameEng.Focus()
                    Validations = False
                    Exit Function

                End If

            End If


            If X = False Then
                ' In add mode the count for this ID must be "0"; any other result is treated as an
                ' existing ID.
                If Clsmain.GetCount3("Qualifications", "QualificationID", TxtDepNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDepNo.Focus()
                    Validations = False
                    Exit Function
                End If
            End If

            If currentLanguage = "ar-Sa" Then
                ' GetCountNot5 takes the current ID as its last pair, so when editing, the
                ' record's own unchanged name does not count as a duplicate.
                If Clsmain.GetCountNot5("Qualifications", "QualificationNameA", TxtNameArb.Text, "QualificationID", TxtDepNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtNameArb.Focus()
                    Validations = False

                End If
            ElseIf currentLanguage = "en-Us" Then
                If Clsmain.GetCountNot5("Qualifications", "QualificationNameE", TxtNameEng.Text, "QualificationID", TxtDepNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtNameEng.Focus()
                    Validations = False

                End If

            End If

        End If


    End Function
    Public Sub SAVERECORD()

        Dim Sqlcon2 As New SqlConnection
        Sqlcon2.ConnectionString = SqlConstring
        ' The connection opens outside the Try, so a failure to connect reaches the caller instead
        ' of the empty Catch.
        Sqlcon2.Open()

        Dim Sqlcom2 As New SqlCommand
        Sqlcom2.Connection = Sqlcon2
        Sqlcom2.CommandType = CommandType.Text
        Try

            ' The INSERT lists no columns, so the table's column order must be ID, Arabic name,
            ' English name to match the three parameters.
            Sqlcom2.CommandText = "Insert into dbo.Qualifications values (@QualificationID,@QualificationNameA,@QualificationNameE)"
            Sqlcom2.Parameters.Add("@QualificationID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Sqlcom2.Parameters.Add("@QualificationNameA", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Sqlcom2.Parameters.Add("@QualificationNameE", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

            Sqlcom2.Parameters(0).Value = TxtDepNo.Text
            Sqlcom2.Parameters(1).Value = TxtNameArb.Text
            Sqlcom2.Parameters(2).Value = TxtNameEng.Text

            Dim iNo As Integer
            iNo = Sqlcom2.ExecuteNonQuery()
            If iNo > 0 Then
                ' The third argument is 0 here, 1 after an update and 2 after a delete.
                Clsmain.SaveAllTransfer("إضافة مؤهلات", 102, 0, TxtDepNo.Text, 0)

                TxtDepNo.ReadOnly = True

                ' Returning to browse state happens only when a row was written. If the insert
                ' throws, the form stays in edit state with the user's input intact.
                BTNENABLEDTRUE()
                FillCom()
                Beep()
            End If

        Catch ex As Exception

        End Try
        Sqlcom2.Dispose()
        Sqlcon2.Close()

    End Sub
    Public Sub UPDATERECORD()

        Dim Sqlcon3 As New SqlConnection
        Sqlcon3.ConnectionString = SqlConstring
        Sqlcon3.Open()

        Dim Sqlcom3 As New SqlCommand
        Sqlcom3.Connection = Sqlcon3
        Sqlcom3.CommandType = CommandType.Text
        Try

            Sqlcom3.CommandText = "UPDATE dbo.Qualifications SET  QualificationNameA = @QualificationNameA,QualificationNameE=@QualificationNameE where QualificationID=@QualificationID"

            Sqlcom3.Parameters.Add("@QualificationID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Sqlcom3.Parameters.Add("@QualificationNameA", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Sqlcom3.Parameters.Add("@QualificationNameE", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

            ' Parameters are added in a different order from their use in the SQL, but they bind
            ' by name, so the values still reach the right columns.
            Sqlcom3.Parameters(0).Value = TxtDepNo.Text
            Sqlcom3.Parameters(1).Value = TxtNameArb.Text
            Sqlcom3.Parameters(2).Value = TxtNameEng.Text
            Dim iNo As Integer
            iNo = Sqlcom3.ExecuteNonQuery()
            If iNo > 0 Then
                Clsmain.SaveAllTransfer("تعديل مؤهلات", 102, 1, TxtDepNo.Text, 0)
                TxtDepNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
            End If

        Catch ex As Exception
        End Try

        Sqlcom3.Dispose()
        Sqlcon3.Close()

    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    Public Sub BTNUPDATERECORD()

        ' An edit needs a loaded record; the ID box is empty only before any selection or after
        ' CLEARDATA.
        If TxtDepNo.Text = "" Then

            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))

        Else
            ' True makes the next save run UPDATERECORD and skips the ID-exists check in
            ' Validations.
            X = True
            TxtNameArb.Focus()

            BtnEnableFalse()
        End If

    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    Public Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtDepNo.ReadOnly = True
        ' Reloads the list's current record to discard unsaved typing. If nothing is selected,
        ' CStr gives Nothing, and ShowBranches passes it as "".
        ShowBranches(CStr(LisBSearch.SelectedValue))
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Every key is checked against each shortcut in turn. The function ends with its default
    ''' False, so the key still goes on to normal handling after the shortcut runs.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Enter Then
            ' Makes Enter move focus to the next control, like Tab.
            SendKeys.Send("{TAB}")
        End If

        If keyData = Keys.F8 Then
            If Me.BtnDelete.Enabled Then
                DELETEDRECORD()
            Else
                Exit Function
            End If
        End If

        ' F2
        If keyData = Keys.F2 Then
            If Me.BtnNew.Enabled Then
                BTNADDRECORD()
            Else
                Exit Function
            End If
        End If


        If keyData = Keys.F6 Then
            If Me.BtnUndo.Enabled Then
                BTNUNDORECORD()
            Else
                Exit Function
            End If
        End If
        ' F3
        If keyData = Keys.F3 Then
            If Me.BtnEdit.Enabled Then
                BTNUPDATERECORD()
            Else
                Exit Function
            End If
        End If

        If keyData = Keys.F5 Then
            If Me.BtnSave.Enabled Then
                BTNSAVEANDUPDATERECORD()
            Else
                Exit Function
            End If
        End If

        If keyData = Keys.Escape Then
            If Me.BtnExit.Enabled Then
                Me.Close()
            Else
                Exit Function
            End If
        End If

    End Function
    Public Sub DELETEDRECORD()

        If TxtDepNo.Text = "" Then

            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))

        Else
            Dim iNo As String
            ' The reply is held in a String, and VB converts it when comparing with vbYes.
            iNo = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)

            If iNo = vbYes Then
                Dim Sqlcon6 As New SqlConnection
                Sqlcon6.ConnectionString = SqlConstring
                Sqlcon6.Open()

                Dim Sqlcom6 As New SqlCommand
                Sqlcom6.Connection = Sqlcon6
                Sqlcom6.CommandType = CommandType.Text
                Try
                    Sqlcom6.CommandText = "Delete from dbo.Qualifications   where  QualificationID =@QualificationID"
                    Sqlcom6.Parameters.Add("@QualificationID", SqlDbType.NVarChar, 50).Value = TxtDepNo.Text
                    Dim iNo1 As Integer

                    iNo1 = Sqlcom6.ExecuteNonQuery()
                    ' After a delete the list is refilled, but the fields still show the deleted
                    ' record until another selection is made.
                    If iNo1 > 0 Then
                        Clsmain.SaveAllTransfer("حذف مؤهلات", 102, 2, TxtDepNo.Text, 0)

                        FillCom()

                    End If

                Catch ex As Exception
                    ' Any failure of the DELETE, for example a database constraint refusing it,
                    ' ends up in this message.
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                End Try

                Sqlcom6.Dispose()
                Sqlcon6.Close()
            Else
                Exit Sub
            End If


        End If


    End Sub
    Private Sub LisBSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(CStr(LisBSearch.SelectedValue))
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Loads the first row matching ValueID into the three fields. When no row matches, the fields
    ''' keep their previous values. Errors are caught here, and the function returns Nothing.
    ''' </summary>
    Public Function ShowBranches(ByVal ValueID As String)
        Try
            Dim Sqlcon7 As New SqlConnection
            Sqlcon7.ConnectionString = SqlConstring

            Dim Sqlcom7 As New SqlCommand
            Sqlcom7.Connection = Sqlcon7

            Sqlcon7.Open()

            Sqlcom7.CommandText = "select * from Qualifications where QualificationID =@QualificationID"
            ' CStr of an empty selection is Nothing; If(ValueID, "") sends an empty string
            ' instead, which matches no row.
            Sqlcom7.Parameters.Add("@QualificationID", SqlDbType.NVarChar, 50).Value = If(ValueID, "")

            Dim Reader As SqlDataReader = Sqlcom7.ExecuteReader
            If Reader.Read Then
                TxtDepNo.Text = Reader.Item("QualificationID").ToString
                TxtNameArb.Text = Reader.Item("QualificationNameA").ToString
                TxtNameEng.Text = Reader.Item("QualificationNameE").ToString

            End If
            Reader.Close()
            Sqlcon7.Close()

        Catch ex As Exception

        End Try

    End Function
    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        ' Index 0 searches by ID and index 1 by name: the fourth argument changes from the ID
        ' column to the name column. The language chooses which name column is used.
        If CmbSearch.SelectedIndex = 0 Then

            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo6("Qualifications", "QualificationNameA", "QualificationID", "QualificationID", TxtSearch.Text, LisBSearch)

            Else
                Clsmain.SearchTabNo6("Qualifications", "QualificationNameE", "QualificationID", "QualificationID", TxtSearch.Text, LisBSearch)

            End If

        ElseIf CmbSearch.SelectedIndex = 1 Then

            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo6("Qualifications", "QualificationNameA", "QualificationID", "QualificationNameA", TxtSearch.Text, LisBSearch)

            Else
                Clsmain.SearchTabNo6("Qualifications", "QualificationNameE", "QualificationID", "QualificationNameE", TxtSearch.Text, LisBSearch)

            End If

        End If
    End Sub
    Private Sub TxtBranchPhone_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtDepNo.KeyPress
        ' Lets through Enter (13), code 0 and Backspace (8), plus characters IsNumeric accepts;
        ' all other keys are dropped from the ID box.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

End Class
