' Maintains the rows of the MainData table whose MFrmValue is 13. It lists them in LisBSearch,
' shows the selected row in the text boxes, and adds, edits or deletes rows through stored
' procedures and SQL. The form switches between a browse mode (BTNENABLEDTRUE) and an editing mode
' (BtnEnableFalse). The shared flag X tells the save and validation code whether the pending
' change is an insert or an update. Toolbar buttons and function keys in ProcessCmdKey call the
' same routines, and a function key works only while its button is enabled.
Option Compare Text
Imports System.Data.SqlClient
Imports Classes
Public Class FrmJoinItems
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' True when Save should update the shown record and False when it should insert a new one.
    ''' BTNADDRECORD sets it to False and BTNUPDATERECORD sets it to True. It starts as True.
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' The order matters here. BTNENABLEDTRUE first enables New, Edit and Delete.
    ''' SetThisFormPermissions then narrows them, and ArchiveFiles finally locks them when FYear is
    ''' set. Swapping these steps would let a later step re-enable buttons that an earlier one
    ''' turned off.
    ''' </summary>
    Private Sub FrmJoinItems_Load(ByVal sender As Object,
    ByVal e As System.EventArgs) Handles MyBase.Load
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If
        ' Index 1 makes TxtSearch match on the name column of the current language instead of on
        ' the record number.
        CmbSearch.SelectedIndex = 1
        FillCom()
        ' PermissionString must be loaded before SetThisFormPermissions reads it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        ' Loads the list's initially selected entry into the fields so the form does not open
        ' empty.
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub
    Public Sub flipflop()
        Dim FormControl As Control
        ' Only children of GroupBoxes placed directly on the form are moved. Controls on the form
        ' itself or nested deeper keep their positions.
        For Each FormControl In Me.Controls
            ' if control is GroupBox
            If TypeOf FormControl Is GroupBox Then
                For Each ctl As Control In FormControl.Controls
                    With ctl
                        ' Mirrors the horizontal position inside the group box. For example, with
                        ' a box 400 wide, a control at Left 20 and Width 100 moves to Left 400 -
                        ' 120 = 280.
                        .Location = New Point(Val(FormControl.Width - (ctl.Left + ctl.Width)), ctl.Top)
                    End With
                Next
            End If
        Next
    End Sub
    Public Sub ArchiveFiles()
        ' Runs after the permission step in Load, so when FYear is set every editing button stays
        ' off regardless of the permissions granted.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        ' Each button is enabled only if the permission string grants its numeric code.
        Me.BtnNew.Enabled = Me.ClsPer.HasPermission(PermissionString, 610)
        Me.BtnEdit.Enabled = Me.ClsPer.HasPermission(PermissionString, 611)
        Me.BtnDelete.Enabled = Me.ClsPer.HasPermission(PermissionString, 612)
    End Sub
    Public Sub FillCom()
        ' The two calls differ only in the name column passed. With any other language value the
        ' list is not filled.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "13", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "13", LisBSearch)
        End If
    End Sub
    Private Sub CLEARDATA()
        ' myControl is untyped, so .Text is resolved at run time. Text boxes and combo boxes on
        ' the form and one level down are cleared, including the search controls. Deeper nesting
        ' is not reached.
        For Each myControl In Me.Controls
            If TypeOf myControl Is TextBox Or TypeOf myControl Is ComboBox Then
                myControl.Text = ""
            End If
            For Each x As Control In myControl.Controls
                If TypeOf x Is TextBox Or TypeOf x Is ComboBox Then
                    Dim ctrl = x
                    ctrl.Text = ""
                End If

            Next
        Next
    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    Public Sub BTNADDRECORD()
        ' Sets insert mode before clearing, so the next Save routes to SAVERECORD.
        X = False
        CLEARDATA()
        BtnEnableFalse()
        ' MDCode is taken from a helper over the whole table, while MDCodeID comes from a helper
        ' limited to rows with MFrmValue 13.
        TxtUnitID.Text = Clsmain.MaxRecord2("MainData", "MDCode")
        TxtUnitNo.Text = Clsmain.MaxRecord4("MainData", "MDCodeID", "MFrmValue", 13)
        TxtUnitArb.Focus()
    End Sub
    'Enable false for text box controls in the form
    Public Sub EnableFalseTextBox(ByVal root As Control)
        Dim ctrl As Control
        ' Recurses before testing the type, so a container's children are disabled as well as the
        ' container itself.
        For Each ctrl In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                CType(ctrl, TextBox).Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                CType(ctrl, ComboBox).Enabled = False
            End If
            If TypeOf ctrl Is Panel Then
                CType(ctrl, Panel).Enabled = False
            End If
        Next
        ' The search box and combo box are re-enabled after the sweep so the list can still be
        ' searched while in browse mode.
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    'Enable true for text box controls in the form
    Public Sub EnableTrueTextBox(ByVal root As Control)
        Dim ctrl As Control
        For Each ctrl In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                CType(ctrl, TextBox).Enabled = True
            End If
            If TypeOf ctrl Is ComboBox Then
                CType(ctrl, ComboBox).Enabled = True
            End If
            If TypeOf ctrl Is Panel Then
                CType(ctrl, Panel).Enabled = True
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Browse mode: Save and Undo are off, navigation and the list are on, and every input is
    ''' disabled apart from the search controls.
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
    ''' Editing mode is the inverse of browse mode. Exit and the list are also disabled, so the user
    ''' must save or undo before leaving or switching records.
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
        ' Nothing is written unless validation passes. X then chooses between insert and update.
        If Validations() = True Then
            If X = False Then
                SAVERECORD()
            ElseIf X = True Then
                UPDATERECORD()
            End If
        End If
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    'Check Validations
    Public Sub TestLanguege()
        ' When the other language's name is blank, it is copied from the current language's name,
        ' so both name columns get a value.
        If currentLanguage = "ar-Sa" And TxtUnitEng.Text.Trim = "" Then
            TxtUnitEng.Text = TxtUnitArb.Text
        ElseIf currentLanguage = "en-Us" And TxtUnitArb.Text.Trim = "" Then
            TxtUnitArb.Text = TxtUnitEng.Text
        End If
    End Sub
    ''' <summary>
    ''' The checks run in order and stop at the first failure, which shows a message, focuses the
    ''' field and returns False. The order is: number present, current-language name present, number
    ''' unused (in add mode only), then name unused.
    ''' </summary>
    Public Function Validations() As Boolean
        Call TestLanguege()
        Dim ValueReturn As Boolean = True
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtUnitNo.Focus()
            ValueReturn = False
        Else
            If currentLanguage = "ar-Sa" Then
                If TxtUnitArb.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitArb.Focus()
                    ValueReturn = False
                    GoTo Exit_Validations
                End If
            ElseIf currentLanguage = "en-Us" Then
                If TxtUnitEng.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitEng.Focus()
                    ValueReturn = False
                    GoTo Exit_Validations
                End If
            End If
            If X = False Then 'AddNew Record
                ' The helper returns the count as text, so "0" means no other row with MFrmValue
                ' 13 has this number.
                If Clsmain.GetCount5("MainData", "MDCodeID", TxtUnitNo.Text, "MFrmValue", "13") = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitNo.Focus()
                    ValueReturn = False
                    GoTo Exit_Validations
                End If
            End If
            If currentLanguage = "ar-Sa" Then
                ' The count leaves out the row carrying the current MDCodeID, so when editing, a
                ' record's own name is not treated as a duplicate.
                If Clsmain.GetCountNot7("MainData", "MName", TxtUnitArb.Text, "MFrmValue", "13", "MDCodeID", TxtUnitNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitArb.Focus()
                    ValueReturn = False
                End If
            ElseIf currentLanguage = "en-Us" Then
                If Clsmain.GetCountNot7("MainData", "MNameEng", TxtUnitEng.Text, "MFrmValue", "13", "MDCodeID", TxtUnitNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitEng.Focus()
                    ValueReturn = False
                End If
            End If
        End If
    Exit_Validations:
        Return ValueReturn
    End Function
    ' Save New Record 
    Public Sub SAVERECORD()
        ' The connection is opened before the Try block. The eight parameters are filled by
        ' position below, so their order must match the order of the Add calls.
        Dim Conn As New SqlConnection
        Conn.ConnectionString = SqlConstring
        Conn.Open()
        Dim CMD As New SqlCommand
        CMD.Connection = Conn
        CMD.CommandType = CommandType.StoredProcedure
        Try
            CMD.CommandText = "Insert_MainDataBasic"
            CMD.Parameters.Add("@MDCode", SqlDbType.Int).Direction _
            = ParameterDirection.Input
            CMD.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction _
            = ParameterDirection.Input
            CMD.Parameters.Add("@MBranchID", SqlDbType.Int).Direction _
            = ParameterDirection.Input
            CMD.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction _
            = ParameterDirection.Input
            CMD.Parameters.Add("@MNotes", SqlDbType.NText).Direction _
            = ParameterDirection.Input
            CMD.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction _
            = ParameterDirection.Input
            CMD.Parameters.Add("@MAccID", SqlDbType.Int).Direction _
            = ParameterDirection.Input
            CMD.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction _
            = ParameterDirection.Input
            ' Text from the form is assigned to Int parameters and converted at execution.
            ' Non-numeric text raises an error, which the empty Catch absorbs, and the form stays
            ' in editing mode.
            CMD.Parameters(0).Value = TxtUnitID.Text
            CMD.Parameters(1).Value = TxtUnitNo.Text
            CMD.Parameters(2).Value = BranchID
            CMD.Parameters(3).Value = TxtUnitArb.Text
            ' Notes are always stored empty, the form value is always 13 and the account id is
            ' always 0.
            CMD.Parameters(4).Value = ""
            CMD.Parameters(5).Value = 13
            CMD.Parameters(6).Value = 0
            CMD.Parameters(7).Value = TxtUnitEng.Text

            Dim intRowsAffected As Integer = CMD.ExecuteNonQuery()
            ' The log entry is written after the command runs, whatever row count comes back.
            ' Module code 94 is shared, and action 0 marks an insert, 1 an update and 2 a delete.
            Clsmain.SaveAllTransfer("إضافة ملحق صنف", 94, 0, TxtUnitNo.Text, 0)
            ' Only when a row was written does the form lock the number, return to browse mode and
            ' reload the list.
            If (intRowsAffected > 0) Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
            End If
        Catch ex As Exception
        End Try
        CMD.Dispose()
        Conn.Close()
    End Sub
    'Update Information Record
    Public Sub UPDATERECORD()
        Dim Conn As New SqlConnection
        Conn.ConnectionString = SqlConstring
        Conn.Open()
        Dim CMD As New SqlCommand
        CMD.Connection = Conn
        CMD.CommandType = CommandType.StoredProcedure
        Try
            ' Sends the same parameter set as the insert. Which row gets changed is decided inside
            ' the procedure.
            CMD.CommandText = "Update_MainDataBasic"
            CMD.Parameters.Add("@MDCode", SqlDbType.Int).Direction _
            = ParameterDirection.Input
            CMD.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction _
            = ParameterDirection.Input
            CMD.Parameters.Add("@MBranchID", SqlDbType.Int).Direction _
            = ParameterDirection.Input
            CMD.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction _
            = ParameterDirection.Input
            CMD.Parameters.Add("@MNotes", SqlDbType.NText).Direction _
            = ParameterDirection.Input
            CMD.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction _
            = ParameterDirection.Input
            CMD.Parameters.Add("@MAccID", SqlDbType.Int).Direction _
            = ParameterDirection.Input
            CMD.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction _
            = ParameterDirection.Input
            CMD.Parameters(0).Value = TxtUnitID.Text
            CMD.Parameters(1).Value = TxtUnitNo.Text
            CMD.Parameters(2).Value = BranchID
            CMD.Parameters(3).Value = TxtUnitArb.Text
            CMD.Parameters(4).Value = ""
            CMD.Parameters(5).Value = 13
            CMD.Parameters(6).Value = 0
            CMD.Parameters(7).Value = TxtUnitEng.Text

            Dim intRowsAffected As Integer = CMD.ExecuteNonQuery()
            Clsmain.SaveAllTransfer("تعديل ملحق صنف", 94, 1, TxtUnitNo.Text, 0)
            If (intRowsAffected > 0) Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
            End If
        Catch ex As Exception
        End Try

        CMD.Dispose()
        Conn.Close()
    End Sub
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    Public Sub BTNUPDATERECORD()
        ' Editing needs a loaded record. Without a number the form stays in browse mode.
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        X = True
        BtnEnableFalse()
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    Public Sub BTNUNDORECORD()
        ' Undo discards edits by reloading the selected list entry from the database. After a
        ' cancelled add, this refills the cleared fields.
        BTNENABLEDTRUE()
        TxtUnitNo.ReadOnly = True
        ShowBranches(LisBSearch.SelectedValue)
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef Msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter is turned into Tab so focus moves to the next field.
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        ' Each function key mirrors its button and acts only while that button is enabled, so the
        ' keys follow both the current mode and the permissions.
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            Else
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                'New Record 
                BTNADDRECORD()
            Else
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                ' Undo Record
                BTNUNDORECORD()
            Else
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                ' Edit Record 
                BTNUPDATERECORD()
            Else
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                ' Save Record 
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
    ' Delete record
    Public Sub DELETEDRECORD()
        Dim delbra As String
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            ' The answer is kept in a string and compared with vbYes. Any other answer leaves the
            ' record untouched.
            delbra = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If delbra = vbYes Then
                Dim Conn As New SqlConnection
                Conn.ConnectionString = SqlConstring
                Conn.Open()
                Dim CMD As New SqlCommand
                CMD.Connection = Conn
                CMD.CommandType = CommandType.Text
                Try
                    ' Deletes by the visible number (MDCodeID) within the rows with MFrmValue 13,
                    ' not by the MDCode used to load the record.
                    CMD.CommandText = "Delete from MainData  where  MDCodeID =@MDCodeID And MFrmValue=13"
                    CMD.Parameters.AddWithValue("@MDCodeID", TxtUnitNo.Text)
                    Dim intRowsAffected As Integer = CMD.ExecuteNonQuery()
                    Clsmain.SaveAllTransfer("حذف ملحق صنف", 94, 2, TxtUnitNo.Text, 0)
                    ' On success the fields are cleared and the list is reloaded so the removed
                    ' entry disappears.
                    If (intRowsAffected > 0) Then
                        CLEARDATA()
                        FillCom()
                    End If
                Catch ex As Exception
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                End Try
                CMD.Dispose()
                Conn.Close()
            Else
            End If
        End If

    End Sub
    ''' <summary>
    ''' Any failure while loading is absorbed, and the fields keep their previous values.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception
        End Try
    End Sub
    ' Display Mani Items
    Public Function ShowBranches(ByVal ValueID As String)
        Try
            Dim ConnectionString As New SqlConnection
            ConnectionString.ConnectionString = SqlConstring
            Dim Command As New SqlCommand
            Command.Connection = ConnectionString
            Dim Reader As SqlDataReader
            ConnectionString.Open()
            Command.CommandText = "select * from MainData where MDCode =@MDCode And MFrmValue=13"
            Command.Parameters.AddWithValue("@MDCode", ValueID)
            Reader = Command.ExecuteReader
            ' Only the first matching row is read.
            If Reader.Read Then
                Me.TxtUnitID.Text = Reader("MDCode").ToString
                Me.TxtUnitNo.Text = Reader("MDCodeID").ToString
                TxtUnitArb.Text = Reader("MName").ToString
                TxtUnitEng.Text = Reader("MNameEng").ToString
            End If
            Reader.Close()
            ConnectionString.Close()
        Catch ex As Exception
        End Try
    End Function
    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtSearch.TextChanged
        ' Index 0 searches on the record number and index 1 on the current language's name column.
        ' Any other index leaves the list as it is.
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MDCodeID", TxtSearch.Text, "MFrmValue", 13, LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MName", TxtSearch.Text, "MFrmValue", 13, LisBSearch)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo8("MainData", "MNameEng", "MDCode", "MNameEng", TxtSearch.Text, "MFrmValue", 13, LisBSearch)
            End If
        End If
    End Sub
    Private Sub TxtUnitNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtUnitNo.KeyPress
        ' Lets through Enter (13), NUL (0), Backspace (8) and digit characters and blocks every
        ' other key. Pasted text does not pass through this check.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TxtUnitNo_TextChanged(sender As Object, e As EventArgs) Handles TxtUnitNo.TextChanged
    End Sub
    Private Sub TxtUnitArb_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitArb.GotFocus
        ' Switches the keyboard layout to match the field, Arabic here and English for TxtUnitEng
        ' below.
        Clsmain.SetKeyboardLanguage("AR")
    End Sub
    Private Sub TxtUnitEng_TextChanged(sender As Object, e As EventArgs) Handles TxtUnitArb.TextChanged
    End Sub
    Private Sub TxtUnitEng_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUnitEng.GotFocus
        Clsmain.SetKeyboardLanguage("EN")
    End Sub
End Class
