' Maintains branch records, meaning the rows of BranchsAndWarehouse with BWType 0. The user picks
' a branch from LisBSearch, then views, adds, edits or deletes it, subject to permissions. The
' branch also gets a logo image, a stamp image and a linked account in TreeAccount. Load fills the
' lookup lists, reads the permission string, shows the current branch and puts the form in browse
' mode; New or Edit switches to edit mode and sets the X flag. Save runs Validations, which may
' already write the linked account, and then SAVERECORD or UPDATERECORD. Each of those writes the
' stamp separately and returns to browse mode, and the two OpenFileDialog FileName values carry
' image intent between steps.
Option Compare Text
Imports System.Data.SqlClient
Imports Scripting
Imports System.IO
Public Class FrmBranches
    ''' <summary>
    ''' Shared helper used for every lookup, list fill, message text, account write and audit call
    ''' on this form.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Save-mode flag: False means the next save inserts a new branch (set by BTNADDRECORD), True
    ''' means it updates the shown one (set by BTNUPDATERECORD). Validations also reads it to decide
    ''' between the duplicate-number check and SaveAcc versus UpdateAcc.
    ''' </summary>
    Dim X As Boolean = True
    ''' <summary>
    ''' Permission checker; every check on this form tests a flag against the shared
    ''' PermissionString.
    ''' </summary>
    Dim ClsPer As New Classes.ClsPermissions

    ''' <summary>
    ''' The order matters. Countries are filled before cities because FillCity filters on
    ''' CmbCountry.SelectedValue. LisBSearch is filled before it is set to BranchID.
    ''' PermissionString is loaded before SetThisFormPermissions reads it. BTNENABLEDTRUE runs last,
    ''' so its button states are the ones left in place when loading ends.
    ''' </summary>
    Private Sub FrmBranches_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Option Compare Text is in effect, so these language comparisons ignore case; any
        ' language other than the two shown leaves the layout as designed.
        If currentLanguage = "ar-Sa" Then
        ElseIf currentLanguage = "en-Us" Then
            ' The English interface mirrors controls on tab pages from right to left into left to
            ' right.
            flipflop()
        End If

        ' Index 1 searches by name and index 0 by branch number, as TxtSearch_TextChanged and
        ' BTNPRINTED interpret it.
        CmbSearch.SelectedIndex = 1

        FillCountry()
        FillCity()
        FillCom()
        ' The result is stored in the shared PermissionString, which SetThisFormPermissions,
        ' BTNUPDATERECORD and DELETEDRECORD consult afterwards.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)

        SetThisFormPermissions()

        ArchiveFiles()

        ' Selects the branch the user is logged into. The handler is then called directly so the
        ' record is shown even when setting SelectedValue leaves the index unchanged and raises no
        ' event.
        LisBSearch.SelectedValue = BranchID
        LisBSearch_SelectedIndexChanged(sender, e)
        BTNENABLEDTRUE()
    End Sub
    ''' <summary>
    ''' Only controls on TabPages found inside top-level controls move; controls placed directly on
    ''' the form are not touched. Each moved control keeps its Top and gets a new Left equal to page
    ''' width minus its old right edge. On a 600-wide page, a control at Left 20 with Width 100
    ''' moves to 600 − 120 = 480. Running it twice restores the original layout.
    ''' </summary>
    Public Sub flipflop()
        For Each groupbox As Control In Me.Controls
            Dim groupboxhwnd As Control
            groupboxhwnd = groupbox

            For Each Rr As Control In groupbox.Controls
                If TypeOf Rr Is TabPage Then
                    For Each fg As Control In Rr.Controls
                        Dim Current As Control
                        Current = fg
                        Current.Location = New Point(Val(Rr.Width - (fg.Left + fg.Width)), fg.Top)
                    Next
                End If

            Next
        Next
    End Sub

    ''' <summary>
    ''' While the shared FYear flag is True, the buttons that change data are disabled.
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
    ''' Each button is enabled only when its own permission is present in PermissionString. Exit,
    ''' Undo and Save are not governed here.
    ''' </summary>
    Private Sub SetThisFormPermissions()

        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.NewBranchData)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.EditBranchData)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.DeleteBranchData)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.PrintBranchData)


    End Sub

    ''' <summary>
    ''' Lists branches only (BWType 0), showing the Arabic or English name column by interface
    ''' language, with BWCode as the value that ShowBranches queries by.
    ''' </summary>
    Public Sub FillCom()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", "0", LisBSearch)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", "0", LisBSearch)
        End If
    End Sub

    ''' <summary>
    ''' Top-level TextBoxes and ComboBoxes lose their text, and so do TextBoxes on TabPages one
    ''' level inside a top-level control. ComboBoxes on those pages keep their text.
    ''' </summary>
    Private Sub CLEARDATA()
        Dim ctr As Object
        For Each ctr In Me.Controls
            If TypeOf ctr Is TextBox Or TypeOf ctr Is ComboBox Then
                ctr.Text = ""
            End If
            For Each Rr As Control In ctr.Controls

                If TypeOf Rr Is TabPage Then

                    For Each fg As Control In Rr.Controls
                        If TypeOf fg Is TextBox Then
                            Dim Current As Control
                            Current = fg
                            Current.Text = ""

                        End If
                    Next
                End If
            Next
        Next

        ' "-1" is the marker the save routines read as "store no image". It writes DBNull for the
        ' logo and the stamp, whereas an empty FileName leaves the stamp untouched.
        OpenFileDialog1.FileName = "-1"
        OpenFileDialog2.FileName = "-1"

        PCBLogo.Image = Nothing
        PCBStamp.Image = Nothing
    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        BTNADDRECORD()
    End Sub
    ''' <summary>
    ''' Prepares an empty record for insertion. X is set False, fields are cleared, edit mode is
    ''' entered and the first tab is shown. The new keys and account number are then proposed from
    ''' the current data.
    ''' </summary>
    Public Sub BTNADDRECORD()
        X = False
        CLEARDATA()
        BtnEnableFalse()
        TabControl1.SelectedIndex = 0

        ' TxtBranchID receives the BWCode value later used as @BWCode by the insert, the stamp
        ' update and the permission row.
        TxtBranchID.Text = Clsmain.MaxRecord2("BranchsAndWarehouse", "BWCode")
        ' Next branch number is the highest numeric BwCodeID among branches plus one; with
        ' branches 1 to 7 present the proposal is 8.
        TxtBranchNo.Text = Clsmain.MaxAccount("Select max(CAST(BwCodeID AS  Int)) as D from BranchsAndWarehouse where BWType=0") + 1
        ' When the parent account of the first branch's account comes back as 0, the account
        ' number stays blank, since CLEARDATA already emptied it. Otherwise it becomes the highest
        ' AccID under that same parent plus one; with siblings up to 1205, the new branch is
        ' offered 1206.
        If Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 BWAccID as Max from BranchsAndWarehouse where BWType =0)") = 0 Then
        Else
            TxtAccountNo.Text = Clsmain.MaxAccount("Select Max(AccID) As Max  from TreeAccount where MainAccountNo=(Select MainAccountNo from TreeAccount where AccID=(select TOP 1 BWAccID as Max from BranchsAndWarehouse where BWType =0))") + 1
        End If

        TxtBranchNameArb.Focus()

    End Sub
    ''' <summary>
    ''' Recurses depth-first through the whole control tree, so boxes nested at any depth are
    ''' disabled. The search box and search combo are re-enabled afterwards so searching still works
    ''' in browse mode.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)

        For Each child As Control In root.Controls
            EnableFalseTextBox(child)
            If TypeOf child Is TextBox Then
                DirectCast(child, TextBox).Enabled = False
            End If
            If TypeOf child Is ComboBox Then
                DirectCast(child, ComboBox).Enabled = False
            End If
        Next

        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub
    ''' <summary>
    ''' Same recursive walk as EnableFalseTextBox, enabling every TextBox and ComboBox for edit
    ''' mode.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)

        For Each child As Control In root.Controls
            EnableTrueTextBox(child)
            If TypeOf child Is TextBox Then
                DirectCast(child, TextBox).Enabled = True
            End If

            If TypeOf child Is ComboBox Then
                DirectCast(child, ComboBox).Enabled = True
            End If
        Next
        TxtSearch.Enabled = True
        CmbSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Browse mode. Save and Undo are off, navigation and action buttons are on, all inputs are
    ''' locked and the image buttons are disabled.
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
        ' The account picker and image buttons are only usable while editing; BtnAddLogo and
        ' BtnAddStamp also check BtnSave.Enabled.
        BtnBrowse.Enabled = False
        BtnClearLogo.Enabled = False
        BtnClearStamp.Enabled = False
        BtnAddLogo.Enabled = False
        BtnAddStamp.Enabled = False

        ' ChBranch is only clickable in browse mode, so the stored default branch can only be set
        ' for a saved, shown branch.
        ChBranch.Enabled = True
    End Sub
    ''' <summary>
    ''' Edit mode, the mirror of BTNENABLEDTRUE.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        ' Locking the list keeps the selection, and therefore the record being edited, from
        ' changing mid-edit.
        LisBSearch.Enabled = False
        EnableTrueTextBox(Me)
        BtnBrowse.Enabled = True
        BtnClearLogo.Enabled = True
        BtnClearStamp.Enabled = True
        BtnAddLogo.Enabled = True
        BtnAddStamp.Enabled = True

        ChBranch.Enabled = False
    End Sub
    ''' <summary>
    ''' Validations runs first and can already create or update the linked account. X then chooses
    ''' between insert and update; nothing is written when validation fails.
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
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()

    End Sub
    ''' <summary>
    ''' Fills a blank name in the other language from the name typed in the interface language, so
    ''' both name columns get a value. In the Arabic interface with an empty English name, the
    ''' English name becomes a copy of the Arabic one.
    ''' </summary>
    Public Sub TestLanguege()
        If currentLanguage = "ar-Sa" And (TxtBranchNameEng.Text.Trim() = "") Then
            TxtBranchNameEng.Text = TxtBranchNameArb.Text

        ElseIf (currentLanguage = "en-Us" And TxtBranchNameArb.Text.Trim() = "") Then

            TxtBranchNameArb.Text = TxtBranchNameEng.Text
        End If

    End Sub
    ''' <summary>
    ''' Checks run in a fixed order. The first failure shows a message, focuses the offending field
    ''' and returns False; the result stays True only if every check passes. The final block also
    ''' writes the linked account as a side effect.
    ''' </summary>
    Public Function Validations() As Boolean
        ' Runs before the name checks so the copied name is what gets validated and saved.
        TestLanguege()
        Validations = True

        If TxtBranchNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtBranchNo.Focus()
            Return False
        Else
            If currentLanguage = "ar-Sa" Then
                If TxtBranchNameArb.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameBraN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtBranchNameArb.Focus()
                    Return False
                End If
            ElseIf currentLanguage = "en-Us" Then

                If TxtBranchNameEng.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameBraN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtBranchNameEng.Focus()
                    Return False
                End If

            End If

            If X = False Then
                ' In insert mode the branch number must not already exist among branches; any
                ' count other than "0" rejects it.
                If Clsmain.GetCount5("BranchsAndWarehouse", "BwCodeID", TxtBranchNo.Text, "BWType", "0") = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NoFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtBranchNo.Focus()
                    Return False
                End If
            End If

            ' A blank account number or "0" skips the check. Otherwise GetCountNot7 is called with
            ' the account number and the current branch number, and any result other than "0"
            ' rejects the save as a reused account.
            If TxtAccountNo.Text <> "" Then

                If TxtAccountNo.Text <> "0" Then
                    If Clsmain.GetCountNot7("BranchsAndWarehouse", "BWAccID", TxtAccountNo.Text, "BWType", "0", "BwCodeID", TxtBranchNo.Text) = "0" Then
                    Else
                        MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), Clsmain.GetMsg("HeaderRepN"))
                        TxtBranchNameArb.Focus()
                        Return False
                    End If
                Else
                End If

            Else
            End If

            ' Name uniqueness is checked only for the name in the interface language.
            If currentLanguage = "ar-Sa" Then

                If Clsmain.GetCountNot7("BranchsAndWarehouse", "BWBrWaName", TxtBranchNameArb.Text, "BWType", "0", "BwCodeID", TxtBranchNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtBranchNameArb.Focus()
                    Return False
                End If
            ElseIf currentLanguage = "en-Us" Then

                If Clsmain.GetCountNot7("BranchsAndWarehouse", "BWBrWaNameEng", TxtBranchNameEng.Text, "BWType", "0", "BwCodeID", TxtBranchNo.Text) = "0" Then
                Else
                    MessageBox.Show(Clsmain.GetMsg("NameFoundN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtBranchNameEng.Focus()
                    Return False
                End If

            End If

            ' Entering a tax number makes the address fields mandatory: the Arabic address,
            ' district, a 5-character zip, a 4-character building number and a 4-character sub
            ' number. The tax number itself must then be 15 characters long and start and end with
            ' 3. Each failure switches to the tab holding that field.
            If TxtBranchTax.Text.Trim <> "" Then
                If TxtBranchAddressArb.Text.TrimEnd = "" Then
                    TabControl1.SelectedIndex = 0
                    MessageBox.Show(Clsmain.GetMsg("Address"), Clsmain.GetMsg("HeaderRepN"))
                    TxtBranchAddressArb.Focus()
                    Return False
                End If


                If TxtDist.Text = "" Then
                    MessageBox.Show(Clsmain.GetMsg("District"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDist.Focus()
                    Return False
                End If


                ' Lengths are counted after trimming. Only the count is checked, not the
                ' characters, so any five characters pass the zip check.
                If Len(TxtZip.Text.Trim) <> 5 Then
                    TabControl1.SelectedIndex = 0
                    MessageBox.Show(Clsmain.GetMsg("PBox"), Clsmain.GetMsg("HeaderRepN"))
                    TxtZip.Focus()
                    Return False
                End If

                If Len(TxtBulidNo.Text.Trim) <> 4 Then
                    TabControl1.SelectedIndex = 0
                    MessageBox.Show(Clsmain.GetMsg("BulidNo"), Clsmain.GetMsg("HeaderRepN"))
                    TxtBulidNo.Focus()
                    Return False
                End If

                If Len(TxtSubNo.Text.Trim) <> 4 Then
                    TabControl1.SelectedIndex = 0
                    MessageBox.Show(Clsmain.GetMsg("SubNo"), Clsmain.GetMsg("HeaderRepN"))
                    TxtSubNo.Focus()
                    Return False
                End If
                If Len(TxtBranchTax.Text.Trim) <> 15 Then
                    TabControl1.SelectedIndex = 1
                    MessageBox.Show(Clsmain.GetMsg("TaxVat15"), Clsmain.GetMsg("HeaderRepN"))
                    TxtBranchTax.Focus()
                    Return False
                End If


                ' Substring is safe here because the length was just proven to be 15.
                Dim FirstDigit = TxtBranchTax.Text.Trim.Substring(0, 1)
                Dim LastDigit = TxtBranchTax.Text.Trim.Substring(Len(TxtBranchTax.Text.Trim) - 1, 1)

                ' Val turns a non-digit character into 0, so it fails the same way as a wrong
                ' digit. "300000000000003" passes; "310000000000002" fails on its last character.
                If Val(FirstDigit) <> 3 Or Val(LastDigit) <> 3 Then

                    TabControl1.SelectedIndex = 1
                    MessageBox.Show(Clsmain.GetMsg("TaxNoStartEnd"), Clsmain.GetMsg("HeaderRepN"))
                    TxtBranchTax.Focus()
                    Return False

                End If

            End If


            ' Writes the linked account, but only when an account number is present and not "0".
            ' The uniqueness check is repeated first. Inserts call SaveAcc under the same parent
            ' used in BTNADDRECORD; edits call UpdateAcc with the names and tax number. This runs
            ' before the branch row is written, so the account write happens even if the branch
            ' save that follows does not succeed.
            If TxtAccountNo.Text <> "0" Then
                If TxtAccountNo.Text.ToString <> "" Then
                    If Clsmain.GetCountNot7("BranchsAndWarehouse", "BWAccID", TxtAccountNo.Text, "BWType", "0", "BwCodeID", TxtBranchNo.Text) = "0" Then
                        If X = False Then
                            Clsmain.SaveAcc(TxtAccountNo.Text, TxtBranchNameArb.Text, Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 BWAccID as Max from BranchsAndWarehouse where BWType =0)"), "True", TxtBranchTax.Text, TxtBranchNameEng.Text, 0, 0)
                        Else

                            Clsmain.UpdateAcc(TxtAccountNo.Text, TxtBranchNameArb.Text, TxtBranchTax.Text, TxtBranchNameEng.Text)
                        End If
                    Else
                        MessageBox.Show(Clsmain.GetMsg("ReAccNoN"), Clsmain.GetMsg("HeaderRepN"))
                        TxtBranchNameArb.Focus()
                        Return False
                    End If
                Else
                End If

            Else
            End If


        End If
    End Function
    ''' <summary>
    ''' Writes only the stamp column of the row identified by TxtBranchID, as a separate statement
    ''' after the main insert or update. An empty FileName skips the write entirely. "-1" stores
    ''' NULL, and any other value is read as a file and stored as bytes. Exceptions inside the Try
    ''' are ignored; opening the connection happens outside it.
    ''' </summary>
    Public Sub SAVERECORDSTAMP()
        If OpenFileDialog2.FileName <> "" Then
            Dim sqlConnection1 As New SqlConnection()
            Dim sqlCommand1 As New SqlCommand
            Dim n As Integer
            sqlConnection1.ConnectionString = SqlConstring
            sqlConnection1.Open()
            sqlCommand1.Connection = sqlConnection1
            sqlCommand1.CommandType = CommandType.Text
            Try
                sqlCommand1.CommandText = "UPDATE BranchsAndWarehouse Set  BWImageStamp=@BWImageStamp where BWCode=@BWCode"

                sqlCommand1.Parameters.Add("@BWCode", SqlDbType.Int).Direction = ParameterDirection.Input
                sqlCommand1.Parameters.Add("@BWImageStamp", SqlDbType.Image).Direction = ParameterDirection.Input

                ' The text is converted to the Int parameter type when the command runs.
                sqlCommand1.Parameters(0).Value = TxtBranchID.Text

                If OpenFileDialog2.FileName <> "-1" Then
                    Dim stream As New System.IO.FileStream( _
                        OpenFileDialog2.FileName, FileMode.Open, FileAccess.Read)
                    Dim reader As New System.IO.BinaryReader(stream)
                    ' VB array bounds are inclusive, so an upper bound of Length − 1 gives exactly
                    ' Length bytes.
                    Dim Photo As Byte() = New Byte(stream.Length - 1) {}

                    reader.Read(Photo, 0, CType(stream.Length, Integer))

                    sqlCommand1.Parameters(1).Value = Photo
                Else
                    sqlCommand1.Parameters(1).Value = DBNull.Value
                End If

                n = sqlCommand1.ExecuteNonQuery()

            Catch ex As Exception

            End Try
            sqlCommand1.Dispose()
            sqlConnection1.Close()
        End If

    End Sub
    ''' <summary>
    ''' Inserts the branch through the Insert_Branches procedure. Values are assigned by position,
    ''' so the index of each value must match the order of the Add calls above; adding or reordering
    ''' a parameter means renumbering every assignment. The connection is opened outside the Try, so
    ''' a failure to connect reaches the caller.
    ''' </summary>
    Public Sub SAVERECORD()
        Dim sqlConnection1 As New SqlConnection()
        Dim sqlCommand1 As New SqlCommand
        Dim n As Integer
        sqlConnection1.ConnectionString = SqlConstring
        sqlConnection1.Open()
        sqlCommand1.Connection = sqlConnection1
        sqlCommand1.CommandType = CommandType.StoredProcedure
        Try
            sqlCommand1.CommandText = "Insert_Branches"

            sqlCommand1.Parameters.Add("@BWCode", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BwCodeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWAccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWBrWaName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWPhone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWFax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWAddress", SqlDbType.NVarChar, 250).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWType", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWMobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@NotIm", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWImage", SqlDbType.Image).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWVatNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWBrWaNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWIdnitityNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWStatus", SqlDbType.Bit).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWAddressEng", SqlDbType.NVarChar, 250).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWZip", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWIDistrict", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWBulidNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWExtraNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@CityID", SqlDbType.Int).Direction = ParameterDirection.Input

            ' Index map: 0 key, 1 number, 2 account, 3–7 Arabic name, contact, phone, fax and
            ' address, 8 type, 9 mobile, 10–11 image flag and bytes, 12–20 tax, English name,
            ' identity, status, English address, zip, district, building and sub number, 21–22
            ' country and city.
            sqlCommand1.Parameters(0).Value = TxtBranchID.Text
            sqlCommand1.Parameters(1).Value = TxtBranchNo.Text
            sqlCommand1.Parameters(2).Value = TxtAccountNo.Text
            sqlCommand1.Parameters(3).Value = TxtBranchNameArb.Text
            sqlCommand1.Parameters(4).Value = TxtBranchContactArb.Text
            sqlCommand1.Parameters(5).Value = TxtBranchPhone.Text
            sqlCommand1.Parameters(6).Value = TxtBranchFax.Text
            sqlCommand1.Parameters(7).Value = TxtBranchAddressArb.Text
            ' 0 is the type value every query on this form filters branches by.
            sqlCommand1.Parameters(8).Value = 0
            sqlCommand1.Parameters(9).Value = TxtMobile.Text
            ' @NotIm is 0 whenever FileName is non-empty, including the "-1" clear marker, and 1
            ' only when FileName is empty.
            If OpenFileDialog1.FileName <> "" Then
                sqlCommand1.Parameters(10).Value = 0

            Else
                sqlCommand1.Parameters(10).Value = 1
            End If
            ' Three cases: a real path has its bytes read into @BWImage, while "-1" and an empty
            ' name both send NULL.
            If OpenFileDialog1.FileName <> "" Then

                If OpenFileDialog1.FileName <> "-1" Then
                    Dim stream As New System.IO.FileStream( _
                                OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read)
                    Dim reader As New System.IO.BinaryReader(stream)
                    Dim Photo As Byte() = New Byte(stream.Length - 1) {}

                    reader.Read(Photo, 0, CType(stream.Length, Integer))

                    sqlCommand1.Parameters(11).Value = Photo
                Else
                    sqlCommand1.Parameters(11).Value = DBNull.Value
                End If
            Else
                sqlCommand1.Parameters(11).Value = DBNull.Value
            End If
            sqlCommand1.Parameters(12).Value = TxtBranchTax.Text
            sqlCommand1.Parameters(13).Value = TxtBranchNameEng.Text
            sqlCommand1.Parameters(14).Value = TxtIdnitityNo.Text
            ' The string "True" is converted to bit 1 for @BWStatus; every branch saved from this
            ' form is active.
            sqlCommand1.Parameters(15).Value = "True"
            sqlCommand1.Parameters(16).Value = TxtBranchAddressEng.Text
            sqlCommand1.Parameters(17).Value = TxtZip.Text
            sqlCommand1.Parameters(18).Value = TxtDist.Text
            sqlCommand1.Parameters(19).Value = TxtBulidNo.Text
            sqlCommand1.Parameters(20).Value = TxtSubNo.Text
            ' A blank combo text sends NULL rather than a stale SelectedValue.
            If CmbCountry.Text = "" Then
                sqlCommand1.Parameters(21).Value = DBNull.Value
            Else
                sqlCommand1.Parameters(21).Value = CmbCountry.SelectedValue
            End If
            If CmbCity.Text = "" Then
                sqlCommand1.Parameters(22).Value = DBNull.Value
            Else
                sqlCommand1.Parameters(22).Value = CmbCity.SelectedValue
            End If

            n = sqlCommand1.ExecuteNonQuery()
            ' The audit entry is written once the procedure has run without error, whether or not
            ' it reported affected rows.
            Clsmain.SaveAllTransfer("إضافة فرع", 0, 0, TxtBranchNo.Text, 0)

            ' Follow-up steps run only when rows were affected. They write the stamp, add the
            ' default permission row for the new branch, lock the number, return to browse mode
            ' and reload the branch list.
            If n > 0 Then
                SAVERECORDSTAMP()

                INSERTPERMISSIONUSERS()

                TxtBranchNo.ReadOnly = True

                BTNENABLEDTRUE()

                FillCom()
                Beep()
            End If


        Catch ex As Exception
        End Try
        sqlCommand1.Dispose()
        sqlConnection1.Close()
    End Sub

    ''' <summary>
    ''' Adds a UserDataPermission row for UserID 1000 and the new branch. It uses the fixed
    ''' permission string literal below, an empty account-permission string and zero for every other
    ''' ID, then logs an audit entry. Any error, including a failed connection, is ignored.
    ''' </summary>
    Public Sub INSERTPERMISSIONUSERS()

        Try

            Dim sqlConnection1 As New SqlConnection()
            sqlConnection1.ConnectionString = SqlConstring
            sqlConnection1.Open()
            Dim sqlCommand1 As New SqlCommand
            sqlCommand1.Connection = sqlConnection1
            sqlCommand1.CommandType = CommandType.Text

            sqlCommand1.Parameters.Clear()
            sqlCommand1.CommandText = "INSERT INTO [dbo].[UserDataPermission]([UserID],[BranchID]" & _
                            ",[PermssisonString],[SalesmanID],[PermssisonStringAcc],[CostCenterID],[WareHouseID],[CashierID],[BranchFromID]" & _
                            ",[WarehouseFromID],[UserGroupID])" & _
                          "VALUES(@UserID,@BranchID,@PermssisonString,@SalesmanID,@PermssisonStringAcc,@CostCenterID,@WareHouseID,@CashierID,@BranchFromID,@WarehouseFromID,@UserGroupID)"

            sqlCommand1.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@PermssisonString", SqlDbType.NText).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@SalesmanID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@PermssisonStringAcc", SqlDbType.NText).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@WareHouseID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@CashierID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BranchFromID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@WarehouseFromID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@UserGroupID", SqlDbType.Int).Direction = ParameterDirection.Input

            sqlCommand1.Parameters(0).Value = 1000
            sqlCommand1.Parameters(1).Value = TxtBranchID.Text
            sqlCommand1.Parameters(2).Value = "111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111111"
            sqlCommand1.Parameters(3).Value = 0
            sqlCommand1.Parameters(4).Value = ""
            sqlCommand1.Parameters(5).Value = 0
            sqlCommand1.Parameters(6).Value = 0
            sqlCommand1.Parameters(7).Value = 0
            sqlCommand1.Parameters(8).Value = 0
            sqlCommand1.Parameters(9).Value = 0
            sqlCommand1.Parameters(10).Value = 0

            Dim n As Integer = sqlCommand1.ExecuteNonQuery()

            Clsmain.SaveAllTransfer("تعديل مستخدم", 6, 1, 1000, 0)

            sqlCommand1.Dispose()
            sqlConnection1.Close()

        Catch ex As Exception

        End Try

    End Sub

    Public Sub UPDATERECORD()
        Dim sqlConnection1 As New SqlConnection()
        Dim sqlCommand1 As New SqlCommand
        Dim n As Integer
        sqlConnection1.ConnectionString = SqlConstring
        sqlConnection1.Open()
        sqlCommand1.Connection = sqlConnection1
        sqlCommand1.CommandType = CommandType.StoredProcedure
        Try
            sqlCommand1.CommandText = "Update_Branches"

            sqlCommand1.Parameters.Add("@BWCode", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BwCodeID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWAccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWBrWaName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWPhone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWFax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWAddress", SqlDbType.NVarChar, 250).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWType", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWMobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@NotIm", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWImage", SqlDbType.Image).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWVatNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWBrWaNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWIdnitityNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            sqlCommand1.Parameters.Add("@BWStatus", SqlDbType.Bit).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWAddressEng", SqlDbType.NVarChar, 250).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWZip", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWIDistrict", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWBulidNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@BWExtraNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
            sqlCommand1.Parameters.Add("@CityID", SqlDbType.Int).Direction = ParameterDirection.Input

            sqlCommand1.Parameters(0).Value = TxtBranchID.Text
            sqlCommand1.Parameters(1).Value = TxtBranchNo.Text
            sqlCommand1.Parameters(2).Value = TxtAccountNo.Text
            sqlCommand1.Parameters(3).Value = TxtBranchNameArb.Text
            sqlCommand1.Parameters(4).Value = TxtBranchContactArb.Text
            sqlCommand1.Parameters(5).Value = TxtBranchPhone.Text
            sqlCommand1.Parameters(6).Value = TxtBranchFax.Text
            sqlCommand1.Parameters(7).Value = TxtBranchAddressArb.Text
            sqlCommand1.Parameters(8).Value = 0
            sqlCommand1.Parameters(9).Value = TxtMobile.Text

            ' A "-1" marker gives @NotIm 0 and a NULL image here too, so clearing the logo and
            ' saving removes it.
            If OpenFileDialog1.FileName <> "" Then
                sqlCommand1.Parameters(10).Value = 0

            Else
                sqlCommand1.Parameters(10).Value = 1
            End If


            If OpenFileDialog1.FileName <> "" Then

                If OpenFileDialog1.FileName <> "-1" Then
                    Dim stream As New System.IO.FileStream( _
                                OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read)
                    Dim reader As New System.IO.BinaryReader(stream)
                    Dim Photo As Byte() = New Byte(stream.Length - 1) {}

                    reader.Read(Photo, 0, CType(stream.Length, Integer))

                    sqlCommand1.Parameters(11).Value = Photo
                Else
                    sqlCommand1.Parameters(11).Value = DBNull.Value
                End If
            Else
                sqlCommand1.Parameters(11).Value = DBNull.Value

            End If

            sqlCommand1.Parameters(12).Value = TxtBranchTax.Text
            sqlCommand1.Parameters(13).Value = TxtBranchNameEng.Text
            sqlCommand1.Parameters(14).Value = TxtIdnitityNo.Text


            sqlCommand1.Parameters(15).Value = "True"

            sqlCommand1.Parameters(16).Value = TxtBranchAddressEng.Text
            sqlCommand1.Parameters(17).Value = TxtZip.Text
            sqlCommand1.Parameters(18).Value = TxtDist.Text
            sqlCommand1.Parameters(19).Value = TxtBulidNo.Text
            sqlCommand1.Parameters(20).Value = TxtSubNo.Text
            If CmbCountry.Text = "" Then
                sqlCommand1.Parameters(21).Value = DBNull.Value
            Else
                sqlCommand1.Parameters(21).Value = CmbCountry.SelectedValue
            End If
            If CmbCity.Text = "" Then
                sqlCommand1.Parameters(22).Value = DBNull.Value
            Else
                sqlCommand1.Parameters(22).Value = CmbCity.SelectedValue
            End If


            n = sqlCommand1.ExecuteNonQuery()

            ' The audit call uses 0, 1 where the insert uses 0, 0 and the delete uses 0, 2.
            Clsmain.SaveAllTransfer("تعديل فرع", 0, 1, TxtBranchNo.Text, 0)

            If n > 0 Then

                SAVERECORDSTAMP()

                TxtBranchNo.ReadOnly = True
                BTNENABLEDTRUE()
                ' Remembers the list position before FillCom rebuilds the list. Restoring it
                ' reselects the same row as long as the order did not change, and that raises
                ' SelectedIndexChanged, which reloads the saved record.
                Dim Xindex As Integer
                Xindex = LisBSearch.SelectedIndex
                FillCom()
                LisBSearch.SelectedIndex = Xindex

            End If


        Catch ex As Exception
        End Try
        sqlCommand1.Dispose()
        sqlConnection1.Close()
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Needs a shown branch. Users without OperationPIN must pass the PIN dialog, and a P of 0
    ''' cancels. Otherwise X is set True and edit mode begins, so the next save updates this branch.
    ''' </summary>
    Public Sub BTNUPDATERECORD()
        If TxtBranchNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectEditN"), Clsmain.GetMsg("HeaderRepN"))
        Else


            If Not ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.OperationPIN) Then
                Dim frm As New Classes.FrmConfimPasswordPIN
                frm.ShowDialog()
                If frm.P = 0 Then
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
    ''' <summary>
    ''' Discards edits by returning to browse mode and reloading whatever branch the list still has
    ''' selected. After a cancelled New, that is the branch shown before.
    ''' </summary>
    Public Sub BTNUNDORECORD()

        BTNENABLEDTRUE()
        TxtBranchNo.ReadOnly = True

        ShowBranches(LisBSearch.SelectedValue)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click

        Me.Close()

    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETEDRECORD()
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts. Each one runs only when its matching button is enabled, so keys follow
    ''' the same permissions and mode as the buttons: F2 new, F3 edit, F4 print, F5 save, F6 undo,
    ''' F8 delete, Esc exit. Enter moves focus like Tab. The function returns False, so the key
    ''' continues through normal processing.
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
    ''' Deletes the shown branch. It needs a loaded branch and refuses when GetCount3 reports
    ''' exactly 1 branch, so the last branch cannot be deleted. It then asks for confirmation and
    ''' requires the PIN unless OperationPIN is granted. Rows are matched by branch number with
    ''' BWType 0.
    ''' </summary>
    Public Sub DELETEDRECORD()
        If TxtBranchNo.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
        Else
            If Clsmain.GetCount3("BranchsAndWarehouse", "BWType", 0) = 1 Then
                MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))
            Else

                Dim result As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                     MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
                If result = DialogResult.Yes Then

                    ' The PIN check comes after the Yes/No prompt, so cancelling the PIN aborts
                    ' even after the user confirmed.
                    If Not ClsPer.HasPermission(PermissionString, Classes.ClsPermissions.Permissions.OperationPIN) Then
                        Dim frm As New Classes.FrmConfimPasswordPIN
                        frm.ShowDialog()
                        If frm.P = 0 Then
                            Exit Sub
                        End If
                    End If


                    Dim sqlConnection1 As New SqlConnection()
                    Dim sqlCommand1 As New SqlCommand

                    Dim n As Integer


                    sqlConnection1.ConnectionString = SqlConstring
                    sqlConnection1.Open()


                    sqlCommand1.Connection = sqlConnection1
                    sqlCommand1.CommandType = CommandType.Text

                    Try

                        sqlCommand1.CommandText = "Delete from dbo.BranchsAndWarehouse   where  BwCodeID =@BwCodeID And BWType=0"
                        sqlCommand1.Parameters.AddWithValue("@BwCodeID", TxtBranchNo.Text)

                        n = sqlCommand1.ExecuteNonQuery()

                        ' Only a delete that removed a row logs the audit entry, deletes the
                        ' linked account, clears the form and reloads the list.
                        If n > 0 Then
                            Clsmain.SaveAllTransfer("حذف فرع", 0, 2, TxtBranchNo.Text, 0)
                            Clsmain.DeleteAccountNo(TxtAccountNo.Text)
                            CLEARDATA()

                            FillCom()
                        End If

                    Catch ex As Exception

                        ' Any database error during the delete, such as rows elsewhere still
                        ' referencing this branch, shows the cannot-delete message instead of
                        ' failing.
                        MessageBox.Show(Clsmain.GetMsg("NotDeleteN"), Clsmain.GetMsg("HeaderRepN"))

                    End Try
                    sqlCommand1.Dispose()
                    sqlConnection1.Close()

                Else

                    Exit Sub

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every change of selection, including ones made in code by Load, UPDATERECORD and FillCom,
    ''' reloads the form from the database; errors are ignored.
    ''' </summary>
    Private Sub LisBSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LisBSearch.SelectedIndexChanged

        Try

            ShowBranches(LisBSearch.SelectedValue)

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Loads one branch by BWCode into the fields. The country is set before FillCity so the city
    ''' list holds that country's cities before CityID is selected. If no row matches, the fields
    ''' keep their previous values. Both images are then read by TxtBranchID, and ChBranch is set
    ''' from the stored default branch.
    ''' </summary>
    Public Function ShowBranches(ByVal ValueID As String)
        Try
            Dim dr As SqlDataReader
            Dim SqlConnection1 As New SqlConnection()
            Dim Command As New SqlCommand()
            SqlConnection1.ConnectionString = SqlConstring


            Command.Connection = SqlConnection1
            SqlConnection1.Open()
            Command.CommandText = "select * from BranchsAndWarehouse where BWCode =@BWCode And BWType=0"
            Command.Parameters.AddWithValue("@BWCode", ValueID)


            dr = Command.ExecuteReader()
            If dr.Read() Then

                TxtBranchID.Text = dr.Item("BWCode").ToString
                TxtBranchNo.Text = dr.Item("BwCodeID").ToString
                TxtBranchNameArb.Text = dr.Item("BWBrWaName").ToString
                TxtBranchNameEng.Text = dr.Item("BWBrWaNameEng").ToString
                TxtBranchContactArb.Text = dr.Item("BWPerson").ToString
                TxtBranchAddressArb.Text = dr.Item("BWAddress").ToString
                TxtBranchAddressEng.Text = dr.Item("BWAddressEng").ToString
                TxtBranchFax.Text = dr.Item("BWFax").ToString
                TxtAccountNo.Text = dr.Item("BWAccID").ToString
                TxtBranchPhone.Text = dr.Item("BWPhone").ToString
                TxtMobile.Text = dr.Item("BWMobile").ToString
                TxtBranchTax.Text = dr.Item("BWVatNo").ToString
                TxtIdnitityNo.Text = dr.Item("BWIdnitityNo").ToString
                TxtBulidNo.Text = dr.Item("BWBulidNo").ToString
                TxtSubNo.Text = dr.Item("BWExtraNo").ToString
                TxtDist.Text = dr.Item("BWIDistrict").ToString
                TxtZip.Text = dr.Item("BWZip").ToString
                CmbCountry.SelectedValue = dr.Item("CountryID").ToString
                FillCity()
                CmbCity.SelectedValue = dr.Item("CityID").ToString

            End If
            dr.Close()
            SqlConnection1.Close()

            SHOWPHOTOLOG()
            SHOWPHOTOSTAMP()
            ' ChBranch is checked only when the stored BranchID value equals this branch's BWCode;
            ' an empty stored value always unchecks it.
            Dim str2 As String = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "BranchID")
            If str2 <> "" Then
                If str2 = TxtBranchID.Text Then
                    ChBranch.Checked = True
                Else
                    ChBranch.Checked = False
                End If
            Else
                ChBranch.Checked = False
            End If

        Catch ex As Exception

        End Try


    End Function


    ''' <summary>
    ''' Reads the logo bytes with ExecuteScalar. When no row matches, the result is Nothing and the
    ''' picture keeps its current image. A NULL column comes back as DBNull, cannot be converted to
    ''' Byte(), and lands in the Catch, which clears the picture.
    ''' </summary>
    Private Sub SHOWPHOTOLOG()
        Try
            Dim sqlstr As String
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            sqlstr = "Select BWImage from BranchsAndWarehouse where BWCode =@BWCode And BWType=0"
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            con.Open()
            Dim cmd As New SqlCommand(sqlstr, con)
            cmd.Parameters.AddWithValue("@BWCode", TxtBranchID.Text)
            ' Under late binding the scalar result converts directly to a byte array when the
            ' column holds image data.
            Dim arrImage() As Byte = cmd.ExecuteScalar()

            If arrImage Is Nothing = False Then
                If arrImage.Length > 0 Then
                    Dim ms As New IO.MemoryStream(arrImage, True)

                    ms.Write(arrImage, 0, arrImage.Length)
                    PCBLogo.Image = New Bitmap(ms)

                    ms.Close()
                Else
                    PCBLogo.Image = Nothing
                End If
            End If

            con.Close()

        Catch ex As Exception
            PCBLogo.Image = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Same logic as SHOWPHOTOLOG for the BWImageStamp column and PCBStamp.
    ''' </summary>
    Private Sub SHOWPHOTOSTAMP()
        Try
            Dim sqlstr As String
            Dim con As New SqlConnection
            con.ConnectionString = SqlConstring
            sqlstr = "Select BWImageStamp from BranchsAndWarehouse where BWCode =@BWCode And BWType=0"
            If con.State = ConnectionState.Open Then
                con.Close()
            End If
            con.Open()
            Dim cmd As New SqlCommand(sqlstr, con)
            cmd.Parameters.AddWithValue("@BWCode", TxtBranchID.Text)
            Dim arrImage() As Byte = cmd.ExecuteScalar()

            If arrImage Is Nothing = False Then
                If arrImage.Length > 0 Then
                    Dim ms As New IO.MemoryStream(arrImage, True)

                    ms.Write(arrImage, 0, arrImage.Length)
                    PCBStamp.Image = New Bitmap(ms)

                    ms.Close()
                Else
                    PCBStamp.Image = Nothing
                End If
            End If

            con.Close()

        Catch ex As Exception
            PCBStamp.Image = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' Each keystroke refilters LisBSearch. Index 0 matches on branch number while still showing
    ''' the Arabic name; index 1 matches on the name in the interface language.
    ''' </summary>
    Private Sub TxtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSearch.TextChanged
        If CmbSearch.SelectedIndex = 0 Then
            Clsmain.SearchTabNo8("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BwCodeID", TxtSearch.Text, "BWType", 0, LisBSearch)
        ElseIf CmbSearch.SelectedIndex = 1 Then
            If currentLanguage = "ar-Sa" Then
                Clsmain.SearchTabNo8("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWBrWaName", TxtSearch.Text, "BWType", 0, LisBSearch)
            ElseIf currentLanguage = "en-Us" Then
                Clsmain.SearchTabNo8("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWBrWaNameEng", TxtSearch.Text, "BWType", 0, LisBSearch)
            End If
        End If
    End Sub



    ''' <summary>
    ''' Opens the account tree picker, which hands back its choice through the shared AccNoR. A
    ''' non-"0" choice copies the account's names and tax number into the branch. AccNoR is reset to
    ''' 0 so a later cancelled pick is not mistaken for this one.
    ''' </summary>
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click


        Dim frm As New FrmTreeAccount
        frm.ShowDialog()
        TxtAccountNo.Text = AccNoR


        If TxtAccountNo.Text.ToString <> "0" Then

            ShowDataReady(AccNoR)

            TxtBranchNameArb.Focus()

        End If
        AccNoR = 0


    End Sub

    ''' <summary>
    ''' Copies AccName, AccNameEng and TaxNo of the given account into the branch name and tax
    ''' fields; a missing account leaves them as they are.
    ''' </summary>
    Public Function ShowDataReady(ByVal AccIDR As String)
        Try
            Dim dr As SqlDataReader
            Dim SqlConnection1 As New SqlConnection()
            Dim Command As New SqlCommand()
            SqlConnection1.ConnectionString = SqlConstring


            Command.Connection = SqlConnection1
            SqlConnection1.Open()
            Command.CommandText = "Select AccName,AccNameEng,TaxNo from TreeAccount where AccID =@AccID"
            Command.Parameters.AddWithValue("@AccID", AccIDR)


            dr = Command.ExecuteReader()
            If dr.Read() Then
                TxtBranchNameArb.Text = dr.Item("AccName").ToString
                TxtBranchNameEng.Text = dr.Item("AccNameEng").ToString
                TxtBranchTax.Text = dr.Item("TaxNo").ToString
            End If
            dr.Close()
            SqlConnection1.Close()

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Allows only Enter (13), NUL (0), Backspace (8) and digits in the branch number; every other
    ''' key is swallowed by setting Handled.
    ''' </summary>
    Private Sub TxtBranchNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBranchNo.KeyPress
        If Not Asc(e.KeyChar) = 13 Then
            If Asc(e.KeyChar) <> 0 Then
                If Asc(e.KeyChar) <> 8 Then
                    If Not IsNumeric(e.KeyChar) Then

                        e.Handled = True

                    End If
                End If
            End If
        End If
    End Sub

    Private Sub TxtBranchNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBranchNo.TextChanged

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Builds the report query from the search box. An empty box lists all branches; otherwise it
    ''' does a prefix LIKE on number or name, with quotes doubled. Searching O'N gives like
    ''' N'O''N%'. The report file is chosen by language, and the query, dataset and path are handed
    ''' to ClsReport before the report window opens. Errors are ignored.
    ''' </summary>
    Public Function BTNPRINTED()
        Try

            Dim StrSQL As String = ""
            Dim RptDSh As New Reports.DSReport
            If TxtSearch.Text = "" Then

                StrSQL = "Select * from BranchsAndWarehouse where BWType=0"

            Else
                If CmbSearch.SelectedIndex = 0 Then
                    StrSQL = "Select * from BranchsAndWarehouse where BWType=0 and BwCodeID  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                ElseIf CmbSearch.SelectedIndex = 1 Then
                    If currentLanguage = "ar-Sa" Then
                        StrSQL = "Select * from BranchsAndWarehouse where BWType=0 and BWBrWaName  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                    ElseIf currentLanguage = "en-Us" Then
                        StrSQL = "Select * from BranchsAndWarehouse where BWType=0 and BWBrWaNameEng  like N'" & TxtSearch.Text.Replace("'", "''") & "%'"
                    End If
                End If

            End If
            Dim RPTH As String = ""
            If currentLanguage = "ar-Sa" Then
                RPTH = Application.StartupPath & "\Branches.rpt"
            ElseIf currentLanguage = "en-Us" Then
                RPTH = Application.StartupPath & "\BranchesEng.rpt"
            End If
            Dim Cls As New Reports.ClsReport
            Cls.SetvaluesForReport(StrSQL, RptDSh, RPTH, "BranchsAndWarehouse")
            Dim frm As New Reports.FrmMainReport
            frm.Show()
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' One filter shared by phone, fax, mobile and identity number: only Enter, NUL, Backspace and
    ''' digits get through.
    ''' </summary>
    Private Sub TxtBranchPhone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBranchPhone.KeyPress, TxtBranchFax.KeyPress, TxtMobile.KeyPress, TxtIdnitityNo.KeyPress
        If Not Asc(e.KeyChar) = 13 Then
            If Asc(e.KeyChar) <> 0 Then
                If Asc(e.KeyChar) <> 8 Then
                    If Not IsNumeric(e.KeyChar) Then

                        e.Handled = True

                    End If
                End If
            End If
        End If
    End Sub

    Private Sub TxtBranchPhone_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBranchPhone.TextChanged

    End Sub

    ''' <summary>
    ''' Every key except Backspace is suppressed, so the account number can only come from
    ''' BTNADDRECORD, the account picker or a loaded record, or be erased.
    ''' </summary>
    Private Sub TxtAccountNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAccountNo.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub


    Private Sub TxtAccountNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAccountNo.TextChanged

    End Sub

    ''' <summary>
    ''' Switches the keyboard layout to Arabic when the Arabic name box gets focus.
    ''' </summary>
    Private Sub TxtBranchNameArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBranchNameArb.GotFocus
        Clsmain.SetKeyboardLanguage("AR")
    End Sub

    ''' <summary>
    ''' Sets the "-1" marker so the next save stores a NULL logo, and clears the preview.
    ''' </summary>
    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClearLogo.Click
        OpenFileDialog1.FileName = "-1"
        PCBLogo.Image = Nothing

    End Sub

    ''' <summary>
    ''' English name and English address switch the keyboard layout to English.
    ''' </summary>
    Private Sub TxtBranchNameEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBranchNameEng.GotFocus, TxtBranchAddressEng.GotFocus
        Clsmain.SetKeyboardLanguage("EN")
    End Sub

    ''' <summary>
    ''' Acts only in edit mode. A chosen file is previewed and copied into the Images folder under
    ''' the program folder, overwriting any same-named file. The last path segment becomes the file
    ''' name, and TxtImageLogo ends as a relative path; C:\pics\logo.jpg becomes \Images\logo.jpg.
    ''' The bytes saved later are still read from OpenFileDialog1.FileName. Any error is ignored.
    ''' </summary>
    Private Sub BtnAddLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddLogo.Click
        Try
            If BtnSave.Enabled = False Then Exit Sub
            Dim Newimg As String = ""
            Dim obj As String


            With OpenFileDialog1
                ' File filters
                .Filter = "JPEGFILES(*.jpg)|*.jpg |ALLFILES(*.*)|*.*"
                ' Filter index
                .FilterIndex = 1
                .Title = Clsmain.GetMsg("SelectImageN")

                .ShowDialog()
                If Len(.FileName) > 0 Then

                    PCBLogo.Image = System.Drawing.Image.FromFile(OpenFileDialog1.FileName)
                    TxtImageLogo.Text = OpenFileDialog1.FileName
                End If
                If Directory.Exists(Application.StartupPath & "\Images") Then
                Else
                    Directory.CreateDirectory(Application.StartupPath & "\Images")
                End If
                Dim Pathd As String
                Pathd = Application.StartupPath & "\Images\"
                Dim fso As New FileSystemObject
                ' File copy
                fso.CopyFile(TxtImageLogo.Text, Pathd, True)
                fso = Nothing
                Dim path As System.Array, J As Integer
                path = TxtImageLogo.Text.Split("\")
                ' The loop leaves obj holding the last segment after splitting on backslashes,
                ' i.e. the bare file name.
                For J = 0 To path.Length - 1
                    obj = path(J)
                Next
                TxtImageLogo.Text = obj
                Newimg = "\Images\" & obj

                If File.Exists(Application.StartupPath & "\Images\" & TxtImageLogo.Text) Then
                    PCBLogo.Image = System.Drawing.Image.FromFile(Pathd & TxtImageLogo.Text)
                End If

                Dim logofileinfo As FileInfo
                Dim logofilesize As Long
                logofileinfo = New FileInfo(.FileName)
                logofilesize = logofileinfo.Length

                ' The limit is 153600 bytes, i.e. 150 × 1024, measured on the chosen file.
                ' Exceeding it clears the preview and warns; OpenFileDialog1.FileName keeps the
                ' chosen path.
                If logofilesize > 153600 Then
                    PCBLogo.Image = Nothing
                    MessageBox.Show(Clsmain.GetMsg("SelectImageSize"), Clsmain.GetMsg("HeaderRep"))

                End If
                obj = Pathd & obj
                TxtImageLogo.Text = Newimg

            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same steps as BtnAddLogo_Click for the stamp. The path left in OpenFileDialog2.FileName is
    ''' what SAVERECORDSTAMP reads after the next successful save.
    ''' </summary>
    Private Sub BtnAddStamp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddStamp.Click
        Try
            If BtnSave.Enabled = False Then Exit Sub
            Dim Newimg As String = ""
            Dim obj As String


            With OpenFileDialog2
                ' File filters
                .Filter = "JPEGFILES(*.jpg)|*.jpg |ALLFILES(*.*)|*.*"
                ' Filter index
                .FilterIndex = 1
                .Title = Clsmain.GetMsg("SelectImageN")

                .ShowDialog()
                If Len(.FileName) > 0 Then

                    PCBStamp.Image = System.Drawing.Image.FromFile(OpenFileDialog2.FileName)
                    TxtImageStamp.Text = OpenFileDialog2.FileName
                End If
                If Directory.Exists(Application.StartupPath & "\Images") Then
                Else
                    Directory.CreateDirectory(Application.StartupPath & "\Images")
                End If
                Dim Pathd As String
                Pathd = Application.StartupPath & "\Images\"
                Dim fso As New FileSystemObject
                ' File copy
                fso.CopyFile(TxtImageStamp.Text, Pathd, True)
                fso = Nothing
                Dim path As System.Array, J As Integer
                path = TxtImageStamp.Text.Split("\")
                For J = 0 To path.Length - 1
                    obj = path(J)
                Next
                TxtImageStamp.Text = obj
                Newimg = "\Images\" & obj

                If File.Exists(Application.StartupPath & "\Images\" & TxtImageStamp.Text) Then
                    PCBStamp.Image = System.Drawing.Image.FromFile(Pathd & TxtImageStamp.Text)
                End If

                Dim stampfileinfo As FileInfo
                Dim stampfilesize As Long
                stampfileinfo = New FileInfo(.FileName)
                stampfilesize = stampfileinfo.Length

                ' Same 153600-byte limit as the logo; only the preview is cleared and
                ' OpenFileDialog2.FileName is left as chosen.
                If stampfilesize > 153600 Then
                    PCBStamp.Image = Nothing
                    MessageBox.Show(Clsmain.GetMsg("SelectImageSize"), Clsmain.GetMsg("HeaderRep"))

                End If
                obj = Pathd & obj
                TxtImageStamp.Text = Newimg

            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the "-1" marker so SAVERECORDSTAMP stores NULL on the next save, and clears the
    ''' preview.
    ''' </summary>
    Private Sub BtnClearStamp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClearStamp.Click
        OpenFileDialog2.FileName = "-1"
        PCBStamp.Image = Nothing

    End Sub

    ''' <summary>
    ''' Opens the countries form and then refills the country list so new entries appear. It selects
    ''' the country the form returned in COID, if any, and rebuilds the city list for the selected
    ''' country.
    ''' </summary>
    Private Sub BtnCountry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCountry.Click

        Dim Frm As FrmCountries
        Frm = New FrmCountries
        Frm.ShowDialog()
        FillCountry()
        If Not Frm.COID = "" Then
            CmbCountry.SelectedValue = Frm.COID
        End If
        FillCity()
    End Sub


    ''' <summary>
    ''' Refills cities after the cities form closes and selects the returned CIID when one came
    ''' back.
    ''' </summary>
    Private Sub BtnCity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCity.Click
        Dim Frm As FrmCitys
        Frm = New FrmCitys
        Frm.ShowDialog()
        FillCity()
        If Not Frm.CIID = "" Then
            CmbCity.SelectedValue = Frm.CIID
        End If
    End Sub
    ''' <summary>
    ''' Fills CmbCountry with CountryID as the value and the name column for the interface language.
    ''' </summary>
    Public Sub FillCountry()

        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("Country", "CConNameArb", "CountryID", CmbCountry)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("Country", "CConNameEng", "CountryID", CmbCountry)
        End If
    End Sub

    ''' <summary>
    ''' Lists only the cities whose CountryID equals the selected country, so it must be called
    ''' again after every country change.
    ''' </summary>
    Public Sub FillCity()
        If currentLanguage = "ar-Sa" Then

            Clsmain.FILLCOMBOBOX6("Cities", "CityNameArb", "CityID", "CountryID", CmbCountry.SelectedValue, CmbCity)

        ElseIf currentLanguage = "en-Us" Then

            Clsmain.FILLCOMBOBOX6("Cities", "CityNameEng", "CityID", "CountryID", CmbCountry.SelectedValue, CmbCity)

        End If

    End Sub

    ''' <summary>
    ''' Checked stores this branch's BWCode as the per-user BranchID value under the application
    ''' name; unchecked stores an empty string. ShowBranches reads that value back to decide the
    ''' checkbox state.
    ''' </summary>
    Private Sub ChBranch_Click(sender As System.Object, e As System.EventArgs) Handles ChBranch.Click
        If ChBranch.Checked = True Then
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "BranchID", TxtBranchID.Text)

        Else

            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "BranchID", "")
        End If

    End Sub
End Class
