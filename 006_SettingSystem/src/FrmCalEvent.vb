''' <summary>
''' Shows a four-week grid of days starting at the DTFrom date, each day a multiline text box
''' listing that day's rows from EventsCalander, filtered by cost center, employee and event type.
''' Load reads the calendar type, fills the filter combos and calls DrawDays. DrawDays first draws
''' the weekday header through DrawWeek, then builds 28 day boxes and has GetNotes fill and colour
''' each one. Clicking a box opens FrmCalendarEvcent for that box's date, carried in its Name, and
''' redraws the grid. CalnderID, set once at load, decides whether GetNotes labels months with
''' GetMonthGogre or GetMonthHig.
''' </summary>
Public Class FrmCalEvent
    Dim Tolnits As New ToolTip
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Zero selects the GetMonthGogre month names in each day header; any other value selects
    ''' GetMonthHig.
    ''' </summary>
    Dim CalnderID As Integer = 0
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter is turned into Tab so that focus moves on to the next control.
        If keyData = Keys.Enter Then SendKeys.Send("{TAB}")
        If keyData = Keys.Escape Then Me.Close()
        ' F7 redraws only while BtnShow is enabled, so it follows the same rule as the button.
        If keyData = Keys.F7 Then If BtnShow.Enabled = True Then Call DrawDays()
    End Function
    Private Sub DrawWeek()
        Try
            ' Clearing Panel2 also removes the previous day boxes, which gives each DrawDays call
            ' an empty panel to fill.
            Panel2.Controls.Clear()
            Dim lbl As Label
            Dim X, Y, n, Count As Integer
            X = 3
            Y = 3
            Count = 0
            ' DTFrom.Text must parse as a date; if it does not, the Catch leaves the header empty.
            Dim dt1 As Date = CDate(DTFrom.Text)
            While Not Count = 7
                lbl = New Label
                lbl.AutoSize = False
                lbl.Size = New Size(141, 25)
                lbl.ForeColor = Color.White
                lbl.BackColor = Color.FromArgb(11, 67, 123)
                lbl.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                lbl.TextAlign = ContentAlignment.MiddleCenter
                lbl.RightToLeft = RightToLeft.No
                lbl.Location = New Point(X, Y)
                ' Labels are 141 wide and placed edge to edge, so seven of them run from X 3 to
                ' 990.
                X = X + 141
                lbl.BorderStyle = BorderStyle.FixedSingle
                ' Names come from seven consecutive dates starting at DTFrom, so the first column
                ' is the weekday of DTFrom, not a fixed weekday.
                lbl.Text = Clsmain.GetDayName(CDate(Format(dt1, "yyyy/MM/dd")))
                Panel2.Controls.Add(lbl)
                Count = Count + 1
                dt1 = CDate(Format(DateAdd(DateInterval.Day, 1, dt1), "yyyy/MM/dd"))
            End While
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DrawDays()
        Dim FP As Classes.FrmPleaseWait = New Classes.FrmPleaseWait
        FP.Show()
        ' DoEvents lets the wait form paint before the slow database loop starts.
        Application.DoEvents()
        Try
            Call DrawWeek()
            Dim Tx As TextBox
            Dim X, Y, Count, Count2 As Integer
            Count = 0
            X = 3
            ' Y 28 places the first row just below the 25-high header that starts at Y 3.
            Y = 28
            Count2 = 0
            Dim dt1 As Date = CDate(DTFrom.Text)
            ' 28 boxes give four rows of seven, one box per day from DTFrom onward.
            While Not Count2 = 28
                ' After every seventh box, X goes back to 3 and Y moves down one box height, so
                ' the rows start at Y 28, 158, 288 and 418.
                If Count = 7 Then
                    Count = 0
                    X = 3
                    Y = Y + 130
                End If
                Tx = New TextBox
                Tx.AutoSize = False
                Tx.Size = New Size(141, 130)
                ' The yyyy/MM/dd name is the date that DoubleClickRooms hands to
                ' FrmCalendarEvcent.
                Tx.Name = Format(dt1, "yyyy/MM/dd")
                Tx.ForeColor = Color.Gray
                Tx.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                Tx.TextAlign = HorizontalAlignment.Center
                Tx.RightToLeft = RightToLeft.No
                Tx.Location = New Point(X, Y)
                X = X + 141
                Tx.BorderStyle = BorderStyle.FixedSingle
                Tx.Cursor = Cursors.Hand
                AddHandler Tx.Click, AddressOf DoubleClickRooms
                ' GetNotes writes the box text and returns True only when at least one event
                ' matched, and those days are tinted LemonChiffon.
                If GetNotes(dt1.Day, Format(dt1, "yyyy/MM/dd"), Tx) = True Then
                    Tx.BackColor = Color.LemonChiffon
                Else
                    Tx.BackColor = Color.White
                End If
                Tx.Multiline = True
                Tx.ScrollBars = ScrollBars.Vertical
                Panel2.Controls.Add(Tx)
                Count = Count + 1
                Count2 = Count2 + 1
                dt1 = CDate(Format(DateAdd(DateInterval.Day, 1, dt1), "yyyy/MM/dd"))
            End While
            Clsmain.DBOperation()
            FP.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' LblType is late-bound, so any control with a Text property works. DyNo gets the day number,
    ''' for example 5, which gives a header like "5 | month" followed by a dashed line.
    ''' </summary>
    Public Function GetNotes(ByVal DyNo As String, ByVal Dt As String, ByVal LblType As Object) As Boolean
        Try
            Dim Str As String = ""
            ' The result stays False when no rows match or when any step throws.
            GetNotes = False
            If CalnderID = 0 Then
                LblType.Text = DyNo & " | " & Clsmain.GetMonthGogre(CDate(Dt)) & vbNewLine & "--------------------------"
            Else
                LblType.Text = DyNo & " | " & Clsmain.GetMonthHig(CDate(Dt)) & vbNewLine & "--------------------------"
            End If
            ' A combo value of "0" means no filter. Each condition appended here needs its
            ' matching parameter added below.
            If Not CmbCostCenter.SelectedValue = "0" Then Str = Str & " and CostCenterID=@CostCenterID"
            If Not CmbEmpName.SelectedValue = "0" Then Str = Str & " and EmployeeCode=@EmployeeCode"
            If CmbType.SelectedIndex <> 0 Then Str = Str & " and EventType=@EventType"
            Dim SqlConnection1 As New SqlClient.SqlConnection
            SqlConnection1.ConnectionString = SqlConstring
            Dim SqlCommand1 As New SqlClient.SqlCommand
            SqlCommand1.Connection = SqlConnection1
            SqlConnection1.Open()
            SqlCommand1.CommandText = "Select * from EventsCalander where EventDate=@EventDate " & Str & ""
            SqlCommand1.Parameters.AddWithValue("@EventDate", Dt)
            If Not CmbCostCenter.SelectedValue = "0" Then SqlCommand1.Parameters.AddWithValue("@CostCenterID", CmbCostCenter.SelectedValue)
            If Not CmbEmpName.SelectedValue = "0" Then SqlCommand1.Parameters.AddWithValue("@EmployeeCode", CmbEmpName.SelectedValue)
            ' Index 0 means all types, and the stored EventType is the index minus one, so index 1
            ' queries type 0.
            If CmbType.SelectedIndex <> 0 Then SqlCommand1.Parameters.AddWithValue("@EventType", CInt(CmbType.SelectedIndex) - 1)
            Dim oReader As SqlClient.SqlDataReader = SqlCommand1.ExecuteReader()
            While oReader.Read
                ' Each matching row adds its time in parentheses and then its title, each on its
                ' own line.
                LblType.Text = LblType.Text & vbNewLine & " ( " & oReader("EventTime").ToString & " ) " & vbNewLine & oReader("EventTitel").ToString & ""
                GetNotes = True
            End While
            SqlCommand1.Dispose()
            SqlConnection1.Close()
        Catch ex As Exception
        End Try
    End Function
    Private Sub DoubleClickRooms(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim LbType As New TextBox
        LbType = CType(sender, TextBox)
        Dim Frm As New FrmCalendarEvcent
        Frm.DtNow = LbType.Name
        Frm.MdiParent = Me.MdiParent
        Frm.Show()
        ' Show is non-modal, so the grid is redrawn at once, before anything is saved in the
        ' opened form.
        Call DrawDays()
    End Sub
    Private Sub FrmCalEvent_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CalnderID = Clsmain.GetEnter2("SettingSystem", "TypeCalendarNo")
        ' Index 0 is set before DrawDays so the first draw does not filter by type.
        CmbType.SelectedIndex = 0
        ' The combos are filled first because GetNotes reads their SelectedValue while drawing.
        Call fillComBox()
        Call DrawDays()
    End Sub
    Sub fillComBox()
        Dim Adp As SqlClient.SqlDataAdapter
        Dim DtSt As New DataSet
        Dim SQLStr As String = ""
        SQLStr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, DtSt, SQLStr, "11")
        ' Value 0 selects the all-cost-centers entry, which GetNotes treats as no filter.
        CmbCostCenter.SelectedValue = 0
        SQLStr = "SELECT EmployeeCode,EmployeeNameA,EmployeeNameE FROM EmployeesDetails"
        Clsmain.filldataset(CmbEmpName, DtSt, SQLStr, "11")
        CmbEmpName.SelectedValue = 0
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        Call DrawDays()
    End Sub
    Private Sub CmbEmpName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbEmpName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                ' Pressing Ctrl opens the search dialog in mode "9". An NOR of "0" means nothing
                ' was picked, and the selection stays as it was.
                Dim Frm As BasicData.FrmSearchData = New BasicData.FrmSearchData
                Frm.Frm = "9"
                Frm.ShowDialog()
                If Not Frm.NOR = "0" Then
                    CmbEmpName.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbEmpName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbEmpName.SelectedIndexChanged

    End Sub
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                ' Mode "1" searches cost centers, and the picked code becomes the filter value.
                Dim Frm As BasicData.FrmSearchData = New BasicData.FrmSearchData
                Frm.Frm = "1"
                Frm.ShowDialog()
                If Not Frm.NOR = "0" Then
                    CmbCostCenter.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbCostCenter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub


    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

End Class
