' Maintains the group records of the MainData table, the rows whose MFrmValue is 2, through one
' Windows form: a list to search and pick from, fields to edit, and buttons with function-key
' twins for new, edit, save, undo, delete and print. Picking an entry in LisBSearch reads that row
' into the fields through ShowBranches. Edit mode is a two-step cycle: BTNADDRECORD or
' BTNUPDATERECORD sets the field X and unlocks the inputs, then saving runs Validations and either
' SAVERECORD or UPDATERECORD, and each of those relocks the form and refills the list on success.
' Button availability is layered in order: baseline state, then permission codes, then the FYear
' lock. Option Compare Text makes string comparisons case-insensitive, so the language checks also
' match a culture string written as "ar-SA" or "en-US".
Option Compare Text
Imports BasicData.ModBaiscData
Imports Classes
Imports System.Data.SqlClient
Public Class FrmGroups
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Mode flag shared by the add, edit and save paths: False means the next save inserts a new
    ''' row, True means it updates the loaded row; it starts True and only BTNADDRECORD sets it
    ''' False.
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' The order matters: the list must be filled before a record can be shown, and permissions
    ''' must be applied after BTNENABLEDTRUE so they can turn its enabled buttons back off, with
    ''' ArchiveFiles last so its lock wins over both.
    ''' </summary>
    Private Sub FrmGroups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If currentLanguage = "ar-Sa" Then

        ElseIf currentLanguage = "en-Us" Then
            ' Arabic needs no change because the designer layout is used as is; English mirrors
            ' the controls inside group boxes.
            Call flipflop()

        End If

        ' Index 1 searches by name and index 0 by number; see TxtSearch_TextChanged.
        CmbSearch.SelectedIndex = 1
        Call FillCom()

        ModBaiscData.PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", ModBaiscData.UserLoginID, "BranchID", ModBaiscData.BranchID)
        Call BTNENABLEDTRUE()
        Call SetThisFormPermissions()
        Call ArchiveFiles()
        Call LisBSearch_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Mirrors each direct child of every GroupBox placed directly on the form, keeping its Top and
    ''' setting Left to the group width minus the control's right edge. For example, in a 400-wide
    ''' box a control at Left 20 with Width 100 moves to Left 280. Controls not inside a top-level
    ''' GroupBox keep their place.
    ''' </summary>
    Public Sub flipflop()
        Dim frm As Form = Me ' Declare a form object and assign it to the Me property of this form.

        For Each ctrl As Control In frm.Controls 'for each control in the form frm.
            If TypeOf (ctrl) Is GroupBox Then
                Dim gb As GroupBox = ctrl 'Declare a GroupBox Object and assign it to ctrl
                For Each ctrlb As Control In gb.Controls
                    With ctrlb
                        .Location = New System.Drawing.Point(Val(gb.Width - (ctrlb.Left + ctrlb.Width)), ctrlb.Top) 'change their position.
                    End With

                Next
            End If
        Next

    End Sub
    ''' <summary>
    ''' Runs after the permission step, so when FYear is True every editing button stays disabled
    ''' whatever the permissions allow; Print and Exit are not touched.
    ''' </summary>
    Public Sub ArchiveFiles()
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each button is enabled only if the loaded permission string contains its code, overriding
    ''' what BTNENABLEDTRUE set just before.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(ModBaiscData.PermissionString, 121)
        BtnEdit.Enabled = ClsPer.HasPermission(ModBaiscData.PermissionString, 122)
        BtnDelete.Enabled = ClsPer.HasPermission(ModBaiscData.PermissionString, 123)
        BtnPrint.Enabled = ClsPer.HasPermission(ModBaiscData.PermissionString, 124)

    End Sub

    ''' <summary>
    ''' Refills the search list from the group rows, showing the name column for the current
    ''' language with MDCode behind each entry, which ShowBranches later receives as SelectedValue.
    ''' </summary>
    Sub FillCom()

        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "2", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "2", LisBSearch)
        End If
    End Sub

    ''' <summary>
    ''' Clears TextBox and ComboBox text on the form and one level down inside each control; inputs
    ''' nested two or more containers deep keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctr As Object In Me.Controls
            If (TypeOf ctr Is TextBox) Or (TypeOf ctr Is ComboBox) Then
                ctr.Text = ""
            End If
            With ctr
                For Each ctrl As Control In ctr.Controls
                    If (TypeOf ctrl Is TextBox) Or (TypeOf ctrl Is ComboBox) Then
                        ctrl.Text = ""
                    End If
                Next
            End With
        Next
    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Call BTNADDRECORD()
    End Sub
    ''' <summary>
    ''' Clearing comes before the new values are written, otherwise the numbers fetched from Clsmain
    ''' would be wiped; the active combo starts at index 0, which SAVERECORD stores in MNotes.
    ''' </summary>
    Public Sub BTNADDRECORD()
        X = False
        Call CLEARDATA()
        Call BtnEnableFalse()
        TxtUnitID.Text = Clsmain.MaxRecord2("MainData", "MDCode")
        TxtUnitNo.Text = Clsmain.MaxRecord4("MainData", "MDCodeID", "MFrmValue", 2)
        CmbActive.SelectedIndex = 0
        TxtUnitArb.Focus()

    End Sub
    ''' <summary>
    ''' Walks the whole control tree depth-first, so inputs nested at any depth are locked. The
    ''' search box and search combo are switched back on after each level, keeping the search usable
    ''' while records are locked.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctr As Control In root.Controls
            EnableFalseTextBox(ctr)
            If TypeOf ctr Is TextBox Then DirectCast(ctr, TextBox).Enabled = False
            If TypeOf ctr Is ComboBox Then DirectCast(ctr, ComboBox).Enabled = False
            If TypeOf ctr Is Panel Then DirectCast(ctr, Panel).Enabled = False
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctr As Control In root.Controls
            EnableTrueTextBox(ctr)
            If TypeOf ctr Is TextBox Then DirectCast(ctr, TextBox).Enabled = True
            If TypeOf ctr Is ComboBox Then DirectCast(ctr, ComboBox).Enabled = True
            If TypeOf ctr Is Panel Then DirectCast(ctr, Panel).Enabled = True
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Browse mode: Save and Undo off, the list usable, and all inputs locked through
    ''' EnableFalseTextBox.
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
        BtnBrowse.Enabled = False
        Call EnableFalseTextBox(Me)
    End Sub

    ''' <summary>
    ''' Edit mode, the reverse of BTNENABLEDTRUE: the list and the other action buttons are locked
    ''' so the selection cannot change under an unsaved record, and the inputs are unlocked.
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
        BtnBrowse.Enabled = True
        Call EnableTrueTextBox(Me)
    End Sub

    ''' <summary>
    ''' Nothing is written when validation fails; the form stays in edit mode for the user to
    ''' correct the input.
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

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Call BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Fills an empty name in the other language with the name typed in the current language, so
    ''' both name columns get a value on save.
    ''' </summary>
    Sub TestLanguege()
        If currentLanguage = "ar-Sa" And Me.TxtUnitEng.Text.Trim = "" Then
            Me.TxtUnitEng.Text = Me.TxtUnitArb.Text
        ElseIf currentLanguage = "en-Us" And Me.TxtUnitArb.Text.Trim = "" Then
            Me.TxtUnitArb.Text = Me.TxtUnitEng.Text
        End If
    End Sub
    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, showing a message and focusing
    ''' the offending field. The number is required, then the name in the current language; on add
    ''' the number must not already exist among group rows; the name must not be used by a group
    ''' with a different number; and the group cannot name itself as its parent.
    ''' </summary>
    Public Function Validations() As Boolean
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
            ' Only on add: when editing, the record's own number already exists, so the check
            ' would always fail.
            If X = False Then
                If Clsmain.GetCount5("MainData", "MDCodeID", Me.TxtUnitNo.Text, "MFrmValue", "2") = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitNo.Focus()
                    Validations = False
                    Exit Function
                End If

            End If
            If currentLanguage = "ar-Sa" Then
                ' The lookup passes the current number so the record being edited does not count
                ' as a duplicate of its own name.
                If Clsmain.GetCountNot7("MainData", "MName", Me.TxtUnitArb.Text, "MFrmValue", "2", "MDCodeID", Me.TxtUnitNo.Text) = "0" Then

                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitArb.Focus()
                    Validations = False
                    Exit Function
                End If
            ElseIf currentLanguage = "en-Us" Then
                If Clsmain.GetCountNot7("MainData", "MNameEng", Me.TxtUnitEng.Text, "MFrmValue", "2", "MDCodeID", Me.TxtUnitNo.Text) = "0" Then

                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitEng.Focus()
                    Validations = False
                    Exit Function
                End If
            End If
            ' TxtUnitID holds this row's MDCode and TxtMainNo the parent's MDCode, so equality
            ' would make the group its own parent.
            If TxtUnitID.Text = TxtMainNo.Text Then
                MessageBox.Show(Clsmain.GetMsg("NotGroupItem"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitArb.Focus()
                Validations = False
            Else

            End If

        End If
    End Function

    ''' <summary>
    ''' Inserts one group row from the fields. Parameters are filled by position, so the Value index
    ''' order must match the order of the Add calls. Any error during the insert is caught and
    ''' ignored, leaving the form in edit mode.
    ''' </summary>
    Public Sub SAVERECORD()

        Dim connection As New SqlClient.SqlConnection
        connection.ConnectionString = SqlConstring
        Call connection.Open()
        Dim command As New SqlCommand
        command.Connection = connection
        command.CommandType = CommandType.Text
        Try
            command.CommandText = _
                "INSERT INTO [dbo].[MainData]([MDCode],[MDCodeID],[MBranchID],[MName],[MNotes],[MFrmValue],[MAccID],[PerNo],[MNameEng]) " + _
                "VALUES " + _
                " (@MDCode, @MDCodeID,@MBranchID,@MName, @MNotes, @MFrmValue, @MAccID,@PerNo,@MNameEng)"
            command.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            command.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            command.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            command.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            command.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            command.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            command.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            command.Parameters.Add("@PerNo", SqlDbType.Int).Direction = ParameterDirection.Input
            command.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            ' The text values go into Int parameters; TxtUnitNo accepts only digits through its
            ' KeyPress handler.
            command.Parameters(0).Value = TxtUnitID.Text
            command.Parameters(1).Value = TxtUnitNo.Text
            command.Parameters(2).Value = ModBaiscData.BranchID
            command.Parameters(3).Value = TxtUnitArb.Text
            ' MNotes holds the active combo index, which ShowBranches reads back with Val to
            ' restore the selection.
            command.Parameters(4).Value = CmbActive.SelectedIndex
            command.Parameters(5).Value = 2
            command.Parameters(6).Value = 0
            ' Val turns an empty or non-numeric parent number into 0 for PerNo.
            command.Parameters(7).Value = Val(TxtMainNo.Text)
            command.Parameters(8).Value = TxtUnitEng.Text

            Dim objecount As Integer = command.ExecuteNonQuery()
            ' The log entry is written whenever the statement runs without an exception, even when
            ' no row was inserted.
            Call Clsmain.SaveAllTransfer("إضافة تصنيف", 2, 0, TxtUnitNo.Text, 0)
            If objecount > 0 Then
                TxtUnitNo.ReadOnly = True
                Call BTNENABLEDTRUE()
                Call FillCom()

            End If

        Catch ex As Exception

        End Try
        command.Dispose()
        connection.Close()

    End Sub


    ''' <summary>
    ''' Same parameter layout and positional filling as SAVERECORD, but it updates the row whose
    ''' MDCode equals TxtUnitID. MDCode is both the key and a set column, so it keeps its value
    ''' while the other columns are overwritten.
    ''' </summary>
    Public Sub UPDATERECORD()
        Dim connection As New SqlClient.SqlConnection
        connection.ConnectionString = SqlConstring
        connection.Open()
        Dim command As New SqlCommand
        command.Connection = connection
        command.CommandType = CommandType.Text
        Try
            command.CommandText = _
                "UPDATE [dbo].[MainData] SET [MDCode] = @MDCode,[MDCodeID] = @MDCodeID,[MBranchID] = @MBranchID,[MName] = @MName,[MNotes] = @MNotes,[MFrmValue] = @MFrmValue,[MAccID] = @MAccID,[PerNo]=@PerNo,[MNameEng] = @MNameEng WHERE MDCode= @MDCode"
            command.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            command.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            command.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            command.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            command.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            command.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            command.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            command.Parameters.Add("@PerNo", SqlDbType.Int).Direction = ParameterDirection.Input
            command.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

            command.Parameters(0).Value = TxtUnitID.Text
            command.Parameters(1).Value = TxtUnitNo.Text
            command.Parameters(2).Value = ModBaiscData.BranchID
            command.Parameters(3).Value = TxtUnitArb.Text
            command.Parameters(4).Value = CmbActive.SelectedIndex
            command.Parameters(5).Value = 2
            command.Parameters(6).Value = 0
            command.Parameters(7).Value = Val(TxtMainNo.Text)
            command.Parameters(8).Value = TxtUnitEng.Text
            Dim objecount As Integer = command.ExecuteNonQuery()
            Call Clsmain.SaveAllTransfer("تعديل تصنيف", 2, 1, TxtUnitNo.Text, 0)

            If objecount > 0 Then
                TxtUnitNo.ReadOnly = True
                Call BTNENABLEDTRUE()
                ' This local X shadows the mode field and only holds the list position, so the
                ' refill does not leave the user on a different entry.
                Dim X As Integer
                X = LisBSearch.SelectedIndex
                Call FillCom()
                ' Restoring the index after the refill can raise SelectedIndexChanged, which
                ' reloads the saved row through ShowBranches.
                LisBSearch.SelectedIndex = X
            End If
        Catch ex As Exception

        End Try
        command.Dispose()
        connection.Close()
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        Call BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Edit needs a loaded record. Without permission code 581 a PIN dialog must return a nonzero P
    ''' before edit mode opens; nothing is written here, saving happens later through
    ''' BTNSAVEANDUPDATERECORD.
    ''' </summary>
    Public Sub BTNUPDATERECORD()
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            If Not ClsPer.HasPermission(ModBaiscData.PermissionString, 581) Then
                Dim frm As New FrmConfimPasswordPIN()
                frm.ShowDialog()
                If frm.P = 0 Then
                    Exit Sub
                End If
            End If

            X = True

            Call BtnEnableFalse()

        End If
    End Sub

    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        Call BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Discards unsaved input by relocking the form and rereading the row still selected in the
    ''' list; after a cancelled add that is the previously selected record.
    ''' </summary>
    Public Sub BTNUNDORECORD()
        Call BTNENABLEDTRUE()
        TxtUnitNo.ReadOnly = True
        ShowBranches(LisBSearch.SelectedValue)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Call DELETEDRECORD()
    End Sub

    ''' <summary>
    ''' Enter is turned into Tab so the user moves between fields. Each function key runs the same
    ''' routine as its button only when that button is enabled, so permissions, FYear and the
    ''' current mode apply to keys too. No return value is assigned, so it returns False and the key
    ''' still goes on to normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        If (keyData = Keys.F8) Then
            If BtnDelete.Enabled = True Then
                Call DELETEDRECORD()
            Else

            End If
        End If
        If (keyData = Keys.F4) Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            Else

            End If
        End If
        If (keyData = Keys.F2) Then
            If BtnNew.Enabled = True Then
                Call BTNADDRECORD()
            Else

            End If
        End If
        If (keyData = Keys.F6) Then
            If BtnUndo.Enabled = True Then
                Call BTNUNDORECORD()
            Else

            End If
        End If
        If (keyData = Keys.F3) Then
            If BtnEdit.Enabled = True Then
                Call BTNUPDATERECORD()
            Else

            End If
        End If
        If (keyData = Keys.F5) Then
            If BtnSave.Enabled = True Then
                Call BTNSAVEANDUPDATERECORD()
            Else

            End If
        End If
        If (keyData = Keys.Escape) Then
            If BtnExit.Enabled = True Then
                Close()
            Else

            End If
        End If

    End Function
    ''' <summary>
    ''' Deletion asks for confirmation first and then, like editing, a PIN when code 581 is missing.
    ''' It deletes by the number MDCodeID within the group rows, not by MDCode. Any database error
    ''' is shown as the NotDeleteN message instead of being raised.
    ''' </summary>
    Public Sub DELETEDRECORD()
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            Dim msgbox As String
            msgbox = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If msgbox = vbYes Then
                If Not ClsPer.HasPermission(ModBaiscData.PermissionString, 581) Then
                    Dim frm As New FrmConfimPasswordPIN()
                    frm.ShowDialog()
                    If frm.P = 0 Then
                        Exit Sub
                    End If
                End If

                Dim connection As New SqlClient.SqlConnection

                connection.ConnectionString = SqlConstring
                connection.Open()
                Dim command As New SqlCommand
                command.Connection = connection
                command.CommandType = CommandType.Text
                Try
                    command.CommandText = "Delete from dbo.MainData   where  MDCodeID = @MDCodeID And MFrmValue=2"
                    command.Parameters.AddWithValue("@MDCodeID", TxtUnitNo.Text)
                    Dim x As Integer = command.ExecuteNonQuery()
                    Call Clsmain.SaveAllTransfer("حذف تصنيف", 2, 2, TxtUnitNo.Text, 0)
                    ' Only a successful delete clears the fields and refills the list, so a failed
                    ' delete keeps the record on screen.
                    If x > 0 Then
                        Call CLEARDATA()
                        Call FillCom()
                    End If

                Catch ex As Exception
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))

                End Try
                command.Dispose()
                connection.Close()
            Else

            End If
        End If
    End Sub

    ''' <summary>
    ''' Errors are ignored here because the list can hold no valid selection, for example while it
    ''' is being refilled.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(LisBSearch.SelectedValue)

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Fills the parent name from the MainData row whose MDCode is the parent number, reading the
    ''' name column for the current language. It runs on every change, including when ShowBranches
    ''' or BtnBrowse set the number.
    ''' </summary>
    Private Sub TxtMainNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMainNo.TextChanged
        Try
            If currentLanguage = "ar-Sa" Then
                Me.TxtMainCostCenter.Text = Clsmain.GetEnter6("MainData", "MName", "MFrmValue", "2", "MDCode", Me.TxtMainNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                Me.TxtMainCostCenter.Text = Clsmain.GetEnter6("MainData", "MNameEng", "MFrmValue", "2", "MDCode", Me.TxtMainNo.Text)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loads the group row whose MDCode is ValueID into the fields. When no row matches, the fields
    ''' keep their old values. Errors are caught and ignored, and no result is returned.
    ''' </summary>
    Function ShowBranches(ByVal ValueID As String)
        Try

            Dim connection As SqlConnection
            connection = New SqlConnection
            connection.ConnectionString = SqlConstring
            Dim command As SqlCommand
            command = New SqlCommand
            command.Connection = connection
            connection.Open()
            command.CommandText = "select * from MainData " & _
                                  "where MDCode = @MDCode And MFrmValue=2"
            command.Parameters.AddWithValue("@MDCode", ValueID)

            Dim dr As SqlDataReader
            dr = command.ExecuteReader()
            If dr.Read Then
                TxtUnitID.Text = (dr.Item("MDCode").ToString)
                TxtUnitNo.Text = (dr.Item("MDCodeID").ToString)
                TxtUnitArb.Text = (dr.Item("MName").ToString)
                TxtUnitEng.Text = (dr.Item("MNameEng").ToString)
                ' Val makes an empty PerNo become "0"; setting this text raises
                ' TxtMainNo_TextChanged, which looks up the parent name.
                TxtMainNo.Text = (Val(dr.Item("PerNo").ToString))
                CmbActive.SelectedIndex = Val(dr.Item("MNotes").ToString)

            End If
            dr.Close()
            connection.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Refills LisBSearch on every keystroke: mode 0 matches the text against the number column
    ''' MDCodeID, mode 1 against the name column of the current language.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MDCodeID", Me.TxtSearch.Text, "MFrmValue", 2, LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MName", Me.TxtSearch.Text, "MFrmValue", 2, LisBSearch)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo8("MainData", "MNameEng", "MDCode", "MNameEng", Me.TxtSearch.Text, "MFrmValue", 2, LisBSearch)
            End If
        End If
    End Sub

    Private Sub TxtUnitNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtUnitNo.KeyPress
        ' Lets through digits plus character codes 13 (Enter), 0 and 8 (Backspace); anything else,
        ' such as a letter or a minus sign, is discarded before it reaches the box.
        If (Asc(e.KeyChar) <> 13) AndAlso (Asc(e.KeyChar) <> 0) AndAlso (Asc(e.KeyChar) <> 8) AndAlso (Not IsNumeric(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtUnitNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitNo.TextChanged

    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()

    End Sub
    ''' <summary>
    ''' Builds a query on ViewMainData that follows the current search, so the report shows what the
    ''' list shows, then hands it with a report file chosen by language to the report classes and
    ''' opens the report form. Errors are caught and ignored.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim sql As String = ""
            Dim rptDoc As New Reports.DSReport
            If TxtSearch.Text = "" Then
                sql = "Select * from ViewMainData where MFrmValue=2"
            Else
                If CmbSearch.SelectedIndex = 0 Then
                    ' Single quotes in the search text are doubled so they stay inside the
                    ' literal; the trailing % makes this a starts-with match, as in the list
                    ' search.
                    sql = "Select * from ViewMainData where MFrmValue=2 and MDCodeID  like N'" & Replace(Me.TxtSearch.Text, "'", "''") & "%'"
                ElseIf CmbSearch.SelectedIndex = 1 Then
                    If currentLanguage = "ar-Sa" Then
                        sql = "Select * from ViewMainData where MFrmValue=2 and MName  like N'" & Replace(Me.TxtSearch.Text, "'", "''") & "%'"
                    ElseIf currentLanguage = "en-Us" Then
                        sql = "Select * from ViewMainData where MFrmValue=2 and MNameEng  like N'" & Replace(Me.TxtSearch.Text, "'", "''") & "%'"
                    End If
                End If
            End If

            ' The report file is looked for in the folder the program started from, with a
            ' separate file for each language.
            Dim RptName As String = ""
            If currentLanguage = "ar-Sa" Then
                RptName = Application.StartupPath & "\ClassesIt.rpt"

            ElseIf currentLanguage = "en-Us" Then
                RptName = Application.StartupPath & "\ClassesItEng.rpt"


            End If


            Dim clrp As New Reports.ClsReport
            Call clrp.SetvaluesForReport(sql, rptDoc, RptName, "ViewMainData")
            Dim frm As New Reports.FrmMainReport
            frm.Show()
        Catch ex As Exception

        End Try
    End Function

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub

    ''' <summary>
    ''' Switches the keyboard input language to Arabic for the Arabic name; TxtUnitEng switches it
    ''' to English below.
    ''' </summary>
    Private Sub TxtUnitArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUnitArb.GotFocus
        Call Clsmain.SetKeyboardLanguage("AR")

    End Sub

    Private Sub TxtUnitEng_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitArb.TextChanged

    End Sub

    Private Sub TxtUnitEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUnitEng.GotFocus
        Call Clsmain.SetKeyboardLanguage("EN")

    End Sub


    ''' <summary>
    ''' Picks the parent group from the tree dialog, which leaves its choice in GroNo. A result of
    ''' "0" leaves the parent name untouched; otherwise the name is looked up in the current
    ''' language and focus moves on to the Arabic name.
    ''' </summary>
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim frm As New FrmTreeGroups
        frm.ShowDialog()
        Me.TxtMainNo.Text = frm.GroNo
        If Me.TxtMainNo.Text.ToString <> "0" Then

            If currentLanguage = "ar-Sa" Then
                Me.TxtMainCostCenter.Text = Clsmain.GetEnter6("MainData", "MName", "MFrmValue", "2", "MDCode", Me.TxtMainNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                Me.TxtMainCostCenter.Text = Clsmain.GetEnter6("MainData", "MNameEng", "MFrmValue", "2", "MDCode", Me.TxtMainNo.Text)
            End If
            Me.TxtUnitArb.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens the tree only for viewing; nothing is read back from the dialog.
    ''' </summary>
    Private Sub BtnBrowseTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseTree.Click
        Dim frm As New FrmTreeGroups
        frm.ShowDialog()
    End Sub


End Class
