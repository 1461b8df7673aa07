' Implements a user control that edits a time of day in separate hour and minute boxes and mirrors
' them into a masked text box. That masked box holds the combined HH:mm text that Text, HasDate
' and Value expose. On load, both boxes are filled from the TT setting and the masked text is
' built from them. Each box's Leave handler clamps its own field and rebuilds the masked text, and
' the Up and Down keys step a field with wraparound. A nested popup form with a month calendar
' writes back to the owning control through Text or Value and then closes itself.
Imports System.Math
Imports System
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.EventArgs
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Management
Imports Newtonsoft.Json
Imports System.Web.Script.Serialization
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.IO.Compression

Public Class NullableDateTimePicker4

    Const BorderThickness As Integer = 1

    Public Event TextChanged As TextChangedEventHandler

    Protected Class Calendar
        Inherits Form

        ''' <summary>
        ''' Holds the owning control, which the click and date-selected handlers write back to
        ''' before closing.
        ''' </summary>
        Private MyPicker As NullableDateTimePicker4
        Private WithEvents Label1 As Label
        Private WithEvents label2 As Label
        Private WithEvents MonthCalendar1 As MonthCalendar
        ''' <summary>
        ''' The field initializer runs before the constructor body, so the constructor can already
        ''' read settings through this object.
        ''' </summary>
        Public Cl As New ClsClasses
        Sub New(ByRef Picker As NullableDateTimePicker4)
            MyPicker = Picker
            Me.MonthCalendar1 = New MonthCalendar
            Me.Label1 = New Label
            Me.label2 = New Label
            Me.SuspendLayout()
            '
            'MonthCalendar1
            '
            Me.MonthCalendar1.Location = New System.Drawing.Point(0, 0)
            Me.MonthCalendar1.Margin = New System.Windows.Forms.Padding(0)
            Me.MonthCalendar1.MaxSelectionCount = 1
            Me.MonthCalendar1.Name = "MonthCalendar1"
            Me.MonthCalendar1.ShowTodayCircle = False
            Me.MonthCalendar1.TabIndex = 0
            '
            'Label1
            '
            Me.Label1.AutoSize = True
            Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
            Me.Label1.Location = New System.Drawing.Point(2, 163)
            Me.Label1.Name = "Label1"
            Me.Label1.Size = New System.Drawing.Size(55, 13)
            Me.Label1.TabIndex = 1
            Me.Label1.Text = "Clear date"
            Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
            '
            'Label2
            '
            Me.label2.AutoSize = True
            Me.label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.label2.ForeColor = System.Drawing.SystemColors.HotTrack

            ' The popup's layout depends on the TypeCalendarNo setting. A value of 0 puts Close at
            ' x=192 in a 227-wide form, and any other value puts it at x=253 in a 290-wide form,
            ' so the label sits about 35 pixels from the right edge either way.
            If Val(Cl.GetEnter2("SettingSystem", "TypeCalendarNo")) = 0 Then
                Me.label2.Location = New System.Drawing.Point(192, 163)
            Else
                Me.label2.Location = New System.Drawing.Point(253, 163)
            End If


            Me.label2.Name = "Label2"
            Me.label2.Size = New System.Drawing.Size(33, 13)
            Me.label2.TabIndex = 2
            Me.label2.Text = "Close"
            Me.label2.Cursor = System.Windows.Forms.Cursors.Hand
            '
            'CalendarPopup
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font


            If Val(Cl.GetEnter2("SettingSystem", "TypeCalendarNo")) = 0 Then
                Me.ClientSize = New System.Drawing.Size(227, 180)
            Else
                Me.ClientSize = New System.Drawing.Size(290, 180)
            End If

            Me.ControlBox = False
            Me.Controls.Add(Me.Label1)
            Me.Controls.Add(Me.label2)
            Me.Controls.Add(Me.MonthCalendar1)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "CalendarPopup"
            Me.ShowIcon = False
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
            Me.ResumeLayout(False)

        End Sub
        Dim CalT As Integer = 0
        Property SelectedDate() As Date?
            Get
                If IsDate(MonthCalendar1.SelectionStart) Then
                    Return MonthCalendar1.SelectionStart
                End If
                Return Nothing
            End Get
            Set(ByVal value As Date?)
                ' A Nothing value selects today's date on the calendar rather than leaving the
                ' previous selection.
                If IsDate(value) Then
                    MonthCalendar1.SetDate(Convert.ToDateTime(value))
                Else
                    MonthCalendar1.SetDate(DateTime.Now)
                End If
            End Set
        End Property

        Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
            ' Clearing goes through the owner's Text property, so the owner's masked-box
            ' TextChanged handler runs on the empty string.
            MyPicker.Text = ""
            Me.Close()
        End Sub

        Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles label2.Click
            Me.Close()
        End Sub

        Private Sub MonthCalendar1_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateSelected
            ' Writing Value formats the picked date as yyyy/MM/dd into the owner's masked text
            ' box.
            MyPicker.Value = e.Start
            Me.Close()
        End Sub

    End Class
    Public Delegate Sub TextChangedEventHandler(ByVal sender As Object, ByVal e As EventArgs)

    Public ReadOnly Property HasDate() As Boolean
        Get
            ' True whenever the masked text parses as a date or time, so a time-only text such as
            ' 07:05 counts.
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
    Public Property Value() As Date?
        Get
            ' The HasDate check keeps Convert.ToDateTime from throwing on text that does not
            ' parse. A time-only text gives that time on the current date.
            If HasDate Then
                Return Convert.ToDateTime(MaskedTextBox1.Text)
            End If
            Return Nothing
        End Get
        Set(ByVal value As Date?)
            If IsDate(value) Then
                ' Any non-date value, including Nothing, empties the masked text instead of
                ' throwing.
                MaskedTextBox1.Text = Convert.ToDateTime(value).ToString("yyyy/MM/dd")
            Else
                MaskedTextBox1.Text = ""
            End If
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub MaskedTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaskedTextBox1.TextChanged

        Try
            ' Any text except a lone colon, including an empty string, is passed to CDate. Text
            ' that CDate rejects reaches the Catch block.
            If MaskedTextBox1.Text.Trim <> ":" Then
                Dim mydatex As Date = Format(CDate(MaskedTextBox1.Text), "HH:mm")
                If IsDate(mydatex) = True Then

                Else

                End If
            End If
        Catch ex As Exception
            ' Unparsable text is replaced with the current time. This assignment raises
            ' TextChanged again, but the new text parses, so it does not loop.
            MaskedTextBox1.Text = Format(Now, "HH:mm")
        End Try
    End Sub

    Private Sub NullableDateTimePicker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' TT must contain a colon, or Ss(1) is out of range and loading fails. For example,
        ' "08:30" fills the boxes with "08" and "30".
        Dim S As String = My.Settings.TT
        Dim Ss() = S.Split(":")
        TxtHo.Text = Ss(0)
        TxtMin.Text = Ss(1)
        ' Calls the hour box's Leave handler directly so that the masked text is built from the
        ' loaded values once, with the hour clamp applied.
        TxtHo_Leave(sender, e)
    End Sub
    Private Sub TxtDay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtHo.KeyPress, TxtMin.KeyPress
        ' Lets Enter (13), the null char (0), Backspace (8) and digits through. Every other key is
        ' swallowed, so pasted text is the only way to get non-digits in.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Function NoOfDays(ByVal MyYear As Integer, ByVal MyMonth As Integer) As Integer
        ' Throws for a month outside 1 to 12. For example, (2024, 2) returns 29.
        Return System.DateTime.DaysInMonth(MyYear, MyMonth)
    End Function
    Private Sub MaskedTextBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MaskedTextBox1.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

        End Select

    End Sub
    Private Sub TxtHo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtHo.KeyUp

        If e.KeyCode = Keys.Enter Then
            ' Enter, Left and Right all move focus to the minute box with its text selected, so
            ' typing replaces it.
            TxtMin.Focus()
            TxtMin.SelectAll()

        ElseIf e.KeyCode = Keys.Left Then
            TxtMin.Focus()
            TxtMin.SelectAll()

        ElseIf e.KeyCode = Keys.Right Then
            TxtMin.Focus()
            TxtMin.SelectAll()


        ElseIf e.KeyCode = Keys.Down Then

            ' Down wraps 0, or an empty box (since Val gives 0), to 23. Otherwise it subtracts one
            ' and pads a single digit, so "10" becomes "09".
            If Val(TxtHo.Text) = "0" Then
                TxtHo.Text = "23"
            Else
                TxtHo.Text = Val(TxtHo.Text) - 1
                If Len(TxtHo.Text.Trim) = 1 Then TxtHo.Text = "0" & Val(TxtHo.Text)
            End If

            TxtHo.SelectAll()

        ElseIf e.KeyCode = Keys.Up Then

            ' Up wraps only at exactly 23, so an out-of-range value such as 30 goes up to 31 until
            ' Leave clamps it.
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

        ' Hours above 23 reset to "00" rather than being capped at 23.
        If Val(TxtHo.Text) > 23 Then

            TxtHo.Text = "00"
        Else

        End If

        Dim Full As String = TxtHo.Text & ":" & TxtMin.Text
        Try

            ' Two empty boxes give ":", which empties the masked text. Any other combination goes
            ' through CDate, so "7:5" becomes "07:05" and text that cannot parse empties the box
            ' in the Catch.
            If Full <> ":" Then

                MaskedTextBox1.Text = Format(CDate(Full), "HH:mm")

            Else
                MaskedTextBox1.Text = ""
            End If


        Catch ex As Exception
            MaskedTextBox1.Text = ""
        End Try


    End Sub

    Private Sub TxtMin_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMin.KeyUp

        If e.KeyCode = Keys.Enter Then
            ' Mirrors the hour box: Enter, Left and Right send focus back to the hour box.
            TxtHo.Focus()
            TxtHo.SelectAll()


        ElseIf e.KeyCode = Keys.Left Then


            TxtHo.Focus()
            TxtHo.SelectAll()

        ElseIf e.KeyCode = Keys.Right Then


            TxtHo.Focus()
            TxtHo.SelectAll()


        ElseIf e.KeyCode = Keys.Down Then

            ' Same wraparound as the hours, over 0 to 59. Down from 0 gives 59, and Up from 59
            ' gives 00.
            If Val(TxtMin.Text) = "0" Then
                TxtMin.Text = "59"
            Else
                TxtMin.Text = Val(TxtMin.Text) - 1
                If Len(TxtMin.Text.Trim) = 1 Then TxtMin.Text = "0" & Val(TxtMin.Text)
            End If

            TxtMin.SelectAll()

        ElseIf e.KeyCode = Keys.Up Then

            If Val(TxtMin.Text) = "59" Then
                TxtMin.Text = "00"
            Else
                TxtMin.Text = Val(TxtMin.Text) + 1
                If Len(TxtMin.Text.Trim) = 1 Then TxtMin.Text = "0" & Val(TxtMin.Text)
            End If

            TxtMin.SelectAll()
        End If

        ' Runs after every key-up, arrows included. Once the minute box holds two characters,
        ' whether typed or produced by stepping, focus jumps back to the hour box.
        If Len(TxtMin.Text) = 2 Then

            TxtHo.Focus()
            TxtHo.SelectAll()

        End If
    End Sub

    Private Sub TxtMin_Leave(sender As Object, e As EventArgs) Handles TxtMin.Leave

        ' Minutes above 59 reset to "00" before the masked text is rebuilt, in the same way as the
        ' hour box.
        If Val(TxtMin.Text) > 59 Then

            TxtMin.Text = "00"
        Else

        End If

        Try

            ' Same composition as the hour box's Leave handler, so leaving either box leaves the
            ' masked text in agreement with both fields.
            Dim Full As String = TxtHo.Text & ":" & TxtMin.Text
            If Full <> ":" Then
                MaskedTextBox1.Text = Format(CDate(Full), "HH:mm")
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
End Class
