''' <summary>
''' Edits a time of day through two digit boxes, TxtHo for hours and TxtMin for minutes, and mirrors
''' them into MaskedTextBox1, whose text backs Text, HasDate and Value. On load the boxes are filled
''' from the TF setting. Each edit of either box rebuilds an "HH:mm" string from both and writes it
''' to MaskedTextBox1, or clears it when the pair won't parse. Keys are limited to digits and
''' editing keys, and Up/Down step the value with wraparound. The nested Calendar popup writes a
''' picked date back through Value or clears Text, so MaskedTextBox1 is the state shared by all
''' these paths.
''' </summary>
Public Class NullableDateTimePicker3

    Public Shadows Event TextChanged(ByVal sender As Object, ByVal e As EventArgs)
    Private Const BorderThickness As Integer = 1

    Public ReadOnly Property HasDate() As Boolean
        Get
            ' True only when the masked text parses as a date or time, so an empty box counts as
            ' having no date.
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
    Public Property Value() As Nullable(Of DateTime)
        Get
            If Me.HasDate Then
                ' Reached only after HasDate succeeded, so the conversion has already been shown
                ' to parse.
                Return Convert.ToDateTime(MaskedTextBox1.Text)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' A Nothing value fails IsDate and empties the box. A real date such as 5 March 2024
            ' is written as "2024/03/05".
            If IsDate(value) Then
                MaskedTextBox1.Text = Convert.ToDateTime(value).ToString("yyyy/MM/dd")
            Else
                MaskedTextBox1.Text = ""
            End If
        End Set
    End Property
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub MaskedTextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaskedTextBox1.TextChanged
        Try
            If MaskedTextBox1.Text.Trim <> ":" Then
                Dim Test As Date
                ' Round-trips the text through CDate and an "HH:mm" format only to test it. Text
                ' that won't parse throws, and the catch replaces it with the current time.
                Test = CDate(Format(CDate(MaskedTextBox1.Text), "HH:mm"))
                If IsDate(Test) Then

                Else

                End If
            Else

            End If


        Catch ex As Exception
            MaskedTextBox1.Text = Format(Now, "HH:mm")
        End Try

    End Sub

    Private Sub NullableDateTimePicker_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' TF must contain a colon, because index 1 of the split is read. For example, "08:30" puts
        ' 08 in the hour box and 30 in the minute box. Each assignment raises that box's
        ' TextChanged, which updates MaskedTextBox1.
        Dim str As String = My.Settings.TF
        Dim strSplit As Array = str.Split(":")
        TxtHo.Text = strSplit(0)
        TxtMin.Text = strSplit(1)
        Call TxtHo_Leave(sender, e)

    End Sub
    Private Sub TxtDay_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMin.KeyPress, TxtHo.KeyPress
        ' Shared by both boxes. It lets through Enter (13), NUL (0), Backspace (8) and digits, and
        ' swallows every other key by marking it handled.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then e.Handled = True
    End Sub

    Function NoOfDays(ByVal MyYear As Integer, ByVal MyMonth As Integer) As Integer

        ' DaysInMonth gives, for example, 29 for (2024, 2), and throws for a month outside 1 to
        ' 12.
        Return DateTime.DaysInMonth(MyYear, MyMonth)


    End Function
    Private Sub MaskedTextBox1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MaskedTextBox1.KeyUp


        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter

            Case Else

        End Select

    End Sub

    Private Sub TxtHo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtHo.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Enter, Left and Right all hand focus to the minute box and select its contents, so
            ' typing replaces the old value.
            TxtMin.Focus()
            TxtMin.SelectAll()

        ElseIf e.KeyCode = Keys.Left Then
            TxtMin.Focus()
            TxtMin.SelectAll()

        ElseIf e.KeyCode = Keys.Right Then
            TxtMin.Focus()
            TxtMin.SelectAll()
        ElseIf e.KeyCode = Keys.Down Then

            ' Down steps the hour back and wraps from 0 to 23. For example, "08" gives 7, which is
            ' one character, so it is padded to "07". Each assignment to TxtHo.Text re-raises
            ' TxtHo_TextChanged.
            If Val(TxtHo.Text) = "0" Then
                TxtHo.Text = "23"
            Else
                TxtHo.Text = Val(TxtHo.Text) - 1
                If Len(TxtHo.Text.Trim) = 1 Then

                    TxtHo.Text = "0" & Val(TxtHo.Text)

                End If
            End If
            TxtHo.SelectAll()
        ElseIf e.KeyCode = Keys.Up Then

            ' Up wraps 23 to "00". Otherwise "09" becomes 10, which is already two characters, so
            ' no padding is added.
            If Val(TxtHo.Text) = "23" Then
                TxtHo.Text = "00"

            Else
                TxtHo.Text = Val(TxtHo.Text) + 1
                If Len(TxtHo.Text.Trim) = 1 Then

                    TxtHo.Text = "0" & Val(TxtHo.Text)

                End If
            End If
            TxtHo.SelectAll()
        End If
    End Sub

    Private Sub TxtHo_Leave(sender As Object, e As System.EventArgs) Handles TxtHo.Leave

    End Sub

    Private Sub TxtMin_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtMin.KeyUp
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

            ' Minutes follow the same scheme as hours, wrapping from 0 to 59 on Down and from 59
            ' to "00" on Up, with single digits padded to two.
            If Val(TxtMin.Text) = "0" Then
                TxtMin.Text = "59"
            Else
                TxtMin.Text = Val(TxtMin.Text) - 1
                If Len(TxtMin.Text.Trim) = 1 Then

                    TxtMin.Text = "0" & Val(TxtMin.Text)

                End If
            End If
            TxtMin.SelectAll()
        ElseIf e.KeyCode = Keys.Up Then

            If Val(TxtMin.Text) = "59" Then
                TxtMin.Text = "00"

            Else
                TxtMin.Text = Val(TxtMin.Text) + 1
                If Len(TxtMin.Text.Trim) = 1 Then

                    TxtMin.Text = "0" & Val(TxtMin.Text)

                End If
            End If
            TxtMin.SelectAll()
        End If

        ' Runs after any key, including digits. Once the minute box holds two characters, focus
        ' jumps back to the hour box, so typing "45" into an empty minute box ends in the hour
        ' box.
        If Len(TxtMin.Text) = 2 Then
            TxtHo.Focus()
            TxtHo.SelectAll()
        End If
    End Sub

    Private Sub TxtMin_Leave(sender As Object, e As System.EventArgs) Handles TxtMin.Leave

    End Sub

    Private Sub TxtHo_TextChanged(sender As Object, e As System.EventArgs) Handles TxtHo.TextChanged

        ' Hours above 23 reset to "00". That assignment re-raises this handler, which then builds
        ' the time from the reset value.
        If Val(TxtHo.Text) > 23 Then
            TxtHo.Text = "00"

        Else

        End If
        Dim str As String = TxtHo.Text & ":" & TxtMin.Text
        Try
            ' Both boxes empty leave just ":", which clears MaskedTextBox1 instead of being
            ' parsed. A pair such as "23" and "45" is written as "23:45", and any pair CDate
            ' rejects clears the box through the catch.
            If str <> ":" Then
                MaskedTextBox1.Text = Format(CDate(str), "HH:mm")

            Else
                MaskedTextBox1.Text = ""
            End If

        Catch ex As Exception
            MaskedTextBox1.Text = ""
        End Try

    End Sub

    Private Sub TxtMin_TextChanged(sender As Object, e As System.EventArgs) Handles TxtMin.TextChanged

        ' Mirrors the hour handler, with 59 as the limit, and rebuilds the same "HH:mm" string
        ' from both boxes.
        If Val(TxtMin.Text) > 59 Then
            TxtMin.Text = "00"
        Else

        End If

        Try
            Dim str As String = TxtHo.Text & ":" & TxtMin.Text
            If str <> ":" Then
                MaskedTextBox1.Text = Format(CDate(str), "HH:mm")

            Else
                MaskedTextBox1.Text = ""
            End If


        Catch ex As Exception
            MaskedTextBox1.Text = ""
        End Try
    End Sub

#Region "InnerClass"
    ''' <summary>
    ''' Borderless-control popup form holding a MonthCalendar with a "Clear date" and a "Close" link
    ''' label. It keeps the picker passed to its constructor and writes the result back to it before
    ''' closing itself.
    ''' </summary>
    Protected Class Calendar
        Inherits System.Windows.Forms.Form
        Dim MyPicker As NullableDateTimePicker3

        Private WithEvents Label1 As System.Windows.Forms.Label
        Private WithEvents label2 As System.Windows.Forms.Label
        Private WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar

        Public Cl As New ClsClasses
        Dim CalT As Integer = 0

        Public Sub New(ByRef Picker As NullableDateTimePicker3)
            MyPicker = Picker
            Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar
            Me.Label1 = New System.Windows.Forms.Label
            Me.label2 = New System.Windows.Forms.Label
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
            Me.Label1.Cursor = Cursors.Hand
            '
            'label2
            '
            Me.label2.AutoSize = True
            Me.label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.label2.ForeColor = System.Drawing.SystemColors.HotTrack
            ' A TypeCalendarNo of 0 gives the narrow layout, 227 wide with Close at x 192. Any
            ' other value gives 290 wide with Close at x 253, which keeps the label near the right
            ' edge.
            If Val(Cl.GetEnter2("SettingSystem", "TypeCalendarNo")) = 0 Then
                Me.label2.Location = New System.Drawing.Point(192, 163)
            Else : Me.label2.Location = New System.Drawing.Point(253, 163)
            End If
            Me.label2.Name = "Label2"
            Me.label2.Size = New System.Drawing.Size(33, 13)
            Me.label2.TabIndex = 2
            Me.label2.Text = "Close"
            Me.label2.Cursor = Cursors.Hand
            '
            'CalendarPopup
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            If Val(Cl.GetEnter2("SettingSystem", "TypeCalendarNo")) = 0 Then
                Me.ClientSize = New System.Drawing.Size(227, 180)
            Else : Me.ClientSize = New System.Drawing.Size(290, 180)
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
            ' Manual start position means the caller must set Location before showing the form.
            Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
            Me.ResumeLayout(False)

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
                If IsDate(value) Then
                    Me.MonthCalendar1.SetDate(Convert.ToDateTime(value))

                Else
                    ' A Nothing value shows today instead of leaving the previous selection.
                    Me.MonthCalendar1.SetDate(Now())
                End If
            End Set
        End Property


        Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
            ' Clearing Text empties MaskedTextBox1, so the picker's HasDate becomes false.
            MyPicker.Text = ""
            Me.Close()
        End Sub

        Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles label2.Click
            Me.Close()
        End Sub

        Private Sub MonthCalendar1_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateSelected
            ' Goes through the picker's Value setter, so the chosen day lands in MaskedTextBox1 as
            ' "yyyy/MM/dd".
            MyPicker.Value = e.Start
            Me.Close()
        End Sub
    End Class
#End Region
End Class
