' Runs an initial setup form that loads and saves the starting configuration: the active financial
' year, the main branch (BWType 0), the company record and the first user with TypeUser 0. On load
' it fills the lookup combo boxes and then reads each record from SQL Server into its tab page.
' The country must be selected before FillCity runs, because the city list is filtered by the
' chosen country. Saving, through the button or F5, runs Validations and then writes the company
' through a stored procedure. It then updates the year, branch and user rows and sets ShowSetup in
' SettingSystem before closing. Each database method opens and closes its own connection from the
' shared SqlConstring, and currentLanguage picks between the Arabic and English name columns.
Imports Classes
Imports System.Data.SqlClient
Imports System.IO
Imports System.Globalization
Public Class FrmSettingSetup
    ''' <summary>
    ''' Helper object used throughout for combo filling, localized message text, setting lookups and
    ''' calendar conversion.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    Dim BasicData As New BasicData.ClsBasicData

    ''' <summary>
    ''' The order is needed: the lookup lists are filled before ShowComponyData assigns
    ''' SelectedValue to them, or the saved country, city and identifier type would find no matching
    ''' item. If any step throws, the remaining loads are skipped and the form opens with those
    ''' fields blank.
    ''' </summary>
    Private Sub FrmSettingSetup_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Only en-Us mirrors the layout; ar-Sa keeps the designer layout, and any other value
            ' does neither.
            If currentLanguage = "ar-Sa" Then

            ElseIf currentLanguage = "en-Us" Then
                flipflop()
            End If
            FillCountry()
            FillCity()
            FilltypeDefi()
            ShowYear()
            ShowComponyData()
            ShowBranches()
            ShowGroupUsers()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Mirrors each control on every TabPage found one level below the form's top-level controls,
    ''' keeping Top. Example: page width 600, control Left 20 and Width 100 gives new Left 600 - (20
    ''' + 100) = 480. Controls nested inside a container on a page are moved with their container,
    ''' not individually.
    ''' </summary>
    Sub flipflop()
        For Each ctl As Control In Me.Controls
            With ctl
                For Each c As Control In ctl.Controls
                    If TypeOf (c) Is TabPage Then
                        For Each ctrl As Control In c.Controls
                            With ctrl
                                .Location = New System.Drawing.Point(Val(c.Width - (ctrl.Left + ctrl.Width)), ctrl.Top)
                            End With
                        Next
                    End If

                Next
            End With
        Next
    End Sub
    ''' <summary>
    ''' Passes the Country table, the name column for the current language and CountryID as the
    ''' value column, so CmbCountry.SelectedValue holds a CountryID.
    ''' </summary>
    Sub FillCountry()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("Country", "CConNameArb", "CountryID", CmbCountry)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("Country", "CConNameEng", "CountryID", CmbCountry)
        End If
    End Sub
    ''' <summary>
    ''' Filters Cities by CountryID equal to the current CmbCountry.SelectedValue, so it must run
    ''' again whenever the country changes. It is called from Load, the country change handler,
    ''' ShowComponyData and BtnCountry_Click.
    ''' </summary>
    Sub FillCity()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("Cities", "CityNameArb", "CityID", "CountryID", CmbCountry.SelectedValue, CmbCity)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("Cities", "CityNameEng", "CityID", "CountryID", CmbCountry.SelectedValue, CmbCity)
        End If
    End Sub
    ''' <summary>
    ''' Loads identifier types whose IndType is "0", with ID as the value column.
    ''' </summary>
    Sub FilltypeDefi()
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("InvoiceIndentifyType", "IndNameArb", "ID", "IndType", "0", CmbTypeDif)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("InvoiceIndentifyType", "IndNameEng", "ID", "IndType", "0", CmbTypeDif)
        End If
        ' Value 0 is the "no identifier type" choice: Validations skips the identifier-number
        ' check for it and the selection handler disables TxtDefinNo.
        CmbTypeDif.SelectedValue = 0
    End Sub
    Private Sub CmbTypeDif_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTypeDif.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Updates the user row keyed by TxtUserNo, which ShowGroupUsers fills. The password is stored
    ''' through ClsEncr_Descr.Encrypt, matching the Decrypt used when it is shown. The connection
    ''' opens before the Try, so a connection failure propagates to the caller instead of being
    ''' caught here.
    ''' </summary>
    Public Sub UPDATERECORDUser()

        Dim Conn As New SqlConnection
        Conn.ConnectionString = SqlConstring
        If Conn.State = ConnectionState.Closed Then Conn.Open()
        Dim Comm As New SqlCommand
        With Comm

            .Connection = Conn
            .CommandType = CommandType.Text
            Try

                .CommandText = "Update UsersData set UserName=@UserName , UserPassword=@UserPassword where UserID=@UserID"
                .Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
                .Parameters.Add("@UserName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                .Parameters.Add("@UserPassword", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                ' CInt on an empty or non-numeric TxtUserNo throws inside the Try, so no row is
                ' updated and the save sequence continues.
                .Parameters(0).Value = CInt(TxtUserNo.Text)
                .Parameters(1).Value = TxtUserArb.Text
                .Parameters(2).Value = ClsEncr_Descr.Encrypt(TxtPassword.Text)
                ' The affected-row count is read but has no effect; zero rows updated looks the
                ' same as success.
                Dim ex As Integer = Comm.ExecuteNonQuery()
                If ex > 0 Then

                End If
            Catch ex As Exception

            End Try
        End With
        Comm.Dispose()
        Conn.Close()
    End Sub

    ''' <summary>
    ''' Sets ShowSetup to 1 on every SettingSystem row, because the statement has no WHERE clause.
    ''' It runs last in the save sequence.
    ''' </summary>
    Public Sub UPDATERECORDOp()

        Dim Conn As New SqlConnection
        Conn.ConnectionString = SqlConstring
        If Conn.State = ConnectionState.Closed Then Conn.Open()
        Dim Comm As New SqlCommand
        With Comm

            .Connection = Conn
            .CommandType = CommandType.Text
            Try

                .CommandText = "Update SettingSystem set ShowSetup=@ShowSetup"

                .Parameters.Add("@ShowSetup", SqlDbType.Int).Direction = ParameterDirection.Input
                .Parameters(0).Value = 1
                Dim ex As Integer = Comm.ExecuteNonQuery()
                If ex > 0 Then

                End If
            Catch ex As Exception

            End Try
        End With
        Comm.Dispose()
        Conn.Close()
    End Sub

    ''' <summary>
    ''' Loads the first branch row with BWType 0 into the branch tab. TxtBID receives BWCode, the
    ''' key UPDATERECORDBranch later uses. With no matching row, the branch fields stay blank and
    ''' that update has no key to match.
    ''' </summary>
    Function ShowBranches()
        Try
            Dim Conn As New SqlConnection
            Conn.ConnectionString = SqlConstring
            Dim Comm As New SqlCommand
            Comm.Connection = Conn
            If Conn.State = ConnectionState.Closed Then Conn.Open()
            Comm.CommandText = ("Select * from BranchsAndWarehouse where  BWType=0")
            Dim dr As SqlDataReader = Comm.ExecuteReader()
            If dr.Read Then
                TxtBID.Text = dr.Item("BWCode").ToString
                TxtBranchNo.Text = dr.Item("BwCodeID").ToString
                TxtBranchNameArb.Text = dr.Item("BWBrWaName").ToString
                TxtBranchNameEng.Text = dr.Item("BWBrWaNameEng").ToString
                TxtBranchContactArb.Text = dr.Item("BWPerson").ToString
                TxtBranchAddressArb.Text = dr.Item("BWAddress").ToString
                TxtBranchAddressEng.Text = dr.Item("BWAddressEng").ToString
                TxtBranchFax.Text = dr.Item("BWFax").ToString
                TxtBranchPhone.Text = dr.Item("BWPhone").ToString
                TxtBranchMobile.Text = dr.Item("BWMobile").ToString
                TxtBranchTax.Text = dr.Item("BWVatNo").ToString
                TxtBranchIdnitityNo.Text = dr.Item("BWIdnitityNo").ToString
                TxtBranchBulidNo.Text = dr.Item("BWBulidNo").ToString
                TxtBranchSubNo.Text = dr.Item("BWExtraNo").ToString
                TxtBranchDist.Text = dr.Item("BWIDistrict").ToString
                TxtBranchZip.Text = dr.Item("BWZip").ToString

            End If
            dr.Close()
            Comm.Dispose()
            Conn.Close()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Loads the first financial year whose Status is 'True'. TxtID receives FinancialID, the key
    ''' UPDATERECORD uses.
    ''' </summary>
    Function ShowYear()
        Try

            Dim Conn As New SqlConnection
            Conn.ConnectionString = SqlConstring
            Dim Comm As New SqlCommand
            Comm.Connection = Conn
            If Conn.State = ConnectionState.Closed Then Conn.Open()
            Comm.CommandText = (" Select * from FinancialYear where Status='True'")
            Dim dr As SqlDataReader = Comm.ExecuteReader()
            If dr.Read Then
                TxtID.Text = dr.Item("FinancialID").ToString

                TxtFinicialName.Text = dr.Item("FinancialName").ToString
                ' Setting DTFrom fires DTFrom_ValueChanged, which recomputes DTTo. DTTo is
                ' assigned after DTFrom so the stored end date overwrites that computed value.
                DTFrom.Text = dr.Item("BeginingFYGr").ToString
                DTTo.Text = dr.Item("EndingFYGr").ToString
                TxtNote.Text = dr.Item("Notes").ToString
            End If
            dr.Close()
            Comm.Dispose()
            Conn.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Form-wide shortcuts: Enter moves focus like Tab, F8 removes the logo the same way BtnClear
    ''' does, F5 saves while BtnSave is enabled, and Escape closes while BtnExit is enabled. No
    ''' value is returned explicitly, so the function returns False and each key still goes on to
    ''' normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F8 Then
            ' "-1" marks the logo as removed: SAVERECORD then sends DBNull for the image and 0 for
            ' NotIm, unlike an empty FileName, which sends NotIm 1.
            OpenFileDialog1.FileName = "-1"
            PCBLog.Image = Nothing
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled Then
                Me.Close()
            Else
            End If
        End If

    End Function
    ''' <summary>
    ''' The writes run in this order: company, financial year, branch, user, then the setup flag.
    ''' Each method handles its own exceptions, so a failed step does not stop the later ones, and
    ''' the form closes either way once validation passes.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() Then
            SAVERECORD()
            UPDATERECORD()
            UPDATERECORDBranch()
            UPDATERECORDUser()
            UPDATERECORDOp()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Updates the financial year keyed by TxtID. The Gregorian texts are stored as typed, and the
    ''' other two date columns are derived from them by a converter chosen from the TypeCalendarNo
    ''' setting.
    ''' </summary>
    Public Sub UPDATERECORD()
        Dim Conn As New SqlConnection
        Conn.ConnectionString = SqlConstring
        If Conn.State = ConnectionState.Closed Then Conn.Open()
        Dim Comm As New SqlCommand
        With Comm
            .Connection = Conn
            .CommandType = CommandType.Text
            Try
                .Parameters.Clear()
                .CommandText = "Update FinancialYear set BeginingFYGr=@BeginingFYGr,EndingFYGr=@EndingFYGr,BeginingFYHi=@BeginingFYHi,EndingFYHi=@EndingFYHi,FinancialName=@FinancialName,Notes=@Notes where FinancialID=@FinancialID"
                .Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
                .Parameters.Add("@BeginingFYGr", SqlDbType.NVarChar, 30).Direction = ParameterDirection.Input
                .Parameters.Add("@EndingFYGr", SqlDbType.NVarChar, 30).Direction = ParameterDirection.Input
                .Parameters.Add("@BeginingFYHi", SqlDbType.NVarChar, 30).Direction = ParameterDirection.Input
                .Parameters.Add("@EndingFYHi", SqlDbType.NVarChar, 30).Direction = ParameterDirection.Input
                .Parameters.Add("@FinancialName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                .Parameters.Add("@Notes", SqlDbType.NText).Direction = ParameterDirection.Input
                ' TxtID holds text; the conversion to the Int parameter happens at execution, so
                ' an empty value makes ExecuteNonQuery throw and nothing is written.
                .Parameters(0).Value = TxtID.Text
                .Parameters(1).Value = DTFrom.Text
                .Parameters(2).Value = DTTo.Text
                ' The setting is read once per date. A value of 0 (including a blank, which Val
                ' turns into 0) selects ConvertDateCalendarH; any other value selects
                ' ConvertDateCalendarG.
                If Val(Clsmain.GetEnter2("SettingSystem", "TypeCalendarNo")) = 0 Then
                    .Parameters(3).Value = Clsmain.ConvertDateCalendarH(DTFrom.Text)
                Else
                    .Parameters(3).Value = Clsmain.ConvertDateCalendarG(DTFrom.Text)
                End If
                If Val(Clsmain.GetEnter2("SettingSystem", "TypeCalendarNo")) = 0 Then
                    .Parameters(4).Value = Clsmain.ConvertDateCalendarH(DTTo.Text)
                Else
                    .Parameters(4).Value = Clsmain.ConvertDateCalendarG(DTTo.Text)
                End If

                .Parameters(5).Value = TxtFinicialName.Text
                .Parameters(6).Value = TxtNote.Text
                Dim ex As Integer = Comm.ExecuteNonQuery()
                If ex > 0 Then

                End If
            Catch ex As Exception

            End Try
        End With
        Comm.Dispose()
        Conn.Close()
    End Sub
    ''' <summary>
    ''' Calls the Insert_CompanyInformation stored procedure with every company field from the
    ''' company tab. CompanyCode is fixed at 1. The values are set by position, so the index order
    ''' below must stay the same as the order of the Add calls.
    ''' </summary>
    Private Sub SAVERECORD()
        Try
            Dim Comm As New SqlCommand
            Dim Conn As New SqlConnection
            Conn.ConnectionString = SqlConstring
            If Conn.State = ConnectionState.Closed Then Conn.Open()
            Comm.Connection = Conn
            Comm.CommandType = CommandType.StoredProcedure
            Try
                Comm.Parameters.Clear()

                Comm.CommandText = "Insert_CompanyInformation"
                Comm.Parameters.Add("@CompanyCode", SqlDbType.Int).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@CINameArb", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@CityID", SqlDbType.Int).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@CIAddressArb", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@Phone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@Fax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@Emails", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@PBox", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@CIImage", SqlDbType.Image).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@CINameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@CIAddressEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@NotIm", SqlDbType.Int).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@CIVATNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@CIBulidNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@TypeDefiID", SqlDbType.Int).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@TypeDefiNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@CIExtraNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@CIGroupVATNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Comm.Parameters.Add("@CIDistrict", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                Comm.Parameters(0).Value = 1
                Comm.Parameters(1).Value = TxtNameArb.Text
                ' An empty combo text sends DBNull instead of whatever SelectedValue holds. The
                ' city uses the same rule.
                If CmbCountry.Text = "" Then
                    Comm.Parameters(2).Value = DBNull.Value
                Else
                    Comm.Parameters(2).Value = CmbCountry.SelectedValue
                End If
                If CmbCity.Text = "" Then
                    Comm.Parameters(3).Value = DBNull.Value
                Else
                    Comm.Parameters(3).Value = CmbCity.SelectedValue
                End If
                Comm.Parameters(4).Value = TxtAddressArb.Text
                Comm.Parameters(5).Value = TxtPhone.Text
                Comm.Parameters(6).Value = TxtFax.Text
                Comm.Parameters(7).Value = TxtEmail.Text
                Comm.Parameters(8).Value = TxtPBox.Text

                ' There are three image cases. An empty FileName (no image picked) gives DBNull
                ' and NotIm 1. The "-1" marker gives DBNull and NotIm 0. A real path sends the
                ' file's bytes and NotIm 0.
                If OpenFileDialog1.FileName <> "" Then
                    If OpenFileDialog1.FileName = "-1" Then
                        Comm.Parameters(9).Value = DBNull.Value
                    Else
                        Dim F As New FileStream(OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read)
                        Dim r As New BinaryReader(F)
                        ' The array is sized from the file length: a 2048-byte file gives
                        ' pic(2047), which is 2048 elements, all filled by the single Read.
                        Dim pic(F.Length - 1) As Byte
                        r.Read(pic, 0, F.Length)
                        Comm.Parameters(9).Value = pic
                    End If
                Else
                    Comm.Parameters(9).Value = DBNull.Value

                End If
                Comm.Parameters(10).Value = TxtNameEng.Text
                Comm.Parameters(11).Value = TxtAddressEng.Text
                ' NotIm is 1 only when no file name was ever set; the "-1" marker counts as set
                ' and gives 0.
                If OpenFileDialog1.FileName <> "" Then

                    Comm.Parameters(12).Value = 0
                Else
                    Comm.Parameters(12).Value = 1
                End If
                Comm.Parameters(13).Value = TxtVatNo.Text
                Comm.Parameters(14).Value = TxtBulidNo.Text
                Comm.Parameters(15).Value = CmbTypeDif.SelectedValue
                Comm.Parameters(16).Value = TxtDefinNo.Text
                Comm.Parameters(17).Value = TxtSubNo.Text
                Comm.Parameters(18).Value = TxtGroupVatNo.Text
                Comm.Parameters(19).Value = TxtDist.Text
                Dim ex As Integer = Comm.ExecuteNonQuery

            Catch ex As Exception

            End Try
            Comm.Dispose()
            Conn.Close()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires on user selection only, not when code assigns SelectedValue,
    ''' which is why ShowComponyData calls FillCity itself.
    ''' </summary>
    Private Sub CmbCountry_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCountry.SelectionChangeCommitted
        FillCity()
    End Sub
    ''' <summary>
    ''' Walks the control tree depth first and disables each TextBox, ComboBox and Panel at every
    ''' nesting level. EnableTrueTextBox below does the reverse with the same traversal.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is TextBox Then CType(ctl, TextBox).Enabled = False
            If TypeOf ctl Is ComboBox Then CType(ctl, ComboBox).Enabled = False
            If TypeOf ctl Is Panel Then CType(ctl, Panel).Enabled = False
        Next ctl
    End Sub
    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableTrueTextBox(ctl)
            If TypeOf ctl Is TextBox Then CType(ctl, TextBox).Enabled = True
            If TypeOf ctl Is ComboBox Then CType(ctl, ComboBox).Enabled = True
            If TypeOf ctl Is Panel Then CType(ctl, Panel).Enabled = True
        Next ctl
    End Sub

    ''' <summary>
    ''' Loads the logo bytes for the CompanyCode given by TxtID, which ShowYear fills. If the query
    ''' returns no row, the picture is left unchanged; an empty byte array clears it.
    ''' </summary>
    Private Sub SHOWPHOTO()
        Dim Conn As New SqlConnection
        Conn.ConnectionString = SqlConstring
        Dim SQL As String = "SELECT CIImage FROM CompanyInformation WHERE CompanyCode = @CompanyCode"
        If Conn.State = ConnectionState.Open Then Conn.Close()
        If Conn.State = ConnectionState.Closed Then Conn.Open()
        Dim CmdNew As New SqlCommand(SQL, Conn)
        CmdNew.Parameters.AddWithValue("@CompanyCode", TxtID.Text)
        Dim ByteImg() As Byte = CmdNew.ExecuteScalar
        If Not ByteImg Is Nothing Then
            If ByteImg.Length > 0 Then
                Dim img As MemoryStream
                ' The stream wraps the same buffer, so Write copies the bytes onto themselves and
                ' leaves the data unchanged.
                img = New MemoryStream(ByteImg, True)
                img.Write(ByteImg, 0, ByteImg.Length)
                PCBLog.Image = New Bitmap(img)
                img.Close()
            Else
                PCBLog.Image = Nothing
            End If
        End If
        Conn.Close()
        CmdNew.Dispose()

    End Sub

    ''' <summary>
    ''' Stops at the first failing rule: it switches to the tab holding the field, shows the
    ''' localized message and focuses the field. Tab indexes used: 0 financial year, 1 branch, 2
    ''' user, 3 company. Required fields come first, then the tax-address rules for branch and
    ''' company, then the identifier number.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True
        If TxtNameArb.Text = "" Then
            tabControl1.SelectedIndex = 3
            MessageBox.Show(Clsmain.GetMsg("CompanyNameN"), Clsmain.GetMsg("HeaderRepN"))
            TxtNameArb.Focus()
            Return False
        ElseIf TxtFinicialName.Text = "" Then
            tabControl1.SelectedIndex = 0
            MessageBox.Show(Clsmain.GetMsg("EnterYearN"), Clsmain.GetMsg("HeaderRepN"))
            TxtFinicialName.Focus()
            Return False
        ElseIf TxtBranchNameArb.Text = "" Then
            tabControl1.SelectedIndex = 1
            MessageBox.Show(Clsmain.GetMsg("SelectNameBraN"), Clsmain.GetMsg("HeaderRepN"))
            TxtBranchNameArb.Focus()
            Return False
        ElseIf TxtConfirmPassword.Text <> TxtPassword.Text Then
            tabControl1.SelectedIndex = 2
            MessageBox.Show(Clsmain.GetMsg("ConfirnPasswordN"), Clsmain.GetMsg("HeaderRepN"))
            TxtConfirmPassword.Focus()
            Return False
        ElseIf TxtPassword.Text.Trim() = "" Then
            tabControl1.SelectedIndex = 2
            MessageBox.Show(Clsmain.GetMsg("EnterPasword"), Clsmain.GetMsg("HeaderRepN"))
            TxtPassword.Focus()
            Return False
        ElseIf TxtUserArb.Text = "" Then
            tabControl1.SelectedIndex = 2
            MessageBox.Show(Clsmain.GetMsg("TxtUserNameN"), Clsmain.GetMsg("HeaderRepN"))
            TxtUserArb.Focus()
            Return False
        Else
            ' The address rules apply only when a branch VAT number is entered. They require an
            ' address, a district, a 5-character zip, 4-character building and extra numbers, and
            ' a 15-character VAT number.
            If TxtBranchTax.Text.Trim() <> "" Then
                If TxtBranchAddressArb.Text.TrimEnd = "" Then
                    tabControl1.SelectedIndex = 1
                    MessageBox.Show(Clsmain.GetMsg("Address"), Clsmain.GetMsg("HeaderRepN"))
                    TxtBranchAddressArb.Focus()
                    Return False
                ElseIf TxtBranchDist.Text = "" Then
                    tabControl1.SelectedIndex = 1
                    MessageBox.Show(Clsmain.GetMsg("District"), Clsmain.GetMsg("HeaderRepN"))
                    TxtBranchDist.Focus()
                    Return False
                ElseIf Len(TxtBranchZip.Text.Trim()) <> 5 Then
                    tabControl1.SelectedIndex = 1
                    MessageBox.Show(Clsmain.GetMsg("PBox"), Clsmain.GetMsg("HeaderRepN"))
                    TxtBranchZip.Focus()
                    Return False
                ElseIf Len(TxtBranchBulidNo.Text.Trim()) <> 4 Then
                    tabControl1.SelectedIndex = 1
                    MessageBox.Show(Clsmain.GetMsg("BulidNo"), Clsmain.GetMsg("HeaderRepN"))
                    TxtBranchBulidNo.Focus()
                    Return False
                ElseIf Len(TxtBranchSubNo.Text.Trim()) <> 4 Then
                    tabControl1.SelectedIndex = 1
                    MessageBox.Show(Clsmain.GetMsg("SubNo"), Clsmain.GetMsg("HeaderRepN"))
                    TxtBranchSubNo.Focus()
                    Return False
                ElseIf Len(TxtBranchTax.Text.Trim()) <> 15 Then
                    tabControl1.SelectedIndex = 1
                    MessageBox.Show(Clsmain.GetMsg("TaxVat15"), Clsmain.GetMsg("HeaderRepN"))
                    TxtBranchTax.Focus()
                    Return False
                Else
                    Dim s As String
                    s = TxtBranchTax.Text.Trim().Substring(0, 1)
                    Dim s1 As String
                    s1 = TxtBranchTax.Text.Trim().Substring(Len(TxtBranchTax.Text.Trim()) - 1, 1)
                    ' Val returns 0 for a non-digit, so the first and last characters must both be
                    ' the digit 3. For example, "300000000000003" passes, but "310000000000001"
                    ' fails on its last character.
                    If Val(s) <> 3 Or Val(s1) <> 3 Then
                        tabControl1.SelectedIndex = 1
                        MessageBox.Show(Clsmain.GetMsg("TaxNoStartEnd"), Clsmain.GetMsg("HeaderRepN"))
                        TxtBranchTax.Focus()
                        Return False
                    End If
                End If
            End If
            ' The same rules as for the branch, applied to the company fields on tab 3, with
            ' TxtPBox as the 5-character code.
            If TxtVatNo.Text.Trim() <> "" Then
                If TxtAddressArb.Text.TrimEnd = "" Then
                    tabControl1.SelectedIndex = 3
                    MessageBox.Show(Clsmain.GetMsg("Address"), Clsmain.GetMsg("HeaderRepN"))
                    TxtAddressArb.Focus()
                    Return False
                ElseIf TxtDist.Text = "" Then
                    tabControl1.SelectedIndex = 3
                    MessageBox.Show(Clsmain.GetMsg("District"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDist.Focus()
                    Return False
                ElseIf Len(TxtPBox.Text.Trim()) <> 5 Then
                    tabControl1.SelectedIndex = 3
                    MessageBox.Show(Clsmain.GetMsg("PBox"), Clsmain.GetMsg("HeaderRepN"))
                    TxtPBox.Focus()
                    Return False
                ElseIf Len(TxtBulidNo.Text.Trim()) <> 4 Then
                    tabControl1.SelectedIndex = 3
                    MessageBox.Show(Clsmain.GetMsg("BulidNo"), Clsmain.GetMsg("HeaderRepN"))
                    TxtBulidNo.Focus()
                    Return False
                ElseIf Len(TxtSubNo.Text.Trim()) <> 4 Then
                    tabControl1.SelectedIndex = 3
                    MessageBox.Show(Clsmain.GetMsg("SubNo"), Clsmain.GetMsg("HeaderRepN"))
                    TxtSubNo.Focus()
                    Return False
                ElseIf Len(TxtVatNo.Text.Trim()) <> 15 Then
                    tabControl1.SelectedIndex = 3
                    MessageBox.Show(Clsmain.GetMsg("TaxVat15"), Clsmain.GetMsg("HeaderRepN"))
                    TxtVatNo.Focus()
                    Return False
                Else
                    Dim t As String
                    t = TxtVatNo.Text.Trim().Substring(0, 1)
                    Dim t1 As String
                    t1 = TxtVatNo.Text.Trim().Substring(Len(TxtVatNo.Text.Trim()) - 1, 1)
                    If Val(t) <> 3 Or Val(t1) <> 3 Then
                        tabControl1.SelectedIndex = 3
                        MessageBox.Show(Clsmain.GetMsg("TaxNoStartEnd"), Clsmain.GetMsg("HeaderRepN"))
                        TxtVatNo.Focus()
                        Return False
                    End If
                End If
            End If
            ' Any identifier type other than 0 requires TxtDefinNo to be filled.
            If CmbTypeDif.SelectedValue <> 0 Then
                If TxtDefinNo.Text.Trim() = "" Then
                    tabControl1.SelectedIndex = 3
                    MessageBox.Show(Clsmain.GetMsg("DefinNo"), Clsmain.GetMsg("HeaderRepN"))
                    TxtDefinNo.Focus()
                    Return False
                Else
                End If
            Else
            End If
        End If


    End Function

    ''' <summary>
    ''' Updates the branch row keyed by BWCode from TxtBID. BWType is written as 0, so this row
    ''' stays the one ShowBranches loads on the next setup.
    ''' </summary>
    Public Sub UPDATERECORDBranch()

        Dim Conn As New SqlConnection
        Conn.ConnectionString = SqlConstring
        If Conn.State = ConnectionState.Closed Then Conn.Open()
        Dim Comm As New SqlCommand
        With Comm

            .Connection = Conn
            .CommandType = CommandType.Text
            Try
                .CommandText = "Update BranchsAndWarehouse set BWBrWaName=@BWBrWaName,BWPerson=@BWPerson,BWPhone=@BWPhone,BWFax=@BWFax,BWAddress=@BWAddress,BWType=@BWType,BWMobile=@BWMobile,BWBrWaNameEng=@BWBrWaNameEng,BWVatNo=@BWVatNo,BWIdnitityNo=@BWIdnitityNo,BWAddressEng=@BWAddressEng,BWZip=@BWZip,BWIDistrict=@BWIDistrict,BWBulidNo=@BWBulidNo,BWExtraNo=@BWExtraNo where BWCode=@BWCode"
                .Parameters.Add("@BWCode", SqlDbType.Int).Direction = ParameterDirection.Input
                .Parameters.Add("@BWBrWaName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                .Parameters.Add("@BWPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                .Parameters.Add("@BWPhone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                .Parameters.Add("@BWFax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                .Parameters.Add("@BWAddress", SqlDbType.NVarChar, 250).Direction = ParameterDirection.Input
                .Parameters.Add("@BWType", SqlDbType.Int).Direction = ParameterDirection.Input
                .Parameters.Add("@BWMobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                .Parameters.Add("@BWBrWaNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                .Parameters.Add("@BWVatNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                .Parameters.Add("@BWIdnitityNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                .Parameters.Add("@BWAddressEng", SqlDbType.NVarChar, 250).Direction = ParameterDirection.Input
                .Parameters.Add("@BWZip", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                .Parameters.Add("@BWIDistrict", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                .Parameters.Add("@BWBulidNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                .Parameters.Add("@BWExtraNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                .Parameters(0).Value = TxtBID.Text
                .Parameters(1).Value = TxtBranchNameArb.Text
                .Parameters(2).Value = TxtBranchContactArb.Text
                .Parameters(3).Value = TxtBranchPhone.Text
                .Parameters(4).Value = TxtBranchFax.Text
                .Parameters(5).Value = TxtBranchAddressArb.Text
                .Parameters(6).Value = 0
                .Parameters(7).Value = TxtBranchMobile.Text
                .Parameters(8).Value = TxtBranchNameEng.Text
                .Parameters(9).Value = TxtBranchTax.Text
                .Parameters(10).Value = TxtBranchIdnitityNo.Text
                .Parameters(11).Value = TxtBranchAddressEng.Text
                .Parameters(12).Value = TxtBranchZip.Text
                .Parameters(13).Value = TxtBranchDist.Text
                .Parameters(14).Value = TxtBranchBulidNo.Text
                .Parameters(15).Value = TxtBranchSubNo.Text
                Dim ex As Integer = Comm.ExecuteNonQuery()
                If ex > 0 Then

                End If
            Catch ex As Exception

            End Try
        End With
        Comm.Dispose()
        Conn.Close()
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the first CompanyInformation row into the company tab, then loads its logo through
    ''' SHOWPHOTO after the reader and connection are closed.
    ''' </summary>
    Function ShowComponyData()
        Try
            Dim Conn As New SqlConnection
            Conn.ConnectionString = SqlConstring
            Dim Comm As New SqlCommand
            Comm.Connection = Conn
            If Conn.State = ConnectionState.Closed Then Conn.Open()
            Comm.CommandText = ("select * from CompanyInformation")
            Dim dr As SqlDataReader = Comm.ExecuteReader()
            If dr.Read Then
                TxtNameArb.Text = dr.Item("CINameArb").ToString
                TxtAddressArb.Text = dr.Item("CIAddressArb").ToString
                TxtEmail.Text = dr.Item("Emails").ToString
                TxtPhone.Text = dr.Item("Phone").ToString
                TxtFax.Text = dr.Item("Fax").ToString
                TxtPBox.Text = dr.Item("PBox").ToString
                TxtNameEng.Text = dr.Item("CINameEng").ToString
                TxtAddressEng.Text = dr.Item("CIAddressEng").ToString
                ' The country is assigned first, then the city list is refilled for that country,
                ' and only then is the city assigned. In any other order the CityID would not be
                ' in the list.
                CmbCountry.SelectedValue = dr.Item("CountryID").ToString
                FillCity()
                CmbCity.SelectedValue = dr.Item("CityID").ToString
                TxtVatNo.Text = dr.Item("CIVATNo").ToString
                TxtBulidNo.Text = dr.Item("CIBulidNo").ToString
                ' Assigning SelectedValue from code does not raise SelectionChangeCommitted, so
                ' the enabled state of TxtDefinNo is not updated here.
                CmbTypeDif.SelectedValue = dr.Item("TypeDefiID").ToString
                TxtDefinNo.Text = dr.Item("TypeDefiNo").ToString
                TxtSubNo.Text = dr.Item("CIExtraNo").ToString
                TxtDist.Text = dr.Item("CIDistrict").ToString
                TxtGroupVatNo.Text = dr.Item("CIGroupVATNo").ToString
            End If
            dr.Close()
            Comm.Dispose()
            Conn.Close()
            SHOWPHOTO()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Filters the keys typed into the phone, fax, identifier and VAT boxes: character codes 48 to
    ''' 57 (digits), 46 (period) and 8 (backspace) are accepted, and any other key is marked handled
    ''' and discarded.
    ''' </summary>
    Private Sub TxtPhone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPhone.KeyPress, TxtFax.KeyPress, TxtDefinNo.KeyPress, TxtGroupVatNo.KeyPress, TxtVatNo.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then

        Else
            If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Else
                e.Handled = True

            End If
        End If
    End Sub

    Private Sub PCBLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PCBLog.Click
    End Sub
    ''' <summary>
    ''' Switches the input language to the keyboard layout of the given culture name. The focus
    ''' handlers below call Clsmain.SetKeyboardLanguage instead of this method.
    ''' </summary>
    Sub SetKeyboardLanguage(culName As String)
        Dim culInfo As New CultureInfo(culName)
        Dim lang As InputLanguage = InputLanguage.FromCulture(culInfo)
        InputLanguage.CurrentInputLanguage = lang
    End Sub

    ''' <summary>
    ''' Arabic fields switch the keyboard to Arabic when they get focus, and any failure during the
    ''' switch is ignored.
    ''' </summary>
    Private Sub TxtNameArb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNameArb.GotFocus, TxtAddressArb.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("AR")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TxtNameEng_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNameEng.GotFocus, TxtAddressEng.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Enter (key code 13) is suppressed so the box does not take it as input; moving focus to the
    ''' next control is done by ProcessCmdKey's Tab.
    ''' </summary>
    Private Sub TxtNameArb_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNameArb.KeyDown
        If e.KeyCode = 13 Then

            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub TxtNameArb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNameArb.TextChanged

    End Sub

    Private Sub TxtNameEng_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtNameEng.KeyDown
        If e.KeyCode = 13 Then
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Loads the first user with TypeUser 0. The decrypted password goes into both boxes, so the
    ''' confirmation check passes unless one of them is edited. The password boxes are editable only
    ''' when this user's ID equals UserLoginID.
    ''' </summary>
    Function ShowGroupUsers()
        Try

            Dim Conn As New SqlConnection
            Conn.ConnectionString = SqlConstring
            Dim Comm As New SqlCommand
            Comm.Connection = Conn
            If Conn.State = ConnectionState.Closed Then Conn.Open()
            Comm.CommandText = ("select * from UsersData where  TypeUser=0")
            Dim dr As SqlDataReader = Comm.ExecuteReader()
            If dr.Read Then
                TxtUserNo.Text = dr.Item("UserID").ToString
                TxtUserArb.Text = dr.Item("UserName").ToString
                TxtPassword.Text = ClsEncr_Descr.Decrypt(dr.Item("UserPassword").ToString)
                TxtConfirmPassword.Text = ClsEncr_Descr.Decrypt(dr.Item("UserPassword").ToString)
                If TxtUserNo.Text = UserLoginID Then
                    TxtPassword.Enabled = True
                    TxtConfirmPassword.Enabled = True
                Else
                    TxtPassword.Enabled = False
                    TxtConfirmPassword.Enabled = False
                End If
            End If
            dr.Close()
            Comm.Dispose()
            Conn.Close()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Clears the preview and sets the "-1" marker, so the next save stores no image.
    ''' </summary>
    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        OpenFileDialog1.FileName = "-1"
        PCBLog.Image = Nothing
    End Sub
    ''' <summary>
    ''' Reads CIImage from the first company row and writes it as a PNG file into a fixed folder,
    ''' creating the folder when it is missing. A row whose image is empty writes nothing.
    ''' </summary>
    Sub UpdateLogo()
        Try
            Dim Conn As New SqlConnection
            Conn.ConnectionString = SqlConstring
            Dim SQL As String = "SELECT CIImage FROM CompanyInformation"
            If Conn.State = ConnectionState.Open Then Conn.Close()
            Conn.Open()
            Dim CmdNew As New SqlCommand(SQL, Conn)
            Dim ByteImg() As Byte = CmdNew.ExecuteScalar
            If ByteImg.Length > 0 Then
                Dim SaveLocation = "D:\LanmeBexAPI7\Content\ImagesItemsCompany"
                If System.IO.Directory.Exists(SaveLocation) = False Then
                    IO.Directory.CreateDirectory(SaveLocation)
                End If
                Dim mstream As New System.IO.MemoryStream(ByteImg, True)
                mstream.Write(ByteImg, 0, ByteImg.Length)
                Dim newImage As System.Drawing.Image = System.Drawing.Bitmap.FromStream(mstream, True)
                newImage.Save(SaveLocation & "\" & "Logo.Png", System.Drawing.Imaging.ImageFormat.Png)
                mstream.Close()
            End If
            Conn.Close()
            CmdNew.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the country editor modally and then reloads the list. If the dialog returned a COID,
    ''' that country is selected, and the cities are reloaded for whichever country is now selected.
    ''' </summary>
    Private Sub BtnCountry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCountry.Click
        Dim FrmCoun As New BasicData.FrmCountries
        FrmCoun.ShowDialog()
        FillCountry()
        If FrmCoun.COID <> "" Then
            CmbCountry.SelectedValue = FrmCoun.COID
        End If
        FillCity()
    End Sub

    ''' <summary>
    ''' Opens the city editor modally, reloads the cities for the current country and selects the
    ''' returned CIID when there is one.
    ''' </summary>
    Private Sub BtnCity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCity.Click
        Dim FrmCities As New BasicData.FrmCitys
        FrmCities.ShowDialog()
        FillCity()
        If FrmCities.CIID <> "" Then
            CmbCity.SelectedValue = FrmCities.CIID
        End If
    End Sub

    Private Sub TxtFinicialName_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtFinicialName.TextChanged

    End Sub

    ''' <summary>
    ''' The end date is the start date plus 12 months minus one day; for example, day 1 of month 1
    ''' gives day 31 of month 12 of the same year. An unparsable start text throws and leaves DTTo
    ''' unchanged.
    ''' </summary>
    Private Sub DTFrom_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DTFrom.ValueChanged
        Try
            DTTo.Text = DateAdd("m", 12, DTFrom.Text)
            DTTo.Text = DateAdd("D", -1, DTTo.Text)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Lets the user pick an image, shows it, and copies the file into an Images folder under the
    ''' startup path, overwriting any file with the same name. TxtImageLog ends up holding the
    ''' relative path "\Images\" plus the file name.
    ''' </summary>
    Private Sub BtnAddIm_Click(sender As System.Object, e As System.EventArgs) Handles BtnAddIm.Click
        Try
            Dim LogNew As String = ""
            OpenFileDialog1.Filter = "JPEGFILES(*.jpg)|*.jpg |ALLFILES(*.*)|*.*"
            With OpenFileDialog1
                .FilterIndex = 1
                .Title = Clsmain.GetMsg("SelectImageN")
                .ShowDialog()
                If Len(.FileName) > 0 Then
                    PCBLog.Image = System.Drawing.Bitmap.FromFile(OpenFileDialog1.FileName)
                    TxtImageLog.Text = OpenFileDialog1.FileName
                End If

                If System.IO.Directory.Exists(Application.StartupPath & "\Images") = True Then
                Else
                    System.IO.Directory.CreateDirectory(Application.StartupPath & "\Images")
                End If
                Dim mypath As String
                mypath = Application.StartupPath & "\Images\"
                Dim copy As Scripting.FileSystemObject
                copy = New Scripting.FileSystemObject
                copy.CopyFile(TxtImageLog.Text, mypath, True)
                copy = Nothing

                Dim i As Integer
                Dim Logo As String
                ' The loop keeps the last path segment; for example, "C:\x\logo.jpg" splits into
                ' three parts and leaves "logo.jpg".
                Dim result As Array = TxtImageLog.Text.Split("\")
                Logo = ""
                For i = 0 To result.Length - 1
                    Logo = result(i)
                Next
                TxtImageLog.Text = Logo
                LogNew = "\Images\" & Logo

                If IO.File.Exists(Application.StartupPath & "\Images\" & TxtImageLog.Text) = True Then
                    PCBLog.Image = Bitmap.FromFile(mypath & TxtImageLog.Text)
                End If
                Dim info As System.IO.FileInfo
                info = New System.IO.FileInfo(.FileName)
                ' 153600 bytes is 150 × 1024. A larger file clears the preview and shows the size
                ' message, but OpenFileDialog1.FileName keeps the path.
                If info.Length > 153600 Then
                    PCBLog.Image = Nothing
                    MessageBox.Show(Clsmain.GetMsg("SelectImageSize"), Clsmain.GetMsg("HeaderRep"))
                End If
                Logo = mypath & Logo
                TxtImageLog.Text = LogNew
            End With

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Focus is set in Shown because a control cannot take focus before the form is visible.
    ''' </summary>
    Private Sub FrmSettingSetup_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown

        TxtFinicialName.Focus()
    End Sub

    ''' <summary>
    ''' Identifier type 0 empties and disables the number box; any other type enables it and moves
    ''' focus to it.
    ''' </summary>
    Private Sub CmbTypeDif_SelectionChangeCommitted(sender As System.Object, e As System.EventArgs) Handles CmbTypeDif.SelectionChangeCommitted
        If CmbTypeDif.SelectedValue = 0 Then
            TxtDefinNo.Enabled = False
            TxtDefinNo.Text = ""
        Else
            TxtDefinNo.Enabled = True
            TxtDefinNo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Moves back one tab and stops at the first one.
    ''' </summary>
    Private Sub BtnP_Click(sender As System.Object, e As System.EventArgs) Handles BtnP.Click
        If tabControl1.SelectedIndex > 0 Then
            tabControl1.SelectedIndex = tabControl1.SelectedIndex - 1
        End If

    End Sub

    ''' <summary>
    ''' Moves forward one tab, with no upper-bound check of its own.
    ''' </summary>
    Private Sub BtnN_Click(sender As System.Object, e As System.EventArgs) Handles BtnN.Click
        tabControl1.SelectedIndex = tabControl1.SelectedIndex + 1
    End Sub

    Private Sub TxtVatNo_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtVatNo.TextChanged

    End Sub

End Class
