' Loads and saves the system settings form's options against SQL Server: HR period and pay
' settings, the weekly leave days, the posting defaults grid and the backup path. On load it fills
' the list controls, sets default combo selections, then reads each settings table into its
' controls. Leave days are written back one at a time as the user ticks or unticks them, while the
' HR settings are written only through the save path, after validation, from the button or F5.
' Every database call opens and closes its own connection from SqlConstring and swallows any
' exception, so failures leave controls unchanged without a message.
Imports System.Data.SqlClient
Partial Public Class FrmOptionsSystem
    Inherits System.Windows.Forms.Form

    Private Sub FrmOptionsSystem_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Zeroing t on close keeps ItemCheck from writing to LeaveDays when the form is reopened,
        ' until the user clicks the list again.
        t = 0
    End Sub

    Private Sub FrmOptionsSystem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If currentLanguage = "ar-Sa" Then
            ' The list is filled in the current language's day names; its item order must match
            ' DayID order, because DispayLeave and LeaveInsert map item index i to DayID i + 1.
            Clsmain.FILLCOMBOBOX4("LeaveDays", "NameDayArb", "DayID", ListBoxLeave)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("LeaveDays", "NameDayEng", "DayID", ListBoxLeave)
            ' Only the English layout is mirrored, so tab page contents are flipped left-to-right
            ' relative to the Arabic design.
            flipflop()
        End If
        My.Application.ChangeUICulture(currentLanguage)
        CmbTypeReport.SelectedIndex = 0
        CmbType.SelectedIndex = 0
        DUCalendar.SelectedIndex = 0
        DULanguege.SelectedIndex = 0

        ' These defaults are applied before the stored settings are read, so any value loaded
        ' afterwards replaces them.
        CmbPrice.SelectedIndex = 2
        CmbPriceTransfer.SelectedIndex = 2
        CmbPriceDei.SelectedIndex = 1
        CmbQtyDei.SelectedIndex = 1
        FillDataBase()
        ShowSetting()
        LoadDisplayPost()
        ShowSettingHR()
        ' DispayLeave runs after the leave list is filled so that the seven items it ticks by
        ' position already exist.
        DispayLeave()
    End Sub

    Public Function ShowSettingHR()
        Try
            Dim conn As New SqlConnection
            conn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = conn
            conn.Open()
            cmd.CommandText = "Select * from SettingSystemHR  "
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            ' Only the first row is read; TxtID keeps its ID so SAVERECORDSETTING later updates
            ' that same row.
            If dr.Read Then
                TxtID.Text = dr("ID").ToString
                ' Val turns an empty or non-numeric column into 0, so DayMoType falls back to the
                ' first item.
                DUDay.SelectedIndex = Val(dr("DayMoType").ToString)
                CmbOverTime.SelectedIndex = dr("ChOverTime").ToString
                CmbAbsentTime.SelectedIndex = dr("ChAbsent").ToString
                CmbSettlemant.SelectedIndex = dr("ChkBouns").ToString
                TxtCloOne.Text = Val(dr("ClosePeriodOne").ToString)
                TxtCloTwo.Text = Val(dr("ClosePeriodTwo").ToString)
                TxtOpOne.Text = Val(dr("OpenPeriodOne").ToString)
                TxtOpTwo.Text = Val(dr("OpenPeriodTwo").ToString)
            End If
            dr.Close()
            conn.Close()
        Catch ex As Exception
        End Try
    End Function

    Private Sub ListBoxLeave_Click(sender As Object, e As EventArgs) Handles ListBoxLeave.Click
        t = 1
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the check state changes, so e.NewValue is the state the item is about
    ''' to take.
    ''' </summary>
    Private Sub ListBoxLeave_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles ListBoxLeave.ItemCheck
        If t <> 0 Then
            Select Case (e.NewValue)
                Case CheckState.Checked                  'update
                    ' A newly checked item is stored as Status 'True' and an unchecked one as
                    ' 'False', keyed by the selected item's position.
                    LeaveInsert(ListBoxLeave.SelectedIndex, "0")
                Case CheckState.Unchecked
                    LeaveInsert(ListBoxLeave.SelectedIndex, "1")
            End Select
        End If
    End Sub


    Function LeaveInsert(ValueID As String, FT As String)
        Dim ConnC As New SqlConnection
        ConnC.ConnectionString = SqlConstring
        ConnC.Open()
        Dim CMDC As New SqlCommand
        CMDC.Connection = ConnC
        CMDC.CommandType = CommandType.Text
        Try
            CMDC.Parameters.Clear()
            If FT = "0" Then
                ' ValueID arrives as the item index converted to text and is added to numerically,
                ' so index 2 becomes DayID 3.
                CMDC.CommandText = "update LeaveDays set  Status='True' where DayID=" & ValueID + 1 & ""

            Else
                CMDC.CommandText = "update LeaveDays set  Status='False' where DayID=" & ValueID + 1 & ""
            End If
            Dim rowaffected As Integer = CMDC.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        CMDC.Dispose()
        ConnC.Close()


    End Function


    Sub DispayLeave()
        Dim I As Integer = 0
        ' Seven passes map list positions 0 to 6 to DayID 1 to 7, each with its own connection, so
        ' one failed read skips only that day.
        For I = 0 To 6
            Try
                Dim conn As New SqlConnection
                conn.ConnectionString = SqlConstring
                Dim cmd As New SqlCommand
                cmd.Connection = conn
                conn.Open()
                cmd.CommandText = "SELECT *  FROM LeaveDays WHERE DayID=" & I + 1 & " "
                Dim dr As SqlDataReader = cmd.ExecuteReader()
                If dr.Read Then
                    ' Any Status other than "True", including a missing value that raises and is
                    ' caught, leaves the item as it was or unchecked.
                    If dr("Status") = "True" Then
                        ListBoxLeave.SetItemChecked(I, True)
                    Else
                        ListBoxLeave.SetItemChecked(I, False)
                    End If
                End If
                dr.Close()
                conn.Close()
            Catch ex As Exception
            End Try
        Next
    End Sub


    Public Sub FillDataBase()
        BindDatabaseNames(False, ListBoxNameDataBase)
        ' Selecting DBName highlights the database the application is currently connected to, if
        ' BindDatabaseNames listed it.
        ListBoxNameDataBase.SelectedItem = DBName
    End Sub

    '--------------post---------------------------
    Private Sub LoadDisplayPost()
        Try
            Dim ds As New DataSet
            Dim ConnF As New SqlConnection
            ConnF.ConnectionString = SqlConstring
            If ConnF.State = ConnectionState.Closed Then ConnF.Open()
            ' Only form value 4 rows with the listed value numbers are shown; the grid binds to
            ' the first table of the fresh DataSet.
            Dim query = "SELECT MDDCode,MDDValueNo,MDDName,MDDNameEng,PostAuto FROM MainDataDefault where  MDDFrmValue=4 and MDDValueNo in (1,2,3,4,5,6,7,9,10,12,13,14,15,17,18,19,21,22,23,24,28,30,31,37)"
            Dim adapter As New SqlDataAdapter(query, ConnF)
            ds.Clear()
            adapter.Fill(ds, "MainDataDefault")
            DGVPOST.DataSource = ds.Tables(0)
            adapter.Dispose()
            ConnF.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FillData()

        Try
            For Each Row As DataGridViewRow In DGVPOST.Rows
                If Not Row.IsNewRow Then
                    If currentLanguage = "ar-Sa" Then
                        ' Row headers show the name column matching the UI language; rows whose
                        ' name is null raise and end the loop early through the Catch.
                        Row.HeaderCell.Value = Row.Cells("MDDName").Value.ToString
                    ElseIf currentLanguage = "en-Us" Then
                        Row.HeaderCell.Value = Row.Cells("MDDNameEng").Value.ToString
                    End If
                End If
            Next
        Catch ex As Exception
        End Try

    End Sub

    Sub flipflop()
        For Each ctrl As Control In Me.Controls
            For Each Gctrl As Control In ctrl.Controls
                If TypeOf Gctrl Is TabPage Then
                    For Each GGctrl As Control In Gctrl.Controls
                        With GGctrl
                            ' Each control's new left edge is its old distance from the right
                            ' edge, e.g. page width 600, left 50, width 100 gives left 450.
                            .Location = New Point(Val(Gctrl.Width - (GGctrl.Left + GGctrl.Width)), GGctrl.Top)
                        End With
                    Next
                End If
            Next
        Next

    End Sub


#Region "Backup"
    Private Sub BtnPath_Click(sender As Object, e As EventArgs) Handles BtnPath.Click
        Try
            Dim F_Dialog As New FolderBrowserDialog
            With F_Dialog
                .RootFolder = Environment.SpecialFolder.Desktop
                .SelectedPath = "c:\windows"
                .Description = Clsmain.GetMsg("SelectPlasecopyN")
                If .ShowDialog() = DialogResult.OK Then
                    ' Passing "0" routes the chosen folder to the backup path box rather than the
                    ' archive path box.
                    BackupBath(.SelectedPath, "0")
                End If
            End With
        Catch ex As Exception
        End Try
    End Sub

    Function BackupBath(BaNa As String, Ty As String)
        Try
            Dim LenString = BaNa
            ' The last character decides whether a backslash is appended, so "D:\Backups" becomes
            ' "D:\Backups\"; an empty path raises here and nothing is set.
            LenString = LenString.Substring(LenString.Length - 1)
            If LenString = "\" Then
                BackupBath = BaNa
            Else
                BackupBath = BaNa & "\"
            End If
            ' Ty is compared with 0 numerically, so the text "0" selects the backup box and any
            ' other number the archive box.
            If Ty = 0 Then
                TxtBackupPath.Text = BackupBath
            Else
                TxtArchivePath.Text = BackupBath
            End If

        Catch ex As Exception
        End Try
    End Function

#End Region

    Private Sub BTNSAVEANDUPDATERECORD()
        ' Validation runs before anything is saved, so a rejected form leaves every table
        ' untouched.
        If Validations() = False Then Exit Sub
        CangeLang()
        SAVERECORDSETTING()
        SAVERECORD()
    End Sub

    Sub SAVERECORDSETTING()
        Dim ConnC As New SqlConnection
        ConnC.ConnectionString = SqlConstring
        ' The connection is opened outside the Try, so a failure to connect propagates to the
        ' caller instead of being swallowed.
        ConnC.Open()
        Dim CMDC As New SqlCommand
        CMDC.Connection = ConnC
        CMDC.CommandType = CommandType.Text
        Try
            CMDC.Parameters.Clear()

            CMDC.CommandText = "Update SettingSystemHR Set ChkBouns=@ChkBouns,ChOverTime=@ChOverTime,ChAbsent=@ChAbsent,OpenPeriodOne=@OpenPeriodOne,ClosePeriodOne=@ClosePeriodOne,OpenPeriodTwo=@OpenPeriodTwo,ClosePeriodTwo=@ClosePeriodTwo,DayMoType=@DayMoType Where ID=@ID"
            CMDC.Parameters.Add("@ChkBouns", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDC.Parameters.Add("@ChOverTime", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDC.Parameters.Add("@ChAbsent", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDC.Parameters.Add("@OpenPeriodOne", SqlDbType.Float).Direction = ParameterDirection.Input
            CMDC.Parameters.Add("@ClosePeriodOne", SqlDbType.Float).Direction = ParameterDirection.Input
            CMDC.Parameters.Add("@OpenPeriodTwo", SqlDbType.Float).Direction = ParameterDirection.Input
            CMDC.Parameters.Add("@ClosePeriodTwo", SqlDbType.Float).Direction = ParameterDirection.Input
            CMDC.Parameters.Add("@DayMoType", SqlDbType.Int).Direction = ParameterDirection.Input
            CMDC.Parameters.Add("@ID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Values are set by position, so their order must match the order the parameters were
            ' added in.
            CMDC.Parameters(0).Value = CmbSettlemant.SelectedIndex
            CMDC.Parameters(1).Value = CmbOverTime.SelectedIndex
            CMDC.Parameters(2).Value = CmbAbsentTime.SelectedIndex
            ' Val reads leading digits only, so "12.5abc" stores 12.5 and an empty box stores 0.
            CMDC.Parameters(3).Value = Val(TxtOpOne.Text)
            CMDC.Parameters(4).Value = Val(TxtCloOne.Text)
            CMDC.Parameters(5).Value = Val(TxtOpTwo.Text)
            CMDC.Parameters(6).Value = Val(TxtCloTwo.Text)
            CMDC.Parameters(7).Value = DUDay.SelectedIndex
            ' The update touches only the row whose ID ShowSettingHR loaded; if none was loaded,
            ' no row matches.
            CMDC.Parameters(8).Value = TxtID.Text

            Dim rowaffected As Integer = CMDC.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        CMDC.Dispose()
        ConnC.Close()
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    Function Validations() As Boolean
        Validations = True

        ' A backup path is required only when automatic backup creation is ticked.
        If CkCreateBEP.Checked = True Then
            If TxtBackupPath.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectTxtNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtBackupPath.Focus()
                Validations = False
                Exit Function
            End If
        Else
        End If
    End Function

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

        If keyData = Keys.Enter Then
            ' Enter is turned into Tab so the user moves between fields with the Enter key.
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                ' F5 saves only while the Save button is enabled, matching what a click would
                ' allow.
                BTNSAVEANDUPDATERECORD()
            Else
            End If
        End If
        ' The function never sets a return value, so it returns False and every key still goes on
        ' to normal processing.
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else
            End If

        End If
    End Function

End Class
