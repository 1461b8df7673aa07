<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmChartData
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmChartData))
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.label1 = New System.Windows.Forms.Label()
        Me.DTTo = New Classes.NullableDateTimePicker1()
        Me.comboBoxDrawingMode = New System.Windows.Forms.ComboBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.DTFrom = New Classes.NullableDateTimePicker1()
        Me.CmbTypeReport = New System.Windows.Forms.ComboBox()
        Me.panel3 = New System.Windows.Forms.Panel()
        Me.barChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.label6 = New System.Windows.Forms.Label()
        Me.CmbBranchName = New System.Windows.Forms.ComboBox()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnRun = New System.Windows.Forms.Button()
        Me.panel3.SuspendLayout()
        CType(Me.barChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1
        '
        resources.ApplyResources(Me.label1, "label1")
        Me.label1.BackColor = System.Drawing.Color.LightGray
        Me.label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.label1.Name = "label1"
        '
        'DTTo
        '
        resources.ApplyResources(Me.DTTo, "DTTo")
        Me.DTTo.BackColor = System.Drawing.Color.Transparent
        Me.DTTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DTTo.Name = "DTTo"
        Me.DTTo.Value = Nothing
        '
        'comboBoxDrawingMode
        '
        resources.ApplyResources(Me.comboBoxDrawingMode, "comboBoxDrawingMode")
        Me.comboBoxDrawingMode.BackColor = System.Drawing.Color.WhiteSmoke
        Me.comboBoxDrawingMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboBoxDrawingMode.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.comboBoxDrawingMode.FormattingEnabled = True
        Me.comboBoxDrawingMode.Items.AddRange(New Object() {resources.GetString("comboBoxDrawingMode.Items"), resources.GetString("comboBoxDrawingMode.Items1"), resources.GetString("comboBoxDrawingMode.Items2"), resources.GetString("comboBoxDrawingMode.Items3"), resources.GetString("comboBoxDrawingMode.Items4"), resources.GetString("comboBoxDrawingMode.Items5"), resources.GetString("comboBoxDrawingMode.Items6")})
        Me.comboBoxDrawingMode.Name = "comboBoxDrawingMode"
        '
        'label4
        '
        resources.ApplyResources(Me.label4, "label4")
        Me.label4.BackColor = System.Drawing.Color.LightGray
        Me.label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.label4.Name = "label4"
        '
        'label2
        '
        resources.ApplyResources(Me.label2, "label2")
        Me.label2.BackColor = System.Drawing.Color.LightGray
        Me.label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.label2.Name = "label2"
        '
        'DTFrom
        '
        resources.ApplyResources(Me.DTFrom, "DTFrom")
        Me.DTFrom.BackColor = System.Drawing.Color.Transparent
        Me.DTFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DTFrom.Name = "DTFrom"
        Me.DTFrom.Value = Nothing
        '
        'CmbTypeReport
        '
        resources.ApplyResources(Me.CmbTypeReport, "CmbTypeReport")
        Me.CmbTypeReport.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbTypeReport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTypeReport.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbTypeReport.FormattingEnabled = True
        Me.CmbTypeReport.Items.AddRange(New Object() {resources.GetString("CmbTypeReport.Items"), resources.GetString("CmbTypeReport.Items1"), resources.GetString("CmbTypeReport.Items2"), resources.GetString("CmbTypeReport.Items3"), resources.GetString("CmbTypeReport.Items4"), resources.GetString("CmbTypeReport.Items5"), resources.GetString("CmbTypeReport.Items6"), resources.GetString("CmbTypeReport.Items7"), resources.GetString("CmbTypeReport.Items8"), resources.GetString("CmbTypeReport.Items9"), resources.GetString("CmbTypeReport.Items10"), resources.GetString("CmbTypeReport.Items11"), resources.GetString("CmbTypeReport.Items12"), resources.GetString("CmbTypeReport.Items13"), resources.GetString("CmbTypeReport.Items14"), resources.GetString("CmbTypeReport.Items15"), resources.GetString("CmbTypeReport.Items16"), resources.GetString("CmbTypeReport.Items17"), resources.GetString("CmbTypeReport.Items18"), resources.GetString("CmbTypeReport.Items19"), resources.GetString("CmbTypeReport.Items20"), resources.GetString("CmbTypeReport.Items21"), resources.GetString("CmbTypeReport.Items22"), resources.GetString("CmbTypeReport.Items23")})
        Me.CmbTypeReport.Name = "CmbTypeReport"
        '
        'panel3
        '
        resources.ApplyResources(Me.panel3, "panel3")
        Me.panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panel3.Controls.Add(Me.barChart)
        Me.panel3.Name = "panel3"
        '
        'barChart
        '
        Me.barChart.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.barChart, "barChart")
        Me.barChart.BorderlineWidth = 10
        ChartArea1.Name = "ChartArea1"
        Me.barChart.ChartAreas.Add(ChartArea1)
        Legend1.Enabled = False
        Legend1.Name = "Legend1"
        Me.barChart.Legends.Add(Legend1)
        Me.barChart.Name = "barChart"
        Title1.Name = "Description"
        Me.barChart.Titles.Add(Title1)
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.LightGray
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Name = "Label8"
        '
        'label6
        '
        resources.ApplyResources(Me.label6, "label6")
        Me.label6.BackColor = System.Drawing.Color.LightGray
        Me.label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.label6.Name = "label6"
        '
        'CmbBranchName
        '
        resources.ApplyResources(Me.CmbBranchName, "CmbBranchName")
        Me.CmbBranchName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbBranchName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBranchName.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbBranchName.FormattingEnabled = True
        Me.CmbBranchName.Name = "CmbBranchName"
        '
        'BtnPrint
        '
        resources.ApplyResources(Me.BtnPrint, "BtnPrint")
        Me.BtnPrint.BackColor = System.Drawing.Color.Transparent
        Me.BtnPrint.ForeColor = System.Drawing.Color.Black
        Me.BtnPrint.Image = My.Resources.Resources.print_32x32
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        resources.ApplyResources(Me.BtnExit, "BtnExit")
        Me.BtnExit.BackColor = System.Drawing.Color.Transparent
        Me.BtnExit.ForeColor = System.Drawing.Color.Black
        Me.BtnExit.Image = My.Resources.Resources.Exit_32x32
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'BtnRun
        '
        resources.ApplyResources(Me.BtnRun, "BtnRun")
        Me.BtnRun.ForeColor = System.Drawing.Color.Black
        Me.BtnRun.Image = My.Resources.Resources.lens_32x32
        Me.BtnRun.Name = "BtnRun"
        Me.BtnRun.UseVisualStyleBackColor = True
        '
        'FrmChartData
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.DTTo)
        Me.Controls.Add(Me.comboBoxDrawingMode)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.DTFrom)
        Me.Controls.Add(Me.BtnRun)
        Me.Controls.Add(Me.CmbTypeReport)
        Me.Controls.Add(Me.panel3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.CmbBranchName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "FrmChartData"
        Me.panel3.ResumeLayout(False)
        CType(Me.barChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnPrint As Button
    Friend WithEvents BtnExit As Button
    Friend WithEvents label1 As Label
    Friend WithEvents DTTo As Classes.NullableDateTimePicker1
    Private WithEvents comboBoxDrawingMode As ComboBox
    Friend WithEvents label4 As Label
    Friend WithEvents label2 As Label
    Friend WithEvents DTFrom As Classes.NullableDateTimePicker1
    Private WithEvents BtnRun As Button
    Friend WithEvents CmbTypeReport As ComboBox
    Private WithEvents panel3 As Panel
    Friend WithEvents Label8 As Label
    Friend WithEvents label6 As Label
    Friend WithEvents CmbBranchName As ComboBox
    Friend WithEvents barChart As System.Windows.Forms.DataVisualization.Charting.Chart
End Class
