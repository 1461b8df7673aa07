<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBarCode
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmBarCode))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGVINVOICE = New System.Windows.Forms.DataGridView()
        Me.Sr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemIDB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Groups = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PriceSales = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PriceSalesTax = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BatchNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Barcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitBarcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxtNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmbUnit = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TxtOtherData = New System.Windows.Forms.TextBox()
        Me.TxtBelow = New System.Windows.Forms.TextBox()
        Me.CkShowItemNo = New System.Windows.Forms.CheckBox()
        Me.ChOther = New System.Windows.Forms.CheckBox()
        Me.ChItemName = New System.Windows.Forms.CheckBox()
        Me.ChPrice = New System.Windows.Forms.CheckBox()
        Me.ChkTextInBarcode = New System.Windows.Forms.CheckBox()
        Me.ChCurr = New System.Windows.Forms.CheckBox()
        Me.ChExpireDate = New System.Windows.Forms.CheckBox()
        Me.ChWeight = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtHeightG = New System.Windows.Forms.TextBox()
        Me.txtWidthG = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PMain = New System.Windows.Forms.Panel()
        Me.LblOtherDate = New System.Windows.Forms.Label()
        Me.LblExpired = New System.Windows.Forms.Label()
        Me.LblWeight = New System.Windows.Forms.Label()
        Me.lblCategoryID = New System.Windows.Forms.Label()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.lblBarcodeName = New System.Windows.Forms.Label()
        Me.lblBarcodeNote = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.label6 = New System.Windows.Forms.Label()
        Me.label7 = New System.Windows.Forms.Label()
        Me.txtHeight = New System.Windows.Forms.TextBox()
        Me.txtWidth = New System.Windows.Forms.TextBox()
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtItemNo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cbBarcodeAlign = New System.Windows.Forms.ComboBox()
        Me.lblEncodingTime = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cbEncodeType = New System.Windows.Forms.ComboBox()
        Me.txtEncoded = New System.Windows.Forms.TextBox()
        Me.cbRotateFlip = New System.Windows.Forms.ComboBox()
        Me.BtnStandBarcode = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnPrintMul = New System.Windows.Forms.Button()
        Me.barcodeNew = New System.Windows.Forms.PictureBox()
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.PMain.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.groupBox1.SuspendLayout()
        CType(Me.barcodeNew, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGVINVOICE
        '
        Me.DGVINVOICE.AllowUserToAddRows = False
        Me.DGVINVOICE.AllowUserToDeleteRows = False
        Me.DGVINVOICE.AllowUserToResizeColumns = False
        Me.DGVINVOICE.AllowUserToResizeRows = False
        Me.DGVINVOICE.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGVINVOICE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVINVOICE.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.DGVINVOICE, "DGVINVOICE")
        Me.DGVINVOICE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVINVOICE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sr, Me.UnitID, Me.ItemIDB, Me.ItemName, Me.Unit, Me.Groups, Me.PriceSales, Me.PriceSalesTax, Me.BatchNo, Me.Qty, Me.Barcode, Me.UnitBarcode})
        Me.DGVINVOICE.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Times New Roman", 11.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVINVOICE.DefaultCellStyle = DataGridViewCellStyle3
        Me.DGVINVOICE.EnableHeadersVisualStyles = False
        Me.DGVINVOICE.GridColor = System.Drawing.Color.Gray
        Me.DGVINVOICE.Name = "DGVINVOICE"
        Me.DGVINVOICE.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICE.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVINVOICE.RowHeadersVisible = False
        Me.DGVINVOICE.RowTemplate.Height = 28
        Me.DGVINVOICE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Sr
        '
        Me.Sr.DataPropertyName = "Sr"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        Me.Sr.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.Sr, "Sr")
        Me.Sr.Name = "Sr"
        Me.Sr.ReadOnly = True
        Me.Sr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'UnitID
        '
        Me.UnitID.DataPropertyName = "UnitID"
        resources.ApplyResources(Me.UnitID, "UnitID")
        Me.UnitID.Name = "UnitID"
        '
        'ItemIDB
        '
        Me.ItemIDB.DataPropertyName = "ItemIDB"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ItemIDB.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.ItemIDB, "ItemIDB")
        Me.ItemIDB.Name = "ItemIDB"
        Me.ItemIDB.ReadOnly = True
        Me.ItemIDB.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemName
        '
        Me.ItemName.DataPropertyName = "ItemName"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ItemName.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.ItemName, "ItemName")
        Me.ItemName.Name = "ItemName"
        Me.ItemName.ReadOnly = True
        Me.ItemName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Unit
        '
        Me.Unit.DataPropertyName = "Unit"
        resources.ApplyResources(Me.Unit, "Unit")
        Me.Unit.Name = "Unit"
        Me.Unit.ReadOnly = True
        Me.Unit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Groups
        '
        Me.Groups.DataPropertyName = "Groups"
        resources.ApplyResources(Me.Groups, "Groups")
        Me.Groups.Name = "Groups"
        Me.Groups.ReadOnly = True
        Me.Groups.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PriceSales
        '
        Me.PriceSales.DataPropertyName = "PriceSales"
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.PriceSales.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.PriceSales, "PriceSales")
        Me.PriceSales.Name = "PriceSales"
        Me.PriceSales.ReadOnly = True
        Me.PriceSales.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PriceSalesTax
        '
        Me.PriceSalesTax.DataPropertyName = "PriceSalesTax"
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.PriceSalesTax.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.PriceSalesTax, "PriceSalesTax")
        Me.PriceSalesTax.Name = "PriceSalesTax"
        Me.PriceSalesTax.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'BatchNo
        '
        Me.BatchNo.DataPropertyName = "BatchNo"
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Green
        Me.BatchNo.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.BatchNo, "BatchNo")
        Me.BatchNo.Name = "BatchNo"
        Me.BatchNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Qty
        '
        Me.Qty.DataPropertyName = "Qty"
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle11.Format = "N0"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.Qty.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.Qty, "Qty")
        Me.Qty.Name = "Qty"
        Me.Qty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Barcode
        '
        Me.Barcode.DataPropertyName = "Barcode"
        resources.ApplyResources(Me.Barcode, "Barcode")
        Me.Barcode.Name = "Barcode"
        '
        'UnitBarcode
        '
        Me.UnitBarcode.DataPropertyName = "UnitBarcode"
        resources.ApplyResources(Me.UnitBarcode, "UnitBarcode")
        Me.UnitBarcode.Name = "UnitBarcode"
        '
        'TxtNo
        '
        Me.TxtNo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtNo, "TxtNo")
        Me.TxtNo.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.TxtNo.Name = "TxtNo"
        Me.TxtNo.ReadOnly = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightGray
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Name = "Label1"
        Me.Label1.Tag = ""
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.LightGray
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Name = "Label5"
        Me.Label5.Tag = ""
        '
        'CmbUnit
        '
        Me.CmbUnit.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbUnit.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbUnit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CmbUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbUnit, "CmbUnit")
        Me.CmbUnit.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.CmbUnit.FormattingEnabled = True
        Me.CmbUnit.Name = "CmbUnit"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TxtOtherData)
        Me.GroupBox3.Controls.Add(Me.TxtBelow)
        Me.GroupBox3.Controls.Add(Me.CkShowItemNo)
        Me.GroupBox3.Controls.Add(Me.ChOther)
        Me.GroupBox3.Controls.Add(Me.ChItemName)
        Me.GroupBox3.Controls.Add(Me.ChPrice)
        Me.GroupBox3.Controls.Add(Me.ChkTextInBarcode)
        Me.GroupBox3.Controls.Add(Me.ChCurr)
        Me.GroupBox3.Controls.Add(Me.ChExpireDate)
        Me.GroupBox3.Controls.Add(Me.ChWeight)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'TxtOtherData
        '
        Me.TxtOtherData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtOtherData, "TxtOtherData")
        Me.TxtOtherData.Name = "TxtOtherData"
        '
        'TxtBelow
        '
        Me.TxtBelow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBelow, "TxtBelow")
        Me.TxtBelow.Name = "TxtBelow"
        '
        'CkShowItemNo
        '
        resources.ApplyResources(Me.CkShowItemNo, "CkShowItemNo")
        Me.CkShowItemNo.Checked = True
        Me.CkShowItemNo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CkShowItemNo.ForeColor = System.Drawing.Color.Navy
        Me.CkShowItemNo.Name = "CkShowItemNo"
        Me.CkShowItemNo.UseVisualStyleBackColor = True
        '
        'ChOther
        '
        resources.ApplyResources(Me.ChOther, "ChOther")
        Me.ChOther.Checked = True
        Me.ChOther.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChOther.ForeColor = System.Drawing.Color.Navy
        Me.ChOther.Name = "ChOther"
        Me.ChOther.UseVisualStyleBackColor = True
        '
        'ChItemName
        '
        resources.ApplyResources(Me.ChItemName, "ChItemName")
        Me.ChItemName.Checked = True
        Me.ChItemName.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChItemName.ForeColor = System.Drawing.Color.Navy
        Me.ChItemName.Name = "ChItemName"
        Me.ChItemName.UseVisualStyleBackColor = True
        '
        'ChPrice
        '
        resources.ApplyResources(Me.ChPrice, "ChPrice")
        Me.ChPrice.Checked = True
        Me.ChPrice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChPrice.ForeColor = System.Drawing.Color.Navy
        Me.ChPrice.Name = "ChPrice"
        Me.ChPrice.UseVisualStyleBackColor = True
        '
        'ChkTextInBarcode
        '
        resources.ApplyResources(Me.ChkTextInBarcode, "ChkTextInBarcode")
        Me.ChkTextInBarcode.Checked = True
        Me.ChkTextInBarcode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkTextInBarcode.ForeColor = System.Drawing.Color.Navy
        Me.ChkTextInBarcode.Name = "ChkTextInBarcode"
        Me.ChkTextInBarcode.UseVisualStyleBackColor = True
        '
        'ChCurr
        '
        resources.ApplyResources(Me.ChCurr, "ChCurr")
        Me.ChCurr.Checked = True
        Me.ChCurr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChCurr.ForeColor = System.Drawing.Color.Navy
        Me.ChCurr.Name = "ChCurr"
        Me.ChCurr.UseVisualStyleBackColor = True
        '
        'ChExpireDate
        '
        resources.ApplyResources(Me.ChExpireDate, "ChExpireDate")
        Me.ChExpireDate.Checked = True
        Me.ChExpireDate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChExpireDate.ForeColor = System.Drawing.Color.Navy
        Me.ChExpireDate.Name = "ChExpireDate"
        Me.ChExpireDate.UseVisualStyleBackColor = True
        '
        'ChWeight
        '
        resources.ApplyResources(Me.ChWeight, "ChWeight")
        Me.ChWeight.Checked = True
        Me.ChWeight.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChWeight.ForeColor = System.Drawing.Color.Navy
        Me.ChWeight.Name = "ChWeight"
        Me.ChWeight.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.txtHeightG)
        Me.GroupBox4.Controls.Add(Me.txtWidthG)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Maroon
        Me.Label8.Name = "Label8"
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.Maroon
        Me.Label10.Name = "Label10"
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Name = "Label12"
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Name = "Label13"
        '
        'txtHeightG
        '
        Me.txtHeightG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtHeightG, "txtHeightG")
        Me.txtHeightG.ForeColor = System.Drawing.Color.Navy
        Me.txtHeightG.Name = "txtHeightG"
        '
        'txtWidthG
        '
        Me.txtWidthG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtWidthG, "txtWidthG")
        Me.txtWidthG.ForeColor = System.Drawing.Color.Navy
        Me.txtWidthG.Name = "txtWidthG"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.PMain)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'PMain
        '
        Me.PMain.BackColor = System.Drawing.Color.White
        Me.PMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PMain.Controls.Add(Me.LblOtherDate)
        Me.PMain.Controls.Add(Me.LblExpired)
        Me.PMain.Controls.Add(Me.LblWeight)
        Me.PMain.Controls.Add(Me.lblCategoryID)
        Me.PMain.Controls.Add(Me.barcodeNew)
        Me.PMain.Controls.Add(Me.lblPrice)
        Me.PMain.Controls.Add(Me.lblBarcodeName)
        Me.PMain.Controls.Add(Me.lblBarcodeNote)
        resources.ApplyResources(Me.PMain, "PMain")
        Me.PMain.Name = "PMain"
        '
        'LblOtherDate
        '
        resources.ApplyResources(Me.LblOtherDate, "LblOtherDate")
        Me.LblOtherDate.BackColor = System.Drawing.Color.White
        Me.LblOtherDate.ForeColor = System.Drawing.Color.Black
        Me.LblOtherDate.Name = "LblOtherDate"
        '
        'LblExpired
        '
        resources.ApplyResources(Me.LblExpired, "LblExpired")
        Me.LblExpired.BackColor = System.Drawing.Color.White
        Me.LblExpired.ForeColor = System.Drawing.Color.Black
        Me.LblExpired.Name = "LblExpired"
        '
        'LblWeight
        '
        resources.ApplyResources(Me.LblWeight, "LblWeight")
        Me.LblWeight.BackColor = System.Drawing.Color.White
        Me.LblWeight.ForeColor = System.Drawing.Color.Black
        Me.LblWeight.Name = "LblWeight"
        '
        'lblCategoryID
        '
        resources.ApplyResources(Me.lblCategoryID, "lblCategoryID")
        Me.lblCategoryID.BackColor = System.Drawing.Color.White
        Me.lblCategoryID.ForeColor = System.Drawing.Color.Black
        Me.lblCategoryID.Name = "lblCategoryID"
        '
        'lblPrice
        '
        resources.ApplyResources(Me.lblPrice, "lblPrice")
        Me.lblPrice.BackColor = System.Drawing.Color.White
        Me.lblPrice.ForeColor = System.Drawing.Color.Black
        Me.lblPrice.Name = "lblPrice"
        '
        'lblBarcodeName
        '
        resources.ApplyResources(Me.lblBarcodeName, "lblBarcodeName")
        Me.lblBarcodeName.BackColor = System.Drawing.Color.White
        Me.lblBarcodeName.ForeColor = System.Drawing.Color.Black
        Me.lblBarcodeName.Name = "lblBarcodeName"
        '
        'lblBarcodeNote
        '
        resources.ApplyResources(Me.lblBarcodeNote, "lblBarcodeNote")
        Me.lblBarcodeNote.BackColor = System.Drawing.Color.White
        Me.lblBarcodeNote.ForeColor = System.Drawing.Color.Black
        Me.lblBarcodeNote.Name = "lblBarcodeNote"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.label6)
        Me.GroupBox5.Controls.Add(Me.label7)
        Me.GroupBox5.Controls.Add(Me.txtHeight)
        Me.GroupBox5.Controls.Add(Me.txtWidth)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Maroon
        Me.Label11.Name = "Label11"
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Name = "Label2"
        '
        'label6
        '
        Me.label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.label6, "label6")
        Me.label6.ForeColor = System.Drawing.Color.Black
        Me.label6.Name = "label6"
        '
        'label7
        '
        Me.label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.label7, "label7")
        Me.label7.ForeColor = System.Drawing.Color.Black
        Me.label7.Name = "label7"
        '
        'txtHeight
        '
        Me.txtHeight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtHeight, "txtHeight")
        Me.txtHeight.ForeColor = System.Drawing.Color.Navy
        Me.txtHeight.Name = "txtHeight"
        '
        'txtWidth
        '
        Me.txtWidth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtWidth, "txtWidth")
        Me.txtWidth.ForeColor = System.Drawing.Color.Navy
        Me.txtWidth.Name = "txtWidth"
        '
        'groupBox1
        '
        Me.groupBox1.BackColor = System.Drawing.Color.Transparent
        Me.groupBox1.Controls.Add(Me.TxtItemNo)
        Me.groupBox1.Controls.Add(Me.Label3)
        Me.groupBox1.Controls.Add(Me.ComboBox1)
        Me.groupBox1.Controls.Add(Me.Label4)
        Me.groupBox1.Controls.Add(Me.Label9)
        Me.groupBox1.Controls.Add(Me.Label14)
        Me.groupBox1.Controls.Add(Me.cbBarcodeAlign)
        Me.groupBox1.Controls.Add(Me.lblEncodingTime)
        Me.groupBox1.Controls.Add(Me.Label15)
        Me.groupBox1.Controls.Add(Me.cbEncodeType)
        Me.groupBox1.Controls.Add(Me.txtEncoded)
        Me.groupBox1.Controls.Add(Me.cbRotateFlip)
        resources.ApplyResources(Me.groupBox1, "groupBox1")
        Me.groupBox1.ForeColor = System.Drawing.Color.Maroon
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.TabStop = False
        '
        'TxtItemNo
        '
        Me.TxtItemNo.BackColor = System.Drawing.Color.White
        Me.TxtItemNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtItemNo, "TxtItemNo")
        Me.TxtItemNo.ForeColor = System.Drawing.Color.Navy
        Me.TxtItemNo.Name = "TxtItemNo"
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Name = "Label3"
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.ForeColor = System.Drawing.Color.Navy
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Name = "ComboBox1"
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Name = "Label4"
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Name = "Label9"
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Name = "Label14"
        '
        'cbBarcodeAlign
        '
        Me.cbBarcodeAlign.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cbBarcodeAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbBarcodeAlign, "cbBarcodeAlign")
        Me.cbBarcodeAlign.ForeColor = System.Drawing.Color.Navy
        Me.cbBarcodeAlign.FormattingEnabled = True
        Me.cbBarcodeAlign.Items.AddRange(New Object() {resources.GetString("cbBarcodeAlign.Items"), resources.GetString("cbBarcodeAlign.Items1"), resources.GetString("cbBarcodeAlign.Items2")})
        Me.cbBarcodeAlign.Name = "cbBarcodeAlign"
        '
        'lblEncodingTime
        '
        resources.ApplyResources(Me.lblEncodingTime, "lblEncodingTime")
        Me.lblEncodingTime.Name = "lblEncodingTime"
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Name = "Label15"
        '
        'cbEncodeType
        '
        Me.cbEncodeType.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cbEncodeType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbEncodeType, "cbEncodeType")
        Me.cbEncodeType.ForeColor = System.Drawing.Color.Navy
        Me.cbEncodeType.FormattingEnabled = True
        Me.cbEncodeType.Items.AddRange(New Object() {resources.GetString("cbEncodeType.Items"), resources.GetString("cbEncodeType.Items1"), resources.GetString("cbEncodeType.Items2"), resources.GetString("cbEncodeType.Items3"), resources.GetString("cbEncodeType.Items4"), resources.GetString("cbEncodeType.Items5"), resources.GetString("cbEncodeType.Items6"), resources.GetString("cbEncodeType.Items7"), resources.GetString("cbEncodeType.Items8"), resources.GetString("cbEncodeType.Items9"), resources.GetString("cbEncodeType.Items10"), resources.GetString("cbEncodeType.Items11"), resources.GetString("cbEncodeType.Items12"), resources.GetString("cbEncodeType.Items13"), resources.GetString("cbEncodeType.Items14"), resources.GetString("cbEncodeType.Items15"), resources.GetString("cbEncodeType.Items16"), resources.GetString("cbEncodeType.Items17"), resources.GetString("cbEncodeType.Items18"), resources.GetString("cbEncodeType.Items19"), resources.GetString("cbEncodeType.Items20"), resources.GetString("cbEncodeType.Items21"), resources.GetString("cbEncodeType.Items22"), resources.GetString("cbEncodeType.Items23"), resources.GetString("cbEncodeType.Items24")})
        Me.cbEncodeType.Name = "cbEncodeType"
        '
        'txtEncoded
        '
        Me.txtEncoded.BackColor = System.Drawing.Color.Linen
        Me.txtEncoded.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtEncoded, "txtEncoded")
        Me.txtEncoded.Name = "txtEncoded"
        Me.txtEncoded.ReadOnly = True
        Me.txtEncoded.TabStop = False
        '
        'cbRotateFlip
        '
        Me.cbRotateFlip.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cbRotateFlip.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbRotateFlip, "cbRotateFlip")
        Me.cbRotateFlip.ForeColor = System.Drawing.Color.Navy
        Me.cbRotateFlip.FormattingEnabled = True
        Me.cbRotateFlip.Name = "cbRotateFlip"
        '
        'BtnStandBarcode
        '
        Me.BtnStandBarcode.BackColor = System.Drawing.Color.Transparent
        Me.BtnStandBarcode.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnStandBarcode, "BtnStandBarcode")
        Me.BtnStandBarcode.ForeColor = System.Drawing.Color.Black
        Me.BtnStandBarcode.Image = My.Resources.Resources.barcode
        Me.BtnStandBarcode.Name = "BtnStandBarcode"
        Me.BtnStandBarcode.UseVisualStyleBackColor = False
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnClose, "BtnClose")
        Me.BtnClose.ForeColor = System.Drawing.Color.Black
        Me.BtnClose.Image = My.Resources.Resources.Exit_32x32
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'BtnPrintMul
        '
        Me.BtnPrintMul.BackColor = System.Drawing.Color.Transparent
        Me.BtnPrintMul.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnPrintMul, "BtnPrintMul")
        Me.BtnPrintMul.ForeColor = System.Drawing.Color.Black
        Me.BtnPrintMul.Image = My.Resources.Resources.barcode_product
        Me.BtnPrintMul.Name = "BtnPrintMul"
        Me.BtnPrintMul.UseVisualStyleBackColor = False
        '
        'barcodeNew
        '
        Me.barcodeNew.BackColor = System.Drawing.Color.Transparent
        Me.barcodeNew.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.barcodeNew, "barcodeNew")
        Me.barcodeNew.Name = "barcodeNew"
        Me.barcodeNew.TabStop = False
        '
        'FrmBarCode
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Controls.Add(Me.TxtNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnStandBarcode)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.CmbUnit)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.BtnPrintMul)
        Me.Controls.Add(Me.DGVINVOICE)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.groupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FrmBarCode"
        Me.ShowIcon = False
        CType(Me.DGVINVOICE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.PMain.ResumeLayout(False)
        Me.PMain.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        CType(Me.barcodeNew, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnPrintMul As Button
    Friend WithEvents DGVINVOICE As DataGridView
    Private WithEvents BtnClose As Button
    Friend WithEvents TxtNo As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents CmbUnit As ComboBox
    Friend WithEvents BtnStandBarcode As Button
    Friend WithEvents GroupBox3 As GroupBox
    Public WithEvents TxtOtherData As TextBox
    Public WithEvents TxtBelow As TextBox
    Private WithEvents CkShowItemNo As CheckBox
    Private WithEvents ChOther As CheckBox
    Private WithEvents ChItemName As CheckBox
    Private WithEvents ChPrice As CheckBox
    Private WithEvents ChkTextInBarcode As CheckBox
    Private WithEvents ChCurr As CheckBox
    Private WithEvents ChExpireDate As CheckBox
    Private WithEvents ChWeight As CheckBox
    Friend WithEvents GroupBox4 As GroupBox
    Private WithEvents Label8 As Label
    Private WithEvents Label10 As Label
    Private WithEvents Label12 As Label
    Private WithEvents Label13 As Label
    Private WithEvents txtHeightG As TextBox
    Private WithEvents txtWidthG As TextBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents PMain As Panel
    Friend WithEvents LblOtherDate As Label
    Friend WithEvents LblExpired As Label
    Friend WithEvents LblWeight As Label
    Friend WithEvents lblCategoryID As Label
    Private WithEvents barcodeNew As PictureBox
    Friend WithEvents lblPrice As Label
    Friend WithEvents lblBarcodeName As Label
    Friend WithEvents lblBarcodeNote As Label
    Friend WithEvents GroupBox5 As GroupBox
    Private WithEvents Label11 As Label
    Private WithEvents Label2 As Label
    Private WithEvents label6 As Label
    Private WithEvents label7 As Label
    Private WithEvents txtHeight As TextBox
    Private WithEvents txtWidth As TextBox
    Private WithEvents groupBox1 As GroupBox
    Friend WithEvents TxtItemNo As TextBox
    Private WithEvents Label3 As Label
    Private WithEvents ComboBox1 As ComboBox
    Private WithEvents Label4 As Label
    Private WithEvents Label9 As Label
    Private WithEvents Label14 As Label
    Private WithEvents cbBarcodeAlign As ComboBox
    Private WithEvents lblEncodingTime As Label
    Private WithEvents Label15 As Label
    Private WithEvents cbEncodeType As ComboBox
    Private WithEvents txtEncoded As TextBox
    Private WithEvents cbRotateFlip As ComboBox
    Friend WithEvents Sr As DataGridViewTextBoxColumn
    Friend WithEvents UnitID As DataGridViewTextBoxColumn
    Friend WithEvents ItemIDB As DataGridViewTextBoxColumn
    Friend WithEvents ItemName As DataGridViewTextBoxColumn
    Friend WithEvents Unit As DataGridViewTextBoxColumn
    Friend WithEvents Groups As DataGridViewTextBoxColumn
    Friend WithEvents PriceSales As DataGridViewTextBoxColumn
    Friend WithEvents PriceSalesTax As DataGridViewTextBoxColumn
    Friend WithEvents BatchNo As DataGridViewTextBoxColumn
    Friend WithEvents Qty As DataGridViewTextBoxColumn
    Friend WithEvents Barcode As DataGridViewTextBoxColumn
    Friend WithEvents UnitBarcode As DataGridViewTextBoxColumn
End Class
