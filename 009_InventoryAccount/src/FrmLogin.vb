' Drives the login screen: it picks and checks the SQL Server connection, lets the operator create
' or choose a company database, and signs a user in by password (with an optional SMS code) or by
' matching a fingerprint against stored templates. At startup, LoadLogin reads the saved
' connection settings, fills the branch and user combos and loads fingerprint candidates into DS.
' FillDevice then opens the first reader and starts asynchronous capture. Both login paths end the
' same way: save branch and user, load the financial year and per-user defaults into shared
' globals, push them to every module through SetModuleValues, hide this form and show MainMDI.
' Most steps swallow exceptions, so a failure usually leaves the form as it was.
Imports FilesManager
Imports BasicData
Imports Reports
Imports SettingSystem
Imports Inventory_Stocks
Imports PointOfSales
Imports Purchases
Imports Accounting
Imports System.Data.SqlClient
Imports DPUruNet
Imports DPUruNet.Constants
Public Class FrmLogin
    ''' <summary>
    ''' Each module object below gets the session globals through its Setvalues call in
    ''' SetModuleValues, so it must be refreshed whenever the branch, user or financial year
    ''' changes.
    ''' </summary>
    Dim FileManager As New ClsFiles
    Dim BasicData As New ClsBasicData
    Dim Report As New ClsReport
    Dim Setting As New ClsSetting
    Dim Stocks As New ClsInventory
    Dim Sales As New ClsPointOfSales
    Dim Purchases As New ClsPurchases
    Dim Account As New ClsAccounting
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' ClsReg supplies Demo for Tdemo and the registration fields that GetSystemActive sends.
    ''' </summary>
    Dim ClsReg As New Classes.ClsRegisteration
    Dim SynData As New Data_Synchronization.ClsData_Syn
    Dim ClsUser As New Classes.ClsUsers
    Dim ClsEncr As New Classes.ClsEncr_Descr
#Region "Ready Fingerprint"
    ''' <summary>
    ''' Tells the message routines which case to run: SendMessage handles a reader change,
    ''' SendMessage1 handles a fingerprint match.
    ''' </summary>
    Private Enum Action
        SendMessage
        SendMessage1
    End Enum

    ''' <summary>
    ''' Both message routines use this signature, so each can re-invoke itself on the UI thread
    ''' through Control.Invoke.
    ''' </summary>
    Private Delegate Sub SendMessageCallback(ByVal state As Action, ByVal payload As Object)

    ''' <summary>
    ''' OnCaptured declares a local array with the same name, so matching never reads this
    ''' dictionary.
    ''' </summary>
    Private _fmds As New Dictionary(Of Short, Fmd)
    ''' <summary>
    ''' Full-scale probability value for the comparison; OnCaptured divides it by 100000 to get the
    ''' match threshold.
    ''' </summary>
    Const DPFJ_PROBABILITY_ONE = &H7FFFFFFF
    ''' <summary>
    ''' Set True when a reader call or a capture returns a failure code; OpenReader clears it before
    ''' opening.
    ''' </summary>
    Dim _reset As Boolean

    Private _readers As ReaderCollection

    ''' <summary>
    ''' rightIndex and rightThumb are only reset, in FillDevice; anyFinger holds the template taken
    ''' from the latest capture.
    ''' </summary>
    Dim rightIndex As Fmd
    Dim rightThumb As Fmd
    Dim anyFinger As Fmd
    Dim _currentReader As Reader
    ''' <summary>
    ''' Holds table "TBL", which FillUser fills with the selected branch's active users that have a
    ''' stored fingerprint; OnCaptured scans its rows.
    ''' </summary>
    Dim DS As New DataSet
    ''' <summary>
    ''' The setter also passes the new reader to SendMessage, so the combo shows its serial number
    ''' on the UI thread; assigning Nothing takes the clearing branch there.
    ''' </summary>
    Public Property CurrentReader() As Reader
        Get
            Return _currentReader
        End Get
        Set(ByVal value As Reader)
            _currentReader = value

            SendMessage(Action.SendMessage, value)

        End Set
    End Property
    Public Property Fmds() As Dictionary(Of Short, Fmd)
        Get
            Return _fmds
        End Get
        Set(ByVal value As Dictionary(Of Short, Fmd))
            _fmds = value
        End Set
    End Property

    Public Property Reset() As Boolean
        Get
            Return _reset
        End Get
        Set(ByVal value As Boolean)
            _reset = value
        End Set
    End Property
    ''' <summary>
    ''' Subscribes the callback to the capture event before capture starts, so no result arrives
    ''' without a handler. Returns False when capture cannot start or an exception occurs, because
    ''' the function then falls through to its default. Each call adds another handler, so two calls
    ''' on one reader would deliver every capture twice.
    ''' </summary>
    Public Function StartCaptureAsync(ByVal OnCaptured As Reader.CaptureCallback) As Boolean
        Try
            AddHandler _currentReader.On_Captured, OnCaptured

            If (Not CaptureFingerAsync()) Then Return False

            Return True
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Throws when the status query fails or the reader is in an unusable state. A busy reader gets
    ''' a 50 ms pause and a reader that needs calibration is calibrated; both cases return normally
    ''' so capture can go on.
    ''' </summary>
    Public Sub GetStatus()
        Dim value As ResultCode = _currentReader.GetStatus()
        If ResultCode.DP_SUCCESS <> value Then

            If Me.CurrentReader IsNot Nothing Then
                Me.Reset = True
                Throw New Exception("" & value.ToString())
            End If
        End If

        If _currentReader.Status.Status = ReaderStatuses.DP_STATUS_BUSY Then
            System.Threading.Thread.Sleep(50)
        ElseIf _currentReader.Status.Status = ReaderStatuses.DP_STATUS_NEED_CALIBRATION Then
            _currentReader.Calibrate()
        ElseIf _currentReader.Status.Status <> ReaderStatuses.DP_STATUS_READY Then

            Throw New Exception("Reader Status - " & Me.CurrentReader.Status.Status.ToString())
        End If
    End Sub

    ''' <summary>
    ''' Checks status first so a broken reader fails here rather than inside CaptureAsync, then
    ''' captures in the ANSI image format at the first resolution the reader reports. Any exception,
    ''' including one from GetStatus, becomes False.
    ''' </summary>
    Public Function CaptureFingerAsync() As Boolean
        Try
            GetStatus()
            Dim value As ResultCode = _currentReader.CaptureAsync(Constants.Formats.Fid.ANSI, Constants.CaptureProcessing.DP_IMG_PROC_DEFAULT, _currentReader.Capabilities.Resolutions(0))
            If ResultCode.DP_SUCCESS <> value Then
                Me.Reset = True

                Throw New Exception("" & value.ToString())
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Opens the current reader at cooperative priority. Returns True only on DP_SUCCESS; a failure
    ''' code sets Reset and returns False, and an exception falls through to the default False. It
    ''' must run before StartCaptureAsync.
    ''' </summary>
    Public Function OpenReader() As Boolean
        Try
            Reset = False

            Dim _result As ResultCode = ResultCode.DP_DEVICE_FAILURE

            _reset = False

            _result = _currentReader.Open(Constants.CapturePriority.DP_PRIORITY_COOPERATIVE)
            If _result <> ResultCode.DP_SUCCESS Then
                Reset = True

                Return False
            End If

            Return True
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Returns True when the capture carries image data. With no data, a failure code or any
    ''' quality other than canceled throws, and a canceled capture returns False so the caller just
    ''' stops.
    ''' </summary>
    Public Function CheckCaptureResult(ByVal captureResult As CaptureResult) As Boolean

        If captureResult.Data Is Nothing Then
            If captureResult.ResultCode <> Constants.ResultCode.DP_SUCCESS Then
                Reset = True

                Throw New Exception("" & captureResult.ResultCode.ToString())
            End If
            If captureResult.Quality <> Constants.CaptureQuality.DP_QUALITY_CANCELED Then
                Throw New Exception("Quality - " & captureResult.Quality.ToString())
            End If
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Runs when the reader delivers a capture, possibly off the UI thread. It extracts an ANSI
    ''' template, tests it row by row against DS.TBL, and passes the first matching UserID to
    ''' SendMessage1, which completes the login.
    ''' </summary>
    Sub OnCaptured(ByVal captureResult As CaptureResult)
        Try
            If Not CheckCaptureResult(captureResult) Then Return

            Dim resultConversion As DataResult(Of Fmd) = FeatureExtraction.CreateFmdFromFid(captureResult.Data, Constants.Formats.Fmd.ANSI)

            If resultConversion.ResultCode <> Constants.ResultCode.DP_SUCCESS Then
                Reset = True

                Throw New Exception("" & resultConversion.ResultCode.ToString())
            End If

            anyFinger = resultConversion.Data
            ' A one-element gallery reused for every row, so each Identify call compares against
            ' exactly one stored user.
            Dim _fmds(0) As Fmd
            ' Rows are tested in table order; the first match wins and the later rows are not
            ' checked.
            For Variousa As Integer = 0 To DS.Tables("TBL").Rows.Count - 1
                ' This inner Try lets the scan skip a row whose stored XML fails to deserialize or
                ' compare, without ending the scan.
                Try

                    _fmds(0) = Fmd.DeserializeXml(DS.Tables("TBL").Rows(Variousa).Item("FingerPrint").ToString)

                    ' Worked value: &H7FFFFFFF is 2147483647; divided by 100000 that is
                    ' 21474.83647, which becomes the Integer 21475.
                    Dim _threshold As Integer = DPFJ_PROBABILITY_ONE / 100000
                    Dim result As IdentifyResult

                    ' Identify searches the one-entry gallery and returns at most 2 candidate
                    ' indexes; a non-empty Indexes array means this row's template is within the
                    ' threshold.
                    result = Comparison.Identify(anyFinger, 0, _fmds, _threshold, 2)
                    If result.ResultCode <> Constants.ResultCode.DP_SUCCESS Then
                        Reset = True

                        Throw New Exception("" & result.ResultCode.ToString())
                    End If

                    ' Val of the length string is just the candidate count, and any count above
                    ' zero counts as a match.
                    If Val(result.Indexes.Length.ToString) > 0 Then
                        SendMessage1(Action.SendMessage1, DS.Tables("TBL").Rows(Variousa).Item("UserID"))
                        Exit For
                    End If
                Catch ex As Exception

                End Try
            Next

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Lists the attached readers in cboReaders again, selects the first entry, then takes the
    ''' reader at the given combo's selected index. The assignment sits outside the Try, so with no
    ''' readers it would throw to the caller; FillDevice only calls this when at least one reader
    ''' exists.
    ''' </summary>
    Private Sub SelectDevice(ByVal _comb As ComboBox)
        Try
            _readers = ReaderCollection.GetReaders()

            For Each Reader As Reader In _readers
                cboReaders.Items.Add(Reader.Description.SerialNumber)
            Next
            If cboReaders.Items.Count > 0 Then cboReaders.SelectedIndex = 0

        Catch ex As Exception

        End Try
        CurrentReader = _readers(_comb.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Startup path for fingerprint login: list readers by serial number and, if there are any,
    ''' choose the first, open it and start capture with OnCaptured as the callback. With no reader
    ''' attached the combo stays empty and only password login is possible. Errors are swallowed.
    ''' </summary>
    Public Sub FillDevice()
        Try
            cboReaders.Text = String.Empty
            cboReaders.Items.Clear()
            ' Clearing the text and index first means no stale reader stays selected if
            ' enumeration finds nothing.
            cboReaders.SelectedIndex = -1

            _readers = ReaderCollection.GetReaders()

            For Each Reader As Reader In _readers
                cboReaders.Items.Add(Reader.Description.SerialNumber)
            Next

            If cboReaders.Items.Count > 0 Then
                cboReaders.SelectedIndex = 0
                SelectDevice(cboReaders)

                rightIndex = Nothing
                rightThumb = Nothing
                anyFinger = Nothing
                OpenReader()
                StartCaptureAsync(AddressOf OnCaptured)

            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Writes regional settings for the current Windows user under Control Panel\International,
    ''' based on the TypeCalendarNo system setting. A value of 0 writes calendar type 2 with
    ''' year-first dates; any other value writes type 23 with day-first dates. Currency, time
    ''' separator, time formats and digit shape are the same in both cases. Both login paths call
    ''' this once the user is accepted.
    ''' </summary>
    Sub CangeLang()
        If Clsmain.GetEnter2("SettingSystem", "TypeCalendarNo") = 0 Then
            WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "iCalendarType", "2")
            WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "sLongDate", "yyyy/MM/dd")
            WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "sShortDate", "yyyy/MM/dd")
        Else
            WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "iCalendarType", "23")
            WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "sLongDate", "dd/MM/yyyy")
            WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "sShortDate", "dd/MM/yyyy")
        End If
        WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "iCurrency", "2")
        WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "sTime", ":")
        WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "sTimeFormat", "hh:mm:ss tt ")
        WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "sShortTime", "hh:mm tt")
        WriteToRegistry(Microsoft.Win32.RegistryHive.CurrentUser, "Control Panel\International", "NumShape", "1")


    End Sub
    ''' <summary>
    ''' Searches this form's MDI children by Name, ignoring case; the first match is brought to the
    ''' front and True is returned, otherwise False.
    ''' </summary>
    Private Function NOtOpen(ByVal frm As String) As Boolean
        Dim RD As Boolean = False
        For Each RequestedForm As Form In Me.MdiChildren
            If UCase(RequestedForm.Name) = UCase(frm) Then
                RD = True
                RequestedForm.BringToFront()
                Exit For

            End If
        Next
        Return RD
    End Function

    ''' <summary>
    ''' Guard for the new-database path: a blank name shows a message, focuses the box and returns
    ''' False.
    ''' </summary>
    Public Function Validations1() As Boolean
        Validations1 = True
        If TxtReser.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("EnterFileNameN"), Clsmain.GetMsg("HeaderRepN"))
            TxtReser.Focus()
            Return False
        End If

    End Function
    ''' <summary>
    ''' Requires a branch and a user name before a password login; the first blank field stops the
    ''' check with its own message.
    ''' </summary>
    Public Function Validations() As Boolean
        Try
            Validations = True

            If CmbBranchName.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("SelectBranchN"), Clsmain.GetMsg("HeaderRepN"))
                Return False
            End If
            If CmbUserName.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("TxtUserNameN"), Clsmain.GetMsg("HeaderRepN"))
                Return False
            End If

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Loads the per-user POS defaults (cost center, warehouses, salesman, cashier, source branch)
    ''' for the current BranchID and UserLoginID into shared globals. If no permission row exists,
    ''' the globals keep their previous values. It must run after BranchID and UserLoginID are set
    ''' and before the later SetModuleValues call that hands these values to the modules.
    ''' </summary>
    Sub GetUserOthers()
        Try


            Dim Connection As New SqlClient.SqlConnection
            Connection.ConnectionString = SqlConstring
            Dim SqlComm As New SqlClient.SqlCommand
            SqlComm.Connection = Connection
            If Connection.State = ConnectionState.Closed Then Connection.Open()
            SqlComm.CommandText = "SELECT * FROM  UserDataPermission where BranchID=@BranchID and UserID=@UserID"
            SqlComm.Parameters.AddWithValue("@BranchID", BranchID)
            SqlComm.Parameters.AddWithValue("@UserID", UserLoginID)
            Dim Reader As SqlDataReader = SqlComm.ExecuteReader()
            ' Only the first matching row is read, and Val turns each stored value into a number.
            If Reader.Read Then
                CostCenterPosID = Val(Reader.Item("CostCenterID"))
                WarehousePosID = Val(Reader.Item("WareHouseID"))
                SalesmanPosID = Val(Reader.Item("SalesmanID"))
                CashierPosID = Val(Reader.Item("CashierID"))
                BranchFromPosID = Val(Reader.Item("BranchFromID"))
                WarehouseFromPosID = Val(Reader.Item("WarehouseFromID"))
            End If
            SqlComm.Dispose()
            Reader.Close()
            Connection.Close()
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Loads the financial year marked active into the shared globals: its id, the Gregorian begin
    ''' and end dates, and FYear from the Archive column. With no active year the old values remain;
    ''' with several, the first row the server returns is used.
    ''' </summary>
    Sub GetFilename()
        Try
            Dim Connection As New SqlClient.SqlConnection
            Connection.ConnectionString = SqlConstring
            Dim SqlComm As New SqlClient.SqlCommand
            SqlComm.Connection = Connection
            If Connection.State = ConnectionState.Closed Then Connection.Open()
            SqlComm.CommandText = "SELECT * FROM FinancialYear WHERE Status= 'True'"
            Dim Reader As SqlDataReader = SqlComm.ExecuteReader()
            If Reader.Read Then
                FinicailID = Reader.Item("FinancialID").ToString
                BeginDateYearG = Reader.Item("BeginingFYGr").ToString
                EndDateYearG = Reader.Item("EndingFYGr").ToString
                FYear = Reader.Item("Archive").ToString
            End If
            SqlComm.Dispose()
            Reader.Close()
            Connection.Close()
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Pushes the session globals into every module object and into the e-invoice helpers'
    ''' SharedData connection string, so their queries use the current connection, branch, user and
    ''' year. The post-login call matters because GetFilename and GetUserOthers change values after
    ''' the earlier call. An exception at any step silently skips the remaining modules.
    ''' </summary>
    Sub SetModuleValues()
        Try
            Clsmain.Setvalues(SqlConstring, UserLoginID, BranchID, FinicailID, FYear, currentLanguage, BeginDateYearG, EndDateYearG)
            FileManager.Setvalues(SqlConstring, UserLoginID, BranchID, FinicailID, FYear, currentLanguage, DBName, DbPath, AppTyp, UserIdRemote, UserPasswordRemote)
            BasicData.Setvalues(SqlConstring, UserLoginID, BranchID, FYear, currentLanguage, FinicailID, WarehousePosID, Tdemo)
            Report.Setvalues(SqlConstring, UserLoginID, BranchID, FinicailID, FYear, CmbBranchName.Text, CmbUserName.Text)
            Setting.Setvalues(SqlConstring, UserLoginID, BranchID, FYear, currentLanguage, FinicailID, DBName, DbPath, AppTyp, UserIdRemote, UserPasswordRemote)
            SynData.Setvalues(SqlConstring, UserLoginID, BranchID, FinicailID)
            ' Looks up the BwCodeID stored for the current branch; Stocks, Sales, Purchases and
            ' Account receive it, so this lookup must come before their calls.
            Dim TWarehouseID As String = Clsmain.GetEnter4("BranchsAndWarehouse", "BwCodeID", "BWCode", BranchID)
            Stocks.Setvalues(SqlConstring, UserLoginID, BranchID, FinicailID, FYear, currentLanguage, CmbUserName.Text, SalesmanPosID, CostCenterPosID, WarehousePosID, BranchFromPosID, WarehouseFromPosID, TWarehouseID)

            Sales.Setvalues(SqlConstring, UserLoginID, BranchID, FinicailID, FYear, currentLanguage, CmbUserName.Text, SalesmanPosID, CostCenterPosID, WarehousePosID, CashierPosID, Tdemo, TWarehouseID)
            Purchases.Setvalues(SqlConstring, UserLoginID, BranchID, FinicailID, FYear, currentLanguage, CmbUserName.Text, SalesmanPosID, CostCenterPosID, WarehousePosID, CashierPosID, Tdemo, TWarehouseID)
            Account.Setvalues(SqlConstring, UserLoginID, BranchID, FinicailID, FYear, currentLanguage, CmbUserName.Text, SalesmanPosID, CostCenterPosID, WarehousePosID, CashierPosID, DBName, DbPath, AppTyp, UserIdRemote, UserPasswordRemote, Tdemo, TWarehouseID)
            EInvoiceKSADemo.Helpers.Zatca.SharedData.Sqlconstring = SqlConstring
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Mirrors controls horizontally for the English layout. For each TabPage found directly under
    ''' a top-level control, every child moves so that its right-edge gap becomes its left-edge gap.
    ''' Example: in a page 400 wide, a control at Left 20 with Width 100 moves to 400 - 120 = 280.
    ''' Controls nested deeper move only with their container.
    ''' </summary>
    Sub flipflop()
        For Each Control As Control In Me.Controls
            With Control
                For Each Tabs As Control In Control.Controls
                    If TypeOf (Tabs) Is TabPage Then
                        For Each TabControls As Control In Tabs.Controls
                            With TabControls
                                .Location = New Point(Val(Tabs.Width - (TabControls.Left + TabControls.Width)), TabControls.Top)
                            End With
                        Next
                    End If
                Next
            End With
        Next
    End Sub
    ''' <summary>
    ''' Returns True when the saved server accepts a connection and lists at least one database with
    ''' id above 4 (ids 1 to 4 are SQL Server's system databases). AppTyp 0 uses Windows
    ''' authentication and 1 uses the saved SQL login; any other value leaves the connection without
    ''' a string, so the query fails and the result is False.
    ''' </summary>
    Function VaditionDBCon() As Boolean
        Try
            VaditionDBCon = False
            Dim con As New SqlConnection
            Dim ds As New DataSet
            ' The database name is left empty, so only server reachability is tested.
            If AppTyp = 0 Then
                con = New SqlConnection("Server=" & DbPath & ";DataBase=" & ";" & "Integrated Security=True;")
            ElseIf AppTyp = 1 Then
                con = New SqlConnection("Server=" & DbPath & ";DataBase=" & ";" & "User ID=" & UserIdRemote & ";Password=" & UserPasswordRemote & ";")
            End If
            Dim SqlCmdLine As String = "SELECT * FROM sys.databases d WHERE d.database_id > 4 order by name"
            Dim adp As New SqlDataAdapter(SqlCmdLine, con)
            ds.Clear()
            adp.Fill(ds, "T")

            If ds.Tables("T").Rows.Count > 0 Then
                VaditionDBCon = True
            End If
            adp.Dispose()
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Refreshes the fingerprint candidates in DS.TBL: active users with a stored fingerprint who
    ''' have a permission row for the branch in the combo. DS.Clear runs first, so a branch change
    ''' replaces the old list instead of adding to it. A query failure after the clear leaves no
    ''' candidates, and fingerprint login then matches nobody.
    ''' </summary>
    Sub FillUser()
        Dim CommandText As String
        Try
            CommandText = "SELECT UserName,UserID,FingerPrint,UserPassword from  UsersData where NoActive='False' and FingerPrint is not null and UserID in (Select UserID from UserDataPermission where BranchID=@BranchID)"
            Dim adp As New SqlDataAdapter(CommandText, SqlConstring)
            adp.SelectCommand.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
            DS.Clear()
            adp.Fill(DS, "TBL")
            adp.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the login screen from saved settings. If a server path and type are saved, it tests
    ''' the connection. On success it pushes module values, picks the opening tab from ShowSetup (0
    ''' runs the setup dialog, 1 opens the login tab, anything else the server tab), fills the
    ''' branch and user combos and loads fingerprint candidates. A failed connection offers Retry,
    ''' which restarts the application, or falls back to the server tab. It runs again after a
    ''' database is opened or created.
    ''' </summary>
    Sub LoadLogin()
        Try
            ' Builds SqlConstring from the saved settings; every step below depends on it.
            SqlMainconstring()
            ' The Arabic layout is left as designed; only English mirrors positions through
            ' flipflop.
            If currentLanguage = "ar-Sa" Then

            ElseIf currentLanguage = "en-Us" Then
                flipflop()
            End If
            If Clsmain.CheckVarValueValidiation(Clsmain.GetApplicationName, "DataPath") And Clsmain.CheckVarValueValidiation(Clsmain.GetApplicationName, "AppTyp") Then

                ' Radio 2 means Windows authentication (AppTyp 0) and radio 1 means a SQL login
                ' (AppTyp 1); BTNOKLOCATION uses the same mapping when saving.
                If Val(AppTyp) = "0" Then
                    RadioButton2.Checked = True
                Else
                    RadioButton1.Checked = True
                End If
                TxtNameServer.Text = DbPath
                TxtUser.Text = UserIdRemote
                TxtPassword.Text = UserPasswordRemote
                If VaditionDBCon() = True Then
                    SetModuleValues()
                    If Clsmain.GetEnter2("SettingSystem", "ShowSetup").ToString = "0" Then
                        Dim FrmSettingSetup = New FrmSettingSetup()
                        FrmSettingSetup.ShowDialog()
                    ElseIf Clsmain.GetEnter2("SettingSystem", "ShowSetup").ToString = "1" Then

                        tabControl1.SelectedIndex = 0
                    Else

                        tabControl1.SelectedIndex = 1
                    End If
                    If currentLanguage = "ar-Sa" Then
                        Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", "0", CmbBranchName)
                    ElseIf currentLanguage = "en-Us" Then
                        Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", "0", CmbBranchName)
                    End If
                    ' A stored BranchID of "0" skips restoring the last session, and users are
                    ' listed for whichever branch the combo selected first.
                    If My.Settings.BranchID = "0" Then
                        Clsmain.FILLCOMBOBOX8("ViewUsersBranch", "UserName", "UserID", "NoActive", "False", "BranchID", CmbBranchName.SelectedValue, CmbUserName)
                    Else

                        ' Restores the branch and user saved by the last successful login; if a
                        ' saved id is no longer in the list, the combo falls back to its first
                        ' entry.
                        CmbBranchName.SelectedValue = My.Settings.BranchID
                        If CmbBranchName.Text = "" Then
                            CmbBranchName.SelectedIndex = 0
                        End If
                        ' A non-empty BranchID in the registry pins this workstation to one branch
                        ' and disables the branch combo.
                        Dim BrId As Object = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "BranchID")
                        If BrId <> "" Then
                            CmbBranchName.SelectedValue = BrId
                            CmbBranchName.Enabled = False
                        End If
                        Clsmain.FILLCOMBOBOX8("ViewUsersBranch", "UserName", "UserID", "NoActive", "False", "BranchID", CmbBranchName.SelectedValue, CmbUserName)

                        CmbUserName.SelectedValue = My.Settings.UserID

                        If CmbUserName.Text = "" Then
                            CmbUserName.SelectedIndex = 0
                        End If
                    End If
                    ' The globals are set from the combos here so that later queries use the
                    ' restored selection.
                    BranchID = CmbBranchName.SelectedValue
                    UserLoginID = CmbUserName.SelectedValue
                    FillUser()
                Else

                    ' Retry restarts the application so LoadLogin runs again from scratch; Cancel
                    ' leaves the operator on the server tab.
                    Dim MsgRes As String = MessageBox.Show(Clsmain.GetMsg("ConDB"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.RetryCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                    If MsgRes = Windows.Forms.DialogResult.Retry Then
                        Application.Restart()
                    Else
                        tabControl1.SelectedIndex = 1
                    End If
                End If
            Else
                ' First run with no saved settings: suggest the local SQLEXPRESS instance and save
                ' it at once through BTNOKLOCATION, which also moves to the database tab.
                TxtNameServer.Text = My.Computer.Name + "\SQLEXPRESS"
                tabControl1.SelectedIndex = 1
                BTNOKLOCATION()
            End If
            ' Refreshes Tdemo on every load, because both login paths branch on it.
            StopInsertItemDemo()
        Catch ex As Exception

        End Try


    End Sub
    
    
    ''' <summary>
    ''' Failed-password counter. BtnLogin_Click only checks the password when it is 0; any other
    ''' value makes the next click just reset it. Editing the password, changing the user, and the
    ''' server and database buttons also reset it. Example: a wrong password sets it to 1, pressing
    ''' Enter again without retyping only resets it, and the click after that tries again.
    ''' </summary>
    Dim NoPass As Integer = 0
    ''' <summary>
    ''' LoadLogin fills DS with fingerprint candidates before FillDevice starts capture, so the
    ''' first captures already have rows to match.
    ''' </summary>
    Private Sub FrmLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadLogin()
        FillDevice()
    End Sub
    Private Sub BtnShow_Click(sender As Object, e As EventArgs)
        FillComboFromFile()
    End Sub
    ''' <summary>
    ''' Loads saved server entries from a fixed local text file, one per line as name%credentials,
    ''' into the server combo: the name is displayed and the credential part is the value. If the
    ''' folder is missing, it creates the folder and an empty file and binds an empty list. A line
    ''' without % or a repeated name raises an error that is swallowed, and the combo stays unbound.
    ''' </summary>
    Private Sub FillComboFromFile()
        Try
            Dim TextControl() As String
            Dim tesxtBytes As String = ""
            Dim Dic As String = "C:\TorbeRen"
            Dim filePath As String = "C:\TorbeRen\JalveMex.txt"
            Me.TxtNameServer.Items.Clear()
            Me.TxtNameServer.Items.Remove(TxtNameServer.DisplayMember)
            Dim combodt As New Dictionary(Of String, String)
            If IO.Directory.Exists(Dic) Then
                Using TestReader As New IO.StreamReader(filePath)
                    While Not (TestReader.EndOfStream)
                        tesxtBytes = TestReader.ReadLine()
                        TextControl = tesxtBytes.Split("%")
                        If TextControl(0) Is Nothing Then
                        Else
                            combodt.Add(TextControl(0), TextControl(1))

                        End If
                    End While
                End Using

            Else
                ' Always true in this branch, since the outer test already found the folder
                ' missing.
                If IO.Directory.Exists(Dic) = False Then 'Check Whether Directory is existing
                    System.IO.Directory.CreateDirectory(Dic) 'Create directory

                End If

                If Not IO.File.Exists(filePath) Then
                    IO.File.Create(filePath).Dispose()

                End If
            End If

            TxtNameServer.DataSource = New BindingSource(combodt, Nothing)
            TxtNameServer.DisplayMember = "Key"
            TxtNameServer.ValueMember = "Value"

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Applies the credential part of a saved server entry. An empty value or "#" selects Windows
    ''' authentication; otherwise the value is split on "#" into user and password and SQL login is
    ''' selected. Example: "u#p" fills user "u" and password "p". A value without "#" fails on the
    ''' second index after the user box is filled, and that error is swallowed.
    ''' </summary>
    Private Sub TxtNameServer_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles TxtNameServer.SelectionChangeCommitted
        Try
            Dim TextControl() As String
            Dim Val As String = CType(Me.TxtNameServer.SelectedItem, KeyValuePair(Of String, String)).Value

            If Val = "" Or Val = "#" Then
                RadioButton2.Checked = True
            Else
                TextControl = Val.Split("#")
                RadioButton1.Checked = True
                TxtUser.Text = TextControl(0)
                TxtPassword.Text = TextControl(1)
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reads the registration state into Tdemo; if reading fails, Tdemo becomes 2, which the login
    ''' paths treat like a finished demo.
    ''' </summary>
    Sub StopInsertItemDemo()
        Try
            ClsReg.GetInformationSystem()
            Tdemo = ClsReg.Demo

        Catch ex As Exception
            Tdemo = 2
        End Try

    End Sub
    Private Sub FrmLogin_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        CmbUserName.Focus()
    End Sub

    ''' <summary>
    ''' Only SQL-login mode requires a server name; Windows mode passes even with a blank box.
    ''' </summary>
    Function ValidationsDB() As Boolean
        ValidationsDB = True
        If RadioButton1.Checked = True Then
            If TxtNameServer.Text = "" Then
                MessageBox.Show(Clsmain.GetMsg("TxtServerNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtNameServer.Focus()
                Return False
            End If
        Else

        End If


    End Function

    Private Sub BtnLOk_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        BTNOKLOCATION()
    End Sub

    ''' <summary>
    ''' Saves the connection choice to the current user's settings. Windows authentication stores
    ''' the server path with AppTyp 0; SQL login stores the server, user name, encrypted password
    ''' and AppTyp 1. NameDB is cleared in both cases so a database has to be picked again, and the
    ''' form moves to the database tab with the new-database option selected. Errors appear in a
    ''' message box.
    ''' </summary>
    Sub BTNOKLOCATION()
        Try
            NoPass = 0
            If ValidationsDB() = True Then
                If RadioButton2.Checked = True Then
                    Dim CurrentComputerName As String = System.Environment.MachineName
                    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "DataPath", TxtNameServer.Text)
                    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "AppTyp", "0")
                    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "NameDB", "")
                Else
                    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "DataPath", TxtNameServer.Text)
                    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "AppTyp", "1")
                    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "UserName", TxtUser.Text)
                    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "UserPassword", ClsEncr.EncryptPassword(TxtPassword.Text))
                    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "NameDB", "")
                End If
                tabControl1.SelectedIndex = 2
                RBNewFile.Checked = True
                
                TxtReser.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Enter in the password box submits the login. The KeyUp handlers below chain Enter through
    ''' the fields: branch to user to password, and server to user to password to OK.
    ''' </summary>
    Private Sub PasswordTextBox_KeyUp(sender As Object, e As KeyEventArgs) Handles PasswordTextBox.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnLogin_Click(sender, e)
        End Select
    End Sub

    Private Sub CmbUserName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbUserName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                PasswordTextBox.Focus()
        End Select
    End Sub

    Private Sub TxtNameServer_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtNameServer.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtUser.Focus()
        End Select
    End Sub
    Private Sub TxtUser_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtUser.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtPassword.Focus()
        End Select
    End Sub
    Private Sub TxtPassword_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtPassword.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnOK.Focus()
        End Select
    End Sub
    Private Sub CmbBranchName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbUserName.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' A branch change reloads the user list and the fingerprint candidates, so only that branch's
    ''' users can log in by either method.
    ''' </summary>
    Private Sub CmbBranchName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbBranchName.SelectionChangeCommitted
        Try
            Clsmain.FILLCOMBOBOX8("ViewUsersBranch", "UserName", "UserID", "NoActive", "False", "BranchID", CmbBranchName.SelectedValue, CmbUserName)
            FillUser()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Escape sets FClos to "1" and exits the application from anywhere on the form. For other keys
    ''' the function returns False, so the key goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.Escape Then
            FClos = "1"
            Application.Exit()
        End If

    End Function
    ''' <summary>
    ''' Online activation check for a demo install. It sends the registration details to the
    ''' activation API and reads the reply as a JSON table. Any rows set the key setting to "1"; an
    ''' empty table shows the demo-finished message and sets FYear to True. If the API call throws,
    ''' the setting is also set to "1".
    ''' </summary>
    Sub GetSystemActive()
        Dim DT As New DataTable
        Dim JsonStr As String = ""
        Try
            JsonStr = Clsmain.GETAPIINFORMATIONKEY(ClsReg.InNo, ClsReg.InDate, ClsReg.InKeyNo, ClsReg.CPU, ClsReg.MAT, 1)
        Catch ex As Exception
            Clsmain.SaveSettingKeyNo("1")
            Exit Sub
        End Try

        DT = Newtonsoft.Json.JsonConvert.DeserializeObject(Of DataTable)(JsonStr)
        If DT.Rows.Count > 0 Then
            Clsmain.SaveSettingKeyNo("1")
        Else
            MessageBox.Show(Clsmain.GetMsg("FinishDemoN"), Clsmain.GetMsg("HeaderRepN"))
            FYear = True
        End If
    End Sub

    ''' <summary>
    ''' Password login. It loads the chosen user, puts branch and user into the globals and modules,
    ''' then compares the trimmed password. A user with a mobile number must also type a random code
    ''' sent by SMS; without internet the login stops silently. On success it releases the reader,
    ''' saves the selection, loads year, permissions and regional settings, applies the demo rules,
    ''' refreshes the modules, opens MainMDI and logs the attempt. A wrong password logs a failure,
    ''' increments NoPass and enables password recovery.
    ''' </summary>
    Private Sub BtnLogin_Click(sender As Object, e As System.EventArgs) Handles BtnLogin.Click
        If NoPass = 0 Then
            ClsUser.GetDataUser(CmbUserName.SelectedValue)
            BranchID = CmbBranchName.SelectedValue
            UserLoginID = CmbUserName.SelectedValue
            ' Runs before validation so Clsmain and the modules already use the selected branch
            ' and user.
            SetModuleValues()
            ' An empty UserNo means no user record was found for the selected value.
            If ClsUser.UserNo <> "" Then


                If Validations() = True Then
                    If ClsUser.UserPassword = PasswordTextBox.Text.Trim Then
                        If ClsUser.UserMobile <> "" Then
                            If Clsmain.ConnectToInternet = True Then
                                Dim RR As String
                                RR = Clsmain.RandProduct
                                Clsmain.SendMobile(ClsUser.UserMobile, CmbUserName.Text & ": الرقم السري لتأكيد دخول المستخدم " & vbNewLine & RR, "C")
' Asks again until the typed code equals the one sent; an empty entry or Cancel abandons the
' login.
retry:
                                Dim Val As String = ""
                                Val = InputBox("الرجاء ادخال الرقم السري المرسل لجوال المستخدم .. ؟", "دخول المستخدم")
                                If Val = "" Then
                                    Exit Sub
                                Else
                                    If RR <> Val Then
                                        GoTo retry
                                    End If
                                End If
                            Else
                                Exit Sub
                            End If
                        End If
                        ' Releases the reader before the main window opens; assigning Nothing
                        ' through the property also clears the reader combo.
                        If CurrentReader IsNot Nothing Then
                            CurrentReader.Dispose()
                            CurrentReader = Nothing
                        End If
                        BranchID = CmbBranchName.SelectedValue
                        UserLoginID = CmbUserName.SelectedValue
                        ' Saved so that LoadLogin preselects this branch and user next time.
                        My.Settings.BranchID = BranchID
                        My.Settings.UserID = UserLoginID
                        My.Settings.Save()
                        GetFilename()
                        GetUserOthers()
                        CangeLang()
                        FClos = 0
                        ' With Tdemo 1 and key setting "0", the internet must be reachable for
                        ' GetSystemActive, or the login stops with a message; once the setting is
                        ' no longer "0" the check is skipped. Tdemo 2 shows the demo-finished
                        ' message and sets FYear to True. Any other value shows the demo warning
                        ' dialog.
                        If Tdemo = 1 Then
                            If Clsmain.GetSettingKeyNo = "0" Then
                                If Clsmain.ConnectToInternet() Then
                                    Me.Hide()
                                    GetSystemActive()
                                Else
                                    MessageBox.Show(Clsmain.GetMsg("InterntNotfoundN"), Clsmain.GetMsg("HeaderRepN"))
                                    Exit Sub
                                End If
                            Else
                                Me.Hide()
                            End If

                        ElseIf Tdemo = 2 Then
                            Me.Hide()
                            MessageBox.Show(Clsmain.GetMsg("FinishDemoN"), Clsmain.GetMsg("HeaderRepN"))
                            FYear = True
                        Else
                            Me.Hide()
                            Dim FrmDemo As New FrmDemoWarning
                            FrmDemo.ShowDialog()
                        End If


                        ' Second call, needed because GetFilename and GetUserOthers changed the
                        ' year and POS defaults after the first one.
                        SetModuleValues()
                        Dim Mainm As New MainMDI
                        Mainm.Show()
                        Clsmain.SaveAllTransfer("دخول مستخدم ناجحة", -1, 0, CmbUserName.SelectedValue, CmbBranchName.SelectedValue)
                        ' Session timeout in minutes, taken from the user's MinuteWait, which was
                        ' loaded into TxtMin when the user was selected.
                        TimerClosePro = Val(TxtMin.Text)
                    Else
                        MessageBox.Show(Clsmain.GetMsg("PassWordErrorN"), Clsmain.GetMsg("HeaderRepN"))
                        Clsmain.SaveAllTransfer("دخول مستخدم فاشلة", -1, 1, CmbUserName.SelectedValue, CmbBranchName.SelectedValue)
                        NoPass += 1
                        PasswordTextBox.Focus()
                        BtnForgetPass.Enabled = True
                    End If
                End If
            Else
                MessageBox.Show(Clsmain.GetMsg("TxtUserNameN"), Clsmain.GetMsg("HeaderRepN"))
                CmbUserName.Focus()
            End If
        Else
            ' With NoPass non-zero, this click only re-arms the button.
            NoPass = 0
        End If
    End Sub

    Private Sub BtnlLogOut_Click(sender As Object, e As EventArgs) Handles BtnlLogOut.Click
        FClos = "1"
        Application.Exit()
    End Sub


    ''' <summary>
    ''' Switching to an existing database shows its group, lists the accessible databases and
    ''' preselects the saved DBName.
    ''' </summary>
    Private Sub RBOldFile_CheckedChanged(sender As Object, e As EventArgs) Handles RBOldFile.CheckedChanged
        If RBOldFile.Checked = True Then
            GROldFile.Visible = True
            GRNewFile.Visible = False
            BindDatabaseNames(False, ListBoxNameDataBase)
            ListBoxNameDataBase.SelectedItem = DBName
        Else

        End If
    End Sub
    ''' <summary>
    ''' Lists the user databases the saved login can open (id above 4 and HAS_DBACCESS equal to 1)
    ''' into the given list, after SetDbPath refreshes the connection globals. As in VaditionDBCon,
    ''' no database name is given; a failure leaves the list empty.
    ''' </summary>
    Private Sub BindDatabaseNames(SqlAuth As Boolean, cmbDataBase1 As Object)
        SetDbPath()
        ListBoxNameDataBase.Items.Clear()
        Me.ListBoxNameDataBase.Items.Remove(ListBoxNameDataBase.DisplayMember)

        Try
            Dim con As New SqlConnection
            Dim cmd As String = ""
            Dim ds As New DataSet
            Dim sPrevDB As String = ""
            If AppTyp = 0 Then
                con = New SqlConnection("Server=" & DbPath & ";DataBase=" & ";" & "Integrated Security=True;")
            ElseIf AppTyp = 1 Then
                con = New SqlConnection("Server=" & DbPath & ";DataBase=" & ";" & "User ID=" & UserIdRemote & ";Password=" & UserPasswordRemote & ";")
            End If

            Dim SqlCmdLine As String = "SELECT name FROM sys.databases d WHERE d.database_id > 4 And HAS_DBACCESS(name) = 1 order by name"
            Dim adp As New SqlDataAdapter(SqlCmdLine, con)
            ds.Clear()
            adp.Fill(ds, "T")

            For x As Integer = 0 To ds.Tables("T").Rows.Count - 1
                cmbDataBase1.Items.Add(ds.Tables("T").Rows(x).Item("name"))
            Next
            adp.Dispose()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' New-database mode shows the name group and focuses the name box.
    ''' </summary>
    Private Sub RBNewFile_CheckedChanged(sender As Object, e As EventArgs) Handles RBNewFile.CheckedChanged
        If RBNewFile.Checked = True Then
            GROldFile.Visible = False
            GRNewFile.Visible = True

            TxtReser.Focus()

        Else

        End If
    End Sub

    ''' <summary>
    ''' For an existing database it saves the name, reloads the login screen against it and returns
    ''' to the login tab. For a new database it checks the name and goes through
    ''' GETATTACHDATABASENAME.
    ''' </summary>
    Private Sub BtnCreateRun_Click(sender As Object, e As EventArgs) Handles BtnCreateRun.Click
        NoPass = 0
        If RBOldFile.Checked = True Then
            OpenFile(ListBoxNameDataBase.Text)
            RBNewFile.Checked = True
            LoadLogin()
            tabControl1.SelectedIndex = 0
            CmbBranchName.Focus()
        Else
            BTNSAVEANDUPDATERECORD()
        End If
    End Sub

    ''' <summary>
    ''' Saves the chosen database name as NameDB for the current user; it returns Nothing because no
    ''' value is assigned.
    ''' </summary>
    Function OpenFile(NR As String)

        Dim CurrentComputerName As String = System.Environment.MachineName
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "NameDB", NR)
    End Function

    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations1() = True Then
            GETATTACHDATABASENAME()
        End If
    End Sub
    ''' <summary>
    ''' Creates a new company database only when no accessible database with that name exists. The
    ''' check connects at server level (tempdb under Windows authentication) and queries
    ''' master.dbo.sysdatabases. If the name is free, FrmProgressBackup in mode "N" gets the name,
    ''' then the name is saved, the list refreshed and the login screen reloaded. A taken name shows
    ''' a message and returns True; every other path returns False.
    ''' </summary>
    Function GETATTACHDATABASENAME() As Boolean
        Try
            SetDbPath()
            SetModuleValues()
            Dim con As New SqlConnection
            Dim cmd As String = ""
            Dim ds As New DataSet
            If AppTyp = 0 Then
                con = New SqlConnection("Data Source=" & DbPath.Trim & ";Initial Catalog=tempdb;Integrated Security=SSPI;")
            ElseIf AppTyp = 1 Then
                con = New SqlConnection("Data Source=" & DbPath.Trim & ";User ID=" & UserIdRemote & ";Password=" & UserPasswordRemote & ";connect Timeout=2000;")
            End If

            ' LIKE treats "_" as a one-character wildcard and TxtReser_KeyPress allows
            ' underscores, so "A_1" is also reported taken when "AB1" exists.
            Dim Sql As String = "Select DISTINCT name from master.dbo.sysdatabases where name Like @Name and has_dbaccess(Name) = 1 "

            Dim adp As New SqlClient.SqlDataAdapter(Sql, con)
            adp.SelectCommand.Parameters.AddWithValue("@Name", TxtReser.Text)

            ds.Clear()
            adp.Fill(ds)

            If ds.Tables(0).Rows.Count = 0 Then
                Dim Backup As New FilesManager.FrmProgressBackup
                Backup.TR = "N"
                Backup.PathBackup = TxtReser.Text
                Backup.ShowDialog()
                OpenFile(TxtReser.Text)
                BindDatabaseNames(False, ListBoxNameDataBase)
                RBNewFile.Checked = True
                LoadLogin()
                tabControl1.SelectedIndex = 0
                CmbBranchName.Focus()
            Else
                MessageBox.Show(Clsmain.GetMsg("DataBaseN"), Clsmain.GetMsg("HeaderRepN"))
                TxtReser.Focus()
                Return True
            End If
            adp.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try


    End Function

    Private Sub CreateDatabase()
        'Put the conn for connect. to sql server
        Dim QuotedName As String = "[" & TxtReser.Text.Replace("]", "]]") & "]"
        Dim TR As String = "IF EXISTS (SELECT * FROM master..sysdatabases WHERE Name = @Name)" & vbNewLine & "DROP DATABASE " & QuotedName & vbNewLine & "CREATE DATABASE " & QuotedName

        Dim ComS As String = TR

        Try
            Dim Sqlcon As New SqlConnection
            If AppTyp = 0 Then
                Sqlcon = New SqlConnection("Data Source=" & DbPath.Trim & ";Initial Catalog=tempdb;Integrated Security=SSPI;")
            ElseIf AppTyp = 1 Then
                Sqlcon = New SqlConnection("Data Source=" & DbPath.Trim & ";User ID=" & UserIdRemote & ";Password=" & UserPasswordRemote & ";connect Timeout=2000;")
            End If

            Dim cmd As New SqlCommand(ComS, Sqlcon)
            cmd.Parameters.AddWithValue("@Name", TxtReser.Text)
            Sqlcon.Open()
            cmd.ExecuteNonQuery()
            Sqlcon.Close()
        Catch sqlex As SqlException
            MsgBox(sqlex.Message, , "SQL Exception Error")
        Catch ex As Exception
            MsgBox(ex.Message, , "Connection failed.")
        End Try

    End Sub

    ''' <summary>
    ''' Windows authentication needs no SQL user or password, so both boxes are disabled.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        TxtNameServer.Focus()
        If RadioButton2.Checked = True Then
            TxtUser.Enabled = False
            TxtPassword.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' SQL login enables the user and password boxes.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        TxtNameServer.Focus()
        If RadioButton1.Checked = True Then
            TxtUser.Enabled = True
            TxtPassword.Enabled = True

        End If

    End Sub

    Private Sub PasswordTextBox_Leave(sender As Object, e As EventArgs) Handles PasswordTextBox.Leave
    End Sub

    ''' <summary>
    ''' Any edit to the password re-arms BtnLogin_Click after a failed attempt.
    ''' </summary>
    Private Sub PasswordTextBox_TextChanged(sender As Object, e As EventArgs) Handles PasswordTextBox.TextChanged
        NoPass = 0
    End Sub

    ''' <summary>
    ''' Limits database names to ASCII letters, digits and underscore; Enter (13), NUL (0) and
    ''' Backspace (8) pass so editing and submitting still work.
    ''' </summary>
    Private Sub TxtReser_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtReser.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not (IsNumeric(e.KeyChar)) AndAlso Asc(e.KeyChar) <> 95 Then
            If Not ((Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Or (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90)) Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The minute box accepts only digits plus Enter, NUL and Backspace.
    ''' </summary>
    Private Sub TxtMin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtMin.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not (IsNumeric(e.KeyChar)) Then

            e.Handled = True

        End If
    End Sub

    Private Sub TxtMin_TextChanged(sender As Object, e As EventArgs) Handles TxtMin.TextChanged

    End Sub

    ''' <summary>
    ''' Loads the selected user's MinuteWait into TxtMin, which becomes TimerClosePro at login;
    ''' NoPass resets because a different user is being tried.
    ''' </summary>
    Private Sub CmbUserName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbUserName.SelectedIndexChanged
        Try
            TxtMin.Text = Val(Clsmain.GetEnter4("UsersData", "MinuteWait", "UserID", CmbUserName.SelectedValue))
            NoPass = 0
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Offers database maintenance only once a branch is selected; Yes opens FrmProgressBackup in
    ''' mode "M".
    ''' </summary>
    Sub ScriptUpdate()
        If CmbBranchName.SelectedValue <> 0 Then
            Dim AG As String = MessageBox.Show(Clsmain.GetMsg("MantanDataBase"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
            If AG = vbYes Then
                Dim FrmOpenFile As New FilesManager.FrmProgressBackup
                FrmOpenFile.TR = "M"
                FrmOpenFile.ShowDialog()
            End If
        End If
    End Sub
    Private Sub BtnMantenFile_Click(sender As Object, e As EventArgs) Handles BtnMantenFile.Click
        ScriptUpdate()
    End Sub

    ''' <summary>
    ''' Password recovery. It needs a user name and an internet connection, then sends the database
    ''' name, user name, decrypted stored password, authentication mode and server name to the
    ''' support API with code "2". A reply of the quoted JSON string "True" returns to the login tab
    ''' with an empty password box; the support message is shown either way.
    ''' </summary>
    Private Sub BtnForgetPass_Click(sender As System.Object, e As System.EventArgs) Handles BtnForgetPass.Click
        If CmbUserName.Text <> "" Then

            If Clsmain.ConnectToInternet = True Then
                Dim JsonStr As String = Clsmain.GETAPISYSTEM(DBName, CmbUserName.Text, Classes.ClsEncr_Descr.Decrypt(Clsmain.GetEnter4("UsersData", "UserPassword", "UserID", CmbUserName.SelectedValue)), RadioButton2.Checked, TxtNameServer.Text, "2")
                LblForgetUser.Text = Clsmain.GetMsg("ConSupport")
                If JsonStr = """True""" Then
                    tabControl1.SelectedIndex = 0
                    PasswordTextBox.Text = ""
                    PasswordTextBox.Focus()
                End If

            Else
                LblForgetUser.Text = Clsmain.GetMsg("InterntNotfoundN")
            End If
        Else
            LblForgetUser.Text = Clsmain.GetMsg("TxtUserNameN")
        End If
    End Sub
    ''' <summary>
    ''' Handles reader messages on the UI thread, re-invoking itself through Invoke when called from
    ''' another thread. A non-null reader shows its serial number in cboReaders; Nothing clears the
    ''' field and the combo text. On Error Resume Next keeps a failing statement from stopping the
    ''' rest.
    ''' </summary>
    Private Sub SendMessage(ByVal state As Action, ByVal payload As Object)
        On Error Resume Next
        If cboReaders.InvokeRequired Then
            Dim d As New SendMessageCallback(AddressOf SendMessage)
            Invoke(d, New Object() {state, payload})
        Else
            Select Case state
                Case Action.SendMessage

                    Dim payloadReader As Reader = CType(payload, Reader)
                    If payloadReader IsNot Nothing Then
                        cboReaders.Text = payloadReader.Description.SerialNumber
                    End If

                    If payloadReader Is Nothing Then

                        _currentReader.Dispose()
                        _currentReader = Nothing
                        cboReaders.Text = String.Empty
                    End If

            End Select
        End If
    End Sub
    ''' <summary>
    ''' Completes a fingerprint login for the matched UserID. Called from a capture thread, it
    ''' re-invokes itself on the UI thread. There it selects the user, releases the reader, saves
    ''' the selection, loads year, permissions and regional settings, applies the demo rules and
    ''' opens MainMDI. Unlike BtnLogin_Click it checks no password or SMS code, and Tdemo 1 skips
    ''' online activation.
    ''' </summary>
    Private Sub SendMessage1(ByVal messageAction As Action, ByVal payload As Integer)
        Try
            ' Sits before the thread check, so on a capture thread it runs before the call is
            ' passed to the UI thread and runs again there.
            Me.CmbUserName.SelectedValue = payload
            If txtIdentify.InvokeRequired Then

                Dim d As New SendMessageCallback(AddressOf SendMessage1)
                Invoke(d, New Object() {messageAction, payload})
            Else
                Select Case messageAction
                    Case Action.SendMessage
                    Case Action.SendMessage1
                        txtIdentify.Text = payload
                        ' txtIdentify holds the matched id as text, and any positive id continues
                        ' the login.
                        If txtIdentify.Text > 0 Then
                            If CurrentReader IsNot Nothing Then
                                CurrentReader.Dispose()
                                CurrentReader = Nothing
                            End If
                            BranchID = CmbBranchName.SelectedValue
                            UserLoginID = CmbUserName.SelectedValue
                            My.Settings.BranchID = BranchID
                            My.Settings.UserID = UserLoginID
                            My.Settings.Save()
                            GetFilename()
                            GetUserOthers()
                            CangeLang()

                            Me.Hide()

                            Dim NoAd As String = ""
                            FClos = "0"
                            ' Tdemo 1 continues directly, 2 shows the demo-finished message and
                            ' sets FYear, and other values show the demo warning.
                            If Tdemo = 1 Then

                            ElseIf Tdemo = 2 Then
                                MessageBox.Show(Clsmain.GetMsg("FinishDemoN"), Clsmain.GetMsg("HeaderRepN"))
                                FYear = True
                            Else
                                Dim FrmDemo As New FrmDemoWarning
                                FrmDemo.ShowDialog()
                            End If


                            ' Refreshes the modules with the year and POS defaults loaded just
                            ' above, as the password path does.
                            SetModuleValues()
                            Dim Mainm As New MainMDI
                            Mainm.Show()
                            Clsmain.SaveAllTransfer("دخول مستخدم ناجحة", -1, 0, CmbUserName.SelectedValue, CmbBranchName.SelectedValue)
                            TimerClosePro = Val(TxtMin.Text)
                        End If
                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
