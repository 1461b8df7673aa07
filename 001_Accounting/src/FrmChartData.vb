' Charts twelve monthly totals for one branch and one report type over the date range the user
' enters, and can send the same figures to a printed report. Load fills the branch list in the
' current language, sets the default selections and then draws the chart at once. FillData and
' BTNPRINTCHART each build their own twelve-row table from SumChartBranches, labelled by
' GetMonthGR when CalnderID is "0" and by GetMonthHG otherwise. Buttons and keys (F7 redraws, F4
' prints) lead to these two methods.
Imports System.Data.SqlClient

Public Class FrmChartData
    Dim Clsmain As New Classes.ClsClasses

    Private Sub FrmChartData_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Only these two culture strings are matched, and they pick the Arabic or English name
        ' column; any other value leaves the branch list unfilled.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", "0", CmbBranchName)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", "0", CmbBranchName)
        End If
        '=========================================================
        CmbTypeReport.SelectedIndex = 0
        comboBoxDrawingMode.SelectedIndex = 0

        BtnRun_Click(sender, e)
    End Sub

    Private Sub FillData()
        Dim ds As New DataSet
        Dim dt As New DataTable("Chart")
        dt.Columns.Add(New DataColumn("ToDate", GetType(String)))
        dt.Columns.Add(New DataColumn("NCACIN", GetType(Single)))

        Dim dr As DataRow

        ' DoEvents lets the wait form paint before the twelve blocking SumChartBranches calls run
        ' on the UI thread.
        Dim waitform As New Classes.FrmPleaseWait
        waitform.Show()
        Application.DoEvents()

        If CalnderID = "0" Then
            ' Makes one row per month, i = 1 to 12; each call passes the same dates, report-type
            ' index and branch code, so only the month changes.
            For i = 1 To 12
                dr = dt.NewRow()
                dr("ToDate") = Clsmain.GetMonthGR(i.ToString)
                Dim wnyo = Clsmain.SumChartBranches(i.ToString, DTFrom.Text, DTTo.Text, CmbTypeReport.SelectedIndex.ToString, CmbBranchName.SelectedValue.ToString)
                dr("NCACIN") = wnyo
                dt.Rows.Add(dr)
            Next
            ds.Tables.Add(dt)
        Else
            For i = 1 To 12
                dr = dt.NewRow()
                dr("ToDate") = Clsmain.GetMonthHG(i.ToString)
                Dim wnyo = Clsmain.SumChartBranches(i.ToString, DTFrom.Text, DTTo.Text, CmbTypeReport.SelectedIndex.ToString, CmbBranchName.SelectedValue.ToString)
                dr("NCACIN") = wnyo
                dt.Rows.Add(dr)
            Next
            ds.Tables.Add(dt)
        End If

        barChart.DataSource = ds

        ' Clearing first stops each redraw from stacking a new series on top of the one from the
        ' last run.
        barChart.Series.Clear()

        Dim series = New System.Windows.Forms.DataVisualization.Charting.Series

        With series
            .Name = Clsmain.GetMsg("Month")

            ' Maps the drawing-mode index to a chart type, so 3 gives Line; an index outside 0 to
            ' 6 leaves the series with its default type.
            If comboBoxDrawingMode.SelectedIndex = 0 Then
                .ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Column
            ElseIf comboBoxDrawingMode.SelectedIndex = 1 Then
                .ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
            ElseIf comboBoxDrawingMode.SelectedIndex = 2 Then
                .ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Area
            ElseIf comboBoxDrawingMode.SelectedIndex = 3 Then
                .ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
            ElseIf comboBoxDrawingMode.SelectedIndex = 4 Then
                .ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Doughnut
            ElseIf comboBoxDrawingMode.SelectedIndex = 5 Then
                .ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Radar
            ElseIf comboBoxDrawingMode.SelectedIndex = 6 Then
                .ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Funnel
            End If
            ' These names must match the column names of the table bound as DataSource above.
            .XValueMember = "ToDate"
            .YValueMembers = "NCACIN"
            .IsValueShownAsLabel = True
        End With

        barChart.Series.Add(series)
        barChart.Invalidate()
        barChart.Titles("Description").Text = Clsmain.GetMsg("Chartby") & " | " & CmbTypeReport.Text
        barChart.Titles("Description").Font = New Font("Arial", 12, FontStyle.Bold)

        Clsmain.DBOperation()
        waitform.Close()

    End Sub


    ''' <summary>
    ''' No value is returned, so the function yields False and each key also goes on through normal
    ''' processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If (keyData = Keys.Enter) Then

            ' Enter acts like Tab and moves focus to the next control.
            SendKeys.Send("{TAB}")
        End If

        If (keyData = Keys.Escape) Then
            Me.Close()
        End If

        If (keyData = Keys.F7) Then

            FillData()

        End If

        If (keyData = Keys.F4) Then

            BTNPRINTCHART()

        End If

    End Function

    Private Sub BtnRun_Click(sender As Object, e As EventArgs) Handles BtnRun.Click
        FillData()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTCHART()
    End Sub

    Private Sub BTNPRINTCHART()
        ' Rebuilds the data instead of reusing the chart, so the report follows the current
        ' control values even if the chart was not redrawn.
        Dim _Classmain As New Classes.ClsClasses
        Dim ds As New DataSet
        ' The table name must match the name passed to SetvaluesForReport below.
        Dim dt As New DataTable("ViewMovementsItems")
        dt.Columns.Add(New DataColumn("ToDate", GetType(String)))
        dt.Columns.Add(New DataColumn("NCACIN", GetType(Single)))

        Dim dr As DataRow

        For i = 1 To 12
            dr = dt.NewRow()
            If CalnderID = "0" Then
                dr("ToDate") = _Classmain.GetMonthGR(i.ToString)
            Else
                dr("ToDate") = _Classmain.GetMonthHG(i.ToString)
            End If
            Dim wnyo = _Classmain.SumChartBranches(i.ToString, DTFrom.Text, DTTo.Text, CmbTypeReport.SelectedIndex.ToString, CmbBranchName.SelectedValue.ToString)
            dr("NCACIN") = wnyo
            dt.Rows.Add(dr)
        Next
        ds.Tables.Add(dt)

        Dim TitleName As String = _Classmain.GetMsg("Chartby") & " | " & CmbTypeReport.Text
        Dim striptName As String = ""
        Dim TitleHead As String = ""

        Dim _ClsReport As New Reports.ClsReport
        Dim MyReport As New Reports.FrmMainReport

        ' Builds the header in the current language from the title and both dates; any other
        ' language leaves it empty.
        If currentLanguage = "ar-Sa" Then
            TitleHead = TitleName & " من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
        ElseIf currentLanguage = "en-Us" Then
            TitleHead = TitleName & " From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
        End If

        ' The report file is loaded from the application's startup folder.
        striptName = Application.StartupPath & "\MovementMainChart.rpt"
        _ClsReport.SetvaluesForReport("", ds, striptName, "ViewMovementsItems")
        ' The drawing-mode index is passed on to the viewer along with the header text.
        MyReport.GetValue("4", TitleHead, "", comboBoxDrawingMode.SelectedIndex, "")
        MyReport.Show()

    End Sub
End Class
