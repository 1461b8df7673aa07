' Runs a fingerprint enrollment form for one user: on load it lists reader serial numbers, opens
' the first reader, loads the stored prints of the other active users and starts an asynchronous
' capture. Each sample reaches OnCaptured, which converts it to an ANSI template and compares it
' with the loaded prints in Validations. If nothing matches, SAVERECORD stores it for UserID;
' otherwise the matching user number is reported. UserID must be set before the form loads,
' because the user query and the update both depend on it.
Imports DPUruNet
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.Data.SqlClient
Imports Classes
Public Class FrmIdentificationIn
    Dim Clsmain As New ClsClasses
#Region "Class member declarations"
    ''' <summary>
    ''' Opened reader that every capture, status and close call works on; assigning it through
    ''' CurrentReader also refreshes the reader combo.
    ''' </summary>
    Private _currentReader As Reader
    Private _fmds As Dictionary(Of Short, Fmd) = New Dictionary(Of Short, Fmd)()
    ''' <summary>
    ''' Set to True whenever an open, capture, conversion, identification or status call fails;
    ''' CancelCaptureAndCloseReader reads it to decide whether to drop the reader reference.
    ''' </summary>
    Private _reset As Boolean
    Private _readers As ReaderCollection
    ''' <summary>
    ''' Maximum positive 32-bit value, used as the base for the false-match threshold in
    ''' Validations.
    ''' </summary>
    Const DPFJ_PROBABILITY_ONE As Integer = &H7FFFFFFF
    Enum Action
        SendBitmap
        SendMessage
        SendMessage1
        UpdateReaderState
    End Enum
    ''' <summary>
    ''' Signature that lets SendMessage re-invoke itself on the form's thread through Invoke.
    ''' </summary>
    Private Delegate Sub SendMessageCallback(msgAction As Action, payload As String)
    ''' <summary>
    ''' Holds table "TBL", filled by FillUser and scanned row by row in Validations.
    ''' </summary>
    Dim DS As New DataSet
#End Region
#Region "Properties"
    Public Property Reset As Boolean
        Get
            Return _reset
        End Get
        Set(ByVal value As Boolean)
            _reset = value
        End Set
    End Property
    ''' <summary>
    ''' Fingerprints collection for identification operation.
    ''' </summary>
    Public Property Fmds As Dictionary(Of Short, Fmd)
        Get
            Return _fmds
        End Get
        Set(ByVal value As Dictionary(Of Short, Fmd))
            _fmds = value
        End Set
    End Property
    ''' <summary>
    ''' Reader
    ''' </summary>
    Public Property CurrentReader As Reader
        Get
            Return _currentReader
        End Get
        Set(ByVal value As Reader)
            _currentReader = value
            SendMessage2(Action.UpdateReaderState, value)
        End Set
    End Property


#End Region
    ''' <summary>
    ''' Enter is turned into a Tab keystroke so it moves focus between fields, and Escape closes the
    ''' form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If

    End Function
    ''' <summary>
    ''' FormClosing fires before Closed, so the reader is disposed here first; any failure,
    ''' including a missing reader, is ignored.
    ''' </summary>
    Private Sub FrmIdentificationIn_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            CurrentReader.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The order matters: FillDevice must set CurrentReader before OpenReader and StartCaptureAsync
    ''' use it, and FillUser must fill DS before the first capture is compared. Any exception leaves
    ''' the form open without capture.
    ''' </summary>
    Private Sub FrmIdentification_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            FillDevice()
            FillUser()
            txtIdentify.Text = String.Empty
            pbFingerprint.Image = Nothing
            rightIndex = Nothing
            rightThumb = Nothing
            anyFinger = Nothing
            If cboReaders.Items.Count > 0 Then
                Call SendMessage(Action.SendMessage, Clsmain.GetMsg("FingerAdd"))
            Else
                Call SendMessage(Action.SendMessage, Clsmain.GetMsg("FingerNotCon"))
            End If
            ' Any previous handle is disposed before reopening; a failure is ignored.
            Try
                CurrentReader.Dispose()
            Catch ex As Exception

            End Try
            OpenReader()
            StartCaptureAsync(AddressOf Me.OnCaptured)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Queries the attached readers again, adds their serials to cboReaders and takes the reader at
    ''' the combo's selected index as CurrentReader. That assignment runs even when the query
    ''' failed.
    ''' </summary>
    Private Sub SelectDevice(ByVal _comb As ComboBox)
        Try
            _readers = ReaderCollection.GetReaders()
            For Each Reader As Reader In _readers
                cboReaders.Items.Add(Reader.Description.SerialNumber)
            Next Reader
            If cboReaders.Items.Count > 0 Then
                cboReaders.SelectedIndex = 0
            End If
        Catch ex As Exception

        End Try
        CurrentReader = _readers(_comb.SelectedIndex)
    End Sub
    ''' <summary>
    ''' Clears the combo, lists every reader's serial number and, when at least one exists, selects
    ''' the first and hands off to SelectDevice. With no readers, CurrentReader stays unset.
    ''' </summary>
    Public Sub FillDevice()
        Try
            cboReaders.Text = String.Empty
            cboReaders.Items.Clear()
            cboReaders.SelectedIndex = -1
            _readers = ReaderCollection.GetReaders()
            For Each Reader As Reader In _readers
                cboReaders.Items.Add(Reader.Description.SerialNumber)
            Next Reader
            If cboReaders.Items.Count > 0 Then
                cboReaders.SelectedIndex = 0
                SelectDevice(cboReaders)
            Else

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' This function starts capture asynchronously.
    ''' </summary>
    ''' <param name="OnCaptured">Delegate to a method, which is called when capture is complete and fingerprint data is ready.</param>
    ''' <returns>true if capture is successful, false - otherwise.</returns>
    Public Function StartCaptureAsync(ByVal OnCaptured As Reader.CaptureCallback) As Boolean
        ' The handler must be attached before the capture starts so that the first sample reaches
        ' OnCaptured. If CaptureFingerAsync fails, False is returned after its error message is
        ' shown.
        Try
            AddHandler _currentReader.On_Captured, OnCaptured
            If Not CaptureFingerAsync() Then
                Return False
            End If
            Return True
        Catch

        End Try
    End Function
    ''' <summary>
    ''' This function creates a bitmap from raw fingerprint image bytes.
    ''' </summary>
    ''' <param name="bytes">Raw bytes containing fingerprint image</param>
    ''' <param name="width">Width of fingerprint image.</param>
    ''' <param name="height">Height of fingerprint image.</param>
    Public Function CreateBitmap(ByVal bytes As Byte(), ByVal width As Integer, ByVal height As Integer) As Bitmap
        ' create dummy byte array for color info
        Dim rgbBytes As Byte() = New Byte(bytes.Length * 3 - 1) {}
        ' Each 8-bit gray value is copied into the blue, green and red bytes of one 24-bit pixel,
        ' so input of N bytes becomes 3N bytes. The input needs at least width × height bytes.
        For p As Integer = 0 To bytes.Length - 1
            rgbBytes(p * 3) = bytes(p)
            rgbBytes(p * 3 + 1) = bytes(p)
            rgbBytes(p * 3 + 2) = bytes(p)
        Next p
        Dim b As New Bitmap(width, height, PixelFormat.Format24bppRgb)
        Dim bmd As BitmapData = b.LockBits(New Rectangle(0, 0, b.Width, _
            b.Height), ImageLockMode.WriteOnly, PixelFormat.Format24bppRgb)
        ' Rows are copied one by one because the locked bitmap's stride can exceed width × 3. A
        ' width of 357 gives 1071 data bytes per row, but the stride is padded to a multiple of
        ' four, 1072.
        For i As Integer = 0 To b.Height - 1
            Dim p As New IntPtr(bmd.Scan0.ToInt64() + bmd.Stride * i)
            Marshal.Copy(rgbBytes, i * b.Width * 3, p, b.Width * 3)
        Next i
        b.UnlockBits(bmd)
        Return b
    End Function
    Public Function OpenReader() As Boolean
        Try
            Reset = False
            Dim result As Constants.ResultCode = CType(96075807, Constants.ResultCode)
            _reset = False
            ' Opens in cooperative priority. Any result other than success is shown in a message
            ' box, sets Reset and returns False.
            result = _currentReader.Open(Constants.CapturePriority.DP_PRIORITY_COOPERATIVE)
            If result <> Constants.ResultCode.DP_SUCCESS Then
                MessageBox.Show("Error:  " & result.ToString())
                Reset = True
                Return False
            End If
            Return True
        Catch
        End Try
    End Function
#Region "Capture"
    ''' <summary>
    ''' This function checks the capture result from the device.
    ''' </summary>
    ''' <param name="captureResult">Capture result from the device</param>
    Public Function CheckCaptureResult(ByVal captureResult As CaptureResult) As Boolean
        ' No data with a failure code throws; no data with a canceled quality returns False so the
        ' caller quietly stops; no data with any other quality throws. Any sample with data
        ' returns True.
        If captureResult.Data Is Nothing Then
            If (captureResult.ResultCode <> Constants.ResultCode.DP_SUCCESS) Then
                Reset = True
                Throw New Exception("" + captureResult.ResultCode.ToString())
            End If

            If (captureResult.Quality <> Constants.CaptureQuality.DP_QUALITY_CANCELED) Then
                Throw New Exception("Quality - " & captureResult.Quality.ToString())
            End If
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Captureing Event
    ''' </summary>
    ''' <param name="captureResult"></param>
    Public Sub OnCaptured(captureResult As CaptureResult)
        Try
            Dim impression As String = "0"
            ' Check capture quality and throw an error if bad.
            If Not CheckCaptureResult(captureResult) Then
                Return
            End If
            ' The raw sample is turned into an ANSI minutiae template, the form that Validations
            ' compares and SAVERECORD serializes to XML.
            Dim resultConversion As DataResult(Of Fmd) = FeatureExtraction.CreateFmdFromFid(captureResult.Data, Constants.Formats.Fmd.ANSI)
            If resultConversion.ResultCode <> Constants.ResultCode.DP_SUCCESS Then
                Reset = True
                Throw New Exception("" & resultConversion.ResultCode.ToString())
            End If
            rightIndex = resultConversion.Data
            ' An empty result means no other active user's print matched, so the sample is saved
            ' for UserID. Otherwise Validations runs again to put the matching user number into
            ' the message.
            If Validations() = "" Then

                SAVERECORD(Fmd.SerializeXml(rightIndex), "S")

                SendMessage(Action.SendMessage, Clsmain.GetMsg("FingerSave"))
            Else
                SendMessage(Action.SendMessage, Clsmain.GetMsg("FingerFound") & vbNewLine & "User No :" & Validations())
            End If
        Catch ex As Exception
            ' Send error message
            SendMessage(Action.SendMessage, "Error:  " & ex.Message)

        End Try
        ' The image is drawn in a separate Try, so a failed save or comparison still shows the
        ' sample. Each view in the sample is drawn in turn, so the last one stays in the picture
        ' box.
        Try
            If Not CheckCaptureResult(captureResult) Then
                Return
            End If

            ' Draw fingerprint sample image.
            For Each view As Fid.Fiv In captureResult.Data.Views
                SendMessage1(Action.SendBitmap, CreateBitmap(view.RawImage, view.Width, view.Height))
            Next view

        Catch ex As Exception
            ' Send error message
            SendMessage(Action.SendMessage, "Error:  " & ex.Message)
        End Try
    End Sub
    Public Sub FillUser()
        Try
            ' Loads active users other than UserID, so a user re-enrolling is never matched
            ' against their own stored print.
            Dim Sql As String = "SELECT UserName,UserID,FingerPrint from  UsersData where NoActive='False' and UserID<>@UserID"

            Dim DASH As New SqlDataAdapter(Sql, SqlConstring)
            DASH.SelectCommand.Parameters.AddWithValue("@UserID", UserID)

            ' The table is cleared before refilling, so repeated calls don't append duplicate
            ' rows.
            DS.Clear()

            DASH.Fill(DS, "TBL")

            DASH.Dispose()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' rightIndex holds the template from the most recent capture; Validations compares it against
    ''' each stored print.
    ''' </summary>
    Dim rightIndex, rightThumb, anyFinger As Fmd
    Public UserID As Integer
    ''' <summary>
    ''' Returns the UserID of the first row whose stored print matches rightIndex, or an empty
    ''' string when none match or any step throws.
    ''' </summary>
    Public Function Validations() As String
        Dim Userid As String = ""
        Try

            ' A one-element array is reused, so each stored print is identified alone against the
            ' probe.
            Dim CompareFmds As Fmd() = New Fmd(0) {}

            For I As Integer = 0 To DS.Tables("TBL").Rows.Count - 1

                CompareFmds(0) = Fmd.DeserializeXml(DS.Tables("TBL").Rows(I).Item("FingerPrint").ToString)
                ' The Double result of the division is rounded to an Integer: 2147483647 / 100000
                ' = 21474.83647, which becomes 21475. Lower thresholds accept fewer false matches.
                Dim threshold As Integer = DPFJ_PROBABILITY_ONE / 100000
                Dim resultIdentification As IdentifyResult = Comparison.Identify(rightIndex, 0, CompareFmds, threshold, 2)
                If resultIdentification.ResultCode <> Constants.ResultCode.DP_SUCCESS Then
                    Reset = True
                    Throw New Exception("" & resultIdentification.ResultCode.ToString())
                End If

                ' A non-empty Indexes array means the stored print matched within the threshold,
                ' so the loop stops at the first matching user.
                If Val(resultIdentification.Indexes.Length.ToString) > 0 Then
                    Userid = DS.Tables("TBL").Rows(I).Item("UserID").ToString
                    Exit For
                Else
                    Userid = ""
                End If
            Next


        Catch

        End Try
        Return Userid
    End Function
    ''' <summary>
    ''' Updates or clears the stored fingerprint of the user.
    ''' </summary>
    Public Sub SAVERECORD(ByVal FP As String, ByVal S As String)

        ' The connection opens outside the Try, so a connection failure propagates to the caller;
        ' from OnCaptured it is shown as an error message.
        Dim SQLCON As New SqlConnection
        SQLCON.ConnectionString = SqlConstring
        SQLCON.Open()
        Dim SQLCMD As New SqlCommand
        SQLCMD.Connection = SQLCON
        SQLCMD.CommandType = CommandType.Text
        Try

            SQLCMD.CommandText = "Update UsersData set FingerPrint=@FingerPrint where UserID=@UserID"
            SQLCMD.Parameters.Add("@FingerPrint", SqlDbType.NText).Direction = ParameterDirection.Input
            SQLCMD.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' "S" writes the serialized template; "D" writes a database null and ignores FP. Any
            ' other code leaves the parameter value unset.
            If S = "S" Then
                SQLCMD.Parameters(0).Value = FP
            ElseIf S = "D" Then
                SQLCMD.Parameters(0).Value = DBNull.Value
            End If
            SQLCMD.Parameters(1).Value = UserID
            Dim RECORDSAFFCTED As Integer = SQLCMD.ExecuteNonQuery()
            ' The transfer log entry is written only when the update touched at least one row, so
            ' an unknown UserID leaves no log.
            If RECORDSAFFCTED > 0 Then
                If S = "S" Then
                    Clsmain.SaveAllTransfer("تعديل بصمة مستخدم", 6, 1, UserID, 0)

                ElseIf S = "D" Then
                    Clsmain.SaveAllTransfer("حذف بصمة مستخدم", 6, 1, UserID, 0)
                End If

            End If


        Catch

        End Try
        SQLCMD.Dispose()
        SQLCON.Close()
    End Sub
#End Region
#Region "Reader Actions (Start Capture, Stop Capture, Reset, GetStatus)"
    Private Sub Identification_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        CancelCaptureAndCloseReader(AddressOf Me.OnCaptured)
    End Sub
    Public Sub CancelCaptureAndCloseReader(ByVal OnCaptured As Reader.CaptureCallback)
        If Not _currentReader Is Nothing Then
            ' Dispose of reader handle.
            CurrentReader.CancelCapture()
            CurrentReader.Dispose()
            ' Clearing the reference goes through the CurrentReader setter, which also empties the
            ' combo text.
            If Reset Then
                CurrentReader = Nothing
            End If
        End If
    End Sub
    Public Sub GetStatus()
        Dim resultGetStatus As Constants.ResultCode = _currentReader.GetStatus()
        If ((resultGetStatus <> Constants.ResultCode.DP_SUCCESS)) Then
            If Not CurrentReader Is Nothing Then
                Reset = True
                Throw New Exception("" + resultGetStatus.ToString())
            End If
        End If
        ' Busy readers get a 50 ms pause before capture continues, readers that need calibration
        ' are calibrated, and any other state except ready throws.
        If ((_currentReader.Status.Status = Constants.ReaderStatuses.DP_STATUS_BUSY)) Then
            Threading.Thread.Sleep(50)
        ElseIf ((_currentReader.Status.Status = Constants.ReaderStatuses.DP_STATUS_NEED_CALIBRATION)) Then
            _currentReader.Calibrate()
        ElseIf ((_currentReader.Status.Status <> Constants.ReaderStatuses.DP_STATUS_READY)) Then
            Throw New Exception("Reader Status - " + CurrentReader.Status.Status.ToString())
        End If
    End Sub
    Public Function CaptureFingerAsync() As Boolean
        Try
            GetStatus()

            ' Capture uses the first resolution the reader reports. Any failure, including one
            ' thrown by GetStatus, is shown in a message box and returns False.
            Dim captureResult As Constants.ResultCode = _currentReader.CaptureAsync(Constants.Formats.Fid.ANSI, Constants.CaptureProcessing.DP_IMG_PROC_DEFAULT, _currentReader.Capabilities.Resolutions(0))
            If captureResult <> Constants.ResultCode.DP_SUCCESS Then
                Reset = True
                Throw New Exception("" + captureResult.ToString())
            End If
            Return True

        Catch ex As Exception
            ' Send error message
            MessageBox.Show("Error:  " & ex.Message)
            Return False
        End Try
    End Function

#End Region
#Region "Status Indicator Routine"
    Private Sub SendMessage(ByVal msgAction As Action, ByVal payload As String)
        On Error Resume Next
        ' When called off the form's thread, the call is marshalled through Invoke so the text box
        ' is updated on its own thread. Each message is appended with a blank line and scrolled
        ' into view.
        If (txtIdentify.InvokeRequired) Then
            Dim d As SendMessageCallback = New SendMessageCallback(AddressOf SendMessage)
            Invoke(d, New Object() {msgAction, (payload)})
        Else
            Select Case msgAction
                Case Action.SendMessage
                    txtIdentify.Text &= payload & vbCrLf & vbCrLf
                    txtIdentify.SelectionStart = txtIdentify.TextLength
                    txtIdentify.ScrollToCaret()
                    Exit Select
            End Select
        End If
    End Sub
    Private Sub SendMessage1(ByVal msgAction As Action, ByVal payload As Object)
        On Error Resume Next
        ' TryCast yields Nothing for a non-bitmap payload, which clears the picture; errors are
        ' suppressed by On Error Resume Next.
        pbFingerprint.Image = TryCast(payload, Bitmap)
        pbFingerprint.Refresh()
    End Sub
    Private Sub SendMessage2(ByVal state As Action, ByVal payload As Object)
        On Error Resume Next
        If cboReaders.InvokeRequired Then
            Dim d As SendMessageCallback = New SendMessageCallback(AddressOf SendMessage)
            Invoke(d, New Object() {state, payload})
        Else
            Select Case state
                Case Action.UpdateReaderState
                    Dim Reader As Reader = TryCast(payload, Reader)
                    If Not Reader Is Nothing Then
                        cboReaders.Text = Reader.Description.SerialNumber
                    Else

                        ' A Nothing payload disposes and drops the held reader and blanks the
                        ' combo text.
                        If (Reader Is Nothing) Then
                            _currentReader.Dispose()
                            _currentReader = Nothing
                            cboReaders.Text = String.Empty
                        End If
                    End If
                    Exit Select
            End Select
        End If
    End Sub

    Private Sub BtnClean_Click(sender As Object, e As EventArgs) Handles BtnClean.Click
        ' With "D" the first argument is not written; the user's stored print is set to a database
        ' null.
        SAVERECORD("DBNull", "D")

    End Sub


#End Region
End Class
