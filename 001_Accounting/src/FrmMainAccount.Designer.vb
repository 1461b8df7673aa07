Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMainAccount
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
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMainAccount))
    Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Me.DataGridViewExp = New System.Windows.Forms.DataGridView()
    Me.AccountID1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.BtnAcc = New System.Windows.Forms.DataGridViewImageColumn()
    Me.CmbAccountName1 = New System.Windows.Forms.DataGridViewComboBoxColumn()
    Me.AddAcc1 = New System.Windows.Forms.DataGridViewImageColumn()
    Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
    Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
    Me.DataGridViewImageColumn3 = New System.Windows.Forms.DataGridViewImageColumn()
    Me.BtnUndo = New System.Windows.Forms.Button()
    Me.BtnEdit = New System.Windows.Forms.Button()
    Me.BtnExit = New System.Windows.Forms.Button()
    Me.BtnSave = New System.Windows.Forms.Button()
    Me.TabControl1 = New System.Windows.Forms.TabControl()
    Me.TabPage1 = New System.Windows.Forms.TabPage()
    Me.RBExp = New System.Windows.Forms.RadioButton()
    Me.RBServices = New System.Windows.Forms.RadioButton()
    Me.RBGoods = New System.Windows.Forms.RadioButton()
    Me.DataGridViewSales = New System.Windows.Forms.DataGridView()
    Me.MACID = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.AccountID = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.AddAcc = New System.Windows.Forms.DataGridViewImageColumn()
    Me.CmbAccountName = New System.Windows.Forms.DataGridViewComboBoxColumn()
    Me.AccountValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.NameValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.NameValueEng = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.TabPage2 = New System.Windows.Forms.TabPage()
    Me.DataGridViewHr = New System.Windows.Forms.DataGridView()
    Me.MACIDH = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.AccountIDH = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.AddAccH = New System.Windows.Forms.DataGridViewImageColumn()
    Me.CmbAccountNameH = New System.Windows.Forms.DataGridViewComboBoxColumn()
    Me.AccountValueH = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.NameValueH = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.NameValueEngH = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.TabPage4 = New System.Windows.Forms.TabPage()
    Me.DataGridViewIn = New System.Windows.Forms.DataGridView()
    Me.MACIDI = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.AccountIDI = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.AddAccI = New System.Windows.Forms.DataGridViewImageColumn()
    Me.CmbAccountNameI = New System.Windows.Forms.DataGridViewComboBoxColumn()
    Me.AccountValueI = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.NameValueI = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.NameValueEngI = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.TabPage3 = New System.Windows.Forms.TabPage()
    Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
    CType(Me.DataGridViewExp, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TabControl1.SuspendLayout()
    Me.TabPage1.SuspendLayout()
    CType(Me.DataGridViewSales, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TabPage2.SuspendLayout()
    CType(Me.DataGridViewHr, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TabPage4.SuspendLayout()
    CType(Me.DataGridViewIn, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TabPage3.SuspendLayout()
    Me.SuspendLayout()
    '
    'DataGridViewExp
    '
    Me.DataGridViewExp.AllowUserToAddRows = False
    Me.DataGridViewExp.AllowUserToDeleteRows = False
    Me.DataGridViewExp.AllowUserToResizeColumns = False
    Me.DataGridViewExp.AllowUserToResizeRows = False
    DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
    Me.DataGridViewExp.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
    Me.DataGridViewExp.BackgroundColor = System.Drawing.Color.WhiteSmoke
    Me.DataGridViewExp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.DataGridViewExp.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
    DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
    DataGridViewCellStyle2.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
    DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
    DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.DataGridViewExp.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
    resources.ApplyResources(Me.DataGridViewExp, "DataGridViewExp")
    Me.DataGridViewExp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
    Me.DataGridViewExp.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AccountID1, Me.BtnAcc, Me.CmbAccountName1, Me.AddAcc1})
    Me.DataGridViewExp.Cursor = System.Windows.Forms.Cursors.Hand
    DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle3.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
    DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.DataGridViewExp.DefaultCellStyle = DataGridViewCellStyle3
    Me.DataGridViewExp.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
    Me.DataGridViewExp.EnableHeadersVisualStyles = False
    Me.DataGridViewExp.GridColor = System.Drawing.Color.Gray
    Me.DataGridViewExp.MultiSelect = False
    Me.DataGridViewExp.Name = "DataGridViewExp"
    Me.DataGridViewExp.ReadOnly = True
    Me.DataGridViewExp.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
    DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
    DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
    DataGridViewCellStyle4.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
    DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
    DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.DataGridViewExp.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
    Me.DataGridViewExp.RowTemplate.Height = 29
    Me.DataGridViewExp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    '
    'AccountID1
    '
    Me.AccountID1.DataPropertyName = "AccountID1"
    DataGridViewCellStyle10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.AccountID1.DefaultCellStyle = DataGridViewCellStyle10
    resources.ApplyResources(Me.AccountID1, "AccountID1")
    Me.AccountID1.Name = "AccountID1"
    Me.AccountID1.ReadOnly = True
    Me.AccountID1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.AccountID1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'BtnAcc
    '
    Me.BtnAcc.DataPropertyName = "BtnAcc"
    resources.ApplyResources(Me.BtnAcc, "BtnAcc")
    Me.BtnAcc.Image = My.Resources.Resources.props
    Me.BtnAcc.Name = "BtnAcc"
    Me.BtnAcc.ReadOnly = True
    Me.BtnAcc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    '
    'CmbAccountName1
    '
    Me.CmbAccountName1.DataPropertyName = "CmbAccountName1"
    DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Navy
    Me.CmbAccountName1.DefaultCellStyle = DataGridViewCellStyle11
    Me.CmbAccountName1.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
    Me.CmbAccountName1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    resources.ApplyResources(Me.CmbAccountName1, "CmbAccountName1")
    Me.CmbAccountName1.Name = "CmbAccountName1"
    Me.CmbAccountName1.ReadOnly = True
    Me.CmbAccountName1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    '
    'AddAcc1
    '
    Me.AddAcc1.DataPropertyName = "AddAcc1"
    resources.ApplyResources(Me.AddAcc1, "AddAcc1")
    Me.AddAcc1.Image = My.Resources.Resources.error_32x32
    Me.AddAcc1.Name = "AddAcc1"
    Me.AddAcc1.ReadOnly = True
    Me.AddAcc1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    '
    'DataGridViewImageColumn1
    '
    Me.DataGridViewImageColumn1.DataPropertyName = "AddAcc"
    resources.ApplyResources(Me.DataGridViewImageColumn1, "DataGridViewImageColumn1")
    Me.DataGridViewImageColumn1.Image = My.Resources.Resources.lens_32x32
    Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
    Me.DataGridViewImageColumn1.ReadOnly = True
    Me.DataGridViewImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.DataGridViewImageColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    '
    'DataGridViewImageColumn2
    '
    Me.DataGridViewImageColumn2.DataPropertyName = "BtnAcc"
    resources.ApplyResources(Me.DataGridViewImageColumn2, "DataGridViewImageColumn2")
    Me.DataGridViewImageColumn2.Image = My.Resources.Resources.props
    Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
    Me.DataGridViewImageColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    '
    'DataGridViewImageColumn3
    '
    Me.DataGridViewImageColumn3.DataPropertyName = "AddAcc1"
    resources.ApplyResources(Me.DataGridViewImageColumn3, "DataGridViewImageColumn3")
    Me.DataGridViewImageColumn3.Image = My.Resources.Resources.error_32x32
    Me.DataGridViewImageColumn3.Name = "DataGridViewImageColumn3"
    Me.DataGridViewImageColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    '
    'BtnUndo
    '
    resources.ApplyResources(Me.BtnUndo, "BtnUndo")
    Me.BtnUndo.BackColor = System.Drawing.Color.Transparent
    Me.BtnUndo.ForeColor = System.Drawing.Color.Black
    Me.BtnUndo.Image = My.Resources.Resources.undo_32x32
    Me.BtnUndo.Name = "BtnUndo"
    Me.BtnUndo.UseVisualStyleBackColor = False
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
    'BtnExit
    '
    resources.ApplyResources(Me.BtnExit, "BtnExit")
    Me.BtnExit.BackColor = System.Drawing.Color.Transparent
    Me.BtnExit.ForeColor = System.Drawing.Color.Black
    Me.BtnExit.Image = My.Resources.Resources.Exit_32x32
    Me.BtnExit.Name = "BtnExit"
    Me.BtnExit.UseVisualStyleBackColor = False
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
    'TabControl1
    '
    Me.TabControl1.Controls.Add(Me.TabPage1)
    Me.TabControl1.Controls.Add(Me.TabPage2)
    Me.TabControl1.Controls.Add(Me.TabPage4)
    Me.TabControl1.Controls.Add(Me.TabPage3)
    resources.ApplyResources(Me.TabControl1, "TabControl1")
    Me.TabControl1.ImageList = Me.ImageList2
    Me.TabControl1.Name = "TabControl1"
    Me.TabControl1.SelectedIndex = 0
    '
    'TabPage1
    '
    Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
    Me.TabPage1.Controls.Add(Me.RBExp)
    Me.TabPage1.Controls.Add(Me.RBServices)
    Me.TabPage1.Controls.Add(Me.RBGoods)
    Me.TabPage1.Controls.Add(Me.DataGridViewSales)
    resources.ApplyResources(Me.TabPage1, "TabPage1")
    Me.TabPage1.Name = "TabPage1"
    '
    'RBExp
    '
    Me.RBExp.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
    Me.RBExp.ForeColor = System.Drawing.Color.White
    resources.ApplyResources(Me.RBExp, "RBExp")
    Me.RBExp.Name = "RBExp"
    Me.RBExp.UseVisualStyleBackColor = False
    '
    'RBServices
    '
    Me.RBServices.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
    Me.RBServices.ForeColor = System.Drawing.Color.White
    resources.ApplyResources(Me.RBServices, "RBServices")
    Me.RBServices.Name = "RBServices"
    Me.RBServices.UseVisualStyleBackColor = False
    '
    'RBGoods
    '
    Me.RBGoods.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
    Me.RBGoods.Checked = True
    Me.RBGoods.ForeColor = System.Drawing.Color.White
    resources.ApplyResources(Me.RBGoods, "RBGoods")
    Me.RBGoods.Name = "RBGoods"
    Me.RBGoods.TabStop = True
    Me.RBGoods.UseVisualStyleBackColor = False
    '
    'DataGridViewSales
    '
    Me.DataGridViewSales.AllowUserToAddRows = False
    Me.DataGridViewSales.AllowUserToDeleteRows = False
    Me.DataGridViewSales.AllowUserToResizeColumns = False
    Me.DataGridViewSales.AllowUserToResizeRows = False
    DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
    Me.DataGridViewSales.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
    Me.DataGridViewSales.BackgroundColor = System.Drawing.Color.WhiteSmoke
    Me.DataGridViewSales.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.DataGridViewSales.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
    DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
    DataGridViewCellStyle6.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
    DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
    DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.DataGridViewSales.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
    resources.ApplyResources(Me.DataGridViewSales, "DataGridViewSales")
    Me.DataGridViewSales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
    Me.DataGridViewSales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MACID, Me.AccountID, Me.AddAcc, Me.CmbAccountName, Me.AccountValue, Me.NameValue, Me.NameValueEng})
    Me.DataGridViewSales.Cursor = System.Windows.Forms.Cursors.Hand
    DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle7.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
    DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.DataGridViewSales.DefaultCellStyle = DataGridViewCellStyle7
    Me.DataGridViewSales.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
    Me.DataGridViewSales.EnableHeadersVisualStyles = False
    Me.DataGridViewSales.GridColor = System.Drawing.Color.Gray
    Me.DataGridViewSales.MultiSelect = False
    Me.DataGridViewSales.Name = "DataGridViewSales"
    Me.DataGridViewSales.ReadOnly = True
    Me.DataGridViewSales.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
    DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
    DataGridViewCellStyle8.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
    DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
    DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.DataGridViewSales.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
    DataGridViewCellStyle9.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
    Me.DataGridViewSales.RowsDefaultCellStyle = DataGridViewCellStyle9
    Me.DataGridViewSales.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
    Me.DataGridViewSales.RowTemplate.Height = 29
    Me.DataGridViewSales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    '
    'MACID
    '
    Me.MACID.DataPropertyName = "MACID"
    resources.ApplyResources(Me.MACID, "MACID")
    Me.MACID.Name = "MACID"
    Me.MACID.ReadOnly = True
    '
    'AccountID
    '
    Me.AccountID.DataPropertyName = "AccountID"
    DataGridViewCellStyle16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.AccountID.DefaultCellStyle = DataGridViewCellStyle16
    resources.ApplyResources(Me.AccountID, "AccountID")
    Me.AccountID.Name = "AccountID"
    Me.AccountID.ReadOnly = True
    Me.AccountID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.AccountID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'AddAcc
    '
    Me.AddAcc.DataPropertyName = "AddAcc"
    resources.ApplyResources(Me.AddAcc, "AddAcc")
    Me.AddAcc.Image = My.Resources.Resources.props
    Me.AddAcc.Name = "AddAcc"
    Me.AddAcc.ReadOnly = True
    Me.AddAcc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    '
    'CmbAccountName
    '
    Me.CmbAccountName.DataPropertyName = "CmbAccountName"
    DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Navy
    Me.CmbAccountName.DefaultCellStyle = DataGridViewCellStyle17
    Me.CmbAccountName.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
    resources.ApplyResources(Me.CmbAccountName, "CmbAccountName")
    Me.CmbAccountName.Name = "CmbAccountName"
    Me.CmbAccountName.ReadOnly = True
    Me.CmbAccountName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    '
    'AccountValue
    '
    Me.AccountValue.DataPropertyName = "AccountValue"
    resources.ApplyResources(Me.AccountValue, "AccountValue")
    Me.AccountValue.Name = "AccountValue"
    Me.AccountValue.ReadOnly = True
    '
    'NameValue
    '
    Me.NameValue.DataPropertyName = "NameValue"
    resources.ApplyResources(Me.NameValue, "NameValue")
    Me.NameValue.Name = "NameValue"
    Me.NameValue.ReadOnly = True
    Me.NameValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'NameValueEng
    '
    Me.NameValueEng.DataPropertyName = "NameValueEng"
    resources.ApplyResources(Me.NameValueEng, "NameValueEng")
    Me.NameValueEng.Name = "NameValueEng"
    Me.NameValueEng.ReadOnly = True
    Me.NameValueEng.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'TabPage2
    '
    Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
    Me.TabPage2.Controls.Add(Me.DataGridViewHr)
    resources.ApplyResources(Me.TabPage2, "TabPage2")
    Me.TabPage2.Name = "TabPage2"
    '
    'DataGridViewHr
    '
    Me.DataGridViewHr.AllowUserToAddRows = False
    Me.DataGridViewHr.AllowUserToDeleteRows = False
    Me.DataGridViewHr.AllowUserToResizeColumns = False
    Me.DataGridViewHr.AllowUserToResizeRows = False
    DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
    Me.DataGridViewHr.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle18
    Me.DataGridViewHr.BackgroundColor = System.Drawing.Color.WhiteSmoke
    Me.DataGridViewHr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.DataGridViewHr.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
    DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
    DataGridViewCellStyle19.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
    DataGridViewCellStyle19.ForeColor = System.Drawing.Color.White
    DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.DataGridViewHr.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
    resources.ApplyResources(Me.DataGridViewHr, "DataGridViewHr")
    Me.DataGridViewHr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
    Me.DataGridViewHr.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MACIDH, Me.AccountIDH, Me.AddAccH, Me.CmbAccountNameH, Me.AccountValueH, Me.NameValueH, Me.NameValueEngH})
    Me.DataGridViewHr.Cursor = System.Windows.Forms.Cursors.Hand
    DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle20.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
    DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.DataGridViewHr.DefaultCellStyle = DataGridViewCellStyle20
    Me.DataGridViewHr.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
    Me.DataGridViewHr.EnableHeadersVisualStyles = False
    Me.DataGridViewHr.GridColor = System.Drawing.Color.Gray
    Me.DataGridViewHr.MultiSelect = False
    Me.DataGridViewHr.Name = "DataGridViewHr"
    Me.DataGridViewHr.ReadOnly = True
    Me.DataGridViewHr.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
    DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
    DataGridViewCellStyle21.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
    DataGridViewCellStyle21.ForeColor = System.Drawing.Color.White
    DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.DataGridViewHr.RowHeadersDefaultCellStyle = DataGridViewCellStyle21
    DataGridViewCellStyle22.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
    Me.DataGridViewHr.RowsDefaultCellStyle = DataGridViewCellStyle22
    Me.DataGridViewHr.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
    Me.DataGridViewHr.RowTemplate.Height = 29
    Me.DataGridViewHr.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    '
    'MACIDH
    '
    Me.MACIDH.DataPropertyName = "MACIDH"
    resources.ApplyResources(Me.MACIDH, "MACIDH")
    Me.MACIDH.Name = "MACIDH"
    Me.MACIDH.ReadOnly = True
    '
    'AccountIDH
    '
    Me.AccountIDH.DataPropertyName = "AccountIDH"
    DataGridViewCellStyle23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.AccountIDH.DefaultCellStyle = DataGridViewCellStyle23
    resources.ApplyResources(Me.AccountIDH, "AccountIDH")
    Me.AccountIDH.Name = "AccountIDH"
    Me.AccountIDH.ReadOnly = True
    Me.AccountIDH.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.AccountIDH.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'AddAccH
    '
    Me.AddAccH.DataPropertyName = "AddAccH"
    resources.ApplyResources(Me.AddAccH, "AddAccH")
    Me.AddAccH.Image = My.Resources.Resources.props
    Me.AddAccH.Name = "AddAccH"
    Me.AddAccH.ReadOnly = True
    Me.AddAccH.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    '
    'CmbAccountNameH
    '
    Me.CmbAccountNameH.DataPropertyName = "CmbAccountNameH"
    DataGridViewCellStyle24.ForeColor = System.Drawing.Color.Navy
    Me.CmbAccountNameH.DefaultCellStyle = DataGridViewCellStyle24
    Me.CmbAccountNameH.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
    resources.ApplyResources(Me.CmbAccountNameH, "CmbAccountNameH")
    Me.CmbAccountNameH.Name = "CmbAccountNameH"
    Me.CmbAccountNameH.ReadOnly = True
    Me.CmbAccountNameH.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    '
    'AccountValueH
    '
    Me.AccountValueH.DataPropertyName = "AccountValueH"
    resources.ApplyResources(Me.AccountValueH, "AccountValueH")
    Me.AccountValueH.Name = "AccountValueH"
    Me.AccountValueH.ReadOnly = True
    '
    'NameValueH
    '
    Me.NameValueH.DataPropertyName = "NameValueH"
    resources.ApplyResources(Me.NameValueH, "NameValueH")
    Me.NameValueH.Name = "NameValueH"
    Me.NameValueH.ReadOnly = True
    Me.NameValueH.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'NameValueEngH
    '
    Me.NameValueEngH.DataPropertyName = "NameValueEngH"
    resources.ApplyResources(Me.NameValueEngH, "NameValueEngH")
    Me.NameValueEngH.Name = "NameValueEngH"
    Me.NameValueEngH.ReadOnly = True
    Me.NameValueEngH.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'TabPage4
    '
    Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
    Me.TabPage4.Controls.Add(Me.DataGridViewIn)
    resources.ApplyResources(Me.TabPage4, "TabPage4")
    Me.TabPage4.Name = "TabPage4"
    '
    'DataGridViewIn
    '
    Me.DataGridViewIn.AllowUserToAddRows = False
    Me.DataGridViewIn.AllowUserToDeleteRows = False
    Me.DataGridViewIn.AllowUserToResizeColumns = False
    Me.DataGridViewIn.AllowUserToResizeRows = False
    DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
    Me.DataGridViewIn.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle25
    Me.DataGridViewIn.BackgroundColor = System.Drawing.Color.WhiteSmoke
    Me.DataGridViewIn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.DataGridViewIn.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
    DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
    DataGridViewCellStyle26.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
    DataGridViewCellStyle26.ForeColor = System.Drawing.Color.White
    DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.DataGridViewIn.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
    resources.ApplyResources(Me.DataGridViewIn, "DataGridViewIn")
    Me.DataGridViewIn.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
    Me.DataGridViewIn.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MACIDI, Me.AccountIDI, Me.AddAccI, Me.CmbAccountNameI, Me.AccountValueI, Me.NameValueI, Me.NameValueEngI})
    Me.DataGridViewIn.Cursor = System.Windows.Forms.Cursors.Hand
    DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle15.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
    DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.DataGridViewIn.DefaultCellStyle = DataGridViewCellStyle15
    Me.DataGridViewIn.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
    Me.DataGridViewIn.EnableHeadersVisualStyles = False
    Me.DataGridViewIn.GridColor = System.Drawing.Color.Gray
    Me.DataGridViewIn.MultiSelect = False
    Me.DataGridViewIn.Name = "DataGridViewIn"
    Me.DataGridViewIn.ReadOnly = True
    Me.DataGridViewIn.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
    DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle27.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
    DataGridViewCellStyle27.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
    DataGridViewCellStyle27.ForeColor = System.Drawing.Color.White
    DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.DataGridViewIn.RowHeadersDefaultCellStyle = DataGridViewCellStyle27
    DataGridViewCellStyle12.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
    Me.DataGridViewIn.RowsDefaultCellStyle = DataGridViewCellStyle12
    Me.DataGridViewIn.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold)
    Me.DataGridViewIn.RowTemplate.Height = 29
    Me.DataGridViewIn.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    '
    'MACIDI
    '
    Me.MACIDI.DataPropertyName = "MACIDI"
    resources.ApplyResources(Me.MACIDI, "MACIDI")
    Me.MACIDI.Name = "MACIDI"
    Me.MACIDI.ReadOnly = True
    '
    'AccountIDI
    '
    Me.AccountIDI.DataPropertyName = "AccountIDI"
    DataGridViewCellStyle13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.AccountIDI.DefaultCellStyle = DataGridViewCellStyle13
    resources.ApplyResources(Me.AccountIDI, "AccountIDI")
    Me.AccountIDI.Name = "AccountIDI"
    Me.AccountIDI.ReadOnly = True
    Me.AccountIDI.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.AccountIDI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'AddAccI
    '
    Me.AddAccI.DataPropertyName = "AddAccI"
    resources.ApplyResources(Me.AddAccI, "AddAccI")
    Me.AddAccI.Image = My.Resources.Resources.props
    Me.AddAccI.Name = "AddAccI"
    Me.AddAccI.ReadOnly = True
    Me.AddAccI.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    '
    'CmbAccountNameI
    '
    Me.CmbAccountNameI.DataPropertyName = "CmbAccountNameI"
    DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Navy
    Me.CmbAccountNameI.DefaultCellStyle = DataGridViewCellStyle14
    Me.CmbAccountNameI.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
    resources.ApplyResources(Me.CmbAccountNameI, "CmbAccountNameI")
    Me.CmbAccountNameI.Name = "CmbAccountNameI"
    Me.CmbAccountNameI.ReadOnly = True
    Me.CmbAccountNameI.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    '
    'AccountValueI
    '
    Me.AccountValueI.DataPropertyName = "AccountValueI"
    resources.ApplyResources(Me.AccountValueI, "AccountValueI")
    Me.AccountValueI.Name = "AccountValueI"
    Me.AccountValueI.ReadOnly = True
    '
    'NameValueI
    '
    Me.NameValueI.DataPropertyName = "NameValueI"
    resources.ApplyResources(Me.NameValueI, "NameValueI")
    Me.NameValueI.Name = "NameValueI"
    Me.NameValueI.ReadOnly = True
    Me.NameValueI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'NameValueEngI
    '
    Me.NameValueEngI.DataPropertyName = "NameValueEngI"
    resources.ApplyResources(Me.NameValueEngI, "NameValueEngI")
    Me.NameValueEngI.Name = "NameValueEngI"
    Me.NameValueEngI.ReadOnly = True
    Me.NameValueEngI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'TabPage3
    '
    Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
    Me.TabPage3.Controls.Add(Me.DataGridViewExp)
    resources.ApplyResources(Me.TabPage3, "TabPage3")
    Me.TabPage3.Name = "TabPage3"
    '
    'ImageList2
    '
    Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
    Me.ImageList2.Images.SetKeyName(0, "Glyphish-Glyphish-123-id-card.ico")
    Me.ImageList2.Images.SetKeyName(1, "Glyphish-Glyphish-192-credit-card.ico")
    Me.ImageList2.Images.SetKeyName(2, "Glyphish-Glyphish-104-index-cards.ico")
    Me.ImageList2.Images.SetKeyName(3, "Glyphish-Glyphish-195-barcode.ico")
    '
    'FrmMainAccount
    '
    resources.ApplyResources(Me, "$this")
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.Controls.Add(Me.TabControl1)
    Me.Controls.Add(Me.BtnUndo)
    Me.Controls.Add(Me.BtnEdit)
    Me.Controls.Add(Me.BtnExit)
    Me.Controls.Add(Me.BtnSave)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
    Me.MaximizeBox = False
    Me.Name = "FrmMainAccount"
    CType(Me.DataGridViewExp, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabControl1.ResumeLayout(False)
    Me.TabPage1.ResumeLayout(False)
    CType(Me.DataGridViewSales, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPage2.ResumeLayout(False)
    CType(Me.DataGridViewHr, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPage4.ResumeLayout(False)
    CType(Me.DataGridViewIn, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabPage3.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

  Friend WithEvents BtnExit As Button
  Friend WithEvents BtnSave As Button
  Friend WithEvents DataGridViewImageColumn1 As DataGridViewImageColumn
    Friend WithEvents BtnEdit As Button
    Friend WithEvents BtnUndo As Button
    Friend WithEvents DataGridViewExp As DataGridView
    Friend WithEvents DataGridViewImageColumn2 As DataGridViewImageColumn
    Friend WithEvents DataGridViewImageColumn3 As DataGridViewImageColumn
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
  Private WithEvents TabControl1 As TabControl
  Friend WithEvents DataGridViewSales As DataGridView
  Friend WithEvents DataGridViewHr As DataGridView
  Friend WithEvents DataGridViewIn As DataGridView
    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents AccountID1 As DataGridViewTextBoxColumn
    Friend WithEvents BtnAcc As DataGridViewImageColumn
    Friend WithEvents CmbAccountName1 As DataGridViewComboBoxColumn
    Friend WithEvents AddAcc1 As DataGridViewImageColumn
    Friend WithEvents MACID As DataGridViewTextBoxColumn
    Friend WithEvents AccountID As DataGridViewTextBoxColumn
    Friend WithEvents AddAcc As DataGridViewImageColumn
    Friend WithEvents CmbAccountName As DataGridViewComboBoxColumn
    Friend WithEvents AccountValue As DataGridViewTextBoxColumn
    Friend WithEvents NameValue As DataGridViewTextBoxColumn
    Friend WithEvents NameValueEng As DataGridViewTextBoxColumn
    Friend WithEvents RBExp As RadioButton
    Friend WithEvents RBServices As RadioButton
    Friend WithEvents RBGoods As RadioButton
    Friend WithEvents MACIDH As DataGridViewTextBoxColumn
    Friend WithEvents AccountIDH As DataGridViewTextBoxColumn
    Friend WithEvents AddAccH As DataGridViewImageColumn
    Friend WithEvents CmbAccountNameH As DataGridViewComboBoxColumn
    Friend WithEvents AccountValueH As DataGridViewTextBoxColumn
    Friend WithEvents NameValueH As DataGridViewTextBoxColumn
    Friend WithEvents NameValueEngH As DataGridViewTextBoxColumn
    Friend WithEvents MACIDI As DataGridViewTextBoxColumn
    Friend WithEvents AccountIDI As DataGridViewTextBoxColumn
    Friend WithEvents AddAccI As DataGridViewImageColumn
    Friend WithEvents CmbAccountNameI As DataGridViewComboBoxColumn
    Friend WithEvents AccountValueI As DataGridViewTextBoxColumn
    Friend WithEvents NameValueI As DataGridViewTextBoxColumn
    Friend WithEvents NameValueEngI As DataGridViewTextBoxColumn
End Class
