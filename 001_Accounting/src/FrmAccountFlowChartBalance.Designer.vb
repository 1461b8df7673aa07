<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAccountFlowChartBalance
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAccountFlowChartBalance))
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
        Me.DGVINVOICECUS = New System.Windows.Forms.DataGridView()
        Me.Src = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AccIDc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AccNamec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CurrentBalancec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVINVOICEPRO = New System.Windows.Forms.DataGridView()
        Me.SrP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AccIDP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AccNameP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CurrentBalanceP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVINVOICEMPL = New System.Windows.Forms.DataGridView()
        Me.Sre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AccIDe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AccNamee = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CurrentBalancee = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGVINVOICFUND = New System.Windows.Forms.DataGridView()
        Me.Srf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AccIDf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AccNamef = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CurrentBalancef = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        CType(Me.DGVINVOICECUS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVINVOICEPRO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVINVOICEMPL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVINVOICFUND, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGVINVOICECUS
        '
        Me.DGVINVOICECUS.AllowUserToAddRows = False
        Me.DGVINVOICECUS.AllowUserToDeleteRows = False
        Me.DGVINVOICECUS.AllowUserToResizeColumns = False
        Me.DGVINVOICECUS.AllowUserToResizeRows = False
        resources.ApplyResources(Me.DGVINVOICECUS, "DGVINVOICECUS")
        Me.DGVINVOICECUS.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGVINVOICECUS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVINVOICECUS.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICECUS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVINVOICECUS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVINVOICECUS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Src, Me.AccIDc, Me.AccNamec, Me.CurrentBalancec})
        Me.DGVINVOICECUS.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVINVOICECUS.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGVINVOICECUS.EnableHeadersVisualStyles = False
        Me.DGVINVOICECUS.GridColor = System.Drawing.Color.Gray
        Me.DGVINVOICECUS.Name = "DGVINVOICECUS"
        Me.DGVINVOICECUS.ReadOnly = True
        Me.DGVINVOICECUS.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVINVOICECUS.RowHeadersVisible = False
        Me.DGVINVOICECUS.RowTemplate.Height = 28
        Me.DGVINVOICECUS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Src
        '
        Me.Src.DataPropertyName = "Src"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        Me.Src.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.Src, "Src")
        Me.Src.Name = "Src"
        Me.Src.ReadOnly = True
        Me.Src.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AccIDc
        '
        Me.AccIDc.DataPropertyName = "AccIDc"
        resources.ApplyResources(Me.AccIDc, "AccIDc")
        Me.AccIDc.Name = "AccIDc"
        Me.AccIDc.ReadOnly = True
        Me.AccIDc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AccNamec
        '
        Me.AccNamec.DataPropertyName = "AccNamec"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.AccNamec.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.AccNamec, "AccNamec")
        Me.AccNamec.Name = "AccNamec"
        Me.AccNamec.ReadOnly = True
        Me.AccNamec.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CurrentBalancec
        '
        Me.CurrentBalancec.DataPropertyName = "CurrentBalancec"
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.CurrentBalancec.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.CurrentBalancec, "CurrentBalancec")
        Me.CurrentBalancec.Name = "CurrentBalancec"
        Me.CurrentBalancec.ReadOnly = True
        Me.CurrentBalancec.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DGVINVOICEPRO
        '
        Me.DGVINVOICEPRO.AllowUserToAddRows = False
        Me.DGVINVOICEPRO.AllowUserToDeleteRows = False
        Me.DGVINVOICEPRO.AllowUserToResizeColumns = False
        Me.DGVINVOICEPRO.AllowUserToResizeRows = False
        resources.ApplyResources(Me.DGVINVOICEPRO, "DGVINVOICEPRO")
        Me.DGVINVOICEPRO.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGVINVOICEPRO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVINVOICEPRO.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICEPRO.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGVINVOICEPRO.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVINVOICEPRO.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SrP, Me.AccIDP, Me.AccNameP, Me.CurrentBalanceP})
        Me.DGVINVOICEPRO.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVINVOICEPRO.DefaultCellStyle = DataGridViewCellStyle7
        Me.DGVINVOICEPRO.EnableHeadersVisualStyles = False
        Me.DGVINVOICEPRO.GridColor = System.Drawing.Color.Gray
        Me.DGVINVOICEPRO.Name = "DGVINVOICEPRO"
        Me.DGVINVOICEPRO.ReadOnly = True
        Me.DGVINVOICEPRO.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVINVOICEPRO.RowHeadersVisible = False
        Me.DGVINVOICEPRO.RowTemplate.Height = 28
        Me.DGVINVOICEPRO.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'SrP
        '
        Me.SrP.DataPropertyName = "Srp"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        Me.SrP.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.SrP, "SrP")
        Me.SrP.Name = "SrP"
        Me.SrP.ReadOnly = True
        Me.SrP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AccIDP
        '
        Me.AccIDP.DataPropertyName = "AccIDp"
        resources.ApplyResources(Me.AccIDP, "AccIDP")
        Me.AccIDP.Name = "AccIDP"
        Me.AccIDP.ReadOnly = True
        Me.AccIDP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AccNameP
        '
        Me.AccNameP.DataPropertyName = "AccNamep"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.AccNameP.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.AccNameP, "AccNameP")
        Me.AccNameP.Name = "AccNameP"
        Me.AccNameP.ReadOnly = True
        Me.AccNameP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CurrentBalanceP
        '
        Me.CurrentBalanceP.DataPropertyName = "CurrentBalancep"
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.CurrentBalanceP.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.CurrentBalanceP, "CurrentBalanceP")
        Me.CurrentBalanceP.Name = "CurrentBalanceP"
        Me.CurrentBalanceP.ReadOnly = True
        Me.CurrentBalanceP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DGVINVOICEMPL
        '
        Me.DGVINVOICEMPL.AllowUserToAddRows = False
        Me.DGVINVOICEMPL.AllowUserToDeleteRows = False
        Me.DGVINVOICEMPL.AllowUserToResizeColumns = False
        Me.DGVINVOICEMPL.AllowUserToResizeRows = False
        resources.ApplyResources(Me.DGVINVOICEMPL, "DGVINVOICEMPL")
        Me.DGVINVOICEMPL.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGVINVOICEMPL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVINVOICEMPL.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICEMPL.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DGVINVOICEMPL.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVINVOICEMPL.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sre, Me.AccIDe, Me.AccNamee, Me.CurrentBalancee})
        Me.DGVINVOICEMPL.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVINVOICEMPL.DefaultCellStyle = DataGridViewCellStyle12
        Me.DGVINVOICEMPL.EnableHeadersVisualStyles = False
        Me.DGVINVOICEMPL.GridColor = System.Drawing.Color.Gray
        Me.DGVINVOICEMPL.Name = "DGVINVOICEMPL"
        Me.DGVINVOICEMPL.ReadOnly = True
        Me.DGVINVOICEMPL.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVINVOICEMPL.RowHeadersVisible = False
        Me.DGVINVOICEMPL.RowTemplate.Height = 28
        Me.DGVINVOICEMPL.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Sre
        '
        Me.Sre.DataPropertyName = "Sre"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.White
        Me.Sre.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.Sre, "Sre")
        Me.Sre.Name = "Sre"
        Me.Sre.ReadOnly = True
        Me.Sre.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AccIDe
        '
        Me.AccIDe.DataPropertyName = "AccIDe"
        resources.ApplyResources(Me.AccIDe, "AccIDe")
        Me.AccIDe.Name = "AccIDe"
        Me.AccIDe.ReadOnly = True
        Me.AccIDe.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AccNamee
        '
        Me.AccNamee.DataPropertyName = "AccNamee"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.AccNamee.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.AccNamee, "AccNamee")
        Me.AccNamee.Name = "AccNamee"
        Me.AccNamee.ReadOnly = True
        Me.AccNamee.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CurrentBalancee
        '
        Me.CurrentBalancee.DataPropertyName = "CurrentBalancee"
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.CurrentBalancee.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.CurrentBalancee, "CurrentBalancee")
        Me.CurrentBalancee.Name = "CurrentBalancee"
        Me.CurrentBalancee.ReadOnly = True
        Me.CurrentBalancee.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DGVINVOICFUND
        '
        Me.DGVINVOICFUND.AllowUserToAddRows = False
        Me.DGVINVOICFUND.AllowUserToDeleteRows = False
        Me.DGVINVOICFUND.AllowUserToResizeColumns = False
        Me.DGVINVOICFUND.AllowUserToResizeRows = False
        resources.ApplyResources(Me.DGVINVOICFUND, "DGVINVOICFUND")
        Me.DGVINVOICFUND.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGVINVOICFUND.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVINVOICFUND.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICFUND.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.DGVINVOICFUND.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVINVOICFUND.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Srf, Me.AccIDf, Me.AccNamef, Me.CurrentBalancef})
        Me.DGVINVOICFUND.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVINVOICFUND.DefaultCellStyle = DataGridViewCellStyle17
        Me.DGVINVOICFUND.EnableHeadersVisualStyles = False
        Me.DGVINVOICFUND.GridColor = System.Drawing.Color.Gray
        Me.DGVINVOICFUND.Name = "DGVINVOICFUND"
        Me.DGVINVOICFUND.ReadOnly = True
        Me.DGVINVOICFUND.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DGVINVOICFUND.RowHeadersVisible = False
        Me.DGVINVOICFUND.RowTemplate.Height = 28
        Me.DGVINVOICFUND.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Srf
        '
        Me.Srf.DataPropertyName = "Srf"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.White
        Me.Srf.DefaultCellStyle = DataGridViewCellStyle18
        resources.ApplyResources(Me.Srf, "Srf")
        Me.Srf.Name = "Srf"
        Me.Srf.ReadOnly = True
        Me.Srf.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AccIDf
        '
        Me.AccIDf.DataPropertyName = "AccIDf"
        resources.ApplyResources(Me.AccIDf, "AccIDf")
        Me.AccIDf.Name = "AccIDf"
        Me.AccIDf.ReadOnly = True
        Me.AccIDf.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AccNamef
        '
        Me.AccNamef.DataPropertyName = "AccNamef"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.AccNamef.DefaultCellStyle = DataGridViewCellStyle19
        resources.ApplyResources(Me.AccNamef, "AccNamef")
        Me.AccNamef.Name = "AccNamef"
        Me.AccNamef.ReadOnly = True
        Me.AccNamef.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CurrentBalancef
        '
        Me.CurrentBalancef.DataPropertyName = "CurrentBalancef"
        DataGridViewCellStyle20.Format = "N2"
        DataGridViewCellStyle20.NullValue = Nothing
        Me.CurrentBalancef.DefaultCellStyle = DataGridViewCellStyle20
        resources.ApplyResources(Me.CurrentBalancef, "CurrentBalancef")
        Me.CurrentBalancef.Name = "CurrentBalancef"
        Me.CurrentBalancef.ReadOnly = True
        Me.CurrentBalancef.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Panel4
        '
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Panel4.Name = "Panel4"
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Panel3.Name = "Panel3"
        '
        'FrmAccountFlowChartBalance
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CausesValidation = False
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.DGVINVOICEMPL)
        Me.Controls.Add(Me.DGVINVOICFUND)
        Me.Controls.Add(Me.DGVINVOICEPRO)
        Me.Controls.Add(Me.DGVINVOICECUS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "FrmAccountFlowChartBalance"
        CType(Me.DGVINVOICECUS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVINVOICEPRO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVINVOICEMPL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVINVOICFUND, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGVINVOICECUS As System.Windows.Forms.DataGridView
    Friend WithEvents DGVINVOICEPRO As System.Windows.Forms.DataGridView
    Friend WithEvents DGVINVOICEMPL As System.Windows.Forms.DataGridView
    Friend WithEvents DGVINVOICFUND As System.Windows.Forms.DataGridView
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Src As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AccIDc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AccNamec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CurrentBalancec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SrP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AccIDP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AccNameP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CurrentBalanceP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AccIDe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AccNamee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CurrentBalancee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Srf As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AccIDf As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AccNamef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CurrentBalancef As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
