' A date entry control that keeps one date in two forms: a masked text box holding "yyyy/MM/dd",
' and three numeric boxes for day, month and year. Leaving any part box joins the parts into the
' masked box, and each change of the masked box splits it back into the parts through GetDateN.
' The stored setting CalT picks en-US or ar-SA formatting for the parts, and Cl.GetAnyDays gives
' the upper bound for days. A nested popup form with a month calendar writes its choice back
' through Value or clears it through Text. Shortcut buttons fill the parts and then run the Leave
' handler so the masked box follows.
Imports System.Globalization

Public Class NullableDateTimePicker1
    ''' <summary>
    ''' Created on the first press of BtnShow and reused after that, so the popup keeps its own
    ''' state between openings.
    ''' </summary>
    Private Cal As Calendar
    Public Cl As New ClsClasses
    ''' <summary>
    ''' Read once when the control is built. Zero selects en-US formatting and any other value
    ''' selects ar-SA. It is also passed to Cl.GetAnyDays.
    ''' </summary>
    Dim CalT As Integer = Cl.GetEnter2("SettingSystem", "TypeCalendarNo")
    Private Const BorderThickness As Integer = 1
    Public Shadows Event TextChanged(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' A borderless popup window that holds a MonthCalendar. It sends its result back only through
    ''' the MyPicker reference given to the constructor.
    ''' </summary>
    Protected Class Calendar
        Inherits Form
        Private MyPicker As NullableDateTimePicker1
        Private WithEvents Label1 As Label
        Private WithEvents label2 As Label
        Private WithEvents MonthCalendar1 As MonthCalendar
        Public Cl As New ClsClasses
        ''' <summary>
        ''' The layout depends on the same setting as CalT. Zero gives a 227-wide window with Close
        ''' at x 192, and any other value gives 290 wide with Close at x 253, so Close stays near
        ''' the right edge.
        ''' </summary>
        Public Sub New(ByRef Picker As NullableDateTimePicker1)
            MyPicker = Picker
            MonthCalendar1 = New MonthCalendar()
            Label1 = New Label
            label2 = New Label
            SuspendLayout()

            MonthCalendar1.Location = New System.Drawing.Point(0, 0)
            MonthCalendar1.Margin = New Padding(0)
            MonthCalendar1.MaxSelectionCount = 1
            MonthCalendar1.Name = "MonthCalendar1"
            MonthCalendar1.ShowTodayCircle = False
            MonthCalendar1.TabIndex = 0

            Label1.AutoSize = True
            Label1.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Underline, GraphicsUnit.Point, CType(0, Byte))
            Label1.ForeColor = SystemColors.HotTrack
            Label1.Location = New System.Drawing.Point(2, 163)
            Label1.Name = "Label1"
            Label1.Size = New Size(55, 13)
            Label1.TabIndex = 1
            Label1.Text = "Clear date"
            Label1.Cursor = Cursors.Hand

            label2.AutoSize = True
            label2.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Underline, GraphicsUnit.Point, CType(0, Byte))
            label2.ForeColor = SystemColors.HotTrack
            If Val(Cl.GetEnter2("SettingSystem", "TypeCalendarNo")) = 0 Then
                label2.Location = New System.Drawing.Point(192, 163)
            Else
                label2.Location = New System.Drawing.Point(253, 163)
            End If
            label2.Name = "Label2"
            label2.Size = New System.Drawing.Size(33, 13)
            label2.TabIndex = 2
            label2.Text = "Close"
            label2.Cursor = Cursors.Hand

            AutoScaleDimensions = New SizeF(6.0!, 13.0!)
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            If Val(Cl.GetEnter2("SettingSystem", "TypeCalendarNo")) = 0 Then
                ClientSize = New Size(227, 180)
            Else
                ClientSize = New Size(290, 180)
            End If
            ControlBox = False
            Controls.Add(Me.Label1)
            Controls.Add(Me.label2)
            Controls.Add(Me.MonthCalendar1)
            FormBorderStyle = FormBorderStyle.FixedToolWindow
            MaximizeBox = False
            MinimizeBox = False
            Name = "CalendarPopup"
            ShowIcon = False
            ShowInTaskbar = False
            ' Manual placement lets the Location that BtnShow_MouseDown sets before ShowDialog
            ' take effect.
            StartPosition = FormStartPosition.Manual
            Me.ResumeLayout(False)
        End Sub

        ''' <summary>
        ''' The getter returns the start of the single-day selection. The setter shows today's date
        ''' when given Nothing, so the calendar never opens without a selection.
        ''' </summary>
        Public Property SelectedDate As Date?
            Get
                If IsDate(MonthCalendar1.SelectionStart) Then
                    Return MonthCalendar1.SelectionStart
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Date?)
                If IsDate(value) Then
                    MonthCalendar1.SetDate(Convert.ToDateTime(value))
                Else
                    MonthCalendar1.SetDate(Date.Now)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Clearing Text empties the masked box, so HasDate turns False and Value reads Nothing.
        ''' </summary>
        Private Sub Label1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label1.Click
            MyPicker.Text = ""
            Close()
        End Sub

        Private Sub Label2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles label2.Click
            Close()
        End Sub

        ''' <summary>
        ''' The Value setter writes "yyyy/MM/dd" into the masked box. That raises
        ''' MaskedTextBox1_TextChanged, which refreshes the three part boxes before the popup
        ''' closes.
        ''' </summary>
        Private Sub MonthCalendar1_DateSelected(ByVal sender As Object, ByVal e As DateRangeEventArgs) Handles MonthCalendar1.DateSelected
            MyPicker.Value = e.Start
            Close()
        End Sub
    End Class

    ''' <summary>
    ''' True when the masked text parses as a date. Value and the popup seeding rely on this check.
    ''' </summary>
    Public ReadOnly Property HasDate As Boolean
        Get
            Return IsDate(MaskedTextBox1.Text)
        End Get
    End Property

    ''' <summary>
    ''' Reads and writes the masked box directly, so setting "" is how a caller clears the date.
    ''' </summary>
    Public Overrides Property Text As String
        Get
            Return MaskedTextBox1.Text
        End Get
        Set(value As String)
            MaskedTextBox1.Text = value
        End Set
    End Property

    ''' <summary>
    ''' The getter parses the masked text with Convert.ToDateTime and returns Nothing if HasDate
    ''' fails. The setter writes "yyyy/MM/dd", or empties the box for Nothing.
    ''' </summary>
    Public Property Value As Date?
      Get
        If HasDate() Then
            Return Convert.ToDateTime(MaskedTextBox1.Text)
        Else
            Return Nothing
        End If
      End Get
      Set(value As Date?)
        If IsDate(value) Then
            MaskedTextBox1.Text = Convert.ToDateTime(value).ToString("yyyy/MM/dd")
        Else
            MaskedTextBox1.Text = ""
        End If
      End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub SetButton()

    End Sub
    ''' <summary>
    ''' Pins the control's height to the masked box, so any resize keeps only its width.
    ''' </summary>
    Private Sub EVDEVANDateTimePicker_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize
        Height = MaskedTextBox1.Height

    End Sub

    Private Sub MaskedTextBox1_Resize(sender As System.Object, e As System.EventArgs) Handles MaskedTextBox1.Resize
        SetButton()
    End Sub

    ''' <summary>
    ''' Splits a new masked value into day, month and year in the configured culture. If CDate
    ''' fails, the catch writes today's date, which raises this handler again with a value that
    ''' parses.
    ''' </summary>
    Private Sub MaskedTextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles MaskedTextBox1.TextChanged
        Try
            ' An empty mask trims to "/  /", so a cleared date leaves the part boxes as they are.
            If MaskedTextBox1.Text.Trim() <> "/  /" Then
                ' Format returns a string that is converted back into a Date, so Da holds only the
                ' date with no time of day.
                Dim Da As Date = Format(CDate(MaskedTextBox1.Text), "yyyy/MM/dd")
                If IsDate(Da) Then
                    TxtDay.Text = GetDateN(Da, "D")
                    TxtMonth.Text = GetDateN(Da, "M")
                    TxtYear.Text = GetDateN(Da, "Y")
                Else
                    TxtDay.Text = ""
                    TxtMonth.Text = ""
                    TxtYear.Text = ""
                End If
            End If
        Catch ex As Exception
            MaskedTextBox1.Text = Format(Now, "yyyy/MM/dd")
        End Try

    End Sub
    ''' <summary>
    ''' Returns the year ("Y"), month ("M") or day ("D") of DataN as text, formatted in en-US when
    ''' CalT is 0 and in ar-SA otherwise. Any other TypeD leaves the result unassigned, so the
    ''' function returns Nothing.
    ''' </summary>
    Function GetDateN(ByVal DataN As Date, ByVal TypeD As String)
        Dim ArabicCalendarCulture As CultureInfo
        Dim W As Date = DataN
        If Val(CalT) = 0 Then
            ArabicCalendarCulture = New CultureInfo("en-US")
            If TypeD = "Y" Then
                GetDateN = W.ToString("yyyy", ArabicCalendarCulture)
            Else
                If TypeD = "M" Then
                    GetDateN = W.ToString("MM", ArabicCalendarCulture)
                Else
                    If TypeD = "D" Then
                        GetDateN = W.ToString("dd", ArabicCalendarCulture)
                    End If
                End If
            End If
        Else
            ArabicCalendarCulture = New System.Globalization.CultureInfo("ar-SA")
            If TypeD = "Y" Then
                GetDateN = W.ToString("yyyy", ArabicCalendarCulture)
            Else
                If TypeD = "M" Then
                    GetDateN = W.ToString("MM", ArabicCalendarCulture)
                Else
                    If TypeD = "D" Then
                        GetDateN = W.ToString("dd", ArabicCalendarCulture)
                    End If
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Fills the parts with today's date in the configured culture, then runs the Leave logic so
    ''' the masked box starts with the same date. Day_Click reuses this to reset to today.
    ''' </summary>
    Private Sub NullableDateTimePicker_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim MyDate As Date = Date.Now
        Dim ArabicCalendarCulture As CultureInfo
        If Val(CalT) = 0 Then
            ArabicCalendarCulture = New CultureInfo("en-US")
            TxtDay.Text = MyDate.ToString("dd", ArabicCalendarCulture)
            TxtMonth.Text = MyDate.ToString("MM", ArabicCalendarCulture)
            TxtYear.Text = MyDate.ToString("yyyy", ArabicCalendarCulture)
        Else
            ArabicCalendarCulture = New System.Globalization.CultureInfo("ar-SA")
            TxtDay.Text = MyDate.ToString("dd", ArabicCalendarCulture)
            TxtMonth.Text = MyDate.ToString("MM", ArabicCalendarCulture)
            TxtYear.Text = MyDate.ToString("yyyy", ArabicCalendarCulture)
        End If

        TxtYear_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' Up and Down step the year by one. Left and Right move to the other part boxes.
    ''' </summary>
    Private Sub TxtYear_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtYear.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' The Tab is sent twice so focus moves two controls on from the year box.
                SendKeys.Send("{Tab}")
                SendKeys.Send("{Tab}")
            Case Keys.Right
                TxtMonth.Focus()
                TxtMonth.SelectAll()
            Case Keys.Left
                TxtDay.Focus()
                TxtDay.SelectAll()
            Case Keys.Down
                TxtYear.Text = Val(TxtYear.Text) - 1
                TxtYear.SelectAll()
            Case Keys.Up
                TxtYear.Text = Val(TxtYear.Text) + 1
                TxtYear.SelectAll()
        End Select
    End Sub

    ''' <summary>
    ''' Shared by the Leave events of all three part boxes. It joins year/month/day into the masked
    ''' box, and a failed CDate is swallowed, leaving the masked box unchanged.
    ''' </summary>
    Private Sub TxtYear_Leave(sender As System.Object, e As System.EventArgs) Handles TxtYear.Leave, TxtMonth.Leave, TxtDay.Leave
        Try
            ' A month outside 1..12, or an empty month (Val gives 0), becomes the current month
            ' before the parts are joined.
            If Val(TxtMonth.Text) > 12 Or Val(TxtMonth.Text) < 1 Then TxtMonth.Text = GetDateN(Date.Now, "M")
            Dim Dat As String = TxtYear.Text & "/" & TxtMonth.Text & "/" & TxtDay.Text
            ' When all three boxes are empty the joined text is exactly "//", and the date is
            ' cleared.
            If Dat <> "//" Then
                MaskedTextBox1.Text = Format(CDate(Dat), "yyyy/MM/dd")
            Else
                MaskedTextBox1.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Acts once the year reaches four characters. With CalT 0, only years up to 1700 are handled:
    ''' the parts are parsed exactly as "yyyy/MM/dd" and passed through Cl.GetDate. With any other
    ''' CalT, only years of 1700 or more are handled: the parts are reformatted in ar-SA.
    ''' </summary>
    Private Sub TxtYear_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtYear.TextChanged
        Try
            If Val(CalT) = 0 Then
                If Len(TxtYear.Text.ToString) = 4 Then
                    ' The empty branch leaves years above 1700 untouched in this mode.
                    If Val(TxtYear.Text) > 1700 Then
                    Else
                        Dim D1 As DateTime

                        Try
                            Dim DateText = TxtYear.Text & "/" & TxtMonth.Text & "/" & TxtDay.Text
                            D1 = Cl.GetDate(Date.ParseExact(DateText, "yyyy/MM/dd", DateTimeFormatInfo.InvariantInfo))

                        Catch ex As Exception
                            Try
                                ' Subtraction binds tighter than concatenation, so the day is
                                ' computed as a number first. For example, day "30" becomes 29,
                                ' which retries a day that is too high for the month.
                                Dim DateText1 = TxtYear.Text & "/" & TxtMonth.Text & "/" & TxtDay.Text - 1
                                D1 = Cl.GetDate(Date.ParseExact(DateText1, "yyyy/MM/dd", DateTimeFormatInfo.InvariantInfo))
                            Catch ex2 As Exception
                                Try
                                    Dim DateText2 = TxtYear.Text & "/" & TxtMonth.Text & "/" & TxtDay.Text - 2
                                    D1 = Cl.GetDate(Date.ParseExact(DateText2, "yyyy/MM/dd", DateTimeFormatInfo.InvariantInfo))
                                Catch ex3 As Exception
                                    ' After three failed parses, today's date is used instead.
                                    Dim today As DateTime = DateTime.Now
                                    Dim ArabicCalendarCulture As New CultureInfo("en-US")
                                    D1 = today.ToString("yyyy/MM/dd", ArabicCalendarCulture)
                                End Try

                            End Try


                        End Try

                        MaskedTextBox1.Text = D1
                    End If
                End If
            Else
                If Len(TxtYear.Text.ToString) = 4 Then
                    If Val(TxtYear.Text) < 1700 Then
                    Else
                        Dim Dat As String = TxtYear.Text & "/" & TxtMonth.Text & "/" & TxtDay.Text
                        ' ParseExact with invariant info reads the typed parts as Gregorian before
                        ' they are reformatted in ar-SA.
                        Dim D1 As Date = Date.ParseExact(Dat, "yyyy/MM/dd", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                        Dim ArabicCalendarCulture As CultureInfo = New CultureInfo("ar-SA")
                        MaskedTextBox1.Text = D1.ToString("yyyy/MM/dd", ArabicCalendarCulture)
                    End If
                Else


                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stops the Enter key press here. The KeyUp handlers perform the Enter navigation instead.
    ''' </summary>
    Private Sub TxtDay_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtDay.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub TxtMonth_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtMonth.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub TxtYear_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtYear.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Lets through only digits, Enter (13), code 0 and Backspace (8). Every other character is
    ''' dropped.
    ''' </summary>
    Private Sub TxtDay_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtDay.KeyPress, TxtMonth.KeyPress, TxtYear.KeyPress
        If Not Asc(e.KeyChar) = 13 AndAlso Not Asc(e.KeyChar) = 0 AndAlso Not Asc(e.KeyChar) = 8 AndAlso Not IsNumeric(e.KeyChar) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Enter and Left move to the month box and Right moves to the year box. Up and Down step the
    ''' day and wrap at the month's bound. Other keys check a completed two-digit day.
    ''' </summary>
    Private Sub TxtDay_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtDay.KeyUp
        If e.KeyCode = Keys.Enter Then
            TxtMonth.Focus()
            TxtMonth.SelectAll()
        ElseIf e.KeyCode = Keys.Right Then
            TxtYear.Focus()
            TxtYear.SelectAll()
        ElseIf e.KeyCode = Keys.Left Then
            TxtMonth.Focus()
            TxtMonth.SelectAll()
        ElseIf e.KeyCode = Keys.Down Then
            ' The bound comes from Cl.GetAnyDays for the first day of the typed year and month.
            ' Day 1 wraps down to that bound, and any other day decreases by one and is padded, so
            ' "10" becomes "09".
            Dim D As String = TxtYear.Text & "/" & TxtMonth.Text & "/" & "01"
            Dim W As DateTime = CDate(D)
            If Val(TxtDay.Text) = 1 Then
                TxtDay.Text = Val(Cl.GetAnyDays(W, CalT))
                TxtDay.SelectAll()
            Else
                TxtDay.Text = CDbl(TxtDay.Text) - 1
                If Len(TxtDay.Text.Trim) = 1 Then
                    TxtDay.Text = "0" & TxtDay.Text
                End If
                TxtDay.SelectAll()
            End If
        ElseIf e.KeyCode = Keys.Up Then
            Dim D As String = TxtYear.Text & "/" & TxtMonth.Text & "/" & "01"
            Dim W As DateTime = CDate(D)
            ' A day at or above the bound wraps to "01". Otherwise it increases, so "08" becomes
            ' "09".
            If Val(TxtDay.Text) >= Val(Cl.GetAnyDays(W, CalT)) Then
                TxtDay.Text = "01"
                TxtDay.SelectAll()
            Else
                TxtDay.Text = CDbl(TxtDay.Text) + 1
                If Len(TxtDay.Text.Trim) = 1 Then
                    TxtDay.Text = "0" & TxtDay.Text
                End If
                TxtDay.SelectAll()
            End If
        Else
            ' Once two digits are typed, a day within 1..bound fills any empty month or year with
            ' the current one and moves focus to the month. A day outside that range is replaced
            ' by the bound. Errors from an unparsable year or month are swallowed.
            Try
                Dim D As String = TxtYear.Text & "/" & TxtMonth.Text & "/" & "01"
                Dim W As DateTime = CDate(D)
                If Len(TxtDay.Text.ToString) = 2 Then
                    If Val(TxtDay.Text) <= Val(Cl.GetAnyDays(W, CalT)) And Val(TxtDay.Text) >= 1 Then
                        If TxtMonth.Text = "" Then TxtMonth.Text = GetDateN(Date.Now, "M")
                        If TxtYear.Text = "" Then TxtYear.Text = GetDateN(Date.Now, "Y")
                        If Val(TxtDay.Text) <= Cl.GetAnyDays(W, CalT) Then

                        Else
                            TxtDay.Text = Cl.GetAnyDays(W, CalT)
                        End If
                        TxtMonth.Focus()
                        TxtMonth.SelectAll()
                    Else
                        TxtDay.Text = Cl.GetAnyDays(W, CalT)
                    End If
                End If
            Catch ex As Exception
            End Try


        End If
    End Sub

    ''' <summary>
    ''' Up and Down wrap the month between "01" and "12" and keep the two-digit form. Every key
    ''' except Left and Right ends in TransDay.
    ''' </summary>
    Private Sub TxtMonth_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtMonth.KeyUp
        If e.KeyCode = Keys.Enter Then
            TransDay()
        ElseIf e.KeyCode = Keys.Right Then
            TxtDay.Focus()
            TxtDay.SelectAll()
        ElseIf e.KeyCode = Keys.Left Then
            TxtYear.Focus()
            TxtYear.SelectAll()
        ElseIf e.KeyCode = Keys.Down Then
            If Val(TxtMonth.Text) = 1 Then
                TxtMonth.Text = "12"
            Else
                TxtMonth.Text = CDbl(TxtMonth.Text) - 1
                If Len(TxtMonth.Text.Trim) = 1 Then
                    TxtMonth.Text = "0" & TxtMonth.Text
                End If
            End If
            TransDay()
            ' TransDay moves focus to the year box, so focus is set back here to let repeated
            ' arrow presses keep stepping the month.
            TxtMonth.Focus()
            TxtMonth.SelectAll()
        ElseIf e.KeyCode = Keys.Up Then
            If Val(TxtMonth.Text) = 12 Then
                TxtMonth.Text = "01"
            Else
                TxtMonth.Text = CDbl(TxtMonth.Text) + 1
                If Len(TxtMonth.Text.Trim) = 1 Then
                    TxtMonth.Text = "0" & TxtMonth.Text
                End If
            End If
            TransDay()
            TxtMonth.Focus()
            TxtMonth.SelectAll()
        Else
            TransDay()
        End If
    End Sub
    ''' <summary>
    ''' Runs once the month has two characters. A month in 1..12 rewrites the year in the configured
    ''' culture, lowers the day to the bound from Cl.GetAnyDays, and moves focus to the year box. A
    ''' two-character month out of range that gets this far is set to "12" or "01".
    ''' </summary>
    Sub TransDay()
        Try
            Dim D As String = TxtYear.Text & "/" & TxtMonth.Text & "/" & "01"
            Dim W As DateTime = CDate(D)
            If Len(TxtMonth.Text.ToString) = 2 Then
                If Val(TxtMonth.Text) <= 12 And Val(TxtMonth.Text) >= 1 Then
                    TxtYear.Text = GetDateN(W, "Y")
                    If Val(TxtDay.Text) <= Cl.GetAnyDays(W, CalT) Then

                    Else
                        TxtDay.Text = Cl.GetAnyDays(W, CalT)
                    End If
                    TxtYear.Focus()
                    TxtYear.SelectAll()
                Else

                    If Val(TxtMonth.Text) > 12 Then
                        TxtMonth.Text = "12"
                    Else
                        TxtMonth.Text = "01"
                    End If
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Gregorian day count only. A month outside 1..12 makes DaysInMonth throw.
    ''' </summary>
    Public Function NoOfDays(ByVal MyYear As Integer, ByVal MyMonth As Integer) As Integer
        Return DateTime.DaysInMonth(MyYear, MyMonth)
    End Function
    ''' <summary>
    ''' Opens the popup as a modal dialog and seeds it from the masked box, or with today's date
    ''' when that box holds no date. A press while the popup is already visible does nothing.
    ''' </summary>
    Private Sub BtnShow_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles BtnShow.MouseDown
        If Cal Is Nothing Then Cal = New Calendar(Me)
        If Cal.Visible Then Return
        If IsDate(MaskedTextBox1.Text) = True Then
            Cal.SelectedDate = Convert.ToDateTime(MaskedTextBox1.Text)
        Else
            Cal.SelectedDate = Nothing
        End If
        ' Places the popup 26 pixels below the button's top-left corner, in screen coordinates.
        Cal.Location = BtnShow.PointToScreen(New Point(0, 0 + 26))
        ' ShowDialog blocks until a date is picked or a label closes the popup. Only then does
        ' focus return to the day box.
        Cal.ShowDialog()
        TxtDay.Focus()
    End Sub

    ''' <summary>
    ''' Enter in the masked box moves focus to the day box.
    ''' </summary>
    Private Sub MaskedTextBox1_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MaskedTextBox1.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtDay.Focus()

        End Select
    End Sub
    ''' <summary>
    ''' Changes only the day box. The masked box catches up when the part boxes lose focus and
    ''' TxtYear_Leave runs.
    ''' </summary>
    Private Sub StartMounth_Click(sender As System.Object, e As System.EventArgs) Handles StartMounth.Click

        TxtDay.Text = "01"
        TxtDay.Focus()
    End Sub
    ''' <summary>
    ''' Sets day and month to "01". As with StartMounth, the masked box is updated on Leave.
    ''' </summary>
    Private Sub StartYear_Click(sender As System.Object, e As System.EventArgs) Handles StartYear.Click
        TxtDay.Text = "01"
        TxtMonth.Text = "01"
        TxtDay.Focus()
    End Sub
    Private Sub Day_Click(sender As System.Object, e As System.EventArgs) Handles Day.Click
        NullableDateTimePicker_Load(sender, e)
    End Sub

    ''' <summary>
    ''' Loads the start date from BGINDATE into the parts, then joins them into the masked box right
    ''' away. Any failure is swallowed.
    ''' </summary>
    Private Sub StartPeriod_Click(sender As System.Object, e As System.EventArgs) Handles StartPeriod.Click
        Try
            GetDatPeriod(BGINDATE)
            TxtYear_Leave(sender, e)
            TxtDay.Focus()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The string is converted to a Date implicitly, so a string that cannot be converted throws to
    ''' the caller. The parts are then filled as in Load, in the configured culture.
    ''' </summary>
    Public Sub GetDatPeriod(ByVal DR As String)
        Dim MyDate As Date = DR
        Dim ArabicCalendarCulture As CultureInfo
        If Val(CalT) = 0 Then
            ArabicCalendarCulture = New CultureInfo("en-US")
            TxtDay.Text = MyDate.ToString("dd", ArabicCalendarCulture)
            TxtMonth.Text = MyDate.ToString("MM", ArabicCalendarCulture)
            TxtYear.Text = MyDate.ToString("yyyy", ArabicCalendarCulture)
        Else
            ArabicCalendarCulture = New System.Globalization.CultureInfo("ar-SA")
            TxtDay.Text = MyDate.ToString("dd", ArabicCalendarCulture)
            TxtMonth.Text = MyDate.ToString("MM", ArabicCalendarCulture)
            TxtYear.Text = MyDate.ToString("yyyy", ArabicCalendarCulture)
        End If

    End Sub
    ''' <summary>
    ''' Loads the end date from ENDDATE into the parts and joins them into the masked box, the same
    ''' way as StartPeriod_Click.
    ''' </summary>
    Private Sub EndPeriod_Click(sender As System.Object, e As System.EventArgs) Handles EndPeriod.Click
        Try
            GetDatPeriod(ENDDATE)
            TxtYear_Leave(sender, e)
            TxtDay.Focus()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets the day to the bound from Cl.GetAnyDays for the typed year and month, then joins the
    ''' parts into the masked box.
    ''' </summary>
    Private Sub EndMounth_Click(sender As System.Object, e As System.EventArgs) Handles EndMounth.Click
        Try
            Dim D As String = TxtYear.Text & "/" & TxtMonth.Text & "/" & "01"
            Dim W As DateTime = CDate(D)
            TxtDay.Text = Cl.GetAnyDays(W, CalT)
            TxtYear_Leave(sender, e)
            TxtDay.Focus()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Moves to month 12 before the bound is looked up, so the day becomes the last day of that
    ''' month in the typed year.
    ''' </summary>
    Private Sub EndYear_Click(sender As System.Object, e As System.EventArgs) Handles EndYear.Click
        Try
            TxtMonth.Text = "12"
            Dim D As String = TxtYear.Text & "/" & TxtMonth.Text & "/" & "01"
            Dim W As DateTime = CDate(D)
            TxtDay.Text = Cl.GetAnyDays(W, CalT)
            TxtYear_Leave(sender, e)
            TxtDay.Focus()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtMonth_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtMonth.TextChanged

    End Sub
End Class
