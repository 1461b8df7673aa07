<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDeviceInventory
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

    'NOTE: the following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDeviceInventory))
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtIntreval = New System.Windows.Forms.DomainUpDown()
        Me.TxtPath = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.CmbWarehouse = New System.Windows.Forms.ComboBox()
        Me.DGVINVOICEF = New System.Windows.Forms.DataGridView()
        Me.SrN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemIDN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemNameN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BatchNoN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QuantityAvN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVINVOICEN = New System.Windows.Forms.DataGridView()
        Me.Sr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BatchNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QuantityAv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.BtnOkDevice = New System.Windows.Forms.Button()
        Me.BtnBrowse = New System.Windows.Forms.Button()
        CType(Me.DGVINVOICEF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVINVOICEN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.LightGray
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Name = "Label8"
        '
        'TxtIntreval
        '
        resources.ApplyResources(Me.TxtIntreval, "TxtIntreval")
        Me.TxtIntreval.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtIntreval.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.TxtIntreval.Items.Add(resources.GetString("TxtIntreval.Items"))
        Me.TxtIntreval.Items.Add(resources.GetString("TxtIntreval.Items1"))
        Me.TxtIntreval.Items.Add(resources.GetString("TxtIntreval.Items2"))
        Me.TxtIntreval.Items.Add(resources.GetString("TxtIntreval.Items3"))
        Me.TxtIntreval.Items.Add(resources.GetString("TxtIntreval.Items4"))
        Me.TxtIntreval.Items.Add(resources.GetString("TxtIntreval.Items5"))
        Me.TxtIntreval.Items.Add(resources.GetString("TxtIntreval.Items6"))
        Me.TxtIntreval.Items.Add(resources.GetString("TxtIntreval.Items7"))
        Me.TxtIntreval.Items.Add(resources.GetString("TxtIntreval.Items8"))
        Me.TxtIntreval.Items.Add(resources.GetString("TxtIntreval.Items9"))
        Me.TxtIntreval.Name = "TxtIntreval"
        '
        'TxtPath
        '
        resources.ApplyResources(Me.TxtPath, "TxtPath")
        Me.TxtPath.BackColor = System.Drawing.Color.Transparent
        Me.TxtPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPath.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtPath.Name = "TxtPath"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        '
        'CmbWarehouse
        '
        resources.ApplyResources(Me.CmbWarehouse, "CmbWarehouse")
        Me.CmbWarehouse.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbWarehouse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbWarehouse.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbWarehouse.FormattingEnabled = True
        Me.CmbWarehouse.Name = "CmbWarehouse"
        '
        'DGVINVOICEF
        '
        resources.ApplyResources(Me.DGVINVOICEF, "DGVINVOICEF")
        Me.DGVINVOICEF.AllowUserToAddRows = False
        Me.DGVINVOICEF.AllowUserToDeleteRows = False
        Me.DGVINVOICEF.AllowUserToResizeColumns = False
        Me.DGVINVOICEF.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGVINVOICEF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVINVOICEF.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICEF.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.DGVINVOICEF.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVINVOICEF.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SrN, Me.ItemIDN, Me.ItemNameN, Me.BatchNoN, Me.QuantityAvN})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVINVOICEF.DefaultCellStyle = DataGridViewCellStyle17
        Me.DGVINVOICEF.EnableHeadersVisualStyles = False
        Me.DGVINVOICEF.GridColor = System.Drawing.Color.Gray
        Me.DGVINVOICEF.Name = "DGVINVOICEF"
        Me.DGVINVOICEF.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICEF.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.DGVINVOICEF.RowHeadersVisible = False
        Me.DGVINVOICEF.RowTemplate.Height = 27
        Me.DGVINVOICEF.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'SrN
        '
        Me.SrN.DataPropertyName = "SrN"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.White
        Me.SrN.DefaultCellStyle = DataGridViewCellStyle19
        Me.SrN.Frozen = True
        resources.ApplyResources(Me.SrN, "SrN")
        Me.SrN.Name = "SrN"
        Me.SrN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemIDN
        '
        Me.ItemIDN.DataPropertyName = "ItemIDN"
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Navy
        Me.ItemIDN.DefaultCellStyle = DataGridViewCellStyle20
        Me.ItemIDN.Frozen = True
        resources.ApplyResources(Me.ItemIDN, "ItemIDN")
        Me.ItemIDN.Name = "ItemIDN"
        Me.ItemIDN.ReadOnly = True
        Me.ItemIDN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemNameN
        '
        Me.ItemNameN.DataPropertyName = "ItemNameN"
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Navy
        Me.ItemNameN.DefaultCellStyle = DataGridViewCellStyle21
        Me.ItemNameN.Frozen = True
        resources.ApplyResources(Me.ItemNameN, "ItemNameN")
        Me.ItemNameN.Name = "ItemNameN"
        Me.ItemNameN.ReadOnly = True
        Me.ItemNameN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'BatchNoN
        '
        Me.BatchNoN.DataPropertyName = "BatchNoN"
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Teal
        Me.BatchNoN.DefaultCellStyle = DataGridViewCellStyle22
        Me.BatchNoN.Frozen = True
        resources.ApplyResources(Me.BatchNoN, "BatchNoN")
        Me.BatchNoN.Name = "BatchNoN"
        Me.BatchNoN.ReadOnly = True
        Me.BatchNoN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'QuantityAvN
        '
        Me.QuantityAvN.DataPropertyName = "QuantityAvN"
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.QuantityAvN.DefaultCellStyle = DataGridViewCellStyle25
        resources.ApplyResources(Me.QuantityAvN, "QuantityAvN")
        Me.QuantityAvN.Name = "QuantityAvN"
        Me.QuantityAvN.ReadOnly = True
        Me.QuantityAvN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DGVINVOICEN
        '
        resources.ApplyResources(Me.DGVINVOICEN, "DGVINVOICEN")
        Me.DGVINVOICEN.AllowUserToAddRows = False
        Me.DGVINVOICEN.AllowUserToDeleteRows = False
        Me.DGVINVOICEN.AllowUserToResizeColumns = False
        Me.DGVINVOICEN.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGVINVOICEN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVINVOICEN.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICEN.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.DGVINVOICEN.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVINVOICEN.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sr, Me.ItemID, Me.ItemName, Me.BatchNo, Me.QuantityAv})
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVINVOICEN.DefaultCellStyle = DataGridViewCellStyle24
        Me.DGVINVOICEN.EnableHeadersVisualStyles = False
        Me.DGVINVOICEN.GridColor = System.Drawing.Color.Gray
        Me.DGVINVOICEN.Name = "DGVINVOICEN"
        Me.DGVINVOICEN.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICEN.RowHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.DGVINVOICEN.RowHeadersVisible = False
        Me.DGVINVOICEN.RowTemplate.Height = 27
        Me.DGVINVOICEN.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Sr
        '
        Me.Sr.DataPropertyName = "Sr"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.White
        Me.Sr.DefaultCellStyle = DataGridViewCellStyle27
        Me.Sr.Frozen = True
        resources.ApplyResources(Me.Sr, "Sr")
        Me.Sr.Name = "Sr"
        Me.Sr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemID
        '
        Me.ItemID.DataPropertyName = "ItemID"
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.Navy
        Me.ItemID.DefaultCellStyle = DataGridViewCellStyle28
        Me.ItemID.Frozen = True
        resources.ApplyResources(Me.ItemID, "ItemID")
        Me.ItemID.Name = "ItemID"
        Me.ItemID.ReadOnly = True
        Me.ItemID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemName
        '
        Me.ItemName.DataPropertyName = "ItemName"
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.Navy
        Me.ItemName.DefaultCellStyle = DataGridViewCellStyle29
        Me.ItemName.Frozen = True
        resources.ApplyResources(Me.ItemName, "ItemName")
        Me.ItemName.Name = "ItemName"
        Me.ItemName.ReadOnly = True
        Me.ItemName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'BatchNo
        '
        Me.BatchNo.DataPropertyName = "BatchNo"
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.Teal
        Me.BatchNo.DefaultCellStyle = DataGridViewCellStyle30
        Me.BatchNo.Frozen = True
        resources.ApplyResources(Me.BatchNo, "BatchNo")
        Me.BatchNo.Name = "BatchNo"
        Me.BatchNo.ReadOnly = True
        Me.BatchNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'QuantityAv
        '
        Me.QuantityAv.DataPropertyName = "QuantityAv"
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.QuantityAv.DefaultCellStyle = DataGridViewCellStyle31
        resources.ApplyResources(Me.QuantityAv, "QuantityAv")
        Me.QuantityAv.Name = "QuantityAv"
        Me.QuantityAv.ReadOnly = True
        Me.QuantityAv.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.LightGray
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Name = "Label3"
        '
        'BtnPrint
        '
        resources.ApplyResources(Me.BtnPrint, "BtnPrint")
        Me.BtnPrint.BackColor = System.Drawing.Color.Transparent
        Me.BtnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnPrint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnPrint.Image = My.Resources.Resources.print_32x32
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.UseVisualStyleBackColor = False
        '
        'BtnOkDevice
        '
        resources.ApplyResources(Me.BtnOkDevice, "BtnOkDevice")
        Me.BtnOkDevice.BackColor = System.Drawing.Color.Transparent
        Me.BtnOkDevice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnOkDevice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnOkDevice.Image = My.Resources.Resources.Badge_tick
        Me.BtnOkDevice.Name = "BtnOkDevice"
        Me.BtnOkDevice.UseVisualStyleBackColor = False
        '
        'BtnBrowse
        '
        resources.ApplyResources(Me.BtnBrowse, "BtnBrowse")
        Me.BtnBrowse.BackColor = System.Drawing.Color.Transparent
        Me.BtnBrowse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnBrowse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnBrowse.Image = My.Resources.Resources.lens_32x32
        Me.BtnBrowse.Name = "BtnBrowse"
        Me.BtnBrowse.UseVisualStyleBackColor = False
        '
        'FrmDeviceInventory
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.DGVINVOICEN)
        Me.Controls.Add(Me.DGVINVOICEF)
        Me.Controls.Add(Me.CmbWarehouse)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxtIntreval)
        Me.Controls.Add(Me.BtnOkDevice)
        Me.Controls.Add(Me.BtnBrowse)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtPath)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDeviceInventory"
        CType(Me.DGVINVOICEF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVINVOICEN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtIntreval As System.Windows.Forms.DomainUpDown
    Friend WithEvents BtnOkDevice As System.Windows.Forms.Button
    Friend WithEvents BtnBrowse As System.Windows.Forms.Button
    Friend WithEvents TxtPath As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents CmbWarehouse As System.Windows.Forms.ComboBox
    Friend WithEvents DGVINVOICEF As System.Windows.Forms.DataGridView
    Friend WithEvents DGVINVOICEN As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents SrN As DataGridViewTextBoxColumn
    Friend WithEvents ItemIDN As DataGridViewTextBoxColumn
    Friend WithEvents ItemNameN As DataGridViewTextBoxColumn
    Friend WithEvents BatchNoN As DataGridViewTextBoxColumn
    Friend WithEvents QuantityAvN As DataGridViewTextBoxColumn
    Friend WithEvents Sr As DataGridViewTextBoxColumn
    Friend WithEvents ItemID As DataGridViewTextBoxColumn
    Friend WithEvents ItemName As DataGridViewTextBoxColumn
    Friend WithEvents BatchNo As DataGridViewTextBoxColumn
    Friend WithEvents QuantityAv As DataGridViewTextBoxColumn
End Class
