' Maintains the Currency table through a Windows form: the search list LisBSearch picks a currency
' ID, ShowBranches reads that row into the text boxes, and New, Edit, Save, Undo and Delete move
' the form between a view mode (BTNENABLEDTRUE) and an edit mode (BtnEnableFalse). The field X
' holds the mode chosen by New (False) or Edit (True) until Save, where Validations runs and then
' SAVERECORD inserts or UPDATERECORD updates. Each write opens its own SqlConnection from
' SqlConstring, logs through SaveAllTransfer and refills the list with FillCom. Button states at
' load come, in order, from the view-mode reset, the user's permission string and the FYear flag.
' Option Compare Text makes every string = in the file case-insensitive, so the language tests
' also match casings such as "AR-SA".
Option Compare Text
Imports System.Data.SqlClient

Public Class FrmCurrency
    ''' <summary>
    ''' Shared helper instance used for messages, counts, next-ID generation, list filling and
    ''' SaveAllTransfer logging throughout the form.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Mode flag read by Save and Validations: BTNADDRECORD sets it False, so Save inserts and the
    ''' ID must be unused; BTNUPDATERECORD sets it True, so Save updates. Undo and a successful save
    ''' do not reset it, so it keeps the last mode chosen.
    ''' </summary>
    Dim X As Boolean = True
    ''' <summary>
    ''' Checks numbered permissions against the global PermissionString loaded in FrmCurrency_Load.
    ''' </summary>
    Dim ClsPer As New Classes.ClsPermissions

    ''' <summary>
    ''' The steps run in a fixed order: mirror the layout, fill the list, read the permission
    ''' string, set view-mode buttons, narrow them by permission and by FYear, then load the
    ''' selected record. Calling SetThisFormPermissions or ArchiveFiles before BTNENABLEDTRUE would
    ''' let it re-enable the buttons they turn off.
    ''' </summary>
    Private Sub FrmCurrency_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Arabic branch is empty, so the designer layout is kept; only en-Us mirrors it. Any
        ' other language leaves the layout unchanged and, in FillCom, the list unfilled.
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            flipflop()
        End If
        FillCom()
        ' Must be set before SetThisFormPermissions and the Edit and Delete permission checks,
        ' which all read it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        ' Calling the handler directly shows whatever the list selected while being filled;
        ' exceptions are caught inside the handler.
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Mirrors the layout by moving every direct child of each GroupBox to the same distance from
    ''' the opposite edge: new Left = box width − (Left + Width). In a 400-wide box, a control at
    ''' Left 20 and Width 100 moves to 280. Controls placed directly on the form, or nested deeper
    ''' inside a GroupBox, keep their positions, and a second call restores the original layout.
    ''' </summary>
    Public Sub flipflop()
        Dim xcon As Control
        For Each xcon In Me.Controls
            If TypeOf (xcon) Is GroupBox Then
                For Each cont As Control In xcon.Controls
                    With cont
                        .Location = New Point(Val(xcon.Width - (cont.Left + cont.Width)), cont.Top)
                    End With
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' When the global FYear is True every editing button is disabled, leaving browsing and Exit;
    ''' when False nothing changes, so this call only narrows what earlier calls enabled.
    ''' </summary>
    Public Sub ArchiveFiles()
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        Else
        End If
    End Sub
    ''' <summary>
    ''' Sets New, Edit and Delete from permissions 350, 351 and 352, overriding the True values
    ''' BTNENABLEDTRUE gave them. ShowBranches later sets BtnDelete again from the loaded record.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 350)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 351)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 352)
    End Sub

    ''' <summary>
    ''' Refills LisBSearch from Currency, passing the name column for the UI language and
    ''' CurrencyID, which ShowBranches later receives through SelectedValue.
    ''' </summary>
    Public Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("Currency", "CurrencyName", "CurrencyID", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("Currency", "CurrencyNameEng", "CurrencyID", LisBSearch)
        End If
    End Sub

    ''' <summary>
    ''' Blanks every TextBox and ComboBox on the form and those one container level below it, such
    ''' as inside a GroupBox; controls nested deeper keep their text. Only the ComboBox text is
    ''' cleared, not its items.
    ''' </summary>
    Private Sub CLEARDATA()


        For Each ctrl In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
            For Each ctl2 As Control In ctrl.Controls
                If TypeOf ctl2 Is TextBox Or TypeOf ctl2 Is ComboBox Then
                    With ctl2
                        .Text = ""
                    End With
                End If
            Next

        Next

    End Sub


    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    ''' <summary>
    ''' Enters insert mode. The proposed ID comes from MaxRecord2 on Currency.CurrencyID. The type
    ''' combo is set to index 1, and BtnEnableFalse keeps CmbCurrType disabled, so a new currency is
    ''' saved with LocalOrForiegn 1.
    ''' </summary>
    Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtCurNo.Text = Clsmain.MaxRecord2("Currency", "CurrencyID")
        CmbCurrType.SelectedIndex = 1
        TxtCurrNameArb.Focus()
    End Sub
    ''' <summary>
    ''' Walks the whole control tree depth-first, disabling nested controls before their parent, for
    ''' TextBox, ComboBox and Panel only; buttons and other types keep their state. A disabled Panel
    ''' also blocks input to everything inside it.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)

        For Each ctr As Control In root.Controls
            EnableFalseTextBox(ctr)
            If TypeOf ctr Is TextBox Then
                DirectCast(ctr, TextBox).Enabled = False
            End If
            If TypeOf ctr Is ComboBox Then
                DirectCast(ctr, ComboBox).Enabled = False
            End If
            If TypeOf ctr Is Panel Then
                DirectCast(ctr, Panel).Enabled = False
            End If
        Next

    End Sub
    ''' <summary>
    ''' Counterpart of EnableFalseTextBox: re-enables every TextBox, ComboBox and Panel at any
    ''' depth, so a control that must stay disabled has to be turned off again afterwards, as
    ''' BtnEnableFalse does for CmbCurrType.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)

        For Each ctr As Control In root.Controls
            EnableTrueTextBox(ctr)
            If TypeOf ctr Is TextBox Then
                DirectCast(ctr, TextBox).Enabled = True
            End If
            If TypeOf ctr Is ComboBox Then
                DirectCast(ctr, ComboBox).Enabled = True
            End If
            If TypeOf ctr Is Panel Then
                DirectCast(ctr, Panel).Enabled = True
            End If
        Next

    End Sub
    ''' <summary>
    ''' View mode: inputs are locked and only New, Edit, Delete, Exit and the search list stay
    ''' usable. LisBSearch and CmbCurrType are set after the recursive pass so these settings take
    ''' precedence over it.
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
        CmbCurrType.Enabled = False

    End Sub
    ''' <summary>
    ''' Edit mode: only Save and Undo work. The search list and Exit are locked, so the user cannot
    ''' switch records or close the form mid-edit, and CmbCurrType stays disabled after the
    ''' recursive enable.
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
        CmbCurrType.Enabled = False
    End Sub
    ''' <summary>
    ''' Nothing is written if Validations fails; otherwise X picks insert (False) or update (True).
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = False Then
        Else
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
    ''' <summary>
    ''' Copies the UI-language name into the other name box when that box is blank or whitespace, so
    ''' both name columns get a value. For example, in ar-Sa with an Arabic name typed and the
    ''' English box empty, the English box receives the same text. The copy stays in the boxes even
    ''' if validation then fails.
    ''' </summary>
    Public Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtCurrNameEng.Text.Trim = "" Then
            TxtCurrNameEng.Text = TxtCurrNameArb.Text
        ElseIf currentLanguage = "en-Us" And TxtCurrNameArb.Text.Trim = "" Then
            TxtCurrNameArb.Text = TxtCurrNameEng.Text
        End If
    End Sub
    ''' <summary>
    ''' Stops at the first failing check, in this order: ID present, UI-language name present, rate
    ''' above zero, an ID count of "0" from GetCount3 in insert mode, then a name count of "0" from
    ''' GetCount5 on MainData. The rate check focuses its box without a message. Val reads the
    ''' leading number, so "2.5%" gives 2.5 and passes, while "" or "." gives 0 and fails.
    ''' </summary>
    Public Function Validations() As Boolean

        ' Runs before the name checks, so a blank name in the other language never fails
        ' validation.
        TestLanguege()
        Dim R As Boolean = True
        If TxtCurNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtCurNo.Focus()
            R = False
        Else
            If currentLanguage = "ar-Sa" Then
                If TxtCurrNameArb.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtCurrNameArb.Focus()
                    R = False
                    Return R
                End If
            ElseIf currentLanguage = "en-Us" Then
                If TxtCurrNameEng.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtCurrNameEng.Focus()
                    R = False
                    Return R
                End If
            End If
            If Val(TxtTransferPrice.Text) <= 0.0 Then
                TxtTransferPrice.Focus()
                R = False
            Else
                If X = False Then
                    ' Only in insert mode: the typed ID must not already exist. An edit keeps its
                    ' own ID and skips this check.
                    If Clsmain.GetCount3("Currency", "CurrencyID", TxtCurNo.Text) = "0" Then

                    Else
                        MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                        TxtCurNo.Focus()
                        R = False
                        Return R
                    End If
                End If 'If X = False Then
                If currentLanguage = "ar-Sa" Then
                    ' The name is checked in MainData together with this currency's ID; any count
                    ' other than "0" rejects it.
                    If Clsmain.GetCount5("MainData", "MName", TxtCurrNameArb.Text, "CurrencyID", TxtCurNo.Text) = "0" Then
                    Else
                        MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                        TxtCurrNameArb.Focus()
                        R = False
                    End If
                ElseIf currentLanguage = "en-Us" Then
                    If Clsmain.GetCount5("MainData", "MNameEng", TxtCurrNameEng.Text, "CurrencyID", TxtCurNo.Text) = "0" Then
                    Else
                        MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                        TxtCurrNameEng.Focus()
                        R = False
                    End If
                End If
            End If
        End If

        Return R
    End Function
    ''' <summary>
    ''' Inserts one Currency row from the boxes. The connection opens outside the Try, so a
    ''' connection error reaches the caller. Any exception inside the Try is caught without a
    ''' message, and because BTNENABLEDTRUE is then skipped, the form stays in edit mode.
    ''' </summary>
    Public Sub SAVERECORD()


        Dim con As New SqlConnection
        con.ConnectionString = SqlConstring
        con.Open()

        Dim Cmd As New SqlCommand
        Cmd.Connection = con
        Cmd.CommandType = CommandType.Text

        Try
            Cmd.CommandText = "Insert into Currency ([CurrencyID],[CurrencyName],[CurrencyCode],[CurrencyPart],[TransferRateGeneral],[LocalOrForiegn],[CurrencyNameEng],[CurrencyPartEng],[CurrencyCodeEng]) VALUES (@CurrencyID,@CurrencyName,@CurrencyCode,@CurrencyPart,@TransferRateGeneral,@LocalOrForiegn,@CurrencyNameEng,@CurrencyPartEng,@CurrencyCodeEng)"
            Cmd.Parameters.Add("@CurrencyID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CurrencyName", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CurrencyCode", SqlDbType.NVarChar, 30).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CurrencyPart", SqlDbType.NVarChar, 10).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@TransferRateGeneral", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@LocalOrForiegn", SqlDbType.Int).Direction = ParameterDirection.Input

            Cmd.Parameters.Add("@CurrencyNameEng", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CurrencyPartEng", SqlDbType.NVarChar, 10).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CurrencyCodeEng", SqlDbType.NVarChar, 30).Direction = ParameterDirection.Input

            ' Values are assigned by position, so they must follow the order of the Add calls
            ' above. The provider converts the ID text to Int when the command runs.
            Cmd.Parameters(0).Value = TxtCurNo.Text
            Cmd.Parameters(1).Value = TxtCurrNameArb.Text
            Cmd.Parameters(2).Value = TxtCurrCodeArb.Text
            Cmd.Parameters(3).Value = TxtCurrPartArb.Text
            ' Rounded to four decimals, the scale of the Money type: 1.23456 becomes 1.2346.
            Cmd.Parameters(4).Value = Math.Round(Val(TxtTransferPrice.Text), 4)
            ' The type is stored as the combo position (0 for the first entry, 1 for the second),
            ' and ShowBranches reads it back the same way.
            Cmd.Parameters(5).Value = CmbCurrType.SelectedIndex
            Cmd.Parameters(6).Value = TxtCurrNameEng.Text
            Cmd.Parameters(7).Value = TxtCurrPartEng.Text
            Cmd.Parameters(8).Value = TxtCurrCodeEng.Text


            Dim iNo As Integer
            iNo = Cmd.ExecuteNonQuery()
            ' The log call runs whenever ExecuteNonQuery returns, even if no row was inserted.
            Clsmain.SaveAllTransfer("إضافة عملة", 61, 0, TxtCurNo.Text, 0)
            ' The form returns to view mode and reloads the list, showing the new currency, only
            ' when a row was written.
            If iNo > 0 Then
                TxtCurNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
            End If
        Catch ex As Exception
        End Try
        Cmd.Dispose()
        con.Close()
    End Sub
    ''' <summary>
    ''' Same parameters and error handling as SAVERECORD, but updates the row whose CurrencyID
    ''' matches the ID box, which BTNUPDATERECORD made read-only so the key cannot change during the
    ''' edit. If no row matches, nothing is written and the form stays in edit mode.
    ''' </summary>
    Public Sub UPDATERECORD()


        Dim con As New SqlConnection
        con.ConnectionString = SqlConstring
        con.Open()

        Dim Cmd As New SqlCommand
        Cmd.Connection = con
        Cmd.CommandType = CommandType.Text

        Try
            Cmd.CommandText = "update  Currency  set  CurrencyName=@CurrencyName,CurrencyCode=@CurrencyCode,CurrencyPart=@CurrencyPart,TransferRateGeneral=@TransferRateGeneral,LocalOrForiegn=@LocalOrForiegn,CurrencyNameEng=@CurrencyNameEng,CurrencyPartEng=@CurrencyPartEng,CurrencyCodeEng=@CurrencyCodeEng where CurrencyID=@CurrencyID"
            Cmd.Parameters.Add("@CurrencyID", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CurrencyName", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CurrencyCode", SqlDbType.NVarChar, 30).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CurrencyPart", SqlDbType.NVarChar, 10).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@TransferRateGeneral", SqlDbType.Money).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@LocalOrForiegn", SqlDbType.Int).Direction = ParameterDirection.Input

            Cmd.Parameters.Add("@CurrencyNameEng", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CurrencyPartEng", SqlDbType.NVarChar, 10).Direction = ParameterDirection.Input
            Cmd.Parameters.Add("@CurrencyCodeEng", SqlDbType.NVarChar, 30).Direction = ParameterDirection.Input


            Cmd.Parameters(0).Value = TxtCurNo.Text
            Cmd.Parameters(1).Value = TxtCurrNameArb.Text
            Cmd.Parameters(2).Value = TxtCurrCodeArb.Text
            Cmd.Parameters(3).Value = TxtCurrPartArb.Text
            Cmd.Parameters(4).Value = Math.Round(Val(TxtTransferPrice.Text), 4)
            Cmd.Parameters(5).Value = CmbCurrType.SelectedIndex
            Cmd.Parameters(6).Value = TxtCurrNameEng.Text
            Cmd.Parameters(7).Value = TxtCurrPartEng.Text
            Cmd.Parameters(8).Value = TxtCurrCodeEng.Text

            Dim iNo As Integer
            iNo = Cmd.ExecuteNonQuery()

            Clsmain.SaveAllTransfer("تعديل عملة", 61, 1, TxtCurNo.Text, 0)

            If iNo > 0 Then
                TxtCurNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' After FillCom rebuilds the list, the selection is restored by position, not by
                ' ID.
                Dim VID As Integer
                VID = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = VID
            End If
        Catch ex As Exception
        End Try
        Cmd.Dispose()
        con.Close()

    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Requires a loaded ID. Without permission 581 the PIN dialog must be passed; if its P is 0
    ''' when it closes, the edit is cancelled and the form stays in view mode.
    ''' </summary>
    Sub BTNUPDATERECORD()
        If TxtCurNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            If ClsPer.HasPermission(PermissionString, 581) = False Then
                Dim F As New Classes.FrmConfimPasswordPIN
                F.ShowDialog()
                If F.P = 0 Then
                    Exit Sub
                End If
            End If
            X = True
            BtnEnableFalse()
            TxtCurNo.ReadOnly = True
        End If
    End Sub
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Discards edits by returning to view mode and re-reading the selected currency from the
    ''' database; X keeps its value.
    ''' </summary>
    Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtCurNo.ReadOnly = True
        ShowBranches(LisBSearch.SelectedValue)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click

        DELETEDRECORD()

    End Sub
    ''' <summary>
    ''' The keys mirror the buttons: F2 New, F3 Edit, F5 Save, F6 Undo, F8 Delete, Escape Exit, each
    ''' only while its button is enabled, so they follow the same permission and mode rules. Enter
    ''' is sent on as Tab to move between fields. With no Return the function yields False, so each
    ''' key still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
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
    ''' <summary>
    ''' Asks for confirmation before the permission or PIN check, then deletes by the ID in the box.
    ''' Unlike save and update, a failure inside the Try shows the NotDeleteN message. The log entry
    ''' is written whenever the command returns; only a deleted row clears the boxes and refreshes
    ''' the list.
    ''' </summary>
    Public Sub DELETEDRECORD()
        If TxtCurNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            Dim VMsg As String
            VMsg = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If VMsg = vbYes Then
                If ClsPer.HasPermission(PermissionString, 581) = False Then
                    Dim F As New Classes.FrmConfimPasswordPIN
                    F.ShowDialog()
                    If F.P = 0 Then
                        Exit Sub
                    End If
                End If
                Dim con As New SqlConnection
                con.ConnectionString = SqlConstring
                con.Open()

                Dim Cmd As New SqlCommand
                Cmd.Connection = con
                Cmd.CommandType = CommandType.Text

                Try
                    Cmd.CommandText = "Delete From Currency  where  CurrencyID =@CurrencyID"
                    Cmd.Parameters.Add("@CurrencyID", SqlDbType.Int).Value = TxtCurNo.Text
                    Dim iNo As Integer
                    iNo = Cmd.ExecuteNonQuery()
                    Clsmain.SaveAllTransfer("حذف عملة", 61, 2, TxtCurNo.Text, 0)
                    If iNo > 0 Then
                        CLEARDATA()
                        FillCom()
                    End If
                Catch ex As Exception
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))

                End Try
                Cmd.Dispose()
                con.Close()
            Else
            End If

        End If

    End Sub

    ''' <summary>
    ''' Loads the selected currency whenever the selection changes; exceptions from ShowBranches are
    ''' caught and ignored.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(LisBSearch.SelectedValue)
        Catch s As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads one Currency row by ID into the boxes; if no row matches, the boxes keep their text.
    ''' Callers ignore the return value. Any exception is caught, which can leave the boxes
    ''' unchanged or only partly filled.
    ''' </summary>
    Function ShowBranches(ByVal ValueID As String)

        Try


            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            Dim Cmd As New SqlCommand
            Cmd.Connection = con
            con.Open()
            Cmd.CommandText = "select * from Currency where CurrencyID =@CurrencyID"
            Cmd.Parameters.Add("@CurrencyID", SqlDbType.Int).Value = ValueID

            Dim reader As SqlDataReader = Cmd.ExecuteReader()

            If reader.Read() Then

                TxtCurNo.Text = reader("CurrencyID").ToString()
                TxtCurrNameArb.Text = reader("CurrencyName").ToString()
                TxtCurrNameEng.Text = reader("CurrencyNameEng").ToString()
                ' LocalOrForiegn holds the combo position written by save; its text is converted
                ' to an Integer for SelectedIndex.
                CmbCurrType.SelectedIndex = reader("LocalOrForiegn").ToString()
                TxtTransferPrice.Text = Math.Round(Val(reader("TransferRateGeneral").ToString()), 4)
                TxtCurrPartArb.Text = reader("CurrencyPart").ToString()
                TxtCurrPartEng.Text = reader("CurrencyPartEng").ToString()
                TxtCurrCodeArb.Text = reader("CurrencyCode").ToString()
                TxtCurrCodeEng.Text = reader("CurrencyCodeEng").ToString()
                ' A currency with LocalOrForiegn 0 cannot be deleted from this form, and any other
                ' value enables Delete. This overrides the value SetThisFormPermissions gave
                ' BtnDelete.
                If reader("LocalOrForiegn").ToString() = 0 Then
                    BtnDelete.Enabled = False
                Else
                    BtnDelete.Enabled = True
                End If

            End If

            reader.Close()
            con.Close()
        Catch ss As Exception
        End Try


    End Function


    ''' <summary>
    ''' The ID box accepts only digits, Enter (13), Backspace (8) and character 0; any other typed
    ''' key is discarded.
    ''' </summary>
    Private Sub TxtUnitNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCurNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso _
    Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The rate box accepts digits, ".", Backspace and "%". More than one "." can be typed, and Val
    ''' then stops at the second one, so "1.2.3" is saved as 1.2.
    ''' </summary>
    Private Sub TxtAccountNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTransferPrice.KeyPress

        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        Else
            If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
                Exit Sub
            ElseIf Asc(e.KeyChar) = 37 Then ' % symbol
                Exit Sub
            End If
            e.Handled = True
        End If

    End Sub

    Private Sub TxtTransferPrice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTransferPrice.TextChanged

    End Sub

    ''' <summary>
    ''' Each name, part and code box switches the keyboard layout on focus: Arabic for the Arb
    ''' boxes, English for the Eng boxes.
    ''' </summary>
    Private Sub TxtCurrNameArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCurrNameArb.GotFocus
        Clsmain.SetKeyboardLanguage("AR")
    End Sub

    Private Sub TxtCurrName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCurrNameArb.TextChanged

    End Sub

    Private Sub TxtCurrNameEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCurrNameEng.GotFocus
        Clsmain.SetKeyboardLanguage("EN")
    End Sub

    Private Sub TxtCurrNameEng_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCurrNameEng.TextChanged

    End Sub

    Private Sub TxtCurrPartArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCurrPartArb.GotFocus
        Clsmain.SetKeyboardLanguage("AR")
    End Sub

    Private Sub TxtCurrPartArb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCurrPartArb.TextChanged

    End Sub

    Private Sub TxtCurrPartEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCurrPartEng.GotFocus
        Clsmain.SetKeyboardLanguage("EN")
    End Sub

    Private Sub TxtCurrPartEng_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCurrPartEng.TextChanged

    End Sub

    ''' <summary>
    ''' The code boxes follow the same focus rule as the name and part boxes.
    ''' </summary>
    Private Sub TxtCurrCodeArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCurrCodeArb.GotFocus
        Clsmain.SetKeyboardLanguage("AR")
    End Sub

    Private Sub TxtCurrCodeArb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCurrCodeArb.TextChanged

    End Sub

    Private Sub TxtCurrCodeEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCurrCodeEng.GotFocus
        Clsmain.SetKeyboardLanguage("EN")
    End Sub

    Private Sub TxtCurrCodeEng_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCurrCodeEng.TextChanged

    End Sub
End Class
