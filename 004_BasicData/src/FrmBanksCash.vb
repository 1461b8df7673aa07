' Maintains the records in MainData that have MFrmValue 0 for the current branch, each tied to an
' account in TreeAccount and to a grid of commission rows stored in ComissionBank. Picking an
' entry in LisBSearch calls ShowBranches, which fills the fields and then FillComissionBank to
' rebuild the grid. New and Edit set X and switch the form into edit mode through BtnEnableFalse.
' Save runs Validations, which can also create or rename the linked account, and then SAVERECORD
' or UPDATERECORD. After a successful write, SAVERECORDCOMSS replaces the commission rows and
' BTNENABLEDTRUE returns the form to browse mode.
Option Compare Text
Imports System.Data.SqlClient
Imports Reports
Public Class FrmBanksCash
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' X is False while a new record is being added and True otherwise, including during an edit;
    ''' BTNSAVEANDUPDATERECORD and Validations branch on it.
    ''' </summary>
    Dim X As Boolean = True
    ''' <summary>
    ''' Shared table bound to DGVINVOICE. FillComissionBank clears and refills it for each record,
    ''' so the grid always shows one record's rows.
    ''' </summary>
    Dim Tb As New DataTable
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder


    ''' <summary>
    ''' The order matters because each step overrides the Enabled state left by the one before it.
    ''' BTNENABLEDTRUE turns every button on, SetThisFormPermissions then turns some off, and
    ''' ArchiveFiles turns off the editing buttons last.
    ''' </summary>
    Private Sub FrmBanksCash_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If currentLanguage = "ar-Sa" Then

        ElseIf currentLanguage = "en-Us" Then
            ' Mirrors control positions for the left-to-right layout; the Arabic branch keeps the
            ' designed layout.
            flipflop()
        End If

        ' Index 1 makes TxtSearch_TextChanged search by name rather than by MDCodeID.
        CmbSearch.SelectedIndex = 1
        FillCom()
        ' PermissionString must be loaded before SetThisFormPermissions and the 581 checks in edit
        ' and delete read it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        ' Calling the handler directly shows the record already selected in the freshly filled
        ' list, without waiting for the user to pick one.
        LisBSearch_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Builds one grid row for each MainDataDefault entry with MDDFrmValue 10, numbered by SR.
    ''' Comiss, ToAmount and PerTax are looked up in ComissionBank for the current TxtCashID and
    ''' branch, and each falls back to 0. For example, with two entries and a stored row only for
    ''' the first (Comiss 2.5), the grid shows 2.5 and 0. A brand-new record therefore lists every
    ''' entry with zeros.
    ''' </summary>
    Function FillComissionBank()
        Dim TypeEng As String = ""
        Try

            If currentLanguage = "ar-Sa" Then
                TypeEng = " MDDName"
            ElseIf currentLanguage = "en-Us" Then
                TypeEng = " MDDNameEng"
            End If
            ' The name column is always aliased MDDName, so the grid's column names stay the same
            ' in both languages.
            Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(ORDER BY MDDValueNo) as SR,MDDValueNo," & TypeEng & " as MDDName, isnull((Select Comiss from ComissionBank where TypeCash=MainDataDefault.MDDValueNo and FundID =@FundID and BranchID=@BranchID),0) as Comiss,isnull((Select ToAmount from ComissionBank where TypeCash=MainDataDefault.MDDValueNo and FundID =@FundID and BranchID=@BranchID),0) as ToAmount,isnull((Select PerTax from ComissionBank where TypeCash=MainDataDefault.MDDValueNo and FundID =@FundID and BranchID=@BranchID),0) as PerTax from MainDataDefault where MDDFrmValue=10", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@FundID", Me.TxtCashID.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            cmd = New SqlCommandBuilder(Ad)
            ' Fill appends rows to Tb, so clearing first stops the previous record's rows from
            ' piling up.
            Tb.Clear()
            Ad.Fill(Tb)
            DGVINVOICE.DataSource = Tb
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Mirrors each direct child of every GroupBox that sits directly on the form horizontally: the
    ''' new Left is the box width minus the child's right edge. Example: in a 500-wide box, a child
    ''' at Left 20 with Width 100 moves to 500 - 120 = 380.
    ''' </summary>
    Sub flipflop()
        Dim flufl As Control
        Dim ctl As Control

        For Each ctl In Me.Controls
            If TypeOf ctl Is GroupBox Then
                For Each flufl In ctl.Controls
                    With flufl
                        .Location = New Point(Val(ctl.Width - (flufl.Left + flufl.Width)), flufl.Top)
                    End With
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' When FYear is set, every button that can change data is disabled; Print, Exit and browsing
    ''' stay available.
    ''' </summary>
    Sub ArchiveFiles()
        If FYear Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only New, Edit, Delete and Print are gated here. Save and Undo keep whatever state the
    ''' edit/browse toggles give them.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 129)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 130)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 131)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 132)
    End Sub
    ''' <summary>
    ''' Refills LisBSearch from MainData, using the name column that matches the current language.
    ''' </summary>
    Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX8("MainData", "MName", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MDCode", "MFrmValue", "0", "MBranchID", BranchID, LisBSearch)
        End If
    End Sub
    ''' <summary>
    ''' Clears TextBox and ComboBox text on the form itself and one level down, inside each
    ''' form-level control. Controls nested deeper are not reached.
    ''' </summary>
    Private Sub CLEARDATA()
        Dim ctrl As Object
        Dim ctr As Control
        For Each ctrl In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
            ' Cast to Object makes the Controls access late-bound, so it is resolved at run time
            ' for whatever control is being visited.
            For Each ctr In DirectCast(ctrl, Object).Controls
                If TypeOf ctr Is TextBox Or TypeOf ctr Is ComboBox Then
                    With ctr
                        .Text = ""
                    End With
                End If
            Next
        Next ctrl
    End Sub


    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    ''' <summary>
    ''' Starts add mode. It clears the fields, unlocks them, and proposes a new MDCode and MDCodeID
    ''' for the branch plus the next free account number.
    ''' </summary>
    Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TxtCashID.Text = Clsmain.MaxRecord2("MainData", "MDCode")
        TxtCashNo.Text = Clsmain.MaxRecord6("MainData", "MDCodeID", "MFrmValue", 0, "MBranchID", BranchID)

        ' A 0 here means no parent account could be found. TxtAccountNo then stays blank from
        ' CLEARDATA, and Validations rejects the save until an account is browsed.
        If Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 MAccID as Max from MainData where MFrmValue =0 )") = 0 Then

        Else
            ' The next account number is the highest AccID under the same MainAccountNo as the
            ' first existing record's account, plus one; for example, a maximum of 12 gives 13.
            TxtAccountNo.Text = Clsmain.MaxAccount("Select Max(AccID) As Max  from TreeAccount where MainAccountNo=(Select MainAccountNo from TreeAccount where AccID=(select TOP 1 MAccID as Max from MainData where MFrmValue =0))") + 1
        End If
        CmbPayments.SelectedIndex = 0
        TxtCashArb.Focus()
        ' Loads the grid for the new TxtCashID. That ID has no ComissionBank rows yet, so every
        ' value shows 0.
        FillComissionBank()
    End Sub
    ''' <summary>
    ''' Recursive, depth-first: it disables every TextBox, ComboBox and Panel at any depth.
    ''' TxtSearch and CmbSearch are re-enabled after each level, so searching stays possible in
    ''' browse mode.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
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
    ''' Mirror of EnableFalseTextBox that enables the same control types at every depth.
    ''' </summary>
    Sub EnableTrueTextBox(ByVal root As Control)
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
    ''' Browse mode: the fields are locked, the list can be used, and Save, Undo and Browse are off.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False

        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True


        EnableFalseTextBox(Me)
        LisBSearch.Enabled = True
        TxtSearch.Enabled = True
        BtnBrowse.Enabled = False
        ' PaymentCard reads BtnSave.Enabled, so it must run after the button states above are set.
        PaymentCard()

    End Sub

    ''' <summary>
    ''' Edit mode, shared by add and edit: Save and Undo are on, the other actions and the record
    ''' list are off, and the fields are unlocked.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True

        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False

        BtnPrint.Enabled = False

        EnableTrueTextBox(Me)
        LisBSearch.Enabled = False
        TxtSearch.Enabled = True
        BtnBrowse.Enabled = True
        PaymentCard()
    End Sub

    ''' <summary>
    ''' Validations can already write the linked account before either SAVERECORD or UPDATERECORD
    ''' runs.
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
    ''' Copies the name typed in the UI language into the other language's box when that box is
    ''' blank, so both name columns get a value on save.
    ''' </summary>
    Sub TestLanguege()
        If currentLanguage = "ar-Sa" And TxtCashEng.Text.Trim = "" Then
            TxtCashEng.Text = TxtCashArb.Text
        ElseIf currentLanguage = "en-Us" And TxtCashArb.Text.Trim = "" Then
            TxtCashArb.Text = TxtCashEng.Text
        End If
    End Sub

    ''' <summary>
    ''' Runs its checks in order and stops at the first failure, showing a message and focusing the
    ''' offending box. The last block also creates the account when adding, or renames it when
    ''' editing.
    ''' </summary>
    Function Validations() As Boolean
        TestLanguege()
        Validations = True
        If TxtCashNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtCashNo.Focus()
            ' No Exit Function is needed here because every remaining check sits in the Else
            ' branch.
            Validations = False
        Else
            If currentLanguage = "ar-Sa" Then
                If TxtCashArb.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtCashArb.Focus()
                    Validations = False
                    Exit Function
                End If

            ElseIf currentLanguage = "en-Us" Then
                If TxtCashEng.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtCashEng.Focus()
                    Validations = False
                    Exit Function
                End If
            End If

            If TxtAccountNo.Text = "" Or TxtAccountNo.Text = "0" Then
                MessageBox.Show(Clsmain.GetMsg("TxtAccountNoN"), Clsmain.GetMsg("HeaderRepN"))
                TxtAccountNo.Focus()
                Validations = False


            Else
                If X = False Then
                    ' Only a new record is checked for a duplicate MDCodeID in the branch; an edit
                    ' keeps its number.
                    If Clsmain.GetCount7("MainData", "MDCodeID", TxtCashNo.Text, "MFrmValue", "0", "MBranchID", BranchID) = "0" Then
                    Else
                        MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                        TxtCashNo.Focus()
                        Validations = False
                        Exit Function
                    End If
                End If
                If currentLanguage = "ar-Sa" Then
                    ' Any count other than "0" from GetCountNot9 rejects the name as already used.
                    If Clsmain.GetCountNot9("MainData", "MName", TxtCashArb.Text, "MBranchID", BranchID, "MFrmValue", "0", "MDCodeID", TxtCashNo.Text) = "0" Then
                    Else
                        MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                        TxtCashArb.Focus()
                        Validations = False
                        Exit Function
                    End If
                ElseIf currentLanguage = "en-Us" Then
                    If Clsmain.GetCountNot9("MainData", "MNameEng", TxtCashEng.Text, "MBranchID", BranchID, "MFrmValue", "0", "MDCodeID", TxtCashNo.Text) = "0" Then
                    Else
                        MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                        TxtCashEng.Focus()
                        Validations = False
                        Exit Function
                    End If
                End If

                If TxtAccountNo.Text <> "" Then
                    If TxtAccountNo.Text <> "0" Then
                        ' Same count for the account number; a non-zero result stops the save.
                        If Clsmain.GetCountNot9("MainData", "MAccID", TxtAccountNo.Text, "MBranchID", BranchID, "MFrmValue", "0", "MDCodeID", TxtCashNo.Text) = "0" Then
                        Else
                            MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), Clsmain.GetMsg("HeaderRepN"))
                            TxtCashArb.Focus()
                            Validations = False
                            Exit Function
                        End If
                    End If
                End If

                If TxtAccountNo.Text <> "0" Then
                    If TxtAccountNo.Text.ToString() <> "" Then
                        ' This repeats the count from the block above, and when it is "0" it
                        ' writes the account. Add mode creates it under the parent account found
                        ' as in BTNADDRECORD, and edit mode renames it with the current names.
                        If Clsmain.GetCountNot9("MainData", "MAccID", TxtAccountNo.Text, "MBranchID", BranchID, "MFrmValue", "0", "MDCodeID", TxtCashNo.Text) = "0" Then
                            If X = False Then
                                Clsmain.SaveAcc(TxtAccountNo.Text, TxtCashArb.Text, Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 MAccID as Max from MainData where MFrmValue =0 )"), "True", "", TxtCashEng.Text, 0, 0)
                            Else
                                Clsmain.UpdateAcc(TxtAccountNo.Text, TxtCashArb.Text, "", TxtCashEng.Text)
                            End If

                        Else
                            MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), Clsmain.GetMsg("HeaderRepN"))
                            TxtCashArb.Focus()
                            Validations = False
                        End If
                    Else

                    End If
                Else

                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Replaces the commission rows for TxtCashID. It deletes all of them first and re-inserts the
    ''' grid only when CmbPayments is at index 1, so any other payment choice leaves the record with
    ''' no commission rows.
    ''' </summary>
    Public Sub SAVERECORDCOMSS()
        Dim K As Integer
        Dim con1 As New SqlConnection
        con1.ConnectionString = SqlConstring
        con1.Open()
        Dim cmd1 As New SqlCommand
        Dim Row As DataGridViewRow
        cmd1.Connection = con1
        cmd1.CommandType = CommandType.Text
        Try
            ' The delete filters on FundID alone, not on branch.
            cmd1.CommandText = "Delete from ComissionBank where FundID=@FundID"
            cmd1.Parameters.AddWithValue("@FundID", Me.TxtCashID.Text)
            cmd1.ExecuteNonQuery()

            If CmbPayments.SelectedIndex = 1 Then
                cmd1.Parameters.Clear()
                ' The parameters are declared once and only their values change for each grid row.
                cmd1.CommandText = "INSERT ComissionBank (Comiss,ToAmount,AccID,BranchID,FundID,TypeCash,PerTax) VALUES (@Comiss,@ToAmount,@AccID,@BranchID,@FundID,@TypeCash,@PerTax)"
                cmd1.Parameters.Add("@Comiss", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd1.Parameters.Add("@ToAmount", SqlDbType.Float).Direction = ParameterDirection.Input
                cmd1.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmd1.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd1.Parameters.Add("@FundID", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd1.Parameters.Add("@TypeCash", SqlDbType.Int).Direction = ParameterDirection.Input
                cmd1.Parameters.Add("@PerTax", SqlDbType.Float).Direction = ParameterDirection.Input

                For Each Row In DGVINVOICE.Rows
                    If Not Row.IsNewRow Then
                        ' Val turns an empty cell into 0 and stops at the first non-numeric
                        ' character, so "12abc" is stored as 12.
                        cmd1.Parameters(0).Value = Val(Row.Cells("Comiss").Value.ToString)
                        cmd1.Parameters(1).Value = Val(Row.Cells("ToAmount").Value.ToString)
                        cmd1.Parameters(2).Value = TxtAccountNo.Text
                        cmd1.Parameters(3).Value = BranchID
                        cmd1.Parameters(4).Value = TxtCashID.Text
                        cmd1.Parameters(5).Value = Row.Cells("MDDValueNo").Value.ToString
                        cmd1.Parameters(6).Value = Val(Row.Cells("PerTax").Value.ToString)
                        K = cmd1.ExecuteNonQuery
                    End If

                Next

            End If
        Catch ex As Exception
        End Try

        cmd1.Dispose()

        con1.Close()

    End Sub
    ''' <summary>
    ''' Inserts the record through Insert_MainDataBasic. Then, only when rows were affected, it
    ''' saves the commission rows, returns to browse mode and refills the list.
    ''' </summary>
    Sub SAVERECORD()

        Dim con As New SqlConnection
        con.ConnectionString = SqlConstring
        con.Open()
        Dim cmd As New SqlCommand
        Dim i As Integer
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        Try
            cmd.CommandText = "Insert_MainDataBasic"
            cmd.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MAccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

            cmd.Parameters(0).Value = TxtCashID.Text
            cmd.Parameters(1).Value = TxtCashNo.Text
            cmd.Parameters(2).Value = BranchID
            cmd.Parameters(3).Value = TxtCashArb.Text
            ' MNotes holds the CmbPayments index; ShowBranches reads it back with Val to restore
            ' the selection.
            cmd.Parameters(4).Value = CmbPayments.SelectedIndex()
            ' MFrmValue 0 puts the row in the set that this form lists, searches and deletes.
            cmd.Parameters(5).Value = 0
            cmd.Parameters(6).Value = TxtAccountNo.Text
            cmd.Parameters(7).Value = TxtCashEng.Text
            i = cmd.ExecuteNonQuery()

            ' The log entry is written with code 0 (add) whether or not the insert affected rows;
            ' UPDATERECORD uses 1 and DELETEDRECORD uses 2.
            Clsmain.SaveAllTransfer("إضافة صندوق - بنك", 8, 0, TxtCashNo.Text, BranchID)
            If i > 0 Then
                SAVERECORDCOMSS()
                TxtCashNo.ReadOnly = True
                BTNENABLEDTRUE()
                FillCom()
            End If
        Catch ex As Exception
        End Try

        cmd.Dispose()

        con.Close()

    End Sub

    ''' <summary>
    ''' Same parameter layout as SAVERECORD, sent to Update_MainDataBasic.
    ''' </summary>
    Sub UPDATERECORD()
        Dim con As New SqlConnection
        con.ConnectionString = SqlConstring
        con.Open()
        Dim cmd As New SqlCommand
        Dim i As Integer
        cmd.Connection = con
        cmd.CommandType = CommandType.StoredProcedure
        Try
            cmd.CommandText = "Update_MainDataBasic"
            cmd.Parameters.Add("@MDCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MDCodeID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MBranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MFrmValue", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MAccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            cmd.Parameters.Add("@MNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

            cmd.Parameters(0).Value = TxtCashID.Text
            cmd.Parameters(1).Value = TxtCashNo.Text
            cmd.Parameters(2).Value = BranchID
            cmd.Parameters(3).Value = TxtCashArb.Text
            cmd.Parameters(4).Value = CmbPayments.SelectedIndex()
            cmd.Parameters(5).Value = 0
            cmd.Parameters(6).Value = TxtAccountNo.Text
            cmd.Parameters(7).Value = TxtCashEng.Text
            i = cmd.ExecuteNonQuery()

            Clsmain.SaveAllTransfer("تعديل صندوق - بنك", 8, 1, TxtCashNo.Text, BranchID)
            If i > 0 Then
                SAVERECORDCOMSS()
                TxtCashNo.ReadOnly = True
                BTNENABLEDTRUE()
                Dim intCurrServer As Integer
                ' FillCom rebuilds the list, so the selected position is saved first and restored
                ' afterwards to keep the edited record selected.
                intCurrServer = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = intCurrServer
            End If
        Catch ex As Exception
        End Try

        cmd.Dispose()

        con.Close()
    End Sub


    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' An edit needs a loaded record. Users without permission 581 must pass the PIN dialog, and
    ''' the edit is abandoned when P.P is 0.
    ''' </summary>
    Sub BTNUPDATERECORD()
        If TxtCashNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            If ClsPer.HasPermission(PermissionString, 581) = False Then
                Dim P As New Classes.FrmConfimPasswordPIN
                P.ShowDialog()
                If P.P = 0 Then
                    Exit Sub
                End If
            End If
            X = True
            BtnEnableFalse()
        End If
    End Sub
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()
    End Sub
    ''' <summary>
    ''' Discards unsaved edits by returning to browse mode and re-reading the selected record from
    ''' the database.
    ''' </summary>
    Sub BTNUNDORECORD()
        BTNENABLEDTRUE()
        TxtCashNo.ReadOnly = True
        ShowBranches(LisBSearch.SelectedValue)
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub

    ''' <summary>
    ''' Enter is turned into Tab to move between fields. Each shortcut key runs its action only when
    ''' the matching button is enabled, so permissions and the FYear lock also apply to the
    ''' keyboard. The function returns False, so each key still goes on to normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, _
 ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Return Then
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
    ''' After confirmation and the same 581/PIN gate as editing, it deletes the MainData row by
    ''' MDCodeID and branch. Only if a row was removed does it also delete the commission rows, log
    ''' the delete, delete the account, clear the fields and refill the list.
    ''' </summary>
    Sub DELETEDRECORD()
        If TxtCashNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            Dim responseStr As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If responseStr = vbYes Then
                If ClsPer.HasPermission(PermissionString, 581) = False Then
                    Dim P As New Classes.FrmConfimPasswordPIN
                    P.ShowDialog()
                    If P.P = 0 Then
                        Exit Sub
                    End If
                End If

                Dim con1 As New SqlConnection
                con1.ConnectionString = SqlConstring
                con1.Open()
                Dim cmd1 As New SqlCommand
                cmd1.Connection = con1
                cmd1.CommandType = CommandType.Text
                Try
                    cmd1.CommandText = "Delete from dbo.MainData   where  MDCodeID =@MDCodeID And MFrmValue=0 and MBranchID=@MBranchID"
                    cmd1.Parameters.AddWithValue("@MDCodeID", Me.TxtCashNo.Text)
                    cmd1.Parameters.AddWithValue("@MBranchID", BranchID)
                    Dim i As Integer = cmd1.ExecuteNonQuery()
                    If i > 0 Then
                        cmd1.CommandText = "Delete from ComissionBank where FundID=@FundID"
                        ' @FundID is added to the existing parameter collection; the earlier
                        ' parameters stay attached but the new text does not use them.
                        cmd1.Parameters.AddWithValue("@FundID", Me.TxtCashID.Text)
                        cmd1.ExecuteNonQuery()
                        Clsmain.SaveAllTransfer("حذف صندوق - بنك", 8, 2, TxtCashNo.Text, BranchID)
                        Clsmain.DeleteAccountNo(TxtAccountNo.Text)
                        CLEARDATA()
                        FillCom()
                    End If
                Catch ex As Exception
                    MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                End Try
                cmd1.Dispose()
                con1.Close()
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any error while loading, such as no selected value in an empty list, is swallowed and the
    ''' fields stay as they were.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LisBSearch.SelectedIndexChanged
        Try
            ShowBranches(LisBSearch.SelectedValue)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Looks the record up by MDCode, the list's value, not by the visible MDCodeID. When no row
    ''' matches, the fields keep their previous contents and the grid is not reloaded.
    ''' </summary>
    Function ShowBranches(ByVal ValueID As String)
        Try
            Dim contest As New SqlConnection
            contest.ConnectionString = SqlConstring
            Dim comtest As New SqlCommand
            comtest.Connection = contest
            contest.Open()
            comtest.CommandText = "select * from MainData where MDCode =@MDCode And MFrmValue=0 and MBranchID=@MBranchID"
            comtest.Parameters.AddWithValue("@MDCode", ValueID)
            comtest.Parameters.AddWithValue("@MBranchID", BranchID)
            Dim st As SqlDataReader
            st = comtest.ExecuteReader
            If st.Read Then
                TxtCashID.Text = st.Item("MDCode").ToString()
                TxtCashNo.Text = st.Item("MDCodeID").ToString()
                TxtCashArb.Text = st.Item("MName").ToString()
                TxtCashEng.Text = st.Item("MNameEng").ToString()
                CmbPayments.SelectedIndex = Val(st.Item("MNotes").ToString())
                TxtAccountNo.Text = st.Item("MAccID").ToString()
                FillComissionBank()
            End If
            st.Close()
            contest.Close()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Index 0 searches on MDCodeID; index 1 searches on the name column for the current language;
    ''' the matches go into LisBSearch.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(sender As Object, e As EventArgs) Handles TxtSearch.TextChanged
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo10("MainData", "MName", "MDCode", "MDCodeID", TxtSearch.Text, "MFrmValue", 0, LisBSearch, "MBranchID", BranchID)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo10("MainData", "MName", "MDCode", "MName", TxtSearch.Text, "MFrmValue", 0, LisBSearch, "MBranchID", BranchID)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo10("MainData", "MNameEng", "MDCode", "MNameEng", TxtSearch.Text, "MFrmValue", 0, LisBSearch, "MBranchID", BranchID)
            End If
        End If
    End Sub

    Private Sub TxtUnitNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtCashNo.KeyPress
        ' Lets through only digits, Enter (13), Backspace (8) and character 0; every other key is
        ' marked handled and dropped.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If

    End Sub

    Private Sub TxtUnitNo_TextChanged(sender As Object, e As EventArgs) Handles TxtCashNo.TextChanged
    End Sub
    ''' <summary>
    ''' AccNoR is read after the account-tree dialog closes. When it is not "0", the account's names
    ''' are copied into the name boxes.
    ''' </summary>
    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click
        Dim Frm As New FrmTreeAccount
        Frm.ShowDialog()
        TxtAccountNo.Text = AccNoR
        If TxtAccountNo.Text.ToString() <> "0" Then
            ShowDataReady(TxtAccountNo.Text)
            TxtCashArb.Focus()
        End If
        ' Reset after reading, so this pick cannot be read again by a later call.
        AccNoR = 0
    End Sub
    ''' <summary>
    ''' Copies the account's Arabic and English names from TreeAccount; when no account matches, the
    ''' boxes are left unchanged.
    ''' </summary>
    Function ShowDataReady(ByVal AccIDR As String)
        Try

            Dim contest As New SqlConnection
            contest.ConnectionString = SqlConstring
            Dim comtest As New SqlCommand
            comtest.Connection = contest
            contest.Open()
            comtest.CommandText = "Select AccName,AccNameEng from TreeAccount where AccID =@AccID"
            comtest.Parameters.AddWithValue("@AccID", AccIDR)
            Dim st As SqlDataReader
            st = comtest.ExecuteReader
            If st.Read Then
                TxtCashArb.Text = st.Item("AccName").ToString()
                TxtCashEng.Text = st.Item("AccNameEng").ToString()
            End If
            st.Close()
            contest.Close()
        Catch ex As Exception

        End Try
    End Function
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Builds the report query with the same filter as the search box, picks the report file for
    ''' the language, and opens the report form. For example, "Al" searched by Arabic name gives
    ''' "... MName like N'Al%' ...".
    ''' </summary>
    Function BTNPRINTED()

        Try
            Dim SqlS As String = ""
            Dim DSC As New DSReport
            If TxtSearch.Text = "" Then
                SqlS = "Select * from ViewMainData where MFrmValue=0 and MBranchID=" & BranchID & ""
            Else
                If CmbSearch.SelectedIndex = 0 Then
                    ' Apostrophes are doubled so they stay inside the quoted literal; O'Neil
                    ' becomes O''Neil.
                    SqlS = "Select * from ViewMainData where MFrmValue=0 and MDCodeID  like N'" & TxtSearch.Text.Replace("'", "''") & "%' and MBranchID=" & BranchID & ""
                ElseIf CmbSearch.SelectedIndex = 1 Then
                    If currentLanguage = "ar-Sa" Then
                        SqlS = "Select * from ViewMainData where MFrmValue=0 and MName  like N'" & TxtSearch.Text.Replace("'", "''") & "%' and MBranchID=" & BranchID & ""
                    ElseIf currentLanguage = "en-Us" Then
                        SqlS = "Select * from ViewMainData where MFrmValue=0 and MNameEng  like N'" & TxtSearch.Text.Replace("'", "''") & "%' and MBranchID=" & BranchID & ""
                    End If
                End If
            End If
            Dim Preport As String = ""
            If currentLanguage = "ar-Sa" Then
                Preport = Application.StartupPath & "\CashBank.rpt"
            ElseIf currentLanguage = "en-Us" Then
                Preport = Application.StartupPath & "\CashBankEng.rpt"
            End If

            Dim C2 As New ClsReport
            ' Receives the query, the DSReport dataset, the report path and the view name.
            C2.SetvaluesForReport(SqlS, DSC, Preport, "ViewMainData")
            Dim ff As New FrmMainReport
            ff.Show()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Only Backspace gets through, so the account number can be erased but not typed. Its values
    ''' come from BTNADDRECORD, BtnBrowse or the loaded record.
    ''' </summary>
    Private Sub TxtAccountNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtAccountNo.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub

    Private Sub TxtAccountNo_TextChanged(sender As Object, e As EventArgs) Handles TxtAccountNo.TextChanged

    End Sub
    ''' <summary>
    ''' The grid is usable only at payment index 1, the same condition under which SAVERECORDCOMSS
    ''' inserts rows. Its value columns can be edited only while Save is enabled.
    ''' </summary>
    Sub PaymentCard()
        If CmbPayments.SelectedIndex = 1 Then
            DGVINVOICE.Enabled = True
        Else
            DGVINVOICE.Enabled = False
        End If

        If BtnSave.Enabled = False Then
            DGVINVOICE.Columns("Comiss").ReadOnly = True
            DGVINVOICE.Columns("ToAmount").ReadOnly = True
            DGVINVOICE.Columns("PerTax").ReadOnly = True
        Else
            DGVINVOICE.Columns("Comiss").ReadOnly = False
            DGVINVOICE.Columns("ToAmount").ReadOnly = False
            DGVINVOICE.Columns("PerTax").ReadOnly = False
        End If

    End Sub
    Private Sub CmbPayments_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbPayments.SelectedIndexChanged

    End Sub


    Private Sub TxtCashArb_GotFocus(sender As Object, e As EventArgs) Handles TxtCashArb.GotFocus
        Clsmain.SetKeyboardLanguage("AR")
    End Sub

    Private Sub TxtCashEng_TextChanged(sender As Object, e As EventArgs) Handles TxtCashArb.TextChanged

    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires on user changes, not when ShowBranches sets the index in
    ''' code.
    ''' </summary>
    Private Sub CmbPayments_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbPayments.SelectionChangeCommitted
        PaymentCard()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Having a handler stops the DataGridView from showing its default error dialog for cell data
    ''' errors.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            e.ToString()
        End Try
    End Sub

    Private Sub TxtCashEng_GotFocus(sender As Object, e As EventArgs) Handles TxtCashEng.GotFocus
        Clsmain.SetKeyboardLanguage("EN")
    End Sub

    Private Sub TxtCashEng_TextChanged_1(sender As Object, e As EventArgs) Handles TxtCashEng.TextChanged

    End Sub

    ''' <summary>
    ''' Caps PerTax at 100 while editing; for example, 150 becomes 100. Writing 100 raises this
    ''' event again, but that pass finds nothing above 100 and stops. Negative values are not
    ''' changed.
    ''' </summary>
    Private Sub DGVINVOICE_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellValueChanged
        Try
            If BtnSave.Enabled = True Then
                If DGVINVOICE IsNot Nothing AndAlso DGVINVOICE.CurrentRow IsNot Nothing Then
                    Dim colIndex As Integer = DGVINVOICE.Columns("PerTax").Index
                    If e.ColumnIndex = colIndex Then


                        If Val(DGVINVOICE.CurrentRow.Cells("PerTax").Value) > 100 Then
                            DGVINVOICE.CurrentRow.Cells("PerTax").Value = 100
                        End If
                    End If

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
