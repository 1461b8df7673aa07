' Maintains carrier records in the CarrierGood table, limited to rows whose CaFrmValue is 1,
' through a screen with a pick list, search, add, edit, delete and print. Load fills the list
' LisBSearch and applies permissions, and each selection loads that record into the text boxes
' through ShowBranches. The shared field X decides what a save does: BTNADDRECORD sets it False,
' BTNUPDATERECORD sets it True, and BTNSAVEANDUPDATERECORD passes through Validations to
' SAVERECORD or UPDATERECORD. BTNENABLEDTRUE and BtnEnableFalse switch the form between its browse
' state and its editing state. Option Compare Text makes the = tests on currentLanguage
' case-insensitive, so "ar-Sa" also matches "ar-SA".
Option Compare Text
Imports System.Data.SqlClient
Imports Classes
Imports Reports
Public Class FrmCarrierGood

    ''' <summary>
    ''' One helper instance shared by every method for list filling, counts, messages, next-number
    ''' lookup and audit logging.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' The order matters: BTNENABLEDTRUE turns every button on, then SetThisFormPermissions and
    ''' ArchiveFiles switch some off again. Reversing these calls would let BTNENABLEDTRUE re-enable
    ''' buttons the user may not use. Index 1 of CmbSearch selects search by name. The selection
    ''' handler is called directly at the end so the list's current item is shown at once.
    ''' </summary>
    Private Sub FrmCarrierGood_Load(sender As Object, e As EventArgs) Handles Me.Load
        If currentLanguage = "ar-Sa" Then

        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If
        CmbSearch.SelectedIndex = 1
        FillCom()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Mirrors the horizontal position of each direct child of a top-level GroupBox for a
    ''' left-to-right layout. For example, in a group 400 wide, a control at Left 10 with Width 100
    ''' moves to Left 400 - 110 = 290. Controls outside group boxes, or nested deeper inside them,
    ''' keep their place.
    ''' </summary>
    Public Sub flipflop()
        For Each ctl As Control In Me.Controls
            If ctl.GetType Is GetType(GroupBox) Then

                For Each ctrl As Control In ctl.Controls
                    With ctrl
                        .Location = New Point(Val(ctl.Width - (ctrl.Left + ctrl.Width)), ctrl.Top)
                    End With
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' False means the next save inserts a new row, True means it updates the loaded one. Because
    ''' it starts True, a save made without pressing New is treated as an update.
    ''' </summary>
    Dim X As Boolean = True
    ''' <summary>
    ''' Runs after SetThisFormPermissions in Load, so when FYear is True these buttons stay disabled
    ''' whatever the permissions allow.
    ''' </summary>
    Sub ArchiveFiles()
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Each button follows its own code in the permission string read in Load. Exit and Undo are
    ''' not affected here.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 832)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 833)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 834)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 835)
    End Sub
    ''' <summary>
    ''' Shows the Arabic or English name column, depending on the current language, keyed by CaNo
    ''' and filtered to CaFrmValue 1. For any other language the list is left unchanged.
    ''' </summary>
    Public Sub FillCom()
        If currentLanguage = "ar-Sa" Then

            Clsmain.FILLCOMBOBOX6("CarrierGood", "CaNameArb", "CaNo", "CaFrmValue", "1", LisBSearch)

        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("CarrierGood", "CaNameEng", "CaNo", "CaFrmValue", "1", LisBSearch)
        End If

    End Sub

    ''' <summary>
    ''' Empties every TextBox and ComboBox on the form and in its direct child containers. Controls
    ''' nested two or more levels down are not reached.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctl As Object In Me.Controls

            Dim clearcontrls = ctl

            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Then ' Used to filter the other component types
                ctl.Text = "" 'Clearing the textbox
            End If
            clearcontrls = Nothing
            ' ctl is typed as Object, so Controls is resolved late bound. Every Control has this
            ' collection, so leaf controls simply yield nothing.
            For Each ctlin As Control In ctl.Controls

                If TypeOf ctlin Is TextBox Or TypeOf ctlin Is ComboBox Then ' Used to filter the other component types
                    With ctlin
                        .Text = "" 'Clearing the textbox
                    End With
                End If
            Next

        Next

    End Sub
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    ''' <summary>
    ''' CLEARDATA must run before the number is filled in, or it would wipe the proposed number.
    ''' MaxRecord4 supplies the new CaNo, taken among rows with CaFrmValue 1.
    ''' </summary>
    Public Sub BTNADDRECORD()
        X = False
        Call CLEARDATA()
        Call BtnEnableFalse()
        TxtBranchNo.Text = Clsmain.MaxRecord4("CarrierGood", "CaNo", "CaFrmValue", "1")
        TxtBranchNameArb.Focus()
    End Sub

    ''' <summary>
    ''' Works depth first and disables TextBoxes, ComboBoxes and Panels at any depth. The search box
    ''' and search combo are re-enabled after each level, so they end up usable in browse state.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)

        For Each ctrl As Control In root.Controls

            EnableFalseTextBox(ctrl)


            If TypeOf ctrl Is TextBox Then

                DirectCast(ctrl, TextBox).Enabled = False

            End If
            If TypeOf ctrl Is ComboBox Then

                DirectCast(ctrl, ComboBox).Enabled = False

            End If
            If TypeOf ctrl Is Panel Then

                DirectCast(ctrl, Panel).Enabled = False

            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox: it enables the same control types at every depth before an add
    ''' or an edit.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)

        For Each ctrl As Control In root.Controls

            EnableTrueTextBox(ctrl)


            If TypeOf ctrl Is TextBox Then

                DirectCast(ctrl, TextBox).Enabled = True

            End If
            If TypeOf ctrl Is ComboBox Then

                DirectCast(ctrl, ComboBox).Enabled = True

            End If
            If TypeOf ctrl Is Panel Then

                DirectCast(ctrl, Panel).Enabled = True

            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Browse state: no pending save or undo, the list can be used to pick a record, and the fields
    ''' are read-only through disabling.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        Call EnableFalseTextBox(Me)
        LisBSearch.Enabled = True
        TxtSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Editing state. The list is disabled because its selection handler reloads the fields from
    ''' the database and would overwrite the values being typed.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        Call EnableTrueTextBox(Me)
        TxtSearch.Enabled = True
        LisBSearch.Enabled = False
    End Sub

    ''' <summary>
    ''' Validations also copies one name into the other through TestLanguege, so that change happens
    ''' even when validation then fails.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            If X = False Then
                Call SAVERECORD()
            ElseIf X = True Then
                Call UPDATERECORD()

            End If
        End If
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Call BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' If only the current language's name is typed, it is copied into the other name box, so both
    ''' name columns are saved. For example, with "en-Us" and an empty Arabic box, the English name
    ''' is written into both.
    ''' </summary>
    Public Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtBranchNameEng.Text.Trim = "" Then
            TxtBranchNameEng.Text = TxtBranchNameArb.Text
        ElseIf currentLanguage = "en-Us" And TxtBranchNameArb.Text.Trim = "" Then
            TxtBranchNameArb.Text = TxtBranchNameEng.Text
        End If
    End Sub
    ''' <summary>
    ''' Stops at the first failure with a message and focus on the offending box. The checks are: a
    ''' number is present, the current-language name is present, in add mode the number is unused,
    ''' and the name is not taken.
    ''' </summary>
    Public Function Validations() As Boolean
        Call TestLanguege()
        Validations = True

        If TxtBranchNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtBranchNo.Focus()
            Return False
        End If

        If currentLanguage = "ar-Sa" Then
            If TxtBranchNameArb.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtBranchNameArb.Focus()
                Return False
            End If

        ElseIf currentLanguage = "en-Us" Then

            If TxtBranchNameEng.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtBranchNameEng.Focus()
                Return False
            End If
        End If
        ' Only in add mode. The helper's count comes back as a string, and anything other than "0"
        ' means the number already exists.
        If X = False Then
            If Clsmain.GetCount5("CarrierGood", "CaFrmValue", "1", "CaNo", TxtBranchNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtBranchNo.Focus()
                Return False
            End If
        End If
        ' Passes the current-language name together with this record's CaNo. Any result other than
        ' "0" rejects the name.
        If currentLanguage = "ar-Sa" Then
            If Clsmain.GetCountNot7("CarrierGood", "CaNameArb", TxtBranchNameArb.Text, "CaFrmValue", "1", "CaNo", TxtBranchNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtBranchNameArb.Focus()
                Return False
            End If
        ElseIf currentLanguage = "en-Us" Then
            If Clsmain.GetCountNot7("CarrierGood", "CaNameEng", TxtBranchNameEng.Text, "CaFrmValue", "1", "CaNo", TxtBranchNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtBranchNameEng.Focus()
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' The connection is opened before the Try, so a failure to open is not caught inside this
    ''' method.
    ''' </summary>
    Public Sub SAVERECORD()
        Dim saveconString As New SqlClient.SqlConnection
        saveconString.ConnectionString = SqlConstring
        saveconString.Open()

        'define command object
        Dim saveCommand As SqlCommand
        saveCommand = New SqlCommand
        saveCommand.Connection = saveconString

        saveCommand.CommandType = CommandType.Text
        Dim sqlscript As String
        Try
            sqlscript = "Insert INTO CarrierGood (CaNo,CaNameArb,CaNameEng,CaPerson,CaPhone,CaFax,CaAddress,CaMobile,CaFrmValue) " & _
                     " VALUES (@CaNo,@CaNameArb,@CaNameEng,@CaPerson,@CaPhone,@CaFax,@CaAddress,@CaMobile,@CaFrmValue)"
            saveCommand.CommandText = sqlscript

            ' Parameters are bound by name in the SQL, but values are assigned below by index. The
            ' index therefore follows this Add order: 0 CaNo, 1 CaNameArb, 2 CaPerson, 3 CaPhone,
            ' 4 CaFax, 5 CaAddress, 6 CaMobile, 7 CaNameEng, 8 CaFrmValue. Reordering the Adds
            ' would put values into the wrong columns.
            saveCommand.Parameters.Add("@CaNo", SqlDbType.Int).Direction = ParameterDirection.Input
            saveCommand.Parameters.Add("@CaNameArb", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            saveCommand.Parameters.Add("@CaPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            saveCommand.Parameters.Add("@CaPhone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            saveCommand.Parameters.Add("@CaFax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            saveCommand.Parameters.Add("@CaAddress", SqlDbType.NVarChar, 250).Direction = ParameterDirection.Input
            saveCommand.Parameters.Add("@CaMobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            saveCommand.Parameters.Add("@CaNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            saveCommand.Parameters.Add("@CaFrmValue", SqlDbType.Int).Direction = ParameterDirection.Input


            ' Text is assigned to Int parameters and converted when the command runs. The
            ' key-press filter limits these boxes to digits.
            saveCommand.Parameters(0).Value = TxtBranchNo.Text
            saveCommand.Parameters(1).Value = TxtBranchNameArb.Text
            saveCommand.Parameters(2).Value = TxtBranchContactArb.Text
            saveCommand.Parameters(3).Value = TxtBranchPhone.Text
            saveCommand.Parameters(4).Value = TxtBranchFax.Text
            saveCommand.Parameters(5).Value = TxtBranchAddressArb.Text
            saveCommand.Parameters(6).Value = TxtMobile.Text
            saveCommand.Parameters(7).Value = TxtBranchNameEng.Text
            saveCommand.Parameters(8).Value = "1"
            'execute your query and get number of rows affected
            Dim rowsAffected As Integer = saveCommand.ExecuteNonQuery()
            ' The audit entry is written after the command runs, whatever the row count. Insert
            ' passes 0 as the third argument, update passes 1 and delete passes 2.
            Clsmain.SaveAllTransfer("إضافه مخرج", 231, 0, TxtBranchNo.Text, 0)
            ' Only a successful insert returns the form to browse state and refreshes the list.
            ' Otherwise the form stays in editing state.
            If rowsAffected > 0 Then

                TxtBranchNo.ReadOnly = True
                Call BTNENABLEDTRUE()
                FillCom()

            End If
        Catch ex As Exception
        End Try
        saveCommand.Dispose()
        saveconString.Close()
    End Sub

    Public Sub UPDATERECORD()
        Dim saveconString As New SqlClient.SqlConnection
        saveconString.ConnectionString = SqlConstring
        saveconString.Open()

        'define command object
        Dim saveCommand As SqlCommand
        saveCommand = New SqlCommand
        saveCommand.Connection = saveconString

        saveCommand.CommandType = CommandType.Text
        Dim sqlscript As String
        Try
            sqlscript = "UPDATE CarrierGood  SET CaNameArb =@CaNameArb,CaNameEng =@CaNameEng,CaPerson =@CaPerson,CaPhone =@CaPhone,CaFax=@CaFax,CaAddress=@CaAddress,CaMobile=@CaMobile,CaFrmValue=@CaFrmValue WHERE CaNo=@CaNo AND CaFrmValue=@CaFrmValue"


            saveCommand.CommandText = sqlscript

            saveCommand.Parameters.Add("@CaNo", SqlDbType.Int).Direction = ParameterDirection.Input
            saveCommand.Parameters.Add("@CaNameArb", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            saveCommand.Parameters.Add("@CaPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            saveCommand.Parameters.Add("@CaPhone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            saveCommand.Parameters.Add("@CaFax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            saveCommand.Parameters.Add("@CaAddress", SqlDbType.NVarChar, 250).Direction = ParameterDirection.Input
            saveCommand.Parameters.Add("@CaMobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            saveCommand.Parameters.Add("@CaNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            saveCommand.Parameters.Add("@CaFrmValue", SqlDbType.Int).Direction = ParameterDirection.Input

            saveCommand.Parameters(0).Value = TxtBranchNo.Text
            saveCommand.Parameters(1).Value = TxtBranchNameArb.Text
            saveCommand.Parameters(2).Value = TxtBranchContactArb.Text
            saveCommand.Parameters(3).Value = TxtBranchPhone.Text
            saveCommand.Parameters(4).Value = TxtBranchFax.Text
            saveCommand.Parameters(5).Value = TxtBranchAddressArb.Text
            saveCommand.Parameters(6).Value = TxtMobile.Text
            saveCommand.Parameters(7).Value = TxtBranchNameEng.Text
            saveCommand.Parameters(8).Value = "1"
            'execute your query and get number of rows affected
            Dim rowsAffected As Integer = saveCommand.ExecuteNonQuery()
            Clsmain.SaveAllTransfer("تعديل مخرج", 231, 1, TxtBranchNo.Text, 0)

            If rowsAffected > 0 Then
                TxtBranchNo.ReadOnly = True
                Call BTNENABLEDTRUE()
                ' The selection is restored by list position, not by CaNo. If a renamed record
                ' changes its place in the refreshed list, a different item may be selected.
                Dim c As Integer = LisBSearch.SelectedIndex

                FillCom()

                LisBSearch.SelectedIndex = c
            End If
        Catch ex As Exception
        End Try
        saveCommand.Dispose()
        saveconString.Close()
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        Call BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Needs a loaded record. A user without permission 581 must pass the PIN dialog before X is
    ''' set to True and the fields are unlocked.
    ''' </summary>
    Public Sub BTNUPDATERECORD()
        If TxtBranchNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
        Else

            If Not ClsPer.HasPermission(PermissionString, 581) Then
                Dim frmPin As New FrmConfimPasswordPIN
                frmPin.ShowDialog()
                If frmPin.P = 0 Then Exit Sub
            End If


            X = True
            Call BtnEnableFalse()
        End If

    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        Call BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Discards any typing by reloading the list's selected record from the database. After an
    ''' aborted add, this brings back whatever item the list still has selected.
    ''' </summary>
    Public Sub BTNUNDORECORD()
        Call BTNENABLEDTRUE()
        TxtBranchNo.ReadOnly = True
        ShowBranches(LisBSearch.SelectedValue)

    End Sub


    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Call DELETEDRECORD()
    End Sub
    ''' <summary>
    ''' Shortcut keys mirror the buttons, and each acts only while its button is enabled, so
    ''' permissions and the browse or edit state apply to keys too. Enter is turned into Tab to move
    ''' focus. The function returns the default False, so every key is still passed on for normal
    ''' handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            Else

            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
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

    ''' <summary>
    ''' Asks for confirmation, then for permission 581 or a PIN, then deletes only the CaFrmValue 1
    ''' row with this number. On success the fields are cleared and the list refilled. Any database
    ''' error shows the not-deleted message instead.
    ''' </summary>
    Public Sub DELETEDRECORD()

        If TxtBranchNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            Dim result As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If result = DialogResult.Yes Then
                If Not ClsPer.HasPermission(PermissionString, 581) Then
                    Dim frmPin As New FrmConfimPasswordPIN
                    frmPin.ShowDialog()
                    If frmPin.P = 0 Then Exit Sub
                End If
                Dim saveconString As New SqlClient.SqlConnection
                saveconString.ConnectionString = SqlConstring
                saveconString.Open()

                Dim saveCommand As SqlCommand

                saveCommand = New SqlCommand
                saveCommand.Connection = saveconString
                saveCommand.CommandType = CommandType.Text
                Dim sqlscript As String
                Try


                    sqlscript = "Delete from CarrierGood  Where  CaNo =@CaNo and CaFrmValue=1"
                    saveCommand.CommandText = sqlscript
                    saveCommand.Parameters.AddWithValue("@CaNo", TxtBranchNo.Text)
                    Dim rowsAffected As Integer = saveCommand.ExecuteNonQuery()
                    Clsmain.SaveAllTransfer("حذف مخرج", 231, 2, TxtBranchNo.Text, 0)
                    If rowsAffected > 0 Then

                        Call CLEARDATA()
                        FillCom()

                    End If
                Catch ex As Exception
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                End Try
                saveCommand.Dispose()
                saveconString.Close()
            Else

            End If
        End If

    End Sub
    ''' <summary>
    ''' Errors from loading are ignored, so a selection change with no usable value leaves the
    ''' fields as they are.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            Call ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads the row into the fields. When no row matches, the boxes keep their previous contents.
    ''' As a Function with no Return, it yields Nothing.
    ''' </summary>
    Public Function ShowBranches(ValueID As String)
        Try

            Dim saveconString As New SqlClient.SqlConnection
            saveconString.ConnectionString = SqlConstring
            Dim saveCommand As SqlCommand
            saveCommand = New SqlCommand
            saveCommand.Connection = saveconString
            Dim sqlscript As String
            'open connection
            saveconString.Open()

            sqlscript = "select * from CarrierGood where CaNo=@CaNo and CaFrmValue=1"

            'define command object
            saveCommand.CommandText = sqlscript
            saveCommand.Parameters.AddWithValue("@CaNo", ValueID)
            Dim objRes As SqlDataReader = saveCommand.ExecuteReader


            If objRes.Read Then

                TxtBranchNo.Text = objRes.Item("CaNo").ToString
                TxtBranchNameArb.Text = objRes.Item("CaNameArb").ToString
                TxtBranchNameEng.Text = objRes.Item("CaNameEng").ToString
                TxtBranchContactArb.Text = objRes.Item("CaPerson").ToString
                TxtBranchAddressArb.Text = objRes.Item("CaAddress").ToString
                TxtBranchFax.Text = objRes.Item("CaFax").ToString
                TxtBranchPhone.Text = objRes.Item("CaPhone").ToString
                TxtMobile.Text = objRes.Item("CaMobile").ToString


            End If

            objRes.Close()

            saveconString.Close()
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Search index 0 filters by number. Index 1 filters by the name column of the current
    ''' language. The filtered results refill LisBSearch.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        If CmbSearch.SelectedIndex = 0 Then
            Call Clsmain.SearchTabNo8("CarrierGood", "CaNameArb", "CaNo", "CaNo", TxtSearch.Text, "CaFrmValue", "1", LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then

                Call Clsmain.SearchTabNo8("CarrierGood", "CaNameArb", "CaNo", "CaNameArb", TxtSearch.Text, "CaFrmValue", "1", LisBSearch)

            ElseIf currentLanguage = "en-Us" Then

                Call Clsmain.SearchTabNo8("CarrierGood", "CaNameEng", "CaNo", "CaNameEng", TxtSearch.Text, "CaFrmValue", "1", LisBSearch)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by the number, phone, fax and mobile boxes. Digits pass, and so do Enter (13), NUL
    ''' (0) and Backspace. Every other key is dropped.
    ''' </summary>
    Private Sub TxtBranchNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBranchNo.KeyPress, TxtBranchPhone.KeyPress, TxtBranchFax.KeyPress, TxtMobile.KeyPress
        If (Asc(e.KeyChar) <> 13) AndAlso (Asc(e.KeyChar) <> 0) AndAlso (Asc(e.KeyChar) <> Keys.Back) AndAlso Not _
            IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Builds the report query with the same filter as the search box, as a prefix LIKE on the
    ''' chosen column. Single quotes are doubled, so O'Ne becomes N'O''Ne%'. The .rpt file is chosen
    ''' by language from the startup folder, then handed to ClsReport before the report form opens.
    ''' Any error is ignored.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim Str As String = ""
            Dim R As New DSReport
            If TxtSearch.Text = "" Then
                Str = "Select * from CarrierGood" & " " & "Where CaFrmValue=1"

            Else
                Dim SearchText As String = TxtSearch.Text.Replace("'", "''")

                If CmbSearch.SelectedIndex = 0 Then
                    Str = "Select * from CarrierGood" & " " & "where CaFrmValue=1 and CaNo  like N'" & SearchText & "%" & "'"
                ElseIf CmbSearch.SelectedIndex = 1 Then
                    If currentLanguage = "ar-Sa" Then

                        Str = "Select * from CarrierGood" & " " & "where CaFrmValue=1 and CaNameArb  like N'" & SearchText & "%" & "'"
                    ElseIf currentLanguage = "en-Us" Then

                        Str = "Select * from CarrierGood" & " " & "where CaFrmValue=1 and CaNameEng  like N'" & SearchText & "%" & "'"
                    End If
                End If
            End If

            Dim RepName As String = ""

            If currentLanguage = "ar-Sa" Then
                RepName = Application.StartupPath() & "\CarrierGoodArb.rpt"
            ElseIf currentLanguage = "en-Us" Then
                RepName = Application.StartupPath() & "\CarrierGoodEng.rpt"
            End If
            Dim RPH As New ClsReport
            RPH.SetvaluesForReport(Str, R, RepName, "CarrierGood")
            Dim Fr As New FrmMainReport
            Fr.Show()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Switches the keyboard layout to match the name box that gains focus.
    ''' </summary>
    Private Sub TxtBranchNameArb_GotFocus(sender As Object, e As EventArgs) Handles TxtBranchNameArb.GotFocus
        Call Clsmain.SetKeyboardLanguage("AR")
    End Sub

    Private Sub TxtBranchNameEng_GotFocus(sender As Object, e As EventArgs) Handles TxtBranchNameEng.GotFocus
        Call Clsmain.SetKeyboardLanguage("EN")
    End Sub
End Class
