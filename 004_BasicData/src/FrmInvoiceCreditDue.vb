' Maintains the InvoiceCreditDue rows (a number, Arabic and English names, and a day count)
' through a browse/edit form. A list box of periods drives ShowBranches, which loads the chosen
' row into the text boxes. New and Edit switch the form into edit mode and set X, which
' BTNSAVEANDUPDATERECORD reads to choose between SAVERECORD's insert and UPDATERECORD's update
' once Validations passes. Each insert, update and delete is followed by a SaveAllTransfer call,
' and a successful change refills the list through FillCom. Button states come from BTNENABLEDTRUE
' and BtnEnableFalse, then from permission codes and the FYear flag, and function keys call the
' same procedures as the buttons.
Option Compare Text

Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Classes

Public Class FrmInvoiceCreditDue
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Mode flag shared by add, edit and save: False while a new record is being entered, True
    ''' while an existing one is edited. It starts as True.
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New ClsPermissions
    Private Sub FrmInvoiceCreditDue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Arabic keeps the designed layout; only English mirrors the controls. Because Option
        ' Compare Text makes string tests case-insensitive, "AR-SA" would also match here.
        If currentLanguage = "ar-Sa" Then
        ElseIf ModBaiscData.currentLanguage = "en-Us" Then
            flipflop()
        End If
        FillCom()
        ' Loaded before SetThisFormPermissions, which reads it. The PIN checks in edit and delete
        ' read the same string later.
        ModBaiscData.PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", ModBaiscData.BranchID)
        ' The order matters: BTNENABLEDTRUE turns New, Edit and Delete on, then permissions switch
        ' off those not granted, then the archive check switches off the data-changing buttons.
        ' Reversing these steps would re-enable buttons.
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        ' Calling the handler directly shows the record for whichever period FillCom left
        ' selected.
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Mirrors controls horizontally. Each direct child of a top-level GroupBox moves to group box
    ''' width minus (left plus width). For example, a box of width 400 with a control at Left 10 and
    ''' Width 100 gives Left 290. Controls outside group boxes, and controls nested deeper, stay
    ''' where they are.
    ''' </summary>
    Public Sub flipflop()
        Dim ctrls As Control
        For Each ctrls In Me.Controls
            If TypeOf (ctrls) Is GroupBox Then
                For Each ctrl As Control In ctrls.Controls
                    With ctrl
                        .Location = New Drawing.Point(Val(ctrls.Width - (.Left + .Width)), .Top)
                    End With
                Next
            End If
        Next
    End Sub
    Public Sub ArchiveFiles()
        ' When FYear is set, every button that changes data is disabled, leaving only browsing and
        ' exit.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    '=================== Set Form Permissions
    Private Sub SetThisFormPermissions()
        ' Codes 651, 652 and 653 gate New, Edit and Delete respectively.
        BtnNew.Enabled = ClsPer.HasPermission(ModBaiscData.PermissionString, 651)
        BtnEdit.Enabled = ClsPer.HasPermission(ModBaiscData.PermissionString, 652)
        BtnDelete.Enabled = ClsPer.HasPermission(ModBaiscData.PermissionString, 653)
    End Sub
    Public Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            ' The list shows names in the current language, with PeriodID as the value that
            ' ShowBranches later looks up.
            Clsmain.FILLCOMBOBOX4("InvoiceCreditDue", "PeriodNameArb", "PeriodID", Me.LisBSearch)
        ElseIf ModBaiscData.currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("InvoiceCreditDue", "PeriodNameEng", "PeriodID", Me.LisBSearch)
        End If
    End Sub
    Private Sub CLEARDATA()
        ' Clears TextBox and ComboBox text on the form and one level down only. Fields nested
        ' deeper keep their text.
        For Each ctrl In Me.Controls
            If TypeOf (ctrl) Is TextBox Or TypeOf (ctrl) Is ComboBox Then
                ctrl.Text = ""
            End If
            For Each c As Control In ctrl.Controls
                If TypeOf (c) Is TextBox Or TypeOf (c) Is ComboBox Then
                    With c
                        .Text = ""
                    End With
                End If
            Next
        Next
    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    Public Sub BTNADDRECORD()
        ' X must be False before saving, so that Validations runs the duplicate-number check and
        ' SAVERECORD inserts.
        X = False
        CLEARDATA()
        BtnEnableFalse()
        ' The number is proposed from MaxRecord2 on PeriodID. The user can still change it, and
        ' Validations rejects a number that already exists.
        TxtNo.Text = Clsmain.MaxRecord2("InvoiceCreditDue", "PeriodID")
        TxtNameArb.Focus()
    End Sub
    '============ Function Enable Controls false
    Public Sub EnableFalseTextBox(ByVal root As Control)
        ' Walks the tree depth-first, handling children before their parent, so every TextBox,
        ' ComboBox and Panel at any depth is disabled. EnableTrueTextBox does the same walk with
        ' Enabled set to True.
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then CType(ctrl, TextBox).Enabled = False
            If TypeOf ctrl Is ComboBox Then CType(ctrl, ComboBox).Enabled = False
            If TypeOf ctrl Is Panel Then CType(ctrl, Panel).Enabled = False
        Next
    End Sub
    '============ Function Enable Controls True
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableTrueTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then CType(ctrl, TextBox).Enabled = True
            If TypeOf ctrl Is ComboBox Then CType(ctrl, ComboBox).Enabled = True
            If TypeOf ctrl Is Panel Then CType(ctrl, Panel).Enabled = True
        Next
    End Sub
    ''' <summary>
    ''' Browse mode: the list and record buttons are on, Save and Undo are off, and all inputs are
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

    End Sub
    ''' <summary>
    ''' Edit mode: the list and Exit are locked, so the selection cannot change under an unsaved
    ''' record until Save or Undo.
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
        ' Nothing is written unless Validations returns True; X then picks insert or update.
        If Validations() = True Then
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
    Sub TestLanguege()
        ' When the other-language name is blank, it is filled from the one typed, so both name
        ' columns are saved with the same text.
        If currentLanguage = "ar-Sa" And TxtNameEng.Text.Trim = "" Then
            TxtNameEng.Text = TxtNameArb.Text
        ElseIf ModBaiscData.currentLanguage = "en-Us" And TxtNameArb.Text.Trim = "" Then
            TxtNameArb.Text = TxtNameEng.Text
        End If
    End Sub
    '========= Validation Saving
    Function Validations() As Boolean
        ' Runs first, so that the name checks and the later save see the copied name.
        TestLanguege()
        Validations = True
        ' With no number, the function ends here returning False and the other checks are skipped.
        If TxtNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtNo.Focus()
            Validations = False
        Else
            If currentLanguage = "ar-Sa" Then
                If TxtNameArb.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    Me.TxtNameArb.Focus()
                    Return False
                End If
            ElseIf currentLanguage = "en-Us" Then
                If TxtNameEng.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    Me.TxtNameEng.Focus()
                    Return False
                End If
            End If
            ' Only new records check that the number is unused: GetCount3 must return "0". An edit
            ' keeps the number of the loaded record.
            If X = False Then
                If Clsmain.GetCount3("InvoiceCreditDue", "PeriodID", TxtNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtNo.Focus()
                    Return False
                End If
            End If
            ' The name in the current language must also give "0" from GetCountNot5, which
            ' receives the current PeriodID along with the name.
            If currentLanguage = "ar-Sa" Then
                If Clsmain.GetCountNot5("InvoiceCreditDue", "PeriodNameArb", TxtNameArb.Text, "PeriodID", TxtNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtNameArb.Focus()
                    Return False
                End If
            ElseIf currentLanguage = "en-Us" Then
                If Clsmain.GetCountNot5("InvoiceCreditDue", "PeriodNameEng", TxtNameEng.Text, "PeriodID", TxtNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtNameEng.Focus()
                    Return False
                End If
            End If
        End If
    End Function
    Public Sub SAVERECORD()
        Dim Sqlconn As New SqlConnection
        Sqlconn.ConnectionString = SqlConstring
        Sqlconn.Open()
        Dim sqlcomm As New SqlCommand
        sqlcomm.Connection = Sqlconn
        sqlcomm.CommandType = CommandType.Text
        ' Opening the connection sits outside the Try, so a failed open is raised to the caller.
        ' An error from the insert itself is caught silently, and the form stays in edit mode.
        Try
            ' Parameters are added in a fixed order and then set by index 0 to 3, so both lists
            ' must stay aligned with the SQL.
            sqlcomm.CommandText = "INSERT INTO InvoiceCreditDue(PeriodID,PeriodNameArb,PeriodNameEng,DayNo)" & " VALUES (@PeriodID,@PeriodNameArb,@PeriodNameEng,@DayNo)"
            sqlcomm.Parameters.Add("@PeriodID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcomm.Parameters.Add("@PeriodNameArb", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlcomm.Parameters.Add("@PeriodNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlcomm.Parameters.Add("@DayNo", SqlDbType.Int).Direction = ParameterDirection.Input

            sqlcomm.Parameters(0).Value = TxtNo.Text
            sqlcomm.Parameters(1).Value = TxtNameArb.Text
            sqlcomm.Parameters(2).Value = TxtNameEng.Text
            ' Val reads leading digits and gives 0 for non-numeric text: "15 days" stores 15, and
            ' a blank box stores 0.
            sqlcomm.Parameters(3).Value = Val(TxtDayNo.Text)
            Dim R As Integer = sqlcomm.ExecuteNonQuery()
            ' The change is logged with action code 0 under code 226 and the record number,
            ' whatever R returned. Update uses action code 1 and delete uses 2.
            Clsmain.SaveAllTransfer("إضافة مدة إستحقاق الفواتير", 226, 0, TxtNo.Text, 0)

            ' Only a row that was actually inserted returns the form to browse mode and reloads
            ' the list with the new name.
            If R > 0 Then
                TxtNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()

            End If
        Catch ex As Exception
        End Try
        sqlcomm.Dispose()
        Sqlconn.Close()
    End Sub

    Public Sub UPDATERECORD()
        Dim Sqlconn As New SqlConnection
        Sqlconn.ConnectionString = SqlConstring
        Sqlconn.Open()

        Dim sqlcomm As New SqlCommand
        sqlcomm.Connection = Sqlconn
        sqlcomm.CommandType = CommandType.Text

        Try
            ' PeriodID is used only to find the row, so the number itself cannot be changed by an
            ' edit.
            sqlcomm.CommandText = "Update InvoiceCreditDue SET PeriodNameArb=@PeriodNameArb,PeriodNameEng=@PeriodNameEng,DayNo=@DayNo" & " Where PeriodID=@PeriodID"
            sqlcomm.Parameters.Add("@PeriodID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlcomm.Parameters.Add("@PeriodNameArb", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlcomm.Parameters.Add("@PeriodNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlcomm.Parameters.Add("@DayNo", SqlDbType.Int).Direction = ParameterDirection.Input


            sqlcomm.Parameters(0).Value = TxtNo.Text
            sqlcomm.Parameters(1).Value = TxtNameArb.Text
            sqlcomm.Parameters(2).Value = TxtNameEng.Text
            sqlcomm.Parameters(3).Value = Val(TxtDayNo.Text)
            Dim R As Integer = sqlcomm.ExecuteNonQuery()

            Clsmain.SaveAllTransfer("تعديل مدة إستحقاق الفواتير", 226, 1, TxtNo.Text, 0)
            If R > 0 Then
                TxtNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' FillCom rebuilds the list and loses the selection, so the old index is restored.
                ' If the index changes, SelectedIndexChanged fires and reloads the fields from the
                ' database.
                Dim A As Integer = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = A
            End If
        Catch ex As Exception
        End Try
        sqlcomm.Dispose()
        Sqlconn.Close()
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    Public Sub BTNUPDATERECORD()
        If TxtNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            ' Without permission 581, a PIN dialog must be confirmed; a P of 0 aborts and leaves
            ' the form in browse mode.
            If Not ClsPer.HasPermission(PermissionString, 581) Then
                Dim f As New FrmConfimPasswordPIN
                f.ShowDialog()
                If f.P = 0 Then
                    Exit Sub
                End If
            End If
            X = True
            BtnEnableFalse()
        End If
    End Sub

    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    Public Sub BTNUNDORECORD()
        ' Discards edits by reloading the selected record from the database; a new, unsaved record
        ' is simply dropped. X keeps its last value.
        BTNENABLEDTRUE()
        TxtNo.ReadOnly = True
        ShowBranches(LisBSearch.SelectedValue)
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Close()
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

        ' Enter moves focus as Tab does. Function keys mirror the buttons (F2 New, F3 Edit, F5
        ' Save, F6 Undo, F8 Delete, Escape Exit), each only when its button is enabled, so mode
        ' and permission rules still apply. No result is ever set, so the function returns False
        ' and keys continue to normal processing.
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        If keyData = (Keys.F8) Then
            If BtnDelete.Enabled = True Then
                DELETEDRECORD()
            Else

            End If
        End If
        If keyData = (Keys.F2) Then
            If BtnNew.Enabled = True Then
                BTNADDRECORD()
            Else

            End If
        End If
        If keyData = (Keys.F6) Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else

            End If
        End If
        If keyData = (Keys.F3) Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            Else

            End If
        End If
        If keyData = (Keys.F5) Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else

            End If
        End If
        If keyData = (Keys.Escape) Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else

            End If
        End If
    End Function

    Public Sub DELETEDRECORD()
        If TxtNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            Dim T As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            ' 6 is DialogResult.Yes; any other answer leaves the record untouched.
            If T = 6 Then
                If Not ClsPer.HasPermission(PermissionString, 581) Then
                    Dim f As New FrmConfimPasswordPIN
                    f.ShowDialog()
                    If f.P = 0 Then
                        Exit Sub
                    End If
                End If
                Dim sqlconn As New SqlConnection
                sqlconn.ConnectionString = SqlConstring
                sqlconn.Open()

                Dim sqlcomm As New SqlCommand
                sqlcomm.Connection = sqlconn
                sqlcomm.CommandType = CommandType.Text
                Try
                    sqlcomm.CommandText = "Delete from dbo.InvoiceCreditDue Where  PeriodID =@PeriodID"
                    sqlcomm.Parameters.AddWithValue("@PeriodID", TxtNo.Text)
                    Dim A As Integer = sqlcomm.ExecuteNonQuery()
                    ' Logged with action code 2 whatever the row count. Only when a row was
                    ' removed are the fields cleared and the list refilled.
                    Clsmain.SaveAllTransfer("حذف مدة إستحقاق الفواتير", 226, 2, TxtNo.Text, 0)


                    If A > 0 Then
                        CLEARDATA()
                        FillCom()
                    End If
                Catch ex As Exception
                    ' A failed delete shows the NotDeleteN message instead of failing silently.
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                End Try
                sqlcomm.Dispose()
                sqlconn.Close()
            Else

            End If
        End If
    End Sub
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ' Loading errors are ignored, so an empty or changing list leaves the fields as they
            ' were.
            ShowBranches(LisBSearch.SelectedValue)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loads one row by PeriodID into the four fields; if no row matches, the fields keep their
    ''' previous values. It returns no value and catches every exception, so callers get no signal
    ''' of failure.
    ''' </summary>
    Function ShowBranches(ByVal ValueID As String)
        Try
            Dim Sqlconn As New SqlConnection
            Sqlconn.ConnectionString = SqlConstring

            Dim sqlcomm As New SqlCommand
            sqlcomm.Connection = Sqlconn
            Sqlconn.Open()
            sqlcomm.CommandText = "Select * from InvoiceCreditDue Where PeriodID =@PeriodID"
            sqlcomm.Parameters.AddWithValue("@PeriodID", ValueID)
            Dim reader As SqlDataReader = sqlcomm.ExecuteReader()
            If reader.Read Then
                TxtNo.Text = reader.Item("PeriodID").ToString
                TxtNameArb.Text = reader.Item("PeriodNameArb").ToString
                TxtNameEng.Text = reader.Item("PeriodNameEng").ToString
                TxtDayNo.Text = reader.Item("DayNo").ToString

            End If
            reader.Close()
            Sqlconn.Close()
        Catch ex As Exception
        End Try
    End Function

    Private Sub TxtUnitNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtNo.KeyPress
        ' Lets through Enter (13), the null character (0), Backspace (8) and digits, and blocks
        ' all other typed keys.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TxtUnitArb_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNameArb.GotFocus
        ' Switches the input language to Arabic for the Arabic name; the English box switches it
        ' to English.
        Clsmain.SetKeyboardLanguage("AR")
    End Sub
    Private Sub TxtUnitEng_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNameEng.GotFocus
        Clsmain.SetKeyboardLanguage("EN")
    End Sub
End Class
