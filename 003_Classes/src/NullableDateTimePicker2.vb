''' <summary>
''' A user control for entering an optional date as three numeric text boxes for day, month and
''' year, mirrored into a masked text box that holds the value as a yyyy/MM/dd string. Text, HasDate
''' and Value all read or write that masked box, and its TextChanged handler splits it back into the
''' three boxes. Edits in the part boxes flow back into it when any box loses focus, when the year
''' box reaches four characters, or through the shortcut menu handlers. The parts are shown in the
''' en-US culture when the TypeCalendarNo setting read through Cl.GetEnter2 is 0, and in the ar-SA
''' culture otherwise. A nested popup form shows a month calendar and writes the picked date back
''' through Value.
''' </summary>
Public Class NullableDateTimePicker2
    Public Cl As New Classes.ClsClasses
    ''' <summary>
    ''' Calendar type setting, read once when the control is created. Load, the year handler and the
    ''' day limits use this cached value, while GetDateN, GetDatPeriod and the popup re-read the
    ''' setting on each call. CInt is used, so the setting text must be numeric.
    ''' </summary>
    Private CalT As Integer = CInt(Cl.GetEnter2("SettingSystem", "TypeCalendarNo"))
    Public Event TextChanged(ByVal sender As Object, ByVal e As EventArgs)
    Private Const BorderThickness As Integer = 1
    ''' <summary>
    ''' Popup calendar, created on the first button press and reused afterwards, so each picker has
    ''' one instance.
    ''' </summary>
    Private Cal As Calendar

    Public ReadOnly Property HasDate() As Boolean   'Returns True if a date has been selected
        Get
            ' True only when the masked text parses as a date under the current culture; an empty
            ' box gives False.
            Return IsDate(MaskedTextBox1.Text)
        End Get
    End Property

    Public Overrides Property Text() As String
        Get
            Return MaskedTextBox1.Text
        End Get
        Set(ByVal value As String)
            MaskedTextBox1.Text = value
        End Set
    End Property


    Public Property Value() As Nullable(Of Date)    'Gets or Sets the current value
        Get
            ' Going through HasDate means empty or unparsable masked text gives Nothing instead of
            ' a CDate exception.
            If HasDate Then
                Return CDate(MaskedTextBox1.Text)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            ' A Nothing value fails IsDate and clears the box. A real date is stored as, for
            ' example, 2024/03/05, which fires MaskedTextBox1_TextChanged and refreshes the three
            ' part boxes.
            If IsDate(value) Then
                MaskedTextBox1.Text = CDate(value).ToString("yyyy/MM/dd")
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
    Private Sub KMSDateTimePicker_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the control exactly as tall as its masked text box whenever it is resized.
        Me.Height = MaskedTextBox1.Height
    End Sub

    Private Sub MaskedTextBox1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaskedTextBox1.Resize
        SetButton()
    End Sub

    Private Sub MaskedTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaskedTextBox1.TextChanged
        Try
            Dim iDate As Date
            ' Round-trips the masked text through CDate and Format. Empty or unparsable text
            ' throws here, and the Catch blanks all three part boxes, which is how Clear date in
            ' the popup empties them.
            iDate = Format(CDate(MaskedTextBox1.Text), "yyyy/MM/dd")
            If IsDate(iDate) Then
                ' Each part is re-rendered through GetDateN in the configured culture instead of
                ' being copied from the masked text.
                TxtDay.Text = GetDateN(iDate, "D")
                TxtMonth.Text = GetDateN(iDate, "M")
                TxtYear.Text = GetDateN(iDate, "Y")
            Else
                TxtDay.Text = ""
                TxtMonth.Text = ""
                TxtYear.Text = ""
            End If
        Catch ex As Exception
            TxtDay.Text = ""
            TxtMonth.Text = ""
            TxtYear.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Returns one part of a date as text, chosen by TypeD: Y gives the four-digit year, M the
    ''' two-digit month and D the two-digit day. The culture is en-US when the TypeCalendarNo
    ''' setting is 0 and ar-SA otherwise, and the setting is re-read on every call. Any other TypeD
    ''' leaves the untyped result as Nothing. Example: 2024-03-05 with D in en-US gives 05.
    ''' </summary>
    Function GetDateN(ByVal DataN As Date, ByVal TypeD As String)
        Dim MYDATE As Date
        Dim _ret
        MYDATE = DataN
        If Val(Cl.GetEnter2("SettingSystem", "TypeCalendarNo")) = 0 Then
            Dim arCul As New System.Globalization.CultureInfo("en-US")
            If TypeD = "Y" Then
                _ret = MYDATE.ToString("yyyy", arCul)
            ElseIf TypeD = "M" Then
                _ret = MYDATE.ToString("MM", arCul)
            ElseIf TypeD = "D" Then
                _ret = MYDATE.ToString("dd", arCul)
            End If
        Else
            Dim arCul As New System.Globalization.CultureInfo("ar-SA")
            If TypeD = "Y" Then
                _ret = MYDATE.ToString("yyyy", arCul)
            ElseIf TypeD = "M" Then
                _ret = MYDATE.ToString("MM", arCul)
            ElseIf TypeD = "D" Then
                _ret = MYDATE.ToString("dd", arCul)
            End If
        End If
        Return _ret
    End Function
    Private Sub NullableDateTimePicker_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the parts with today's date in the culture chosen by CalT. It then calls
        ' TxtYear_Leave so that the masked box, and therefore Value, holds the same date from the
        ' start. The Day menu item reuses this routine.
        Dim MYDATE As Date = Date.Now
        If Val(CalT) = 0 Then
            Dim arCul As New System.Globalization.CultureInfo("en-US")
            TxtDay.Text = MYDATE.ToString("dd", arCul)
            TxtMonth.Text = MYDATE.ToString("MM", arCul)
            TxtYear.Text = MYDATE.ToString("yyyy", arCul)
        Else
            Dim arCul As New System.Globalization.CultureInfo("ar-SA")
            TxtDay.Text = MYDATE.ToString("dd", arCul)
            TxtMonth.Text = MYDATE.ToString("MM", arCul)
            TxtYear.Text = MYDATE.ToString("yyyy", arCul)
        End If
        TxtYear_Leave(sender, e)
    End Sub

    Private Sub TxtYear_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtYear.KeyUp
        ' Errors are ignored, so Up and Down on a non-numeric year do nothing instead of throwing.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter, already suppressed in KeyDown, moves focus two tab stops onward.
                SendKeys.Send("{Tab}")
                SendKeys.Send("{Tab}")
            ' Left and Right cycle through the part boxes. From the year, Right goes to the month
            ' and Left goes to the day; the day and month handlers continue the same rings.
            Case Keys.Right
                TxtMonth.Focus()
                TxtMonth.SelectAll()
            Case Keys.Left
                TxtDay.Focus()
                TxtDay.SelectAll()
            Case Keys.Down
                ' Down and Up step the year by one through implicit numeric conversion, so 2024
                ' becomes 2023. The text change also fires TxtYear_TextChanged.
                TxtYear.Text = TxtYear.Text - 1
                TxtYear.SelectAll()
            Case Keys.Up
                TxtYear.Text = TxtYear.Text + 1
                TxtYear.SelectAll()
        End Select
    End Sub
    ''' <summary>
    ''' Shared Leave handler for all three part boxes, and the usual path for writing the parts
    ''' back. A month outside 1 to 12 is replaced by the current month, then year/month/day is
    ''' parsed with CDate and stored as yyyy/MM/dd. If the text does not parse, for example day 31
    ''' in a 30-day month, the exception is swallowed and the masked box keeps its old value.
    ''' </summary>
    Private Sub TxtYear_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMonth.Leave, TxtDay.Leave, TxtYear.Leave
        Try
            If Val(TxtMonth.Text) > 12 Or Val(TxtMonth.Text) < 1 Then
                TxtMonth.Text = GetDateN(Date.Now, "M")
            End If
            Dim _StrDate As String = TxtYear.Text & "/" & TxtMonth.Text & "/" & TxtDay.Text
            MaskedTextBox1.Text = Format(CDate(_StrDate), "yyyy/MM/dd")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs on every year keystroke but acts only once the year has four characters, writing the
    ''' parts straight into the masked box without waiting for Leave.
    ''' </summary>
    Private Sub TxtYear_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtYear.TextChanged
        Try
            If Val(CalT) = 0 Then

                If Len(Me.TxtYear.Text.ToString) = 4 Then
                    ' With CalT at 0, the parts are parsed here only when the four-digit year is
                    ' 1700 or lower; higher years pass through unchanged and are committed on
                    ' Leave.
                    If Val(Me.TxtYear.Text) > 1700 Then
                    Else
                        Dim _StrDate As String = TxtYear.Text & "/" & TxtMonth.Text & "/" & TxtDay.Text
                        Dim _CDate As Date
                        Try
                            ' The exact yyyy/MM/dd pattern with invariant info is tried first. On
                            ' failure the day is lowered by one, then by two, and finally today is
                            ' used. Example: 1700/02/31 fails, then 30 and 29 fail because
                            ' February 1700 has 28 Gregorian days, so today is used.
                            _CDate = CDate(Cl.GetDate(DateTime.ParseExact(_StrDate, "yyyy/MM/dd", System.Globalization.DateTimeFormatInfo.InvariantInfo)))
                        Catch ex As Exception
                            Try
                                Dim _StrDate2 As String = TxtYear.Text & "/" & TxtMonth.Text & "/" & TxtDay.Text - 1
                                _CDate = CDate(Cl.GetDate(DateTime.ParseExact(_StrDate2, "yyyy/MM/dd", System.Globalization.DateTimeFormatInfo.InvariantInfo)))
                            Catch ex1 As Exception
                                Try
                                    Dim _StrDate2 As String = TxtYear.Text & "/" & TxtMonth.Text & "/" & TxtDay.Text - 2
                                    _CDate = CDate(Cl.GetDate(DateTime.ParseExact(_StrDate2, "yyyy/MM/dd", System.Globalization.DateTimeFormatInfo.InvariantInfo)))
                                Catch ex2 As Exception
                                    Dim arCul As New System.Globalization.CultureInfo("en-US")
                                    _CDate = DateTime.Now.ToString("yyyy/MM/dd", arCul)
                                End Try
                            End Try
                        End Try
                        MaskedTextBox1.Text = _CDate
                    End If
                End If
            Else
                If Len(Me.TxtYear.Text.ToString) = 4 Then
                    ' In ar-SA mode the four-digit year must be at least 1700. The parts are
                    ' parsed with invariant info and re-formatted with the ar-SA culture before
                    ' being stored; any failure falls to the outer Catch and leaves the masked box
                    ' unchanged.
                    If Val(Me.TxtYear.Text) < 1700 Then
                    Else
                        Dim _StrDate As String = TxtYear.Text & "/" & TxtMonth.Text & "/" & TxtDay.Text
                        Dim _CDate As Date = DateTime.ParseExact(_StrDate, "yyyy/MM/dd", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                        Dim arCul As New System.Globalization.CultureInfo("ar-SA")
                        MaskedTextBox1.Text = _CDate.ToString("yyyy/MM/dd", arCul)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub   

    Private Sub TxtDay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDay.KeyDown
        ' Enter is suppressed in KeyDown; the navigation that Enter triggers is done in the KeyUp
        ' handlers.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        Else

        End If
    End Sub

    Private Sub TxtMonth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMonth.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        Else

        End If
    End Sub

    Private Sub TxtYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtYear.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        Else

        End If
    End Sub

    ''' <summary>
    ''' Shared filter for the three part boxes. Enter (13), NUL (0), Backspace (8) and digits pass
    ''' through; any other character is discarded by setting Handled.
    ''' </summary>
    Private Sub TxtDay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMonth.KeyPress, TxtDay.KeyPress, TxtYear.KeyPress
        If Not Asc(e.KeyChar) = 13 Then

            If Not Asc(e.KeyChar) = 0 Then

                If Not Asc(e.KeyChar) = 8 Then

                    If Not IsNumeric(e.KeyChar) Then

                        e.Handled = True

                    End If
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Enter moves to the month box, Left and Right cycle through the boxes, and Up and Down step
    ''' the day with wrap-around. Any other key checks whether a two-digit day has been completed.
    ''' </summary>
    Private Sub TxtDay_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDay.KeyUp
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
            Dim _Ds As Date = CDate(TxtYear.Text & "/" & TxtMonth.Text & "/" & "01")
            ' Down at day 1 wraps to the value that Cl.GetAnyDays gives for the first of this
            ' month, which is used as the month's last day.
            If Val(TxtDay.Text) = 1 Then
                TxtDay.Text = Val(Cl.GetAnyDays(_Ds, CalT))
                TxtDay.SelectAll()
            Else
                ' Otherwise the day is decremented and re-padded, so 10 becomes 9 and then 09.
                TxtDay.Text = TxtDay.Text - 1
                If Len(TxtDay.Text.Trim) = 1 Then TxtDay.Text = "0" & TxtDay.Text
                TxtDay.SelectAll()
            End If

        ElseIf e.KeyCode = Keys.Up Then
            Dim _Ds As Date = CDate(TxtYear.Text & "/" & TxtMonth.Text & "/" & "01")
            ' Up wraps to 01 once the day reaches or passes the bound from Cl.GetAnyDays.
            ' Otherwise the day is incremented and padded, so 08 becomes 09.
            If Val(TxtDay.Text) >= Val(Cl.GetAnyDays(_Ds, CalT)) Then
                TxtDay.Text = "01"
                TxtDay.SelectAll()
            Else
                TxtDay.Text = TxtDay.Text + 1
                If Len(TxtDay.Text.Trim) = 1 Then TxtDay.Text = "0" & TxtDay.Text
                TxtDay.SelectAll()
            End If
        Else
            Try
                Dim _Ds As Date = CDate(TxtYear.Text & "/" & TxtMonth.Text & "/" & "01")
                ' For any other key, once the day has two characters, a value between 1 and the
                ' bound moves focus on to the month box. An out-of-range value such as 35, or 00,
                ' is replaced with the bound, and focus stays on the day. Parse errors are
                ' swallowed.
                If Len(TxtDay.Text.ToString) = 2 Then
                    If Val(TxtDay.Text) <= Val(Cl.GetAnyDays(_Ds, CalT)) And Val(TxtDay.Text) >= 1 Then

                        If TxtMonth.Text = "" Then
                            TxtMonth.Text = GetDateN(Date.Now, "M")
                        End If
                        If TxtYear.Text = "" Then
                            TxtYear.Text = GetDateN(Date.Now, "Y")
                        End If
                        If Val(TxtDay.Text) <= Cl.GetAnyDays(_Ds, CalT) Then
                        Else
                            TxtDay.Text = Cl.GetAnyDays(_Ds, CalT)
                        End If
                        TxtMonth.Focus()
                        TxtMonth.SelectAll()

                    Else


                        TxtDay.Text = Cl.GetAnyDays(_Ds, CalT)
                    End If
                End If

            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub TxtMonth_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMonth.KeyUp
        ' Enter and every non-arrow key run TransDay. Up and Down wrap the month between 01 and 12
        ' with zero padding, so 09 Up gives 10 and 12 Up gives 01.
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
                TxtMonth.Text = TxtMonth.Text - 1
                If Len(TxtMonth.Text.Trim) = 1 Then TxtMonth.Text = "0" & TxtMonth.Text
            End If
            TransDay()
            ' TransDay moves focus to the year box, so focus is brought back to the month after an
            ' arrow step.
            TxtMonth.Focus()
            TxtMonth.SelectAll()
        ElseIf e.KeyCode = Keys.Up Then
            If Val(TxtMonth.Text) = 12 Then
                TxtMonth.Text = "01"
            Else
                TxtMonth.Text = TxtMonth.Text + 1
                If Len(TxtMonth.Text.Trim) = 1 Then TxtMonth.Text = "0" & TxtMonth.Text
            End If
            TransDay()
            TxtMonth.Focus()
            TxtMonth.SelectAll()
        Else
            TransDay()

        End If
    End Sub
    ''' <summary>
    ''' Public step that settles the month. It builds the first day of year/month; when the month is
    ''' two characters within 1 to 12, it rewrites the year through GetDateN, clamps the day to the
    ''' bound from Cl.GetAnyDays and moves focus to the year box. Example: day 31 with month 04
    ''' becomes 30 when that is the bound. Rewriting the year fires TxtYear_TextChanged, and parse
    ''' failures are swallowed.
    ''' </summary>
    Public Sub TransDay()
        Try
            Dim _Ds As Date = CDate(TxtYear.Text & "/" & TxtMonth.Text & "/" & "01")
            If Len(TxtMonth.Text.ToString) = 2 Then
                If Val(TxtMonth.Text) <= 12 And Val(TxtMonth.Text) >= 1 Then
                    TxtYear.Text = GetDateN(_Ds, "Y")
                    If Val(TxtDay.Text) <= Cl.GetAnyDays(_Ds, CalT) Then
                    Else
                        TxtDay.Text = Cl.GetAnyDays(_Ds, CalT)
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
    ''' Always uses the Gregorian calendar, whatever TypeCalendarNo says. For example,
    ''' NoOfDays(2024, 2) returns 29, and a month outside 1 to 12 throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Function NoOfDays(ByVal MyYear As Integer, ByVal MyMonth As Integer) As Integer
        ' function that returns number of days in any month
        ' using Year and Month
        Return Date.DaysInMonth(MyYear, MyMonth)
    End Function


    ''' <summary>
    ''' Opens the popup under the button, and ignores the press while the popup is already showing.
    ''' The current date, or today when the masked text is not a date, is preselected. ShowDialog
    ''' blocks until the popup closes, after which focus returns to the day box.
    ''' </summary>
    Private Sub BtnShow_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BtnShow.MouseDown
        If Cal Is Nothing Then Cal = New Calendar(Me)       'Only have one at a time
        If Cal.Visible Then Exit Sub
        If IsDate(MaskedTextBox1.Text) Then
            Cal.SelectedDate = CDate(MaskedTextBox1.Text)
        Else
            Cal.SelectedDate = Nothing
        End If
        ' Places the popup 26 pixels below the button's top-left corner in screen coordinates. The
        ' popup's manual start position lets this location take effect.
        Cal.Location = BtnShow.PointToScreen(New Point(0, 26))
        Cal.ShowDialog()
        TxtDay.Focus()
    End Sub

    Private Sub MaskedTextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MaskedTextBox1.KeyUp
        ' Enter in the masked box hands focus to the day box; errors are ignored.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtDay.Focus()
        End Select

    End Sub

    Private Sub TxtMonth_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMonth.TextChanged

    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    Private Sub StartMounth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartMounth.Click
        ' Shortcut menu item that sets the day to 01 and focuses the day box. The masked box is
        ' updated when the day box later loses focus.
        TxtDay.Text = "01"
        TxtDay.Focus()
    End Sub

    Private Sub StartYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartYear.Click
        ' Also sets the month to 01, giving the first day of the current year.
        TxtDay.Text = "01"
        TxtMonth.Text = "01"
        TxtDay.Focus()
    End Sub

    Private Sub Day_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Day.Click
        ' Resets all parts to today by rerunning the Load routine.
        NullableDateTimePicker_Load(sender, e)
    End Sub

    Private Sub StartPeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartPeriod.Click
        Try
            ' Loads the date in BGINDATE into the parts, then commits it through TxtYear_Leave.
            ' Any failure, such as text that CDate cannot parse, is swallowed.
            GetDatPeriod(BGINDATE)
            TxtYear_Leave(sender, e)
            TxtDay.Focus()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Parses DR with CDate under the current culture and splits it into the three part boxes,
    ''' using the culture chosen by the TypeCalendarNo setting, which is re-read here. Setting the
    ''' year text fires TxtYear_TextChanged. It throws when DR is not a date, so callers wrap it in
    ''' Try.
    ''' </summary>
    Sub GetDatPeriod(ByVal DR As String)
        Dim _Ds As Date = CDate(DR)
        If Val(Cl.GetEnter2("SettingSystem", "TypeCalendarNo")) = 0 Then
            Dim arCul As New System.Globalization.CultureInfo("en-US")
            TxtDay.Text = _Ds.ToString("dd", arCul)
            TxtMonth.Text = _Ds.ToString("MM", arCul)
            TxtYear.Text = _Ds.ToString("yyyy", arCul)

        Else
            Dim arCul As New System.Globalization.CultureInfo("ar-SA")
            TxtDay.Text = _Ds.ToString("dd", arCul)
            TxtMonth.Text = _Ds.ToString("MM", arCul)
            TxtYear.Text = _Ds.ToString("yyyy", arCul)
        End If
    End Sub
    Private Sub EndPeriod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndPeriod.Click
        Try
            ' Same as the start-period handler, but uses ENDDATE.
            GetDatPeriod(ENDDATE)
            TxtYear_Leave(sender, e)
            TxtDay.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub EndMounth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndMounth.Click
        Try
            ' Sets the day to the bound from Cl.GetAnyDays for the current year and month, then
            ' commits through TxtYear_Leave.
            Dim _Ds As Date = CDate(TxtYear.Text & "/" & TxtMonth.Text & "/" & "01")
            TxtDay.Text = Cl.GetAnyDays(_Ds, CalT)
            TxtYear_Leave(sender, e)
            TxtDay.Focus()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub EndYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndYear.Click
        Try
            ' Moves to month 12 first, so the bound from Cl.GetAnyDays is taken for December of
            ' the current year, then commits.
            TxtMonth.Text = "12"
            Dim _Ds As Date = CDate(TxtYear.Text & "/" & TxtMonth.Text & "/" & "01")
            TxtDay.Text = Cl.GetAnyDays(_Ds, CalT)
            TxtYear_Leave(sender, e)
            TxtDay.Focus()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Popup form holding a single-selection MonthCalendar with Clear date and Close links. It
    ''' writes the result back to the owning picker and then closes itself.
    ''' </summary>
    Protected Class Calendar
        Inherits Form

        Private MyPicker As NullableDateTimePicker2   'Reference to the owner control
        Private WithEvents Label1 As Label
        Private WithEvents label2 As Label
        Private WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
        Public Cl As New Classes.ClsClasses

        ''' <summary>
        ''' Builds the controls in code. The form width is 227 or 290 pixels depending on the
        ''' TypeCalendarNo setting, and the Close link is positioned to match, ending just inside
        ''' the right edge.
        ''' </summary>
        Public Sub New(ByRef Picker As NullableDateTimePicker2)
            MyPicker = Picker
            MonthCalendar1 = New System.Windows.Forms.MonthCalendar
            Label1 = New Label
            label2 = New Label
            SuspendLayout()
            Me.MonthCalendar1.Location = New System.Drawing.Point(0, 0)
            Me.MonthCalendar1.Margin = New System.Windows.Forms.Padding(0)
            ' Only one day can be selected, so SelectionStart is the whole selection.
            Me.MonthCalendar1.MaxSelectionCount = 1
            Me.MonthCalendar1.Name = "MonthCalendar1"
            Me.MonthCalendar1.ShowTodayCircle = False
            Me.MonthCalendar1.TabIndex = 0

            Label1.AutoSize = True
            Label1.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Underline, GraphicsUnit.Point, CType(0, Byte))
            Label1.ForeColor = SystemColors.HotTrack
            Label1.Location = New Point(2, 163)
            Label1.Name = "Label1"
            Label1.Size = New Size(55, 13)
            Label1.TabIndex = 1
            Label1.Text = "Clear date"
            Label1.Cursor = System.Windows.Forms.Cursors.Hand

            label2.AutoSize = True
            label2.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Underline, GraphicsUnit.Point, CType(0, Byte))
            label2.ForeColor = SystemColors.HotTrack
            If Val(Cl.GetEnter2("SettingSystem", "TypeCalendarNo")) = 0 Then

                label2.Location = New Point(192, 163)
            Else
                label2.Location = New Point(253, 163)
            End If

            label2.Name = "Label2"
            label2.Size = New Size(33, 13)
            label2.TabIndex = 2
            label2.Text = "Close"
            label2.Cursor = System.Windows.Forms.Cursors.Hand

            AutoScaleDimensions = New SizeF(6.0!, 13.0!)
            AutoScaleMode = Windows.Forms.AutoScaleMode.Font
            If Val(Cl.GetEnter2("SettingSystem", "TypeCalendarNo")) = 0 Then
                ClientSize = New Size(227, 180)

            Else
                ClientSize = New Size(290, 180)
            End If
            ControlBox = False
            Controls.Add(Label1)
            Controls.Add(label2)
            Controls.Add(MonthCalendar1)
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
            MaximizeBox = False
            MinimizeBox = False
            Name = "CalendarPopup"
            ShowIcon = False
            ShowInTaskbar = False
            ' The manual start position lets the Location set by the picker place the popup.
            StartPosition = FormStartPosition.Manual
            ResumeLayout(False)

        End Sub

        Public Property SelectedDate() As Nullable(Of Date)
            Get
                If IsDate(MonthCalendar1.SelectionStart) Then
                    Return MonthCalendar1.SelectionStart
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Nullable(Of Date))
                ' On set, Nothing falls back to today's date, so the calendar opens with a
                ' selection.
                If IsDate(value) Then
                    MonthCalendar1.SetDate(CDate(value))
                Else
                    MonthCalendar1.SetDate(Date.Now)
                End If
            End Set
        End Property

        Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
            'Clear the selected date
            MyPicker.Text = ""
            Me.Close()
        End Sub

        Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles label2.Click
            Me.Close()
        End Sub

        Private Sub MonthCalendar1_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateSelected
            ' The picked date goes through the picker's Value setter, which stores it as
            ' yyyy/MM/dd and refreshes the part boxes. The popup then closes and ShowDialog
            ' returns.
            MyPicker.Value = e.Start
            Me.Close()
        End Sub

    End Class
End Class
