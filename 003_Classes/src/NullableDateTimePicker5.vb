' Provides a time-entry user control in which separate hour and minute boxes feed a masked text
' box that holds the combined "HH:mm" text, which the Text and Value properties expose. Leaving
' either box, and the initial Load, rebuilds the masked text from both parts. Any change to the
' masked text is parsed back and split into the two boxes, so each direction keeps the other in
' step. Arrow keys wrap the values and pad them to two digits, and Enter, Left or Right hop focus
' between the boxes. A nested popup form with a month calendar writes a chosen date into the
' control through Value, or clears it through Text.
Imports System.ComponentModel

Public Class NullableDateTimePicker5
    Public Event TextChanged(ByVal sender As Object, ByVal e As EventArgs)

    Private Const BorderThickness As Integer = 1
    ''' <summary>
    ''' True when the masked text parses as a date or a time, so a time such as "14:30" counts;
    ''' Value checks it before converting.
    ''' </summary>
    ReadOnly Property HasDate As Boolean
        Get
            Return IsDate(MaskedTextBox1.Text)
        End Get
    End Property


    Public Overrides Property Text As String
        Get
            Return MaskedTextBox1.Text
        End Get
        Set(value As String)
            MaskedTextBox1.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Reading goes through HasDate and Convert.ToDateTime, so a time-only text comes back as that
    ''' time on the current day, and unparsable text yields Nothing. Writing Nothing clears the
    ''' text; a date is written as year/month/day, with "/" replaced by the culture's date
    ''' separator.
    ''' </summary>
    Public Property Value As Date?
        Get
            If HasDate Then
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


    ''' <summary>
    ''' Parses the combined text back into the hour and minute boxes. Format returns a string, which
    ''' is turned back into a Date on assignment, so only the time of day is kept; for example
    ''' "14:30" gives an hour box of "14" and a minute box of "30". Text that CDate cannot read
    ''' throws, and the catch replaces it with the current time, which raises this handler again
    ''' with parsable text.
    ''' </summary>
    Private Sub MaskedTextBox1_TextChanged(sender As Object, e As EventArgs) Handles MaskedTextBox1.TextChanged
        Try

            ' Skips parsing when nothing but the separator is left after trimming.
            If MaskedTextBox1.Text.Trim() <> ":" Then
                Dim dt As Date = Format(CDate(MaskedTextBox1.Text), ("HH:mm"))

                If IsDate(dt) Then
                    TxtHo.Text = dt.ToString("HH")
                    TxtMin.Text = dt.ToString("mm")

                Else

                End If

            End If

        Catch ex As Exception
            MaskedTextBox1.Text = Format(Now, "HH:mm")
        End Try
    End Sub

    ''' <summary>
    ''' Seeds both boxes with the current time, then reuses the hour Leave handler to build the
    ''' masked text; both boxes must be filled first, because that handler reads them together.
    ''' </summary>
    Private Sub NullableDateTimePicker_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As Date = Date.Now

        TxtHo.Text = dt.ToString("HH")
        TxtMin.Text = dt.ToString("mm")
        TxtHo_Leave(sender, e)
    End Sub


    Private Sub TxtDay_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtMin.KeyPress, TxtHo.KeyPress
        ' Lets through Enter (13), code 0, Backspace (8) and digits; setting Handled swallows
        ' every other character before it reaches the box.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso IsNumeric(e.KeyChar) <> True Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Delegates to DateTime.DaysInMonth, so a leap-year February gives 29 and a month outside 1 to
    ''' 12 throws.
    ''' </summary>
    Function NoOfDays(ByVal MyYear As Integer, ByVal MyMonth As Integer) As Integer

        Return DateTime.DaysInMonth(MyYear, MyMonth)

    End Function


    Private Sub MaskedTextBox1_KeyUp(sender As Object, e As KeyEventArgs) Handles MaskedTextBox1.KeyUp
        On Error Resume Next


        Select Case e.KeyCode
            Case Keys.Enter


        End Select

    End Sub


    ''' <summary>
    ''' Enter, Left and Right all hand focus to the minute box with its text selected, so typing
    ''' replaces it.
    ''' </summary>
    Private Sub TxtHo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtHo.KeyUp
        If e.KeyCode = Keys.Enter Then

            TxtMin.Focus()
            TxtMin.SelectAll()


        ElseIf e.KeyCode = Keys.Left Then

            TxtMin.Focus()
            TxtMin.SelectAll()

        ElseIf e.KeyCode = Keys.Right Then

            TxtMin.Focus()
            TxtMin.SelectAll()


        ElseIf e.KeyCode = Keys.Down Then


            ' Down wraps 0 to 23 and otherwise subtracts one; Val reads non-numeric text as 0, so
            ' that text also wraps to 23.
            If Val(TxtHo.Text) = "0" Then
                TxtHo.Text = "23"
            Else
                TxtHo.Text = Val(TxtHo.Text) - 1

                ' Single-digit results are left-padded, so "10" minus one gives "9", which becomes
                ' "09".
                If Len(TxtHo.Text.Trim) = 1 Then TxtHo.Text = "0" & Val(TxtHo.Text)
            End If

            TxtHo.SelectAll()

        ElseIf e.KeyCode = Keys.Up Then

            ' Up wraps 23 to "00", so "22" goes to "23" and then to "00".
            If Val(TxtHo.Text) = "23" Then
                TxtHo.Text = "00"
            Else
                TxtHo.Text = Val(TxtHo.Text) + 1

                If Len(TxtHo.Text.Trim) = 1 Then TxtHo.Text = "0" & Val(TxtHo.Text)
            End If

            TxtHo.SelectAll()
        End If
    End Sub

    Private Sub TxtHo_Leave(sender As Object, e As EventArgs) Handles TxtHo.Leave


        ' Hours above 23 reset to "00" before the two boxes are combined.
        If Val(TxtHo.Text) > 23 Then
            TxtHo.Text = "00"
        Else

        End If

        ' Joins the two boxes, so "14" and "30" become "14:30". If both boxes are empty, only ":"
        ' remains and the masked text is cleared; CDate failures on any other text also clear it.
        Dim SearchDat As String = TxtHo.Text & ":" & TxtMin.Text

        Try

            If SearchDat <> ":" Then
                MaskedTextBox1.Text = Format(CDate(SearchDat), "HH:mm")
            Else

                MaskedTextBox1.Text = ""

            End If


        Catch ex As Exception
            MaskedTextBox1.Text = ""
        End Try
    End Sub

    Private Sub TxtMin_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtMin.KeyUp
        If e.KeyCode = Keys.Enter Then
            TxtHo.Focus()
            TxtHo.SelectAll()

        ElseIf e.KeyCode = Keys.Left Then
            TxtHo.Focus()
            TxtHo.SelectAll()

        ElseIf e.KeyCode = Keys.Right Then
            TxtHo.Focus()
            TxtHo.SelectAll()

        ElseIf e.KeyCode = Keys.Down Then


            ' Down from "1" wraps to "59"; other values drop by one and are padded the same way as
            ' in the hour box.
            If Val(TxtMin.Text) = "1" Then
                TxtMin.Text = "59"
            Else
                TxtMin.Text = Val(TxtMin.Text) - 1

                If Len(TxtMin.Text.Trim) = 1 Then TxtMin.Text = "0" & Val(TxtMin.Text)
            End If

            TxtMin.SelectAll()

        ElseIf e.KeyCode = Keys.Up Then

            If Val(TxtMin.Text) = "59" Then
                TxtMin.Text = "01"
            Else
                TxtMin.Text = Val(TxtMin.Text) + 1

                If Len(TxtMin.Text.Trim) = 1 Then TxtMin.Text = "0" & Val(TxtMin.Text)
            End If

            TxtMin.SelectAll()
        End If

        ' Runs after every key, so typing a second minute digit, or any arrow that leaves two
        ' digits, sends focus back to the hour box.
        If Len(TxtMin.Text) = 2 Then
            TxtHo.Focus()
            TxtHo.SelectAll()
        End If
    End Sub

    Private Sub TxtMin_Leave(sender As Object, e As EventArgs) Handles TxtMin.Leave
        ' Minutes above 59 reset to "00"; the rest mirrors the hour Leave handler.
        If Val(TxtMin.Text) > 59 Then
            TxtMin.Text = "00"
        Else

        End If

        Try
            Dim tx As String = TxtHo.Text & ":" & TxtMin.Text

            If tx <> ":" Then
                MaskedTextBox1.Text = Format(CDate(tx), "HH:mm")
            Else

                MaskedTextBox1.Text = ""

            End If


        Catch ex As Exception
            MaskedTextBox1.Text = ""
        End Try
    End Sub

    Private Sub TxtHo_TextChanged(sender As Object, e As EventArgs) Handles TxtHo.TextChanged
    End Sub

    Private Sub TxtMin_TextChanged(sender As Object, e As EventArgs) Handles TxtMin.TextChanged
    End Sub

    ''' <summary>
    ''' Tool-window popup built entirely in code, holding a month calendar plus Clear date and Close
    ''' links; it keeps the picker passed to its constructor and writes results back to it.
    ''' </summary>
    Protected Class Calendar
        Inherits System.Windows.Forms.Form

        Private MyPicker As NullableDateTimePicker5
        Private WithEvents Label1 As Label
        Private WithEvents label2 As Label
        Private WithEvents MonthCalendar1 As MonthCalendar
        Public Cl As New ClsClasses

        ''' <summary>
        ''' Sets up the controls between SuspendLayout and ResumeLayout so that layout runs once at
        ''' the end. StartPosition is Manual, so the code that shows the form must set its Location.
        ''' </summary>
        Public Sub New(ByRef Picker As NullableDateTimePicker5)
            MyPicker = Picker

            MonthCalendar1 = New MonthCalendar
            Label1 = New Label
            label2 = New Label

            Me.SuspendLayout()

            MonthCalendar1.Location = New System.Drawing.Point(0, 0)
            MonthCalendar1.Margin = New System.Windows.Forms.Padding(0)
            MonthCalendar1.MaxSelectionCount = 1
            MonthCalendar1.Name = "MonthCalendar1"
            MonthCalendar1.ShowTodayCircle = False
            MonthCalendar1.TabIndex = 0

            Label1.AutoSize = True
            Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Label1.ForeColor = System.Drawing.SystemColors.HotTrack
            Label1.Location = New System.Drawing.Point(2, 163)
            Label1.Name = "Label1"
            Label1.Size = New System.Drawing.Size(55, 13)
            Label1.TabIndex = 1
            Label1.Text = "Clear date"
            Label1.Cursor = Cursors.Hand

            label2.AutoSize = True
            label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            label2.ForeColor = System.Drawing.SystemColors.HotTrack
            ' A zero value of the "TypeCalendarNo" setting selects the narrow layout, with Close
            ' at x 192 in a client 227 wide; Val also gives 0 for non-numeric text. Any other
            ' value moves Close to x 253 in a client 290 wide. The same check repeats for
            ' ClientSize below, so the two branches must be changed together.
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

            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            If Val(Cl.GetEnter2("SettingSystem", "TypeCalendarNo")) = 0 Then
                Me.ClientSize = New System.Drawing.Size(227, 180)
            Else
                Me.ClientSize = New System.Drawing.Size(290, 180)
            End If


            Me.ControlBox = False
            Me.Controls.Add(Label1)
            Me.Controls.Add(label2)
            Me.Controls.Add(MonthCalendar1)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "CalendarPopup"
            Me.ShowIcon = False
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
            Me.ResumeLayout(False)

        End Sub


        ''' <summary>
        ''' SelectionStart is always a Date, so the getter returns it; setting Nothing selects today
        ''' instead.
        ''' </summary>
        Public Property SelectedDate As Date?
            Get
                If IsDate(MonthCalendar1.SelectionStart) Then
                    Return MonthCalendar1.SelectionStart
                Else
                    Return Nothing
                End If
            End Get

            Set(value As Date?)
                If IsDate(value) Then
                    MonthCalendar1.SetDate(Convert.ToDateTime(value))
                Else
                    MonthCalendar1.SetDate(Date.Now)
                End If
            End Set
        End Property

        Dim CalT As Integer = 0

        Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
            ' Clearing goes through the picker's Text property, which writes the masked text and
            ' so runs its TextChanged handler.
            MyPicker.Text = ""

            Me.Close()
        End Sub

        Private Sub Label2_Click(sender As Object, e As EventArgs) Handles label2.Click
            Me.Close()
        End Sub

        Private Sub MonthCalendar1_DateSelected(sender As Object, e As DateRangeEventArgs) Handles MonthCalendar1.DateSelected
            ' Uses Value rather than Text, so the date is formatted as year/month/day before it
            ' reaches the masked text.
            MyPicker.Value = e.Start

            Me.Close()
        End Sub
    End Class

End Class
