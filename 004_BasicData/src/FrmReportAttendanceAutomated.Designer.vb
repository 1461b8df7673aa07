<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmReportAttendanceAutomated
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmReportAttendanceAutomated))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.DtOrderFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbEmpNo = New System.Windows.Forms.ComboBox()
        Me.CmbEmpName = New System.Windows.Forms.ComboBox()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.S = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NoP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EmployeeCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EmployeeNameA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DayNameA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DayNa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DayNaH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Incom1 = New JThomas.Controls.DataGridViewMaskedTextColumn()
        Me.Outcom1 = New JThomas.Controls.DataGridViewMaskedTextColumn()
        Me.Incom2 = New JThomas.Controls.DataGridViewMaskedTextColumn()
        Me.Outcom2 = New JThomas.Controls.DataGridViewMaskedTextColumn()
        Me.MinAbs = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MinE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OverTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TypePeriod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Notes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FGNO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Salary = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.DTN = New System.Windows.Forms.DateTimePicker()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnDetails = New System.Windows.Forms.Button()
        Me.DtOrderTo = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.BtnClosePeriod = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.LightGray
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Name = "Label11"
        '
        'DtOrderFrom
        '
        resources.ApplyResources(Me.DtOrderFrom, "DtOrderFrom")
        Me.DtOrderFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtOrderFrom.Name = "DtOrderFrom"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.LightGray
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Name = "Label1"
        '
        'CmbEmpNo
        '
        resources.ApplyResources(Me.CmbEmpNo, "CmbEmpNo")
        Me.CmbEmpNo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbEmpNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbEmpNo.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbEmpNo.FormattingEnabled = True
        Me.CmbEmpNo.Name = "CmbEmpNo"
        '
        'CmbEmpName
        '
        resources.ApplyResources(Me.CmbEmpName, "CmbEmpName")
        Me.CmbEmpName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbEmpName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbEmpName.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbEmpName.FormattingEnabled = True
        Me.CmbEmpName.Name = "CmbEmpName"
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
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.S, Me.NoP, Me.EmployeeCode, Me.EmployeeNameA, Me.DayNameA, Me.DayNa, Me.DayNaH, Me.Incom1, Me.Outcom1, Me.Incom2, Me.Outcom2, Me.MinAbs, Me.MinE, Me.OverTime, Me.TypePeriod, Me.Notes, Me.FGNO, Me.Salary})
        Me.DataGridView1.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.GridColor = System.Drawing.Color.Gray
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.Height = 28
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'S
        '
        Me.S.DataPropertyName = "S"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        Me.S.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.S, "S")
        Me.S.Name = "S"
        Me.S.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.S.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NoP
        '
        Me.NoP.DataPropertyName = "NoP"
        resources.ApplyResources(Me.NoP, "NoP")
        Me.NoP.Name = "NoP"
        Me.NoP.ReadOnly = True
        Me.NoP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'EmployeeCode
        '
        Me.EmployeeCode.DataPropertyName = "EmployeeCode"
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Navy
        Me.EmployeeCode.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.EmployeeCode, "EmployeeCode")
        Me.EmployeeCode.Name = "EmployeeCode"
        Me.EmployeeCode.ReadOnly = True
        Me.EmployeeCode.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.EmployeeCode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'EmployeeNameA
        '
        Me.EmployeeNameA.DataPropertyName = "EmployeeNameA"
        resources.ApplyResources(Me.EmployeeNameA, "EmployeeNameA")
        Me.EmployeeNameA.Name = "EmployeeNameA"
        Me.EmployeeNameA.ReadOnly = True
        Me.EmployeeNameA.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.EmployeeNameA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DayNameA
        '
        Me.DayNameA.DataPropertyName = "DayNameA"
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.DarkGreen
        Me.DayNameA.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.DayNameA, "DayNameA")
        Me.DayNameA.Name = "DayNameA"
        Me.DayNameA.ReadOnly = True
        Me.DayNameA.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DayNameA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DayNa
        '
        Me.DayNa.DataPropertyName = "DayNa"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DayNa.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.DayNa, "DayNa")
        Me.DayNa.Name = "DayNa"
        Me.DayNa.ReadOnly = True
        Me.DayNa.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DayNa.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DayNaH
        '
        Me.DayNaH.DataPropertyName = "DayNaH"
        resources.ApplyResources(Me.DayNaH, "DayNaH")
        Me.DayNaH.Name = "DayNaH"
        Me.DayNaH.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DayNaH.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Incom1
        '
        Me.Incom1.DataPropertyName = "Incom1"
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Incom1.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.Incom1, "Incom1")
        Me.Incom1.Mask = "00:00:00"
        Me.Incom1.Name = "Incom1"
        Me.Incom1.ReadOnly = True
        Me.Incom1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Incom1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Outcom1
        '
        Me.Outcom1.DataPropertyName = "Outcom1"
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Outcom1.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.Outcom1, "Outcom1")
        Me.Outcom1.Mask = "00:00:00"
        Me.Outcom1.Name = "Outcom1"
        Me.Outcom1.ReadOnly = True
        Me.Outcom1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Outcom1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Incom2
        '
        Me.Incom2.DataPropertyName = "Incom2"
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Incom2.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.Incom2, "Incom2")
        Me.Incom2.Mask = "00:00:00"
        Me.Incom2.Name = "Incom2"
        Me.Incom2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Incom2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Outcom2
        '
        Me.Outcom2.DataPropertyName = "Outcom2"
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Outcom2.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.Outcom2, "Outcom2")
        Me.Outcom2.Mask = "00:00:00"
        Me.Outcom2.Name = "Outcom2"
        Me.Outcom2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Outcom2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'MinAbs
        '
        Me.MinAbs.DataPropertyName = "MinAbs"
        resources.ApplyResources(Me.MinAbs, "MinAbs")
        Me.MinAbs.Name = "MinAbs"
        Me.MinAbs.ReadOnly = True
        Me.MinAbs.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MinAbs.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'MinE
        '
        Me.MinE.DataPropertyName = "MinE"
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MinE.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.MinE, "MinE")
        Me.MinE.Name = "MinE"
        Me.MinE.ReadOnly = True
        Me.MinE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MinE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'OverTime
        '
        Me.OverTime.DataPropertyName = "OverTime"
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OverTime.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.OverTime, "OverTime")
        Me.OverTime.Name = "OverTime"
        Me.OverTime.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OverTime.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TypePeriod
        '
        Me.TypePeriod.DataPropertyName = "TypePeriod"
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TypePeriod.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.TypePeriod, "TypePeriod")
        Me.TypePeriod.Name = "TypePeriod"
        Me.TypePeriod.ReadOnly = True
        Me.TypePeriod.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TypePeriod.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Notes
        '
        Me.Notes.DataPropertyName = "Notes"
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Notes.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.Notes, "Notes")
        Me.Notes.Name = "Notes"
        Me.Notes.ReadOnly = True
        Me.Notes.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Notes.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'FGNO
        '
        Me.FGNO.DataPropertyName = "FGNO"
        resources.ApplyResources(Me.FGNO, "FGNO")
        Me.FGNO.Name = "FGNO"
        Me.FGNO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Salary
        '
        Me.Salary.DataPropertyName = "Salary"
        resources.ApplyResources(Me.Salary, "Salary")
        Me.Salary.Name = "Salary"
        Me.Salary.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'BtnSave
        '
        resources.ApplyResources(Me.BtnSave, "BtnSave")
        Me.BtnSave.BackColor = System.Drawing.Color.Transparent
        Me.BtnSave.ForeColor = System.Drawing.Color.Black
        Me.BtnSave.Image = My.Resources.Resources.save_32x32
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'DTN
        '
        resources.ApplyResources(Me.DTN, "DTN")
        Me.DTN.Name = "DTN"
        '
        'BtnEdit
        '
        resources.ApplyResources(Me.BtnEdit, "BtnEdit")
        Me.BtnEdit.BackColor = System.Drawing.Color.Transparent
        Me.BtnEdit.ForeColor = System.Drawing.Color.Black
        Me.BtnEdit.Image = My.Resources.Resources.edit_32x32
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.UseVisualStyleBackColor = False
        '
        'BtnDelete
        '
        resources.ApplyResources(Me.BtnDelete, "BtnDelete")
        Me.BtnDelete.BackColor = System.Drawing.Color.Transparent
        Me.BtnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDelete.ForeColor = System.Drawing.Color.Black
        Me.BtnDelete.Image = My.Resources.Resources.delete_32x32
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'BtnDetails
        '
        resources.ApplyResources(Me.BtnDetails, "BtnDetails")
        Me.BtnDetails.BackColor = System.Drawing.Color.Transparent
        Me.BtnDetails.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnDetails.ForeColor = System.Drawing.Color.Black
        Me.BtnDetails.Image = My.Resources.Resources.lens_32x32
        Me.BtnDetails.Name = "BtnDetails"
        Me.BtnDetails.UseVisualStyleBackColor = False
        '
        'DtOrderTo
        '
        resources.ApplyResources(Me.DtOrderTo, "DtOrderTo")
        Me.DtOrderTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtOrderTo.Name = "DtOrderTo"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.LightGray
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        '
        'BtnClosePeriod
        '
        resources.ApplyResources(Me.BtnClosePeriod, "BtnClosePeriod")
        Me.BtnClosePeriod.BackColor = System.Drawing.Color.Transparent
        Me.BtnClosePeriod.ForeColor = System.Drawing.Color.Black
        Me.BtnClosePeriod.Image = My.Resources.Resources.Badge_tick
        Me.BtnClosePeriod.Name = "BtnClosePeriod"
        Me.BtnClosePeriod.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Name = "Panel3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.LightGray
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Name = "Label4"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "NoP"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "S"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "EmployeeCode"
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Navy
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "EmployeeNameA"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "DayNameA"
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.DarkGreen
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "DayNa"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle17
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "DayNaH"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "MinAbs"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn8, "DataGridViewTextBoxColumn8")
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "MinE"
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle18
        resources.ApplyResources(Me.DataGridViewTextBoxColumn9, "DataGridViewTextBoxColumn9")
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "OverTime"
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle19
        resources.ApplyResources(Me.DataGridViewTextBoxColumn10, "DataGridViewTextBoxColumn10")
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "TypePeriod"
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle20
        resources.ApplyResources(Me.DataGridViewTextBoxColumn11, "DataGridViewTextBoxColumn11")
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "Notes"
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle21
        resources.ApplyResources(Me.DataGridViewTextBoxColumn12, "DataGridViewTextBoxColumn12")
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "FGNO"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn13, "DataGridViewTextBoxColumn13")
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "Salary"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn14, "DataGridViewTextBoxColumn14")
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'FrmReportAttendanceAutomated
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.CmbEmpName)
        Me.Controls.Add(Me.BtnClosePeriod)
        Me.Controls.Add(Me.CmbEmpNo)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DtOrderTo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DtOrderFrom)
        Me.Controls.Add(Me.BtnDetails)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.DTN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "FrmReportAttendanceAutomated"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents CmbEmpName As System.Windows.Forms.ComboBox
    Friend WithEvents CmbEmpNo As System.Windows.Forms.ComboBox
    Friend WithEvents DtOrderFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents DTN As System.Windows.Forms.DateTimePicker
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnDetails As System.Windows.Forms.Button
    Friend WithEvents DtOrderTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BtnClosePeriod As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents S As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NoP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmployeeCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmployeeNameA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DayNameA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DayNa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DayNaH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Incom1 As JThomas.Controls.DataGridViewMaskedTextColumn
    Friend WithEvents Outcom1 As JThomas.Controls.DataGridViewMaskedTextColumn
    Friend WithEvents Incom2 As JThomas.Controls.DataGridViewMaskedTextColumn
    Friend WithEvents Outcom2 As JThomas.Controls.DataGridViewMaskedTextColumn
    Friend WithEvents MinAbs As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MinE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OverTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TypePeriod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Notes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FGNO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Salary As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
