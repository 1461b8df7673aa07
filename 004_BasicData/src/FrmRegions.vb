' Maintains the Regions table one country at a time: the country combo filters the region list,
' and picking a region loads its code, names and key into the text boxes through ShowCountry. New
' and Edit switch the form into edit mode with BtnEnableFalse, and the flag X decides whether Save
' inserts (False) or updates (True). Save, update and delete each write a row with direct SQL and
' then log the action through Clsmain.SaveAllTransfer. BTNENABLEDTRUE returns the form to browse
' mode. Edit and delete check PermissionString, which the Shown handler loads for the logged-in
' user and branch.
Option Compare Text
Imports System.Data
Imports System.Data.SqlClient
Imports Classes
Public Class FrmRegions
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Shared helper used for combo filling, messages, keyboard switching, new codes and action
    ''' logging.
    ''' </summary>
    Private Clsmain As New ClsClasses
    ''' <summary>
    ''' Save mode flag: NEWRECORDE and UNDORECORD set it to False so BTNSAVEANDUPDATERECORD inserts,
    ''' and BTNEDITRECORD sets it to True so it updates.
    ''' </summary>
    Private X As Boolean = True
    Private xd As String
    Private ds As New DataSet()
    ''' <summary>
    ''' Set to the inserted region's code just before a successful insert closes the form, so the
    ''' value stays readable on the form object afterwards.
    ''' </summary>
    Public CIID As String = ""
    Private ClsPer As New ClsPermissions


    ''' <summary>
    ''' Option Compare Text makes these language checks case-insensitive. If the language is neither
    ''' value, the country combo stays unfilled.
    ''' </summary>
    Private Sub FrmRegions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("Country", "CConNameArb", "CountryID", CmbCounrty)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("Country", "CConNameEng", "CountryID", CmbCounrty)
        End If
        ' Must run after the country combo is filled, because FillCom filters regions by
        ' CmbCounrty.SelectedValue.
        FillCom()
        BTNENABLEDTRUE()
    End Sub
    ''' <summary>
    ''' Rebinds the region list to the rows whose CountryID equals the selected country, showing the
    ''' Arabic or English name and keeping RegionsID as the value.
    ''' </summary>
    Public Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("Regions", "RegionsNameArb", "RegionsID", "CountryID", CmbCounrty.SelectedValue, LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("Regions", "RegionsNameEng", "RegionsID", "CountryID", CmbCounrty.SelectedValue, LisBSearch)
        End If
    End Sub
    ''' <summary>
    ''' Loads one region into the text boxes. The query matches both the selected country and the
    ''' region code, so a code from another country finds no row and the boxes keep their old text.
    ''' Errors are caught and the connection is closed in Finally.
    ''' </summary>
    Public Function ShowCountry(ByVal RegionID As String)
        Dim scon As New SqlClient.SqlConnection
        scon.ConnectionString = SqlConstring
        Try
            scon.Open()
            Dim sCmd As New SqlClient.SqlCommand
            sCmd.Connection = scon
            Dim str As String = ""
            str = "select * from Regions  where CountryID = @CountryID and RegionsID=@RegionsID"
            sCmd.CommandText = str
            sCmd.Parameters.AddWithValue("@CountryID", CmbCounrty.SelectedValue)
            sCmd.Parameters.AddWithValue("@RegionsID", RegionID)
            Dim sdataR As SqlDataReader = sCmd.ExecuteReader
            If sdataR.Read = True Then
                TxtCodeCountry.Text = sdataR.Item("RegionsID").ToString
                TxtNameCountA.Text = sdataR.Item("RegionsNameArb").ToString
                TxtNameCountE.Text = sdataR.Item("RegionsNameEng").ToString
                TxtZipCode.Text = sdataR.Item("CityKey").ToString
            End If
        Catch ex As Exception
        Finally
            scon.Close()
        End Try
    End Function

    ''' <summary>
    ''' Keyboard shortcuts that mirror the toolbar buttons. Each one acts only while its button is
    ''' enabled, so they follow the same browse/edit mode as the buttons. Enter is turned into Tab
    ''' to move between fields.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        'F8
        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETERECORD()
            Else
            End If
        End If
        'F2
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                NEWRECORDE()
            Else
            End If
        End If

        'F6
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                UNDORECORD()
            Else
            End If

        End If
        'F3
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNEDITRECORD()
            Else
            End If
        End If

        'F5
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
            End If
        End If
        'Esc
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
            End If
        End If
    End Function

    ''' <summary>
    ''' Recurses into child controls first, so text boxes, combos and panels are disabled at any
    ''' nesting depth, not only direct children of root.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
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
        Next
    End Sub
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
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
        Next
    End Sub
    ''' <summary>
    ''' Browse mode. The recursive sweep also disables CmbCounrty, so the combo and the list are
    ''' re-enabled after it to keep browsing possible.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        EnableFalseTextBox(Me)
        LisBSearch.Enabled = True
        CmbCounrty.Enabled = True
    End Sub

    ''' <summary>
    ''' Edit mode. The sweep enables every box, then the list and country combo are locked so the
    ''' selected country and region cannot change while a record is open.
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

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() Then
            ' X is only set by New, Edit and Undo, so the branch taken depends on which of those
            ' ran last.
            If X = False Then
                SAVERECORD()
            ElseIf X = True Then
                UPDATERECORD()
            End If
        End If
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    Private Sub SAVERECORD()
        Dim scn As New SqlConnection
        scn.ConnectionString = SqlConstring
        scn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = scn
        cmd.CommandType = CommandType.Text
        Try
            cmd.Parameters.Clear()

            cmd.CommandText = "Insert into Regions  (RegionsID,CountryID,RegionsNameArb,RegionsNameEng,CityKey) values (@RegionsID,@CountryID,@RegionsNameArb,@RegionsNameEng,@RegionsKey)"
            ' Parameters are later filled by index (0 to 4), so their order here must match the
            ' Add calls. The code text is sent to an Int parameter.
            cmd.Parameters.Add("@RegionsID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@RegionsNameArb", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@RegionsNameEng", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@RegionsKey", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(0).Value = TxtCodeCountry.Text
            cmd.Parameters(1).Value = CmbCounrty.SelectedValue
            cmd.Parameters(2).Value = TxtNameCountA.Text
            cmd.Parameters(3).Value = TxtNameCountE.Text
            cmd.Parameters(4).Value = TxtZipCode.Text
            Dim RES As Integer = 0
            RES = cmd.ExecuteNonQuery
            ' The log call runs before RES is checked, so an insert that affects no rows is still
            ' logged. Any exception skips the rest and leaves the form in edit mode.
            Clsmain.SaveAllTransfer("إضافة منطقة", CalesType.POSRegions, 0, TxtCodeCountry.Text, 0)
            If RES > 0 Then
                CIID = TxtCodeCountry.Text
                ' Closes the form right after recording CIID. The following resets run on the
                ' closing form.
                Close()
                TxtCodeCountry.ReadOnly = True

                BTNENABLEDTRUE()
                BtnNew.Focus()
            End If
        Catch ex As Exception

        End Try

        cmd.Dispose()
        scn.Close()
    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        NEWRECORDE()
    End Sub

    ''' <summary>
    ''' Starts an insert: unlocks the code box, clears the direct-child text boxes and pre-fills the
    ''' code from Clsmain.MaxRecord2 on Regions.RegionsID. The code box stays editable but only
    ''' accepts digits.
    ''' </summary>
    Private Sub NEWRECORDE()
        X = False
        TxtCodeCountry.ReadOnly = False
        CLEARDATA()
        TxtCodeCountry.Text = Clsmain.MaxRecord2("Regions", "RegionsID")
        BtnEnableFalse()
        TxtNameCountA.Focus()
    End Sub

    Private Sub BTNEDITRECORD()
        ' Permission 581 lets the user edit directly. Otherwise a PIN dialog is shown, and the
        ' edit is abandoned when its P is 0.
        If ClsPer.HasPermission(PermissionString, 581) = False Then
            Dim FrmCP As New FrmConfimPasswordPIN
            FrmCP.ShowDialog()
            If FrmCP.P = 0 Then Exit Sub
        End If
        X = True
        BtnEnableFalse()
    End Sub
    ''' <summary>
    ''' Only the Arabic name is required. The English name, key and code are not checked here.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True
        If TxtNameCountA.Text.Trim = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
            TxtNameCountA.Focus()
            Validations = False
        Else
        End If
    End Function
    Private Sub UNDORECORD()
        BS.CancelEdit()
        ' Resets the save mode to insert and returns to browse mode.
        X = False
        BTNENABLEDTRUE()
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNEDITRECORD()
    End Sub

    Private Sub UPDATERECORD()

        Dim scn As New SqlConnection
        scn.ConnectionString = SqlConstring
        scn.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = scn
        cmd.CommandType = CommandType.Text
        Try
            cmd.Parameters.Clear()

            ' Rows are matched by RegionsID alone. CountryID is rewritten from the combo, which
            ' edit mode keeps fixed at the country the region was loaded under.
            cmd.CommandText = "update   Regions  set CountryID=@CountryID,RegionsNameArb=@RegionsNameArb,RegionsNameEng=@RegionsNameEng,CityKey=@RegionsKey  where RegionsID=@RegionsID"
            cmd.Parameters.Add("@RegionsID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@RegionsNameArb", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@RegionsNameEng", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@RegionsKey", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters(0).Value = TxtCodeCountry.Text
            cmd.Parameters(1).Value = CmbCounrty.SelectedValue
            cmd.Parameters(2).Value = TxtNameCountA.Text
            cmd.Parameters(3).Value = TxtNameCountE.Text
            cmd.Parameters(4).Value = TxtZipCode.Text
            Dim RES As Integer = 0
            RES = cmd.ExecuteNonQuery
            ' Logged with action 1, against 0 for insert and 2 for delete, under the same
            ' CalesType value.
            Clsmain.SaveAllTransfer("تعديل منطقة", CalesType.POSRegions, 1, TxtCodeCountry.Text, 0)
            If RES > 0 Then
                TxtCodeCountry.ReadOnly = True
                BTNENABLEDTRUE()
                BtnNew.Focus()
                ' Reloads the list so a changed name shows up immediately.
                FillCom()
            End If
        Catch ex As Exception
        End Try

        cmd.Dispose()
        scn.Close()
    End Sub

    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        UNDORECORD()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETERECORD()
    End Sub

    Private Sub DELETERECORD()
        If TxtCodeCountry.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
        Dim res As String
        ' MessageBox returns DialogResult values, and Yes is 6, so only a Yes answer continues.
        res = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If res = 6 Then

            ' The permission check runs after the confirmation, so a user without permission 581
            ' is asked for the PIN only after agreeing to delete.
            If ClsPer.HasPermission(PermissionString, 581) = False Then
                Dim FrmCP As New FrmConfimPasswordPIN
                FrmCP.ShowDialog()
                If FrmCP.P = 0 Then Exit Sub
            End If

            Dim scn As New SqlConnection
            scn.ConnectionString = SqlConstring
            scn.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = scn
            cmd.CommandType = CommandType.Text
            Try
                cmd.CommandText = "Delete from dbo.Regions   where  RegionsID =@RegionsID"
                cmd.Parameters.AddWithValue("@RegionsID", TxtCodeCountry.Text)
                Dim resi As Integer = 0
                resi = cmd.ExecuteNonQuery
                Clsmain.SaveAllTransfer("حذف منطقة", CalesType.POSRegions, 2, TxtCodeCountry.Text, 0)
                If resi > 0 Then
                    CLEARDATA()
                    FillCom()
                End If

            Catch ex As Exception
                ' Any failure of the delete or of the log call shows this message, and the form is
                ' left unchanged.
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            End Try
            cmd.Dispose()
            scn.Close()

        Else
        End If

    End Sub

    ''' <summary>
    ''' Walks only the form's direct children, so text boxes nested inside panels or group boxes
    ''' keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        On Error Resume Next
        Dim tx As Control
        For Each tx In Me.Controls
            If TypeOf tx Is TextBox Then
                tx.Text = ""
            End If
        Next
    End Sub

    Private Sub TxtCodeCountry_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TxtCodeCountry.KeyPress
        ' Accepts only Enter (13), Backspace (8) and characters that IsNumeric accepts, which
        ' keeps the code box numeric.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Errors from loading the selection are ignored, so a rebind by FillCom cannot interrupt the
    ''' user.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowCountry(LisBSearch.SelectedValue)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbCounrty_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCounrty.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user's choice, not when code sets the selection, so
    ''' the list is refreshed only by deliberate country changes and by the explicit call in Load.
    ''' </summary>
    Private Sub CmbCounrty_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbCounrty.SelectionChangeCommitted
        FillCom()
    End Sub

    ''' <summary>
    ''' Switches the input language to Arabic for the Arabic name and to English for the English
    ''' name below.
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

    Private Sub FrmRegions_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Loads the permission string for the logged-in user and branch before any edit or delete
        ' can check it, then shows the region selected after Load filled the list.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        ShowCountry(LisBSearch.SelectedValue)
    End Sub
End Class
