<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmReportOfStatmentAccountYears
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmReportOfStatmentAccountYears))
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DGVINVOICE = New System.Windows.Forms.DataGridView()
        Me.MoveID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MoveCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AccTo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Details = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TypeNameGaid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateGr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DocNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateGrD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GaneralType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DebitLocal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CreditLocal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BalN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BranchName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BraID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AccID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AccName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DBN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmbOrder = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbAccountName = New Classes.UserControl3()
        Me.DTFrom = New Classes.NullableDateTimePicker1()
        Me.DTTo = New Classes.NullableDateTimePicker1()
        Me.CKBFileName = New System.Windows.Forms.CheckedListBox()
        Me.TxtNote = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LabelCostCenter = New System.Windows.Forms.Label()
        Me.CmbCostCenter = New System.Windows.Forms.ComboBox()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.CmbBranch = New Classes.UserBranches()
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.LightGray
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.LightGray
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Name = "Label3"
        '
        'DGVINVOICE
        '
        resources.ApplyResources(Me.DGVINVOICE, "DGVINVOICE")
        Me.DGVINVOICE.AllowUserToAddRows = False
        Me.DGVINVOICE.AllowUserToDeleteRows = False
        Me.DGVINVOICE.AllowUserToResizeRows = False
        Me.DGVINVOICE.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGVINVOICE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVINVOICE.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVINVOICE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVINVOICE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MoveID, Me.Sr, Me.MoveCode, Me.AccTo, Me.Details, Me.TypeNameGaid, Me.DateGr, Me.DocNo, Me.DateGrD, Me.GaneralType, Me.DebitLocal, Me.CreditLocal, Me.Bal, Me.BalN, Me.BranchName, Me.BraID, Me.AccID, Me.AccName, Me.DBN})
        Me.DGVINVOICE.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVINVOICE.DefaultCellStyle = DataGridViewCellStyle4
        Me.DGVINVOICE.EnableHeadersVisualStyles = False
        Me.DGVINVOICE.GridColor = System.Drawing.Color.Gray
        Me.DGVINVOICE.Name = "DGVINVOICE"
        Me.DGVINVOICE.ReadOnly = True
        Me.DGVINVOICE.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGVINVOICE.RowHeadersVisible = False
        Me.DGVINVOICE.RowTemplate.Height = 28
        Me.DGVINVOICE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'MoveID
        '
        Me.MoveID.DataPropertyName = "MoveID"
        resources.ApplyResources(Me.MoveID, "MoveID")
        Me.MoveID.Name = "MoveID"
        Me.MoveID.ReadOnly = True
        Me.MoveID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Sr
        '
        Me.Sr.DataPropertyName = "Sr"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        Me.Sr.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.Sr, "Sr")
        Me.Sr.Name = "Sr"
        Me.Sr.ReadOnly = True
        Me.Sr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'MoveCode
        '
        Me.MoveCode.DataPropertyName = "MoveCode"
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MoveCode.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.MoveCode, "MoveCode")
        Me.MoveCode.Name = "MoveCode"
        Me.MoveCode.ReadOnly = True
        Me.MoveCode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AccTo
        '
        Me.AccTo.DataPropertyName = "AccTo"
        resources.ApplyResources(Me.AccTo, "AccTo")
        Me.AccTo.Name = "AccTo"
        Me.AccTo.ReadOnly = True
        Me.AccTo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Details
        '
        Me.Details.DataPropertyName = "Details"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Details.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.Details, "Details")
        Me.Details.Name = "Details"
        Me.Details.ReadOnly = True
        Me.Details.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TypeNameGaid
        '
        Me.TypeNameGaid.DataPropertyName = "TypeNameGaid"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TypeNameGaid.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.TypeNameGaid, "TypeNameGaid")
        Me.TypeNameGaid.Name = "TypeNameGaid"
        Me.TypeNameGaid.ReadOnly = True
        Me.TypeNameGaid.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DateGr
        '
        Me.DateGr.DataPropertyName = "DateGr"
        DataGridViewCellStyle10.Format = "d"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.DateGr.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.DateGr, "DateGr")
        Me.DateGr.Name = "DateGr"
        Me.DateGr.ReadOnly = True
        Me.DateGr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DocNo
        '
        Me.DocNo.DataPropertyName = "DocNo"
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DocNo.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.DocNo, "DocNo")
        Me.DocNo.Name = "DocNo"
        Me.DocNo.ReadOnly = True
        Me.DocNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DateGrD
        '
        Me.DateGrD.DataPropertyName = "DateGrD"
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.Format = "d"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.DateGrD.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.DateGrD, "DateGrD")
        Me.DateGrD.Name = "DateGrD"
        Me.DateGrD.ReadOnly = True
        Me.DateGrD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'GaneralType
        '
        Me.GaneralType.DataPropertyName = "GaneralType"
        resources.ApplyResources(Me.GaneralType, "GaneralType")
        Me.GaneralType.Name = "GaneralType"
        Me.GaneralType.ReadOnly = True
        '
        'DebitLocal
        '
        Me.DebitLocal.DataPropertyName = "DebitLocal"
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.DebitLocal.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.DebitLocal, "DebitLocal")
        Me.DebitLocal.Name = "DebitLocal"
        Me.DebitLocal.ReadOnly = True
        Me.DebitLocal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CreditLocal
        '
        Me.CreditLocal.DataPropertyName = "CreditLocal"
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.CreditLocal.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.CreditLocal, "CreditLocal")
        Me.CreditLocal.Name = "CreditLocal"
        Me.CreditLocal.ReadOnly = True
        Me.CreditLocal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Bal
        '
        Me.Bal.DataPropertyName = "Bal"
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.Bal.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.Bal, "Bal")
        Me.Bal.Name = "Bal"
        Me.Bal.ReadOnly = True
        Me.Bal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'BalN
        '
        Me.BalN.DataPropertyName = "BalN"
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.BalN.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.BalN, "BalN")
        Me.BalN.Name = "BalN"
        Me.BalN.ReadOnly = True
        Me.BalN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'BranchName
        '
        Me.BranchName.DataPropertyName = "BranchName"
        resources.ApplyResources(Me.BranchName, "BranchName")
        Me.BranchName.Name = "BranchName"
        Me.BranchName.ReadOnly = True
        '
        'BraID
        '
        Me.BraID.DataPropertyName = "BraID"
        resources.ApplyResources(Me.BraID, "BraID")
        Me.BraID.Name = "BraID"
        Me.BraID.ReadOnly = True
        '
        'AccID
        '
        Me.AccID.DataPropertyName = "AccID"
        resources.ApplyResources(Me.AccID, "AccID")
        Me.AccID.Name = "AccID"
        Me.AccID.ReadOnly = True
        '
        'AccName
        '
        Me.AccName.DataPropertyName = "AccName"
        resources.ApplyResources(Me.AccName, "AccName")
        Me.AccName.Name = "AccName"
        Me.AccName.ReadOnly = True
        '
        'DBN
        '
        Me.DBN.DataPropertyName = "DBN"
        resources.ApplyResources(Me.DBN, "DBN")
        Me.DBN.Name = "DBN"
        Me.DBN.ReadOnly = True
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.LightGray
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Name = "Label5"
        '
        'CmbOrder
        '
        resources.ApplyResources(Me.CmbOrder, "CmbOrder")
        Me.CmbOrder.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbOrder.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbOrder.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOrder.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbOrder.FormattingEnabled = True
        Me.CmbOrder.Items.AddRange(New Object() {resources.GetString("CmbOrder.Items"), resources.GetString("CmbOrder.Items1"), resources.GetString("CmbOrder.Items2"), resources.GetString("CmbOrder.Items3")})
        Me.CmbOrder.Name = "CmbOrder"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.LightGray
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Name = "Label4"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.LightGray
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Name = "Label1"
        '
        'CmbAccountName
        '
        resources.ApplyResources(Me.CmbAccountName, "CmbAccountName")
        Me.CmbAccountName.Name = "CmbAccountName"
        '
        'DTFrom
        '
        resources.ApplyResources(Me.DTFrom, "DTFrom")
        Me.DTFrom.BackColor = System.Drawing.Color.Transparent
        Me.DTFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DTFrom.Name = "DTFrom"
        Me.DTFrom.Value = Nothing
        '
        'DTTo
        '
        resources.ApplyResources(Me.DTTo, "DTTo")
        Me.DTTo.BackColor = System.Drawing.Color.Transparent
        Me.DTTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DTTo.Name = "DTTo"
        Me.DTTo.Value = Nothing
        '
        'CKBFileName
        '
        resources.ApplyResources(Me.CKBFileName, "CKBFileName")
        Me.CKBFileName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CKBFileName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CKBFileName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CKBFileName.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CKBFileName.FormattingEnabled = True
        Me.CKBFileName.Name = "CKBFileName"
        Me.CKBFileName.ThreeDCheckBoxes = True
        '
        'TxtNote
        '
        resources.ApplyResources(Me.TxtNote, "TxtNote")
        Me.TxtNote.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNote.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.TxtNote.Name = "TxtNote"
        Me.TxtNote.ReadOnly = True
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.LightGray
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Name = "Label7"
        '
        'LabelCostCenter
        '
        resources.ApplyResources(Me.LabelCostCenter, "LabelCostCenter")
        Me.LabelCostCenter.BackColor = System.Drawing.Color.LightGray
        Me.LabelCostCenter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelCostCenter.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LabelCostCenter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCostCenter.Name = "LabelCostCenter"
        '
        'CmbCostCenter
        '
        resources.ApplyResources(Me.CmbCostCenter, "CmbCostCenter")
        Me.CmbCostCenter.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbCostCenter.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCostCenter.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbCostCenter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCostCenter.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbCostCenter.FormattingEnabled = True
        Me.CmbCostCenter.Name = "CmbCostCenter"
        '
        'BtnShow
        '
        resources.ApplyResources(Me.BtnShow, "BtnShow")
        Me.BtnShow.BackColor = System.Drawing.Color.Transparent
        Me.BtnShow.ForeColor = System.Drawing.Color.Black
        Me.BtnShow.Image = My.Resources.Resources.lens_32x32
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.UseVisualStyleBackColor = False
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
        'CmbBranch
        '
        resources.ApplyResources(Me.CmbBranch, "CmbBranch")
        Me.CmbBranch.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CmbBranch.Name = "CmbBranch"
        '
        'FrmReportOfStatmentAccountYears
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.CmbBranch)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CmbAccountName)
        Me.Controls.Add(Me.LabelCostCenter)
        Me.Controls.Add(Me.CmbCostCenter)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtNote)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.CKBFileName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DTFrom)
        Me.Controls.Add(Me.DTTo)
        Me.Controls.Add(Me.CmbOrder)
        Me.Controls.Add(Me.BtnShow)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DGVINVOICE)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "FrmReportOfStatmentAccountYears"
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DGVINVOICE As System.Windows.Forms.DataGridView
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CmbOrder As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DTTo As Classes.NullableDateTimePicker1
    Friend WithEvents DTFrom As Classes.NullableDateTimePicker1
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbAccountName As Classes.UserControl3
    Friend WithEvents CKBFileName As System.Windows.Forms.CheckedListBox
    Friend WithEvents TxtNote As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LabelCostCenter As System.Windows.Forms.Label
    Friend WithEvents CmbCostCenter As System.Windows.Forms.ComboBox
    Friend WithEvents CmbBranch As Classes.UserBranches
    Friend WithEvents MoveID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MoveCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AccTo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Details As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TypeNameGaid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateGr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DocNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateGrD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GaneralType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DebitLocal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreditLocal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BalN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BranchName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BraID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AccID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AccName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DBN As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
