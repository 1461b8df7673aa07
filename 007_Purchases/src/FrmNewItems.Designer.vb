<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNewItems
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmNewItems))
        Me.TxtCostSales = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtSalesPrice = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtAvaragePrice = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CmbGruopName = New System.Windows.Forms.ComboBox()
        Me.TxtManufactureNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtItemNameArb = New System.Windows.Forms.TextBox()
        Me.CmbUnitName = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtItemNo = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.BtnUndo = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.CmbWarehouseNAme = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbCompany = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TxtWolePrice = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TxtMinPrice = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CmbType = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtTaxAmount = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TxtItemNameEng = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.CmbGruopNameS = New System.Windows.Forms.ComboBox()
        Me.CmbModeName = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CmbStats = New System.Windows.Forms.ComboBox()
        Me.TxtUBarcode = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtSalesPriceTax = New System.Windows.Forms.TextBox()
        Me.BtnCompny = New System.Windows.Forms.Button()
        Me.BtnModel = New System.Windows.Forms.Button()
        Me.BtnGruop = New System.Windows.Forms.Button()
        Me.BtnClass = New System.Windows.Forms.Button()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.CmbCategoriesVat = New System.Windows.Forms.ComboBox()
        Me.CmbTaxExempReason = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'TxtCostSales
        '
        Me.TxtCostSales.BackColor = System.Drawing.Color.White
        Me.TxtCostSales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtCostSales, "TxtCostSales")
        Me.TxtCostSales.ForeColor = System.Drawing.Color.Navy
        Me.TxtCostSales.Name = "TxtCostSales"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Name = "Label4"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Name = "Label7"
        '
        'TxtSalesPrice
        '
        Me.TxtSalesPrice.BackColor = System.Drawing.Color.White
        Me.TxtSalesPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtSalesPrice, "TxtSalesPrice")
        Me.TxtSalesPrice.ForeColor = System.Drawing.Color.Navy
        Me.TxtSalesPrice.Name = "TxtSalesPrice"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Name = "Label8"
        '
        'TxtAvaragePrice
        '
        Me.TxtAvaragePrice.BackColor = System.Drawing.Color.White
        Me.TxtAvaragePrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtAvaragePrice, "TxtAvaragePrice")
        Me.TxtAvaragePrice.ForeColor = System.Drawing.Color.Navy
        Me.TxtAvaragePrice.Name = "TxtAvaragePrice"
        Me.TxtAvaragePrice.ReadOnly = True
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Name = "Label16"
        '
        'CmbGruopName
        '
        Me.CmbGruopName.BackColor = System.Drawing.SystemColors.Control
        Me.CmbGruopName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbGruopName, "CmbGruopName")
        Me.CmbGruopName.FormattingEnabled = True
        Me.CmbGruopName.Name = "CmbGruopName"
        '
        'TxtManufactureNo
        '
        Me.TxtManufactureNo.BackColor = System.Drawing.Color.White
        Me.TxtManufactureNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtManufactureNo, "TxtManufactureNo")
        Me.TxtManufactureNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtManufactureNo.Name = "TxtManufactureNo"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Name = "Label1"
        '
        'TxtItemNameArb
        '
        Me.TxtItemNameArb.BackColor = System.Drawing.Color.White
        Me.TxtItemNameArb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtItemNameArb, "TxtItemNameArb")
        Me.TxtItemNameArb.ForeColor = System.Drawing.Color.Maroon
        Me.TxtItemNameArb.Name = "TxtItemNameArb"
        '
        'CmbUnitName
        '
        Me.CmbUnitName.BackColor = System.Drawing.SystemColors.Control
        Me.CmbUnitName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbUnitName, "CmbUnitName")
        Me.CmbUnitName.FormattingEnabled = True
        Me.CmbUnitName.Name = "CmbUnitName"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Name = "Label6"
        '
        'TxtItemNo
        '
        Me.TxtItemNo.BackColor = System.Drawing.Color.White
        Me.TxtItemNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtItemNo, "TxtItemNo")
        Me.TxtItemNo.ForeColor = System.Drawing.Color.Maroon
        Me.TxtItemNo.Name = "TxtItemNo"
        Me.TxtItemNo.ReadOnly = True
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Name = "Label9"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Label5.Name = "Label5"
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.DataPropertyName = "DeleteU"
        resources.ApplyResources(Me.DataGridViewImageColumn1, "DataGridViewImageColumn1")
        Me.DataGridViewImageColumn1.Image = Global.Purchases.My.Resources.Resources.error_32x32
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewImageColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'BtnUndo
        '
        Me.BtnUndo.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnUndo, "BtnUndo")
        Me.BtnUndo.ForeColor = System.Drawing.Color.Black
        Me.BtnUndo.Image = Global.Purchases.My.Resources.Resources.undo_32x32
        Me.BtnUndo.Name = "BtnUndo"
        Me.BtnUndo.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnSave, "BtnSave")
        Me.BtnSave.ForeColor = System.Drawing.Color.Black
        Me.BtnSave.Image = Global.Purchases.My.Resources.Resources.save_32x32
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'CmbWarehouseNAme
        '
        Me.CmbWarehouseNAme.BackColor = System.Drawing.SystemColors.Control
        Me.CmbWarehouseNAme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbWarehouseNAme, "CmbWarehouseNAme")
        Me.CmbWarehouseNAme.FormattingEnabled = True
        Me.CmbWarehouseNAme.Name = "CmbWarehouseNAme"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Name = "Label2"
        '
        'CmbCompany
        '
        Me.CmbCompany.BackColor = System.Drawing.SystemColors.Control
        Me.CmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbCompany, "CmbCompany")
        Me.CmbCompany.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbCompany.FormattingEnabled = True
        Me.CmbCompany.Name = "CmbCompany"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Name = "Label3"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Name = "Label26"
        '
        'TxtWolePrice
        '
        Me.TxtWolePrice.BackColor = System.Drawing.Color.White
        Me.TxtWolePrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtWolePrice, "TxtWolePrice")
        Me.TxtWolePrice.ForeColor = System.Drawing.Color.Navy
        Me.TxtWolePrice.Name = "TxtWolePrice"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Name = "Label25"
        '
        'TxtMinPrice
        '
        Me.TxtMinPrice.BackColor = System.Drawing.Color.White
        Me.TxtMinPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtMinPrice, "TxtMinPrice")
        Me.TxtMinPrice.ForeColor = System.Drawing.Color.Navy
        Me.TxtMinPrice.Name = "TxtMinPrice"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.Maroon
        Me.Label21.Name = "Label21"
        '
        'CmbType
        '
        Me.CmbType.BackColor = System.Drawing.SystemColors.Control
        Me.CmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbType, "CmbType")
        Me.CmbType.ForeColor = System.Drawing.Color.Maroon
        Me.CmbType.FormattingEnabled = True
        Me.CmbType.Items.AddRange(New Object() {resources.GetString("CmbType.Items"), resources.GetString("CmbType.Items1"), resources.GetString("CmbType.Items2"), resources.GetString("CmbType.Items3"), resources.GetString("CmbType.Items4"), resources.GetString("CmbType.Items5"), resources.GetString("CmbType.Items6")})
        Me.CmbType.Name = "CmbType"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Name = "Label10"
        '
        'TxtTaxAmount
        '
        Me.TxtTaxAmount.BackColor = System.Drawing.Color.White
        Me.TxtTaxAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtTaxAmount, "TxtTaxAmount")
        Me.TxtTaxAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtTaxAmount.Name = "TxtTaxAmount"
        Me.TxtTaxAmount.ReadOnly = True
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.Name = "Label39"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.ForeColor = System.Drawing.Color.Maroon
        Me.Label44.Name = "Label44"
        '
        'TxtItemNameEng
        '
        Me.TxtItemNameEng.BackColor = System.Drawing.Color.White
        Me.TxtItemNameEng.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtItemNameEng, "TxtItemNameEng")
        Me.TxtItemNameEng.ForeColor = System.Drawing.Color.Black
        Me.TxtItemNameEng.Name = "TxtItemNameEng"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Name = "Label40"
        '
        'CmbGruopNameS
        '
        Me.CmbGruopNameS.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbGruopNameS.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbGruopNameS.BackColor = System.Drawing.SystemColors.Control
        Me.CmbGruopNameS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGruopNameS.DropDownWidth = 290
        resources.ApplyResources(Me.CmbGruopNameS, "CmbGruopNameS")
        Me.CmbGruopNameS.ForeColor = System.Drawing.Color.Black
        Me.CmbGruopNameS.FormattingEnabled = True
        Me.CmbGruopNameS.Name = "CmbGruopNameS"
        '
        'CmbModeName
        '
        Me.CmbModeName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbModeName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbModeName.BackColor = System.Drawing.SystemColors.Control
        Me.CmbModeName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbModeName.DropDownWidth = 152
        resources.ApplyResources(Me.CmbModeName, "CmbModeName")
        Me.CmbModeName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbModeName.FormattingEnabled = True
        Me.CmbModeName.Name = "CmbModeName"
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label41.Name = "Label41"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.Maroon
        Me.Label20.Name = "Label20"
        '
        'CmbStats
        '
        Me.CmbStats.BackColor = System.Drawing.SystemColors.Control
        Me.CmbStats.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbStats, "CmbStats")
        Me.CmbStats.ForeColor = System.Drawing.Color.Maroon
        Me.CmbStats.FormattingEnabled = True
        Me.CmbStats.Items.AddRange(New Object() {resources.GetString("CmbStats.Items"), resources.GetString("CmbStats.Items1")})
        Me.CmbStats.Name = "CmbStats"
        '
        'TxtUBarcode
        '
        Me.TxtUBarcode.BackColor = System.Drawing.Color.White
        Me.TxtUBarcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtUBarcode, "TxtUBarcode")
        Me.TxtUBarcode.ForeColor = System.Drawing.Color.Navy
        Me.TxtUBarcode.Name = "TxtUBarcode"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Name = "Label11"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Name = "Label12"
        '
        'TxtSalesPriceTax
        '
        Me.TxtSalesPriceTax.BackColor = System.Drawing.Color.White
        Me.TxtSalesPriceTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtSalesPriceTax, "TxtSalesPriceTax")
        Me.TxtSalesPriceTax.ForeColor = System.Drawing.Color.Navy
        Me.TxtSalesPriceTax.Name = "TxtSalesPriceTax"
        '
        'BtnCompny
        '
        Me.BtnCompny.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.BtnCompny, "BtnCompny")
        Me.BtnCompny.Name = "BtnCompny"
        Me.BtnCompny.UseVisualStyleBackColor = False
        '
        'BtnModel
        '
        Me.BtnModel.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.BtnModel, "BtnModel")
        Me.BtnModel.Name = "BtnModel"
        Me.BtnModel.UseVisualStyleBackColor = False
        '
        'BtnGruop
        '
        Me.BtnGruop.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.BtnGruop, "BtnGruop")
        Me.BtnGruop.Name = "BtnGruop"
        Me.BtnGruop.UseVisualStyleBackColor = False
        '
        'BtnClass
        '
        Me.BtnClass.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.BtnClass, "BtnClass")
        Me.BtnClass.Name = "BtnClass"
        Me.BtnClass.UseVisualStyleBackColor = False
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label52.Name = "Label52"
        '
        'CmbCategoriesVat
        '
        Me.CmbCategoriesVat.BackColor = System.Drawing.SystemColors.Control
        Me.CmbCategoriesVat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbCategoriesVat, "CmbCategoriesVat")
        Me.CmbCategoriesVat.ForeColor = System.Drawing.Color.Navy
        Me.CmbCategoriesVat.FormattingEnabled = True
        Me.CmbCategoriesVat.Name = "CmbCategoriesVat"
        '
        'CmbTaxExempReason
        '
        Me.CmbTaxExempReason.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbTaxExempReason.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbTaxExempReason.BackColor = System.Drawing.SystemColors.Control
        Me.CmbTaxExempReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTaxExempReason.DropDownWidth = 258
        resources.ApplyResources(Me.CmbTaxExempReason, "CmbTaxExempReason")
        Me.CmbTaxExempReason.ForeColor = System.Drawing.Color.Navy
        Me.CmbTaxExempReason.FormattingEnabled = True
        Me.CmbTaxExempReason.Name = "CmbTaxExempReason"
        '
        'FrmNewItems
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.CmbTaxExempReason)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.CmbCategoriesVat)
        Me.Controls.Add(Me.BtnClass)
        Me.Controls.Add(Me.BtnGruop)
        Me.Controls.Add(Me.BtnModel)
        Me.Controls.Add(Me.BtnCompny)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TxtSalesPriceTax)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtUBarcode)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.CmbStats)
        Me.Controls.Add(Me.CmbModeName)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.CmbGruopNameS)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.TxtItemNameEng)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.TxtTaxAmount)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.CmbType)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.TxtWolePrice)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.TxtMinPrice)
        Me.Controls.Add(Me.CmbCompany)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CmbWarehouseNAme)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.CmbGruopName)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxtAvaragePrice)
        Me.Controls.Add(Me.TxtCostSales)
        Me.Controls.Add(Me.CmbUnitName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.BtnUndo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtSalesPrice)
        Me.Controls.Add(Me.TxtManufactureNo)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtItemNameArb)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtItemNo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FrmNewItems"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnUndo As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents TxtCostSales As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents TxtSalesPrice As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TxtAvaragePrice As TextBox
    Friend WithEvents TxtManufactureNo As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TxtItemNameArb As TextBox
    Friend WithEvents CmbUnitName As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TxtItemNo As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents DataGridViewImageColumn1 As DataGridViewImageColumn
    Friend WithEvents Label16 As Label
    Friend WithEvents CmbGruopName As ComboBox
    Friend WithEvents CmbWarehouseNAme As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents CmbCompany As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents TxtWolePrice As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents TxtMinPrice As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents CmbType As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents TxtTaxAmount As TextBox
    Friend WithEvents Label39 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents TxtItemNameEng As TextBox
    Friend WithEvents Label40 As Label
    Friend WithEvents CmbGruopNameS As ComboBox
    Friend WithEvents CmbModeName As ComboBox
    Friend WithEvents Label41 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents CmbStats As ComboBox
    Friend WithEvents TxtUBarcode As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents TxtSalesPriceTax As TextBox
    Friend WithEvents BtnCompny As Button
    Friend WithEvents BtnModel As Button
    Friend WithEvents BtnGruop As Button
    Friend WithEvents BtnClass As Button
    Friend WithEvents Label52 As Label
    Friend WithEvents CmbCategoriesVat As ComboBox
    Friend WithEvents CmbTaxExempReason As ComboBox
End Class
