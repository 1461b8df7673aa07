' Edits the MainData rows whose MFrmValue is 20, showing them in a searchable list and one record
' in text boxes. Loading fills the list, applies permissions and shows the selected row; New or
' Edit switches to input mode, and Save validates and then inserts or updates through stored
' procedures. The shared flag X decides which of these Save does, so New and Edit must set it
' before Save runs. Delete runs plain SQL after a confirmation, and Print builds a query for a
' report form. Option Compare Text makes every string comparison here case-insensitive, including
' the currentLanguage checks.
Option Compare Text
Imports System.Data.SqlClient
Imports Classes
Imports Reports
Public Class FrmGroupsProvider
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Save mode flag: False means the next save inserts a new row (set by BTNADDRECORD), True
    ''' means it updates the loaded row (set by BTNUPDATERECORD).
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New ClsPermissions

    ''' <summary>
    ''' Order matters: BTNENABLEDTRUE enables every button, then SetThisFormPermissions narrows
    ''' them, then ArchiveFiles disables editing. Running BTNENABLEDTRUE last would undo both
    ''' restrictions. Finally the current list selection is shown.
    ''' </summary>
    Private Sub FrmGroupsProvider_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If

        ' Index 1 searches by name; index 0 searches by the MDCodeID number (see
        ' TxtSearch_TextChanged).
        CmbSearch.SelectedIndex = 1
        FillCom()
        ' The permission string is loaded for this user and branch before any HasPermission call
        ' reads it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, _
                                            "BranchID", BranchID)
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Mirrors the layout for left-to-right display by reflecting each control inside a GroupBox.
    ''' New left = container width - (left + width); for example, in a 400-wide box a control at
    ''' left 10 with width 100 moves to 290. Only direct children of top-level GroupBoxes move.
    ''' </summary>
    Public Sub flipflop()
        For Each c As Control In Me.Controls
            If TypeOf c Is GroupBox Then
                For Each a As Control In c.Controls
                    With a
                        .Location = New Point(Val(c.Width - (.Left + .Width)), .Top)
                    End With
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' When FYear is set, every editing button is disabled, leaving only browsing, printing and
    ''' exit.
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
    ''' Each button stays enabled only if the user's permission string grants its numeric code.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 662)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 663)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 664)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 665)
    End Sub
    ''' <summary>
    ''' Loads LisBSearch from MainData rows with MFrmValue 20, displaying the name column for the
    ''' current language. The list's SelectedValue is later used as MDCode. If the language matches
    ''' neither case, the list is left as it was.
    ''' </summary>
    Public Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", _
                                 "20", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", _
                                 "20", LisBSearch)
        End If
    End Sub
    ''' <summary>
    ''' Clears text boxes and combo boxes at the top level and one level inside containers. Controls
    ''' nested deeper keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each c In Me.Controls
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then
                c.Text = ""
            End If
            For Each con As Control In c.Controls
                If TypeOf con Is TextBox Or TypeOf con Is ComboBox Then
                    With con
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
    ''' Enters add mode: X = False makes Save insert. TxtUnitID gets a key computed over the whole
    ''' table, while TxtUnitNo gets one scoped to MFrmValue 20.
    ''' </summary>
    Public Sub BTNADDRECORD()


        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtUnitID.Text = Clsmain.MaxRecord2("MainData", "MDCode")
        TxtUnitNo.Text = Clsmain.MaxRecord4("MainData", "MDCodeID", "MFrmValue", _
                                                      20)
        TxtUnitArb.Focus()
    End Sub
    ''' <summary>
    ''' Recurses depth-first and disables every text box, combo box and panel under root. The search
    ''' box and search combo are re-enabled after each level, so they stay usable in browse mode.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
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
        Next ctrl
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox: it enables every text box, combo box and panel under root.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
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
        Next ctrl
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Browse mode: Save and Undo are off, and inputs are disabled. It sets buttons without
    ''' consulting permissions; the permission narrowing happens in Load.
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
    ''' Input mode: only Save and Undo are active. The list is disabled so the selection cannot
    ''' change while a record is being edited.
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
    ''' <summary>
    ''' Nothing is written unless validation passes; X then picks insert or update.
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

        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' If the name for the other language is empty, it is copied from the current language's name,
    ''' so both MName and MNameEng are saved.
    ''' </summary>
    Public Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtUnitEng.Text.Trim = "" Then
            TxtUnitEng.Text = TxtUnitArb.Text
        ElseIf currentLanguage = "en-Us" And TxtUnitArb.Text.Trim = "" Then
            TxtUnitArb.Text = TxtUnitEng.Text

        End If
    End Sub
    ''' <summary>
    ''' Returns True unless a check fails. Checks run in order: number present, name present, number
    ''' unused (add mode only), then name unique. The name check excludes rows with the same
    ''' MDCodeID, so an edited record does not clash with itself.
    ''' </summary>
    Public Function Validations() As Boolean
        TestLanguege()
        Validations = True

        If TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtUnitNo.Focus()
            Return False
        End If
        If currentLanguage = "ar-Sa" Then

            If TxtUnitArb.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitArb.Focus()
                Return False
            End If
        Else
            If currentLanguage = "en-Us" Then
                If TxtUnitEng.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtUnitEng.Focus()
                    Return False
                End If
            End If
        End If

        ' Only when adding, the number must not already exist among MFrmValue 20 rows; the helper
        ' returns the count as a string, so "0" means free.
        If X = False Then
            If Clsmain.GetCount5("MainData", "MDCodeID", _
                                         Me.TxtUnitNo.Text, "MFrmValue", "20") = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitNo.Focus()
                Return False
            End If
        End If
        If currentLanguage = "ar-Sa" Then
            If Clsmain.GetCountNot7("MainData", "MName", TxtUnitArb.Text, "MFrmValue", "20", "MDCodeID", TxtUnitNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitArb.Focus()

                Return False
            End If
        ElseIf currentLanguage = "en-Us" Then


            If Clsmain.GetCountNot7("MainData", "MNameEng", TxtUnitEng.Text, "MFrmValue", "20", "MDCodeID", TxtUnitNo.Text) = "0" Then

            Else
                MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                TxtUnitEng.Focus()

                Return False
            End If
        End If
    End Function
    Public Sub SAVERECORD()

        Dim Connection As New SqlClient.SqlConnection
        Connection.ConnectionString = SqlConstring
        ' The connection is opened outside the Try, so a connection failure reaches the caller
        ' rather than the empty Catch.
        Connection.Open()
        Dim Command As New SqlClient.SqlCommand
        Command.Connection = Connection
        Command.CommandType = CommandType.StoredProcedure
        Try
            Command.CommandText = "Insert_MainDataBasic"

            Command.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Command.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            Command.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

            Command.Parameters(0).Value = TxtUnitID.Text
            Command.Parameters(1).Value = TxtUnitNo.Text
            Command.Parameters(2).Value = BranchID
            Command.Parameters(3).Value = TxtUnitArb.Text
            Command.Parameters(4).Value = TxtUnitNotes.Text
            Command.Parameters(5).Value = 20
            Command.Parameters(6).Value = 0
            Command.Parameters(7).Value = TxtUnitEng.Text
            ' ExecuteNonQuery returns the affected row count; only a positive count returns the
            ' form to browse mode and reloads the list.
            Dim insertingRecordInt As Integer = Command.ExecuteNonQuery()
            ' The log entry uses action code 0 here, 1 in UPDATERECORD and 2 in DELETEDRECORD. It
            ' is written before the row count is checked.
            Clsmain.SaveAllTransfer("إضافة مجموعة مورد", 215, 0, TxtUnitNo.Text, 0)
            If insertingRecordInt > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
            End If
        Catch ex As Exception

        End Try
        Command.Dispose()
        Connection.Close()
    End Sub
    ''' <summary>
    ''' Same parameter layout and index mapping as SAVERECORD, sent to the update procedure.
    ''' </summary>
    Public Sub UPDATERECORD()

        Dim Connection As New SqlClient.SqlConnection
        Connection.ConnectionString = SqlConstring
        Connection.Open()
        Dim Command As New SqlClient.SqlCommand
        Command.Connection = Connection
        Command.CommandType = CommandType.StoredProcedure
        Try
            Command.CommandText = "Update_MainDataBasic"

            Command.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Command.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            Command.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@MAccID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

            Command.Parameters(0).Value = TxtUnitID.Text
            Command.Parameters(1).Value = TxtUnitNo.Text
            Command.Parameters(2).Value = BranchID
            Command.Parameters(3).Value = TxtUnitArb.Text
            Command.Parameters(4).Value = TxtUnitNotes.Text
            Command.Parameters(5).Value = 20
            Command.Parameters(6).Value = 0
            Command.Parameters(7).Value = TxtUnitEng.Text
            Dim insertingRecordInt As Integer = Command.ExecuteNonQuery()
            Clsmain.SaveAllTransfer("تعديل مجموعة مورد", 215, 1, TxtUnitNo.Text, 0)
            If insertingRecordInt > 0 Then
                TxtUnitNo.ReadOnly = True
                BTNENABLEDTRUE()

                ' Keeps the list position across the reload; for example, index 3 is reselected,
                ' assuming FillCom returns rows in the same order.
                Dim ind As Integer = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = ind

            End If
        Catch ex As Exception

        End Try
        Command.Dispose()
        Connection.Close()

    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click

        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Requires a loaded record. Without permission code 581, the PIN dialog must return a non-zero
    ''' P or editing is abandoned. Only then does X = True make Save update.
    ''' </summary>
    Public Sub BTNUPDATERECORD()
        If Me.TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        If Not ClsPer.HasPermission(PermissionString, 581) Then
            Dim sc As New FrmConfimPasswordPIN
            sc.ShowDialog()
            If sc.P = 0 Then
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
    ''' Discards edits by reloading the selected record from the database into the fields.
    ''' </summary>
    Public Sub BTNUNDORECORD()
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
    ''' Keyboard shortcuts mirror the buttons and act only while the matching button is enabled, so
    ''' mode and permission rules still apply. Enter is turned into Tab. The function never sets a
    ''' return value, so it returns False and the key continues normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled Then
                DELETEDRECORD()

            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled Then
                BTNPRINTED()
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled Then
                BTNADDRECORD()
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled Then
                BTNUNDORECORD()
            End If
        End If
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled Then


                BTNUPDATERECORD()
            End If
        End If

        If keyData = Keys.F5 Then
            If BtnSave.Enabled Then
                BTNSAVEANDUPDATERECORD()
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            End If
        End If

    End Function
    ''' <summary>
    ''' Requires a loaded record, a Yes answer, and either permission 581 or a confirmed PIN before
    ''' anything is deleted.
    ''' </summary>
    Public Sub DELETEDRECORD()
        If Me.TxtUnitNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        Dim no As String
        no = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        ' MessageBox.Show returns a DialogResult, and 6 is DialogResult.Yes.
        If no = 6 Then
            If Not ClsPer.HasPermission(PermissionString, 581) Then
                Dim sc As New FrmConfimPasswordPIN
                sc.ShowDialog()
                If sc.P = 0 Then
                    Exit Sub
                End If
            End If

            Dim Connection As New SqlClient.SqlConnection
            Connection.ConnectionString = SqlConstring
            Connection.Open()
            Dim Command As New SqlClient.SqlCommand
            Command.Connection = Connection
            Command.CommandType = CommandType.Text
            Try
                ' Deletes by MDCodeID within MFrmValue 20, not by the MDCode shown in TxtUnitID.
                Command.CommandText = "Delete from dbo.MainData " & _
                             "  where  MDCodeID =@MDCodeID And MFrmValue=20"
                Command.Parameters.AddWithValue("@MDCodeID", TxtUnitNo.Text)
                Dim deletingRecordInt As Integer = Command.ExecuteNonQuery()
                Clsmain.SaveAllTransfer("حذف مجموعة مورد", 215, 2, TxtUnitNo.Text, 0)
                If deletingRecordInt > 0 Then
                    CLEARDATA()
                    FillCom()

                End If
            Catch ex As Exception

                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            End Try
            Command.Dispose()
            Connection.Close()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Exceptions are ignored, such as when SelectedValue is not yet usable while the list is being
    ''' filled.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Loads the first row matching MDCode within MFrmValue 20 into the fields. If no row matches,
    ''' the fields keep their previous values. The function returns Nothing, and any error is
    ''' ignored.
    ''' </summary>
    Public Function ShowBranches(ByVal ValueID As String)
        Try
            Dim Connection As New SqlClient.SqlConnection
            Connection.ConnectionString = SqlConstring
            Dim Command As New SqlClient.SqlCommand
            Command.Connection = Connection
            Connection.Open()
            Command.CommandText = "select * from MainData where MDCode =@MDCode And MFrmValue=20"
            Command.Parameters.AddWithValue("@MDCode", ValueID)
            Dim Reader As SqlClient.SqlDataReader
            Reader = Command.ExecuteReader()
            If Reader.Read Then
                TxtUnitID.Text = Reader.Item("MDCode").ToString
                TxtUnitNo.Text = Reader.Item("MDCodeID").ToString
                TxtUnitArb.Text = Reader.Item("MName").ToString
                TxtUnitEng.Text = Reader.Item("MNameEng").ToString
                TxtUnitNotes.Text = Reader.Item("MNotes").ToString
            End If
            Reader.Close()
            Connection.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Refilters the list on every keystroke: by MDCodeID when CmbSearch is at index 0, otherwise
    ''' by the current language's name column.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MDCodeID", TxtSearch.Text, "MFrmValue", 20, _
                                             LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo8("MainData", "MName", "MDCode", "MName", TxtSearch.Text, "MFrmValue", 20, _
                                                 LisBSearch)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo8("MainData", "MNameEng", "MDCode", "MNameEng", TxtSearch.Text, "MFrmValue", 20, _
                                                 LisBSearch)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Accepts only digits, Enter (13), Backspace (8) and character 0; every other key press is
    ''' suppressed.
    ''' </summary>
    Private Sub TxtUnitNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtUnitNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso _
          Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TxtUnitNo_TextChanged(sender As Object, e As EventArgs) Handles TxtUnitNo.TextChanged

    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Builds the report query from the current search. With empty search text, it covers all
    ''' MFrmValue 20 rows; otherwise it adds a prefix LIKE on the searched column. Single quotes are
    ''' doubled, so O'B becomes N'O''B%'. The report file is chosen by language, and errors are
    ''' ignored.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim StrSql As String = ""
            Dim MyDs As New DSReport


            If TxtSearch.Text = "" Then
                StrSql = "Select * from ViewMainData where MFrmValue=20"
            Else
                If CmbSearch.SelectedIndex = 0 Then
                    StrSql = "Select * from ViewMainData where MFrmValue=20 and MDCodeID  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                ElseIf CmbSearch.SelectedIndex = 1 Then
                    If currentLanguage = "ar-Sa" Then
                        StrSql = "Select * from ViewMainData where MFrmValue=20 and MName  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                    ElseIf currentLanguage = "en-Us" Then
                        StrSql = "Select * from ViewMainData where MFrmValue=20 and MNameEng  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                    End If
                End If
            End If
            Dim ReportPath As String = ""
            If currentLanguage = "ar-Sa" Then
                ReportPath = Application.StartupPath & "\GroupsProvider.rpt"
            ElseIf currentLanguage = "en-Us" Then
                ReportPath = Application.StartupPath & "\GroupsProviderEng.rpt"
            End If

            Dim ObjRep As New Reports.ClsReport
            ' The query, dataset and report path are handed to ClsReport before FrmMainReport is
            ' shown.
            ObjRep.SetvaluesForReport(StrSql, MyDs, ReportPath, "ViewMainData")
            Dim frmp As New FrmMainReport
            frmp.Show()
        Catch ex As Exception

        End Try
    End Function

    Private Sub GroupBox3_Enter(sender As Object, e As EventArgs) Handles GroupBox3.Enter

    End Sub

    ''' <summary>
    ''' Switches the keyboard layout to Arabic when the Arabic name field gets focus.
    ''' </summary>
    Private Sub TxtUnitArb_GotFocus(sender As Object, e As EventArgs) Handles TxtUnitArb.GotFocus
        Clsmain.SetKeyboardLanguage("AR")
    End Sub

    Private Sub TxtUnitEng_TextChanged(sender As Object, e As EventArgs) Handles TxtUnitArb.TextChanged

    End Sub

    ''' <summary>
    ''' Switches the keyboard layout to English when the English name field gets focus.
    ''' </summary>
    Private Sub TxtUnitEng_GotFocus(sender As Object, e As EventArgs) Handles TxtUnitEng.GotFocus
        Clsmain.SetKeyboardLanguage("EN")
    End Sub
End Class
