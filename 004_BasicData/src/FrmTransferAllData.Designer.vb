<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTransferAllData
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTransferAllData))
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle68 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle69 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle70 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle71 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle72 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle78 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle79 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle80 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle81 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle82 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle83 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle84 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle85 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle86 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle87 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle88 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle89 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle90 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle91 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle92 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle93 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle94 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle95 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle96 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle97 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle98 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle99 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle100 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle101 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.D1 = New System.Windows.Forms.DataGridView()
        Me.TypeName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AddRow = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EditRow = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DeleteRow = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.D2 = New System.Windows.Forms.DataGridView()
        Me.TypeName1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AddRow1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EditRow1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DeleteRow1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.D4 = New System.Windows.Forms.DataGridView()
        Me.DateSynC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InvoiceNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InvoiceDis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BranchIDT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.D3 = New System.Windows.Forms.DataGridView()
        Me.RbSubSer = New System.Windows.Forms.RadioButton()
        Me.RbMainSer = New System.Windows.Forms.RadioButton()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.D5 = New System.Windows.Forms.DataGridView()
        Me.InvoiceID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateGr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NameDoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CountNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.CmbDocmnetType = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DTTo = New Classes.NullableDateTimePicker1()
        Me.TxtToNo = New System.Windows.Forms.TextBox()
        Me.TxtFromNo = New System.Windows.Forms.TextBox()
        Me.DTFrom = New Classes.NullableDateTimePicker1()
        Me.D6 = New System.Windows.Forms.DataGridView()
        Me.InvoiceIDNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateGrNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NameDocNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CountNo1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CountNo2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.N1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.N2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrmValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.DateCreate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TimeCreate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DisForm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PcName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.D1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.D2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.D4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.D3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.D5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.D6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'D1
        '
        Me.D1.AllowUserToAddRows = False
        Me.D1.AllowUserToDeleteRows = False
        Me.D1.AllowUserToResizeColumns = False
        Me.D1.AllowUserToResizeRows = False
        DataGridViewCellStyle54.BackColor = System.Drawing.Color.LemonChiffon
        Me.D1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle54
        Me.D1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.D1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.D1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle55.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle55.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle55.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle55.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle55.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle55.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle55
        resources.ApplyResources(Me.D1, "D1")
        Me.D1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TypeName, Me.AddRow, Me.EditRow, Me.DeleteRow})
        Me.D1.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle56.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle56.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle56.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle56.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle56.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle56.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.D1.DefaultCellStyle = DataGridViewCellStyle56
        Me.D1.EnableHeadersVisualStyles = False
        Me.D1.GridColor = System.Drawing.Color.Gray
        Me.D1.Name = "D1"
        Me.D1.ReadOnly = True
        Me.D1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle57.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle57.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle57.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle57.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle57.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle57.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D1.RowHeadersDefaultCellStyle = DataGridViewCellStyle57
        Me.D1.RowTemplate.Height = 20
        Me.D1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'TypeName
        '
        Me.TypeName.DataPropertyName = "TypeName"
        resources.ApplyResources(Me.TypeName, "TypeName")
        Me.TypeName.Name = "TypeName"
        Me.TypeName.ReadOnly = True
        Me.TypeName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AddRow
        '
        Me.AddRow.DataPropertyName = "AddRow"
        DataGridViewCellStyle58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.AddRow.DefaultCellStyle = DataGridViewCellStyle58
        resources.ApplyResources(Me.AddRow, "AddRow")
        Me.AddRow.Name = "AddRow"
        Me.AddRow.ReadOnly = True
        Me.AddRow.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'EditRow
        '
        Me.EditRow.DataPropertyName = "EditRow"
        DataGridViewCellStyle59.ForeColor = System.Drawing.Color.Green
        Me.EditRow.DefaultCellStyle = DataGridViewCellStyle59
        resources.ApplyResources(Me.EditRow, "EditRow")
        Me.EditRow.Name = "EditRow"
        Me.EditRow.ReadOnly = True
        Me.EditRow.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DeleteRow
        '
        Me.DeleteRow.DataPropertyName = "DeleteRow"
        DataGridViewCellStyle60.ForeColor = System.Drawing.Color.Navy
        Me.DeleteRow.DefaultCellStyle = DataGridViewCellStyle60
        resources.ApplyResources(Me.DeleteRow, "DeleteRow")
        Me.DeleteRow.Name = "DeleteRow"
        Me.DeleteRow.ReadOnly = True
        Me.DeleteRow.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D2
        '
        Me.D2.AllowUserToAddRows = False
        Me.D2.AllowUserToDeleteRows = False
        Me.D2.AllowUserToResizeColumns = False
        Me.D2.AllowUserToResizeRows = False
        DataGridViewCellStyle61.BackColor = System.Drawing.Color.LemonChiffon
        Me.D2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle61
        Me.D2.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.D2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.D2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle62.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle62.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle62.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle62.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle62.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle62.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle62
        resources.ApplyResources(Me.D2, "D2")
        Me.D2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TypeName1, Me.AddRow1, Me.EditRow1, Me.DeleteRow1})
        Me.D2.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle63.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle63.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle63.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle63.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle63.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle63.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.D2.DefaultCellStyle = DataGridViewCellStyle63
        Me.D2.EnableHeadersVisualStyles = False
        Me.D2.GridColor = System.Drawing.Color.Gray
        Me.D2.Name = "D2"
        Me.D2.ReadOnly = True
        Me.D2.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle64.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle64.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle64.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle64.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle64.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle64.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D2.RowHeadersDefaultCellStyle = DataGridViewCellStyle64
        Me.D2.RowTemplate.Height = 20
        Me.D2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'TypeName1
        '
        Me.TypeName1.DataPropertyName = "TypeName1"
        resources.ApplyResources(Me.TypeName1, "TypeName1")
        Me.TypeName1.Name = "TypeName1"
        Me.TypeName1.ReadOnly = True
        Me.TypeName1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AddRow1
        '
        Me.AddRow1.DataPropertyName = "AddRow1"
        DataGridViewCellStyle65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.AddRow1.DefaultCellStyle = DataGridViewCellStyle65
        resources.ApplyResources(Me.AddRow1, "AddRow1")
        Me.AddRow1.Name = "AddRow1"
        Me.AddRow1.ReadOnly = True
        Me.AddRow1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'EditRow1
        '
        Me.EditRow1.DataPropertyName = "EditRow1"
        DataGridViewCellStyle66.ForeColor = System.Drawing.Color.Green
        Me.EditRow1.DefaultCellStyle = DataGridViewCellStyle66
        resources.ApplyResources(Me.EditRow1, "EditRow1")
        Me.EditRow1.Name = "EditRow1"
        Me.EditRow1.ReadOnly = True
        Me.EditRow1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DeleteRow1
        '
        Me.DeleteRow1.DataPropertyName = "DeleteRow1"
        DataGridViewCellStyle67.ForeColor = System.Drawing.Color.Navy
        Me.DeleteRow1.DefaultCellStyle = DataGridViewCellStyle67
        resources.ApplyResources(Me.DeleteRow1, "DeleteRow1")
        Me.DeleteRow1.Name = "DeleteRow1"
        Me.DeleteRow1.ReadOnly = True
        Me.DeleteRow1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.ImageList = Me.ImageList2
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.D1)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.D2)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.D4)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        '
        'D4
        '
        Me.D4.AllowUserToAddRows = False
        Me.D4.AllowUserToDeleteRows = False
        Me.D4.AllowUserToResizeColumns = False
        Me.D4.AllowUserToResizeRows = False
        DataGridViewCellStyle68.BackColor = System.Drawing.Color.LemonChiffon
        Me.D4.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle68
        Me.D4.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.D4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.D4.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle69.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle69.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle69.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle69.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle69.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle69.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle69
        resources.ApplyResources(Me.D4, "D4")
        Me.D4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateSynC, Me.InvoiceNo, Me.InvoiceDis, Me.BranchIDT})
        Me.D4.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle70.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle70.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle70.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle70.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle70.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle70.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.D4.DefaultCellStyle = DataGridViewCellStyle70
        Me.D4.EnableHeadersVisualStyles = False
        Me.D4.GridColor = System.Drawing.Color.Gray
        Me.D4.Name = "D4"
        Me.D4.ReadOnly = True
        Me.D4.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle71.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle71.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle71.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle71.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle71.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle71.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D4.RowHeadersDefaultCellStyle = DataGridViewCellStyle71
        Me.D4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'DateSynC
        '
        Me.DateSynC.DataPropertyName = "DateSynC"
        DataGridViewCellStyle72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DateSynC.DefaultCellStyle = DataGridViewCellStyle72
        resources.ApplyResources(Me.DateSynC, "DateSynC")
        Me.DateSynC.Name = "DateSynC"
        Me.DateSynC.ReadOnly = True
        Me.DateSynC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'InvoiceNo
        '
        Me.InvoiceNo.DataPropertyName = "InvoiceNo"
        DataGridViewCellStyle73.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.InvoiceNo.DefaultCellStyle = DataGridViewCellStyle73
        resources.ApplyResources(Me.InvoiceNo, "InvoiceNo")
        Me.InvoiceNo.Name = "InvoiceNo"
        Me.InvoiceNo.ReadOnly = True
        Me.InvoiceNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'InvoiceDis
        '
        Me.InvoiceDis.DataPropertyName = "InvoiceDis"
        DataGridViewCellStyle74.ForeColor = System.Drawing.Color.Green
        Me.InvoiceDis.DefaultCellStyle = DataGridViewCellStyle74
        resources.ApplyResources(Me.InvoiceDis, "InvoiceDis")
        Me.InvoiceDis.Name = "InvoiceDis"
        Me.InvoiceDis.ReadOnly = True
        Me.InvoiceDis.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'BranchIDT
        '
        Me.BranchIDT.DataPropertyName = "BranchIDT"
        DataGridViewCellStyle75.ForeColor = System.Drawing.Color.Navy
        Me.BranchIDT.DefaultCellStyle = DataGridViewCellStyle75
        resources.ApplyResources(Me.BranchIDT, "BranchIDT")
        Me.BranchIDT.Name = "BranchIDT"
        Me.BranchIDT.ReadOnly = True
        Me.BranchIDT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.D3)
        Me.TabPage4.Controls.Add(Me.RbSubSer)
        Me.TabPage4.Controls.Add(Me.RbMainSer)
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.Name = "TabPage4"
        '
        'D3
        '
        Me.D3.AllowUserToAddRows = False
        Me.D3.AllowUserToDeleteRows = False
        Me.D3.AllowUserToResizeColumns = False
        Me.D3.AllowUserToResizeRows = False
        resources.ApplyResources(Me.D3, "D3")
        Me.D3.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.D3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.D3.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle76.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle76.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle76.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle76.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle76.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle76.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle76
        Me.D3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.D3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateCreate, Me.TimeCreate, Me.No, Me.DisForm, Me.PcName})
        Me.D3.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle77.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle77.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle77.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle77.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle77.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle77.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.D3.DefaultCellStyle = DataGridViewCellStyle77
        Me.D3.EnableHeadersVisualStyles = False
        Me.D3.GridColor = System.Drawing.Color.Gray
        Me.D3.Name = "D3"
        Me.D3.ReadOnly = True
        Me.D3.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle78.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle78.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle78.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle78.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle78.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle78.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D3.RowHeadersDefaultCellStyle = DataGridViewCellStyle78
        Me.D3.RowTemplate.Height = 28
        Me.D3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'RbSubSer
        '
        Me.RbSubSer.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbSubSer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RbSubSer.ForeColor = System.Drawing.Color.Maroon
        resources.ApplyResources(Me.RbSubSer, "RbSubSer")
        Me.RbSubSer.Name = "RbSubSer"
        Me.RbSubSer.UseVisualStyleBackColor = False
        '
        'RbMainSer
        '
        Me.RbMainSer.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RbMainSer.Checked = True
        Me.RbMainSer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RbMainSer.ForeColor = System.Drawing.Color.Maroon
        resources.ApplyResources(Me.RbMainSer, "RbMainSer")
        Me.RbMainSer.Name = "RbMainSer"
        Me.RbMainSer.TabStop = True
        Me.RbMainSer.UseVisualStyleBackColor = False
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.D5)
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        Me.TabPage5.Name = "TabPage5"
        '
        'D5
        '
        Me.D5.AllowUserToAddRows = False
        Me.D5.AllowUserToDeleteRows = False
        Me.D5.AllowUserToResizeColumns = False
        Me.D5.AllowUserToResizeRows = False
        DataGridViewCellStyle79.BackColor = System.Drawing.Color.LemonChiffon
        Me.D5.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle79
        Me.D5.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.D5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.D5.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle80.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle80.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle80.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle80.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle80.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle80.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D5.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle80
        resources.ApplyResources(Me.D5, "D5")
        Me.D5.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.InvoiceID, Me.DateGr, Me.NameDoc, Me.CountNo})
        Me.D5.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle81.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle81.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle81.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle81.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle81.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle81.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.D5.DefaultCellStyle = DataGridViewCellStyle81
        Me.D5.EnableHeadersVisualStyles = False
        Me.D5.GridColor = System.Drawing.Color.Gray
        Me.D5.Name = "D5"
        Me.D5.ReadOnly = True
        Me.D5.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle82.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle82.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle82.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle82.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle82.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle82.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle82.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D5.RowHeadersDefaultCellStyle = DataGridViewCellStyle82
        Me.D5.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'InvoiceID
        '
        Me.InvoiceID.DataPropertyName = "InvoiceID"
        DataGridViewCellStyle83.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.InvoiceID.DefaultCellStyle = DataGridViewCellStyle83
        resources.ApplyResources(Me.InvoiceID, "InvoiceID")
        Me.InvoiceID.Name = "InvoiceID"
        Me.InvoiceID.ReadOnly = True
        Me.InvoiceID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DateGr
        '
        Me.DateGr.DataPropertyName = "DateGr"
        DataGridViewCellStyle84.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DateGr.DefaultCellStyle = DataGridViewCellStyle84
        resources.ApplyResources(Me.DateGr, "DateGr")
        Me.DateGr.Name = "DateGr"
        Me.DateGr.ReadOnly = True
        Me.DateGr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NameDoc
        '
        Me.NameDoc.DataPropertyName = "NameDoc"
        DataGridViewCellStyle85.ForeColor = System.Drawing.Color.Green
        Me.NameDoc.DefaultCellStyle = DataGridViewCellStyle85
        resources.ApplyResources(Me.NameDoc, "NameDoc")
        Me.NameDoc.Name = "NameDoc"
        Me.NameDoc.ReadOnly = True
        Me.NameDoc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CountNo
        '
        Me.CountNo.DataPropertyName = "CountNo"
        DataGridViewCellStyle86.ForeColor = System.Drawing.Color.Navy
        Me.CountNo.DefaultCellStyle = DataGridViewCellStyle86
        resources.ApplyResources(Me.CountNo, "CountNo")
        Me.CountNo.Name = "CountNo"
        Me.CountNo.ReadOnly = True
        Me.CountNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage6.Controls.Add(Me.CmbDocmnetType)
        Me.TabPage6.Controls.Add(Me.Label6)
        Me.TabPage6.Controls.Add(Me.Label4)
        Me.TabPage6.Controls.Add(Me.Label2)
        Me.TabPage6.Controls.Add(Me.Label3)
        Me.TabPage6.Controls.Add(Me.Label1)
        Me.TabPage6.Controls.Add(Me.Label5)
        Me.TabPage6.Controls.Add(Me.DTTo)
        Me.TabPage6.Controls.Add(Me.TxtToNo)
        Me.TabPage6.Controls.Add(Me.TxtFromNo)
        Me.TabPage6.Controls.Add(Me.DTFrom)
        Me.TabPage6.Controls.Add(Me.D6)
        resources.ApplyResources(Me.TabPage6, "TabPage6")
        Me.TabPage6.Name = "TabPage6"
        '
        'CmbDocmnetType
        '
        resources.ApplyResources(Me.CmbDocmnetType, "CmbDocmnetType")
        Me.CmbDocmnetType.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbDocmnetType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDocmnetType.DropDownWidth = 149
        Me.CmbDocmnetType.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbDocmnetType.FormattingEnabled = True
        Me.CmbDocmnetType.Name = "CmbDocmnetType"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.LightGray
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Name = "Label6"
        Me.Label6.Tag = ""
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        Me.Label4.Tag = ""
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.LightGray
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Name = "Label2"
        Me.Label2.Tag = ""
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.LightGray
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Name = "Label3"
        Me.Label3.Tag = ""
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.LightGray
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Name = "Label1"
        Me.Label1.Tag = ""
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.LightGray
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Name = "Label5"
        Me.Label5.Tag = ""
        '
        'DTTo
        '
        resources.ApplyResources(Me.DTTo, "DTTo")
        Me.DTTo.BackColor = System.Drawing.Color.Transparent
        Me.DTTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DTTo.Name = "DTTo"
        Me.DTTo.Value = Nothing
        '
        'TxtToNo
        '
        resources.ApplyResources(Me.TxtToNo, "TxtToNo")
        Me.TxtToNo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtToNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtToNo.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.TxtToNo.Name = "TxtToNo"
        '
        'TxtFromNo
        '
        resources.ApplyResources(Me.TxtFromNo, "TxtFromNo")
        Me.TxtFromNo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtFromNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFromNo.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.TxtFromNo.Name = "TxtFromNo"
        '
        'DTFrom
        '
        resources.ApplyResources(Me.DTFrom, "DTFrom")
        Me.DTFrom.BackColor = System.Drawing.Color.Transparent
        Me.DTFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DTFrom.Name = "DTFrom"
        Me.DTFrom.Value = Nothing
        '
        'D6
        '
        Me.D6.AllowUserToAddRows = False
        Me.D6.AllowUserToDeleteRows = False
        Me.D6.AllowUserToResizeColumns = False
        Me.D6.AllowUserToResizeRows = False
        DataGridViewCellStyle87.BackColor = System.Drawing.Color.LemonChiffon
        Me.D6.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle87
        Me.D6.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.D6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.D6.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle88.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle88.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle88.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle88.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle88.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle88.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle88.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D6.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle88
        resources.ApplyResources(Me.D6, "D6")
        Me.D6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.D6.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.InvoiceIDNo, Me.DateGrNo, Me.NameDocNo, Me.CountNo1, Me.CountNo2, Me.N1, Me.N2, Me.FrmValue})
        Me.D6.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle89.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle89.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle89.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle89.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle89.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle89.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle89.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.D6.DefaultCellStyle = DataGridViewCellStyle89
        Me.D6.EnableHeadersVisualStyles = False
        Me.D6.GridColor = System.Drawing.Color.Gray
        Me.D6.Name = "D6"
        Me.D6.ReadOnly = True
        Me.D6.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle90.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle90.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle90.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle90.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle90.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle90.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle90.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D6.RowHeadersDefaultCellStyle = DataGridViewCellStyle90
        Me.D6.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'InvoiceIDNo
        '
        Me.InvoiceIDNo.DataPropertyName = "InvoiceIDNo"
        DataGridViewCellStyle91.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.InvoiceIDNo.DefaultCellStyle = DataGridViewCellStyle91
        resources.ApplyResources(Me.InvoiceIDNo, "InvoiceIDNo")
        Me.InvoiceIDNo.Name = "InvoiceIDNo"
        Me.InvoiceIDNo.ReadOnly = True
        '
        'DateGrNo
        '
        Me.DateGrNo.DataPropertyName = "DateGrNo"
        DataGridViewCellStyle92.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DateGrNo.DefaultCellStyle = DataGridViewCellStyle92
        resources.ApplyResources(Me.DateGrNo, "DateGrNo")
        Me.DateGrNo.Name = "DateGrNo"
        Me.DateGrNo.ReadOnly = True
        '
        'NameDocNo
        '
        Me.NameDocNo.DataPropertyName = "NameDocNo"
        DataGridViewCellStyle93.ForeColor = System.Drawing.Color.Green
        Me.NameDocNo.DefaultCellStyle = DataGridViewCellStyle93
        resources.ApplyResources(Me.NameDocNo, "NameDocNo")
        Me.NameDocNo.Name = "NameDocNo"
        Me.NameDocNo.ReadOnly = True
        '
        'CountNo1
        '
        Me.CountNo1.DataPropertyName = "CountNo1"
        DataGridViewCellStyle94.ForeColor = System.Drawing.Color.Navy
        Me.CountNo1.DefaultCellStyle = DataGridViewCellStyle94
        resources.ApplyResources(Me.CountNo1, "CountNo1")
        Me.CountNo1.Name = "CountNo1"
        Me.CountNo1.ReadOnly = True
        '
        'CountNo2
        '
        Me.CountNo2.DataPropertyName = "CountNo2"
        resources.ApplyResources(Me.CountNo2, "CountNo2")
        Me.CountNo2.Name = "CountNo2"
        Me.CountNo2.ReadOnly = True
        '
        'N1
        '
        Me.N1.DataPropertyName = "N1"
        DataGridViewCellStyle95.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle95.Format = "N2"
        DataGridViewCellStyle95.NullValue = Nothing
        Me.N1.DefaultCellStyle = DataGridViewCellStyle95
        resources.ApplyResources(Me.N1, "N1")
        Me.N1.Name = "N1"
        Me.N1.ReadOnly = True
        '
        'N2
        '
        Me.N2.DataPropertyName = "N2"
        DataGridViewCellStyle96.Format = "N2"
        DataGridViewCellStyle96.NullValue = Nothing
        Me.N2.DefaultCellStyle = DataGridViewCellStyle96
        resources.ApplyResources(Me.N2, "N2")
        Me.N2.Name = "N2"
        Me.N2.ReadOnly = True
        '
        'FrmValue
        '
        Me.FrmValue.DataPropertyName = "FrmValue"
        resources.ApplyResources(Me.FrmValue, "FrmValue")
        Me.FrmValue.Name = "FrmValue"
        Me.FrmValue.ReadOnly = True
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "Glyphish-Glyphish-57-download.ico")
        Me.ImageList2.Images.SetKeyName(1, "Glyphish-Glyphish-167-upload-photo.ico")
        Me.ImageList2.Images.SetKeyName(2, "Glyphish-Glyphish-05-shuffle.ico")
        Me.ImageList2.Images.SetKeyName(3, "Glyphish-Glyphish-02-redo.ico")
        Me.ImageList2.Images.SetKeyName(4, "Glyphish-Glyphish-104-index-cards.ico")
        Me.ImageList2.Images.SetKeyName(5, "Glyphish-Glyphish-11-clock.ico")
        '
        'BtnFind
        '
        Me.BtnFind.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnFind, "BtnFind")
        Me.BtnFind.ForeColor = System.Drawing.Color.Black
        Me.BtnFind.Image = Global.BasicData.My.Resources.Resources.lens_32x32
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnSave, "BtnSave")
        Me.BtnSave.ForeColor = System.Drawing.Color.Black
        Me.BtnSave.Image = Global.BasicData.My.Resources.Resources.refresh_icon
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'DateCreate
        '
        Me.DateCreate.DataPropertyName = "DateCreate"
        DataGridViewCellStyle97.ForeColor = System.Drawing.Color.Maroon
        Me.DateCreate.DefaultCellStyle = DataGridViewCellStyle97
        resources.ApplyResources(Me.DateCreate, "DateCreate")
        Me.DateCreate.Name = "DateCreate"
        Me.DateCreate.ReadOnly = True
        Me.DateCreate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TimeCreate
        '
        Me.TimeCreate.DataPropertyName = "TimeCreate"
        DataGridViewCellStyle98.ForeColor = System.Drawing.Color.Maroon
        Me.TimeCreate.DefaultCellStyle = DataGridViewCellStyle98
        resources.ApplyResources(Me.TimeCreate, "TimeCreate")
        Me.TimeCreate.Name = "TimeCreate"
        Me.TimeCreate.ReadOnly = True
        Me.TimeCreate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'No
        '
        Me.No.DataPropertyName = "No"
        DataGridViewCellStyle99.ForeColor = System.Drawing.Color.Navy
        Me.No.DefaultCellStyle = DataGridViewCellStyle99
        resources.ApplyResources(Me.No, "No")
        Me.No.Name = "No"
        Me.No.ReadOnly = True
        Me.No.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DisForm
        '
        Me.DisForm.DataPropertyName = "DisForm"
        DataGridViewCellStyle100.ForeColor = System.Drawing.Color.Navy
        Me.DisForm.DefaultCellStyle = DataGridViewCellStyle100
        resources.ApplyResources(Me.DisForm, "DisForm")
        Me.DisForm.Name = "DisForm"
        Me.DisForm.ReadOnly = True
        Me.DisForm.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PcName
        '
        Me.PcName.DataPropertyName = "PcName"
        DataGridViewCellStyle101.ForeColor = System.Drawing.Color.Black
        Me.PcName.DefaultCellStyle = DataGridViewCellStyle101
        resources.ApplyResources(Me.PcName, "PcName")
        Me.PcName.Name = "PcName"
        Me.PcName.ReadOnly = True
        Me.PcName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'FrmTransferAllData
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.BtnFind)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "FrmTransferAllData"
        CType(Me.D1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.D2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        CType(Me.D4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.D3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.D5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.D6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents D1 As System.Windows.Forms.DataGridView
    Friend WithEvents D2 As System.Windows.Forms.DataGridView
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents D4 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents D5 As System.Windows.Forms.DataGridView
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents D6 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents TypeName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AddRow As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EditRow As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DeleteRow As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TypeName1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AddRow1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EditRow1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DeleteRow1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateSynC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvoiceNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvoiceDis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BranchIDT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvoiceID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateGr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CountNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTFrom As Classes.NullableDateTimePicker1
    Friend WithEvents TxtFromNo As System.Windows.Forms.TextBox
    Friend WithEvents DTTo As Classes.NullableDateTimePicker1
    Friend WithEvents TxtToNo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmbDocmnetType As System.Windows.Forms.ComboBox
    Friend WithEvents InvoiceIDNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateGrNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameDocNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CountNo1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CountNo2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents N1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents N2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FrmValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RbSubSer As System.Windows.Forms.RadioButton
    Friend WithEvents RbMainSer As System.Windows.Forms.RadioButton
    Friend WithEvents D3 As System.Windows.Forms.DataGridView
    Friend WithEvents DateCreate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TimeCreate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DisForm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PcName As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
