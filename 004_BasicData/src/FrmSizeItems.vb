' Maintains the MainData rows whose MFrmValue is 19: it lists them in LisBSearch, shows the
' selected row in the unit text boxes, and lets the user add, edit, delete and print them. Control
' moves between a browse mode (BTNENABLEDTRUE, inputs disabled) and an edit mode (BtnEnableFalse,
' inputs enabled). Save validates the fields, then inserts or updates depending on the form-level
' flag X, and returns to browse mode. PermissionString, currentLanguage and X are shared by most
' routines. Option Compare Text makes string comparisons case-insensitive, so currentLanguage
' checks such as "ar-Sa" also match "ar-SA".
Option Compare Text
Imports Classes
Imports Reports

Public Class FrmSizeItems
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Chooses what Save does: True sends it to UPDATERECORD and False to SAVERECORD. BTNADDRECORD
    ''' sets it to False and BTNUPDATERECORD sets it back to True.
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New ClsPermissions

    Private Sub FrmSizeItems_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Arabic needs no change; English mirrors the layout. The later order matters:
        ' BTNENABLEDTRUE turns every button on, SetThisFormPermissions then turns off the ones the
        ' user lacks, and ArchiveFiles turns off editing when FYear is set. Running them in
        ' another order would re-enable buttons that should stay off.
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            Call flipflop()
        End If
        ' Index 1 searches by name and index 0 by number, as TxtSearch_TextChanged and BTNPRINTED
        ' show.
        CmbSearch.SelectedIndex = 1
        FillCom()

        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        SetThisFormPermissions()

        Call ArchiveFiles()

        ' Loads the row that is selected after FillCom, so the fields are not empty on open.
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Mirrors the direct children of each GroupBox from left to right, using new Left = group
    ''' width − (Left + Width). For example, a group 400 wide with a control at Left 20 and Width
    ''' 100 gives a new Left of 280. Controls outside a GroupBox and deeper descendants keep their
    ''' position.
    ''' </summary>
    Sub flipflop()
        For Each ctl As Control In Controls
            If TypeOf ctl Is GroupBox Then
                For Each ctlInGroup As Control In ctl.Controls
                    With ctlInGroup
                        .Location = New Point(Val(ctl.Width - (.Left + .Width)), .Top)
                    End With
                Next
            End If
        Next
    End Sub

    Sub ArchiveFiles()
        ' When FYear is True, only Print and Exit keep their state, so records can be viewed and
        ' printed but not changed.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub

    ' Set thisForm permission 
    Private Sub SetThisFormPermissions()
        ' Each button's Enabled value is set to the permission result directly. This overrides the
        ' True values from BTNENABLEDTRUE, which is why this routine must run after it.
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 643)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 644)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 645)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 646)
    End Sub
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            ' Only the displayed column depends on the language. MDCode is passed alongside it,
            ' and ShowBranches queries MDCode using LisBSearch.SelectedValue.
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "19", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "19", LisBSearch)
        End If
    End Sub
    ''' <summary>
    ''' Clears TextBox and ComboBox text on the form and on the direct children of each top-level
    ''' control. Controls nested two or more levels deep are not reached.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each C As Object In Me.Controls
            If TypeOf C Is TextBox Or TypeOf C Is ComboBox Then
                C.Text = ""
            End If
            For Each ctl As Control In C.Controls
                If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Then
                    With ctl
                        .Text = ""
                    End With
                End If
            Next
        Next
    End Sub

    ' Add New record Handels  
    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        Call BTNADDRECORD()
    End Sub
    Sub BTNADDRECORD()
        ' Must be set before Save so that Validations runs the duplicate-number check and Save
        ' inserts instead of updating.
        X = False
        CLEARDATA()
        BtnEnableFalse()
        ' TxtUnitID receives the MDCode and TxtUnitNo the MDCodeID that SAVERECORD will send. Both
        ' values come from Clsmain and can be changed by the user before saving.
        TxtUnitID.Text = Clsmain.MaxRecord2("MainData", "MDCode")
        TxtUnitNo.Text = Clsmain.MaxRecord4("MainData", "MDCodeID", "MFrmValue", 19)
        TxtUnitArb.Focus()
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first and disables every TextBox, ComboBox and Panel. It then
    ''' re-enables TxtSearch and CmbSearch so that searching still works in browse mode.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                CType(ctl, TextBox).Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                CType(ctl, ComboBox).Enabled = False
            End If
            If TypeOf ctl Is Panel Then
                CType(ctl, Panel).Enabled = False
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' The mirror of EnableFalseTextBox: it enables the same kinds of controls at every depth.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableTrueTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                CType(ctl, TextBox).Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                CType(ctl, ComboBox).Enabled = True
            End If
            If TypeOf ctl Is Panel Then
                CType(ctl, Panel).Enabled = True
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Browse mode: Save and Undo are off, the other buttons and the list are on, and the inputs
    ''' are disabled.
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
        Call EnableFalseTextBox(Me)
    End Sub
    ''' <summary>
    ''' Edit mode is the inverse of browse mode. LisBSearch is disabled so the selection cannot load
    ''' another row over the edits.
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

    ' Save Records HAndels  
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() Then
            If Not X Then
                Call SAVERECORD()
            ElseIf X Then
                Call UPDATERECORD()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies the name into the other language's box when that box is blank, so both name columns
    ''' receive a value. For example, with the Arabic UI and an empty English box, the English box
    ''' gets the Arabic text.
    ''' </summary>
    Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtUnitEng.Text.Trim = "" Then
            TxtUnitEng.Text = TxtUnitArb.Text
        ElseIf currentLanguage = "en-Us" And TxtUnitArb.Text.Trim = "" Then
            TxtUnitArb.Text = TxtUnitEng.Text
        End If
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Call BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Checks run in order. An empty number sets the result to False and skips everything else. A
    ''' missing name returns at once. When adding, the number must not already exist. In both modes,
    ''' the name is checked with GetCountNot7, which also receives the current number.
    ''' </summary>
    Function Validations() As Boolean
        Call TestLanguege()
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
                    Return "False"
                End If
            ElseIf currentLanguage = "en-Us" Then
                If TxtUnitEng.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitEng.Focus()
                    Return "False"
                End If
            End If

            If Not X Then
                ' Runs only when adding (X is False). A count other than "0" means the number is
                ' already in use.
                If Clsmain.GetCount5("MainData", "MDCodeID", TxtUnitNo.Text, "MFrmValue", "19") = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitNo.Focus()
                    Return "False"
                End If
            End If

            If currentLanguage = "ar-Sa" Then
                If (Clsmain.GetCountNot7("MainData", "MName", TxtUnitArb.Text, "MFrmValue", "19", "MDCodeID", TxtUnitNo.Text) = "0") Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitArb.Focus()
                    Validations = False
                End If
            ElseIf currentLanguage = "en-Us" Then
                If (Clsmain.GetCountNot7("MainData", "MNameEng", TxtUnitEng.Text, "MFrmValue", "19", "MDCodeID", TxtUnitNo.Text) = "0") Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitEng.Focus()
                    Validations = False
                End If
            End If

        End If
    End Function
    ''' <summary>
    ''' Calls the stored procedure with eight parameters that are then filled by position, so the
    ''' index of each Parameters(i) must match the order of the Add calls. Text box values are sent
    ''' to Int parameters and converted by ADO.NET. MFrmValue is fixed at 19 and MAccID at 0.
    ''' </summary>
    Sub SAVERECORD()
        Dim Conn As New SqlClient.SqlConnection

        Conn.ConnectionString = SqlConstring
        Conn.Open()

        Dim sqlcm As New SqlClient.SqlCommand
        With sqlcm
            .Connection = Conn
            .CommandType = CommandType.StoredProcedure
            Try
                .CommandText = "Insert_MainDataBasic"

                .Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
                .Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
                .Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
                .Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                .Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
                .Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                .Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
                .Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

                .Parameters(0).Value = TxtUnitID.Text
                .Parameters(1).Value = TxtUnitNo.Text
                .Parameters(2).Value = BranchID
                .Parameters(3).Value = TxtUnitArb.Text
                .Parameters(4).Value = TxtUnitNotes.Text
                .Parameters(5).Value = 19
                .Parameters(6).Value = 0
                .Parameters(7).Value = TxtUnitEng.Text


                Dim iMNotes As Integer = .ExecuteNonQuery

                ' Runs whenever ExecuteNonQuery returns without an exception, before the
                ' affected-row count is checked. The third argument is 0 here, 1 in UPDATERECORD
                ' and 2 in DELETEDRECORD.
                Clsmain.SaveAllTransfer("إضافة مقاس صنف", 213, 0, TxtUnitNo.Text, 0)
                ' Only when a row was written does the form return to browse mode and reload the
                ' list. Otherwise it stays in edit mode.
                If iMNotes > 0 Then
                    TxtUnitNo.ReadOnly = True
                    Call BTNENABLEDTRUE()
                    Call FillCom()
                End If

            Catch myex As Exception
            End Try

            .Dispose()
            Conn.Close()
        End With
    End Sub
    ''' <summary>
    ''' Sends the same eight parameters in the same order as SAVERECORD, but to the update
    ''' procedure.
    ''' </summary>
    Sub UPDATERECORD()
        Dim Conn As New SqlClient.SqlConnection

        Conn.ConnectionString = SqlConstring
        Conn.Open()

        Dim sqlcm As New SqlClient.SqlCommand
        With sqlcm
            .Connection = Conn
            .CommandType = CommandType.StoredProcedure
            Try
                .CommandText = "Update_MainDataBasic"

                .Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
                .Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
                .Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
                .Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                .Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
                .Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                .Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
                .Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

                .Parameters(0).Value = TxtUnitID.Text
                .Parameters(1).Value = TxtUnitNo.Text
                .Parameters(2).Value = BranchID
                .Parameters(3).Value = TxtUnitArb.Text
                .Parameters(4).Value = TxtUnitNotes.Text
                .Parameters(5).Value = 19
                .Parameters(6).Value = 0
                .Parameters(7).Value = TxtUnitEng.Text

                Dim iMNotes As Integer = .ExecuteNonQuery

                Clsmain.SaveAllTransfer("تعديل مقاس صنف", 213, 1, TxtUnitNo.Text, 0)
                If iMNotes > 0 Then
                    TxtUnitNo.ReadOnly = True
                    Call BTNENABLEDTRUE()
                    ' The selection is restored by position, not by value, after FillCom rebuilds
                    ' the list. Setting SelectedIndex also raises SelectedIndexChanged, which
                    ' reloads the row from the database.
                    Dim Index As Integer = LisBSearch.SelectedIndex
                    Call FillCom()
                    LisBSearch.SelectedIndex = Index
                End If

            Catch myex As Exception
            End Try

            .Dispose()
            Conn.Close()
        End With
    End Sub

    ' Update Record Handels 
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        Call BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' A number must already be loaded. Users without permission 581 must pass
    ''' FrmConfimPasswordPIN, where a P value of 0 cancels the edit.
    ''' </summary>
    Sub BTNUPDATERECORD()
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Return
        End If

        If Not ClsPer.HasPermission(PermissionString, 581) Then
            Dim editDialog As New FrmConfimPasswordPIN
            editDialog.ShowDialog()
            If editDialog.P = 0 Then
                Exit Sub
            End If
        End If

        X = True

        Call BtnEnableFalse()
    End Sub

    ' Undo New Record Handels  
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        Call BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Returns to browse mode and reloads the selected row from the database, which discards any
    ''' typed changes.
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
        Call DELETEDRECORD()
    End Sub


    ''' <summary>
    ''' Enter is turned into Tab. Each function key runs its action only if the matching button is
    ''' enabled, so shortcuts follow the same permissions and mode as the buttons. The function
    ''' returns no value, which gives the default False, so the key is still processed normally.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                Call DELETEDRECORD()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                Call BTNADDRECORD()
            Else
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                Call BTNUNDORECORD()
            Else
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                Call BTNUPDATERECORD()
            Else
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                Call BTNSAVEANDUPDATERECORD()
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
    ''' Deletes by MDCodeID and MFrmValue 19 after a Yes/No confirmation and, for users without
    ''' permission 581, a PIN check. On success the fields are cleared and the list is reloaded.
    ''' </summary>
    Sub DELETEDRECORD()
        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            Dim res As String
            res = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)

            If res = vbYes Then
                If Not ClsPer.HasPermission(PermissionString, 581) Then
                    Dim deletDialog As New FrmConfimPasswordPIN
                    deletDialog.ShowDialog()
                    If deletDialog.P = 0 Then
                        Exit Sub
                    End If
                End If
                Dim Conn As New SqlClient.SqlConnection
                Conn.ConnectionString = SqlConstring
                Conn.Open()
                Dim sqlcm As New SqlClient.SqlCommand
                With sqlcm
                    .Connection = Conn
                    .CommandType = CommandType.Text
                    Try
                        .CommandText = "Delete from dbo.MainData   where  MDCodeID =@MDCodeID And MFrmValue=19"
                        .Parameters.AddWithValue("@MDCodeID", TxtUnitNo.Text)

                        Dim i As Integer = .ExecuteNonQuery
                        Call Clsmain.SaveAllTransfer("حذف مقاس صنف", 213, 2, TxtUnitNo.Text, 0)
                        If i > 0 Then
                            Call CLEARDATA()
                            Call FillCom()
                        End If

                    Catch ex As Exception
                        ' Any failure in the delete, such as a database error, shows the
                        ' NotDeleteN message.
                        MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                    End Try
                    .Dispose()
                    Conn.Close()
                End With
            Else

            End If
        End If
    End Sub
    ''' <summary>
    ''' Every selection change, including the ones caused by FillCom and by restoring an index,
    ''' reloads the fields from the database.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            Call ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reads the first MainData row with the given MDCode and MFrmValue 19 into the five unit
    ''' boxes. If no row matches, the boxes keep their previous text.
    ''' </summary>
    Function ShowBranches(ByVal ValueID As String)
        Try
            Dim ConnBrach As New SqlClient.SqlConnection
            ConnBrach.ConnectionString = SqlConstring
            Dim CommandBrach As New SqlClient.SqlCommand
            CommandBrach.Connection = ConnBrach
            ConnBrach.Open()
            CommandBrach.CommandText = "select * from MainData where MDCode =@MDCode And MFrmValue=19"
            CommandBrach.Parameters.AddWithValue("@MDCode", ValueID)
            Dim readerBrach As SqlClient.SqlDataReader = CommandBrach.ExecuteReader()
            If readerBrach.Read Then
                TxtUnitID.Text = readerBrach("MDCode").ToString()
                TxtUnitNo.Text = readerBrach("MDCodeID").ToString()
                TxtUnitArb.Text = readerBrach("MName").ToString()
                TxtUnitEng.Text = readerBrach("MNameEng").ToString()
                TxtUnitNotes.Text = readerBrach("MNotes").ToString()
            End If
            readerBrach.Close()
            ConnBrach.Close()

        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Refills LisBSearch on each keystroke. Index 0 matches against MDCodeID and index 1 against
    ''' the name column of the current language.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MDCodeID", TxtSearch.Text, "MFrmValue", 19, LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MName", TxtSearch.Text, "MFrmValue", 19, LisBSearch)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo8("MainData", "MNameEng", "MDCode", "MNameEng", TxtSearch.Text, "MFrmValue", 19, LisBSearch)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Lets through digits, Enter (13), Backspace (8) and character 0. Any other key is marked
    ''' Handled and dropped.
    ''' </summary>
    Private Sub TxtUnitNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtUnitNo.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii <> 13 And KeyAscii <> 0 And KeyAscii <> 8 Then
            If Not IsNumeric(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub TxtUnitNo_TextChanged(sender As Object, e As EventArgs) Handles TxtUnitNo.TextChanged

    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Builds a query on ViewMainData with the same filter as the search box, as a prefix LIKE with
    ''' single quotes doubled (O'Ne becomes N'O''Ne%'). It picks the Arabic or English report file,
    ''' passes the query, dataset, path and table name to ClsReport, then opens FrmMainReport.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim Sql As String = "" ' Variable for Select Query
            Dim Report As New DSReport ' Object from Report DataSet Class  
            If TxtSearch.Text = "" Then
                Sql = "Select * from ViewMainData where MFrmValue=19"
            Else
                If CmbSearch.SelectedIndex = 0 Then
                    Sql = "Select * from ViewMainData where MFrmValue=19 and MDCodeID  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                ElseIf CmbSearch.SelectedIndex = 1 Then
                    If currentLanguage = "ar-Sa" Then
                        Sql = "Select * from ViewMainData where MFrmValue=19 and MName  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                    ElseIf currentLanguage = "en-Us" Then
                        Sql = "Select * from ViewMainData where MFrmValue=19 and MNameEng  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                    End If
                End If
            End If
            Dim RPT As String = "" ' Variable To Save Report Path   
            If currentLanguage = "ar-Sa" Then
                RPT = Application.StartupPath & "\SizeData.rpt" ' Telling program where the report located 
            ElseIf currentLanguage = "en-Us" Then
                RPT = Application.StartupPath & "\SizeDataEng.rpt"
            End If

            Dim R As New ClsReport ' Object from ClsReport Class 
            R.SetvaluesForReport(Sql, Report, RPT, "ViewMainData")

            Dim FRpt As New Reports.FrmMainReport '  Object from Form Report
            FRpt.Show() ' views the form
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Switches the keyboard layout to match the field that has focus.
    ''' </summary>
    Private Sub TxtUnitArb_GotFocus(sender As Object, e As EventArgs) Handles TxtUnitArb.GotFocus
        Clsmain.SetKeyboardLanguage("AR")
    End Sub
    ''' <summary>
    ''' Despite its name, this handler is wired to TxtUnitArb.TextChanged, and it does nothing.
    ''' </summary>
    Private Sub TxtUnitEng_TextChanged(sender As Object, e As EventArgs) Handles TxtUnitArb.TextChanged

    End Sub
    Private Sub TxtUnitEng_GotFocus(sender As Object, e As EventArgs) Handles TxtUnitEng.GotFocus
        Clsmain.SetKeyboardLanguage("EN")
    End Sub
End Class
