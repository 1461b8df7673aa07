Partial Class FrmItems
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmItems))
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
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtUCostSales = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtUAvaragePrice = New System.Windows.Forms.TextBox()
        Me.TxtLocation = New System.Windows.Forms.TextBox()
        Me.TxtExtraDate = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TxtImageLog = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TXTBarcode = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtProfit = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.groupBox2 = New System.Windows.Forms.Panel()
        Me.barcode = New System.Windows.Forms.PictureBox()
        Me.txtEncoded = New System.Windows.Forms.Label()
        Me.lblEncodingTime = New System.Windows.Forms.Label()
        Me.TxtID = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.CmbTaxExempReason = New System.Windows.Forms.ComboBox()
        Me.TxtWeight = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ChKDefu = New System.Windows.Forms.CheckBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TxtUPriceAfter = New System.Windows.Forms.TextBox()
        Me.LblPerTax = New System.Windows.Forms.Label()
        Me.CmbCategoriesVat = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TxtTaxAmount = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TxtCostOpen = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TxtUWohPriceP = New System.Windows.Forms.TextBox()
        Me.TxtUminPriceP = New System.Windows.Forms.TextBox()
        Me.TxtUPriceP = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.DataGridViewU = New System.Windows.Forms.DataGridView()
        Me.UnitID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CmbUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitPriceCostOpen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitPriceCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitPriceAverage = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitSalesPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitMinSalesPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitWholePrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitBarcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitDefaut = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DeleteU = New System.Windows.Forms.DataGridViewImageColumn()
        Me.BtnAddUnit = New System.Windows.Forms.Button()
        Me.TxtUBarcode = New System.Windows.Forms.TextBox()
        Me.TxtUWohPrice = New System.Windows.Forms.TextBox()
        Me.TxtUminPrice = New System.Windows.Forms.TextBox()
        Me.TxtUPrice = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.CmbUnitItems = New System.Windows.Forms.ComboBox()
        Me.TxtFillQty = New System.Windows.Forms.TextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.WareHouseID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CmbWarehouse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QuantityInW = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QuantityAvW = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RequestPoint = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RequestQuantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SizeName = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColorName = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.BatchNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ExpireDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ExpireDayNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColorID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SizeID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusItem = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DeleteW = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ChActiveItems = New System.Windows.Forms.CheckBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.DtExpireData = New System.Windows.Forms.MaskedTextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.DUDayNo = New System.Windows.Forms.DomainUpDown()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Txtrequset = New System.Windows.Forms.TextBox()
        Me.CmbColor = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CmbSize = New System.Windows.Forms.ComboBox()
        Me.Txtpoint = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TxtNotesNo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CmbWarehouseNAme = New System.Windows.Forms.ComboBox()
        Me.TxtQtyAv = New System.Windows.Forms.TextBox()
        Me.TxtQtyOpen = New System.Windows.Forms.TextBox()
        Me.BtnAddWare = New System.Windows.Forms.Button()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.DGVINVOICEJ = New System.Windows.Forms.DataGridView()
        Me.S = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemIDJ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CmbItemNameD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnitIDJ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CmbUnitD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BatchNoJ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QuantityFull = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Delete = New System.Windows.Forms.DataGridViewImageColumn()
        Me.HidePriceJoin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HidePriceMain = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ChMainItem = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.DGVINVOICEALTER = New System.Windows.Forms.DataGridView()
        Me.SS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemIDA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CmbItemNameAlter = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AlterNotes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DeleteAlter = New System.Windows.Forms.DataGridViewImageColumn()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.cbLabelLocation = New System.Windows.Forms.ComboBox()
        Me.BtnDesginNotes = New System.Windows.Forms.Button()
        Me.BtnCamrItems = New System.Windows.Forms.Button()
        Me.BtnStandBarcode = New System.Windows.Forms.Button()
        Me.BtnPrintMBar = New System.Windows.Forms.Button()
        Me.BtnLoadImage = New System.Windows.Forms.Button()
        Me.PBImageItem = New System.Windows.Forms.PictureBox()
        Me.BtnDeleteImage = New System.Windows.Forms.Button()
        Me.BtnPrintBar = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.BtnProfitItem = New System.Windows.Forms.Button()
        Me.PriePurchase = New System.Windows.Forms.Button()
        Me.PriceSales = New System.Windows.Forms.Button()
        Me.BtnItemMult = New System.Windows.Forms.Button()
        Me.BtnRepetItem = New System.Windows.Forms.Button()
        Me.BtnItemOnly = New System.Windows.Forms.Button()
        Me.BtnDeleteAll = New System.Windows.Forms.Button()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.LblReComplexQty = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.LblComplexQty = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.LblRecProdctionQty = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.LblProdctionQty = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.LblIncSalesmanQty = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.LblOutSalesmanQty = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.LblIncomQty = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.LblOutQty = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.LblEditAddQty = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.LblEditSubQty = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.LblReceiveQty = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.LblTransferQty = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.LblPurchesQty = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.LblRPurchaseQty = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.LblRSalesQty = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.LblSalesQty = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CmbType = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CmbStats = New System.Windows.Forms.ComboBox()
        Me.CmbCompany = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CmbGruopName = New System.Windows.Forms.ComboBox()
        Me.TxtManufactureNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtItemNameArb = New System.Windows.Forms.TextBox()
        Me.TxtItemNo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CmbUnitName = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmbModeName = New System.Windows.Forms.ComboBox()
        Me.CmbGruopNameS = New System.Windows.Forms.ComboBox()
        Me.UnitNameJ = New System.Windows.Forms.ComboBox()
        Me.RECORDSLABEL = New System.Windows.Forms.Label()
        Me.BtnFirst = New System.Windows.Forms.Button()
        Me.BtnLast = New System.Windows.Forms.Button()
        Me.BtnPrevious = New System.Windows.Forms.Button()
        Me.BtnNext = New System.Windows.Forms.Button()
        Me.LisNo = New System.Windows.Forms.ListBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TxtItemNameEng = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.CmbNotes = New System.Windows.Forms.ComboBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.CmbCurrency = New System.Windows.Forms.ComboBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.ChFav = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BtnStopItems = New System.Windows.Forms.Button()
        Me.PBFav = New System.Windows.Forms.PictureBox()
        Me.BtnVatItems = New System.Windows.Forms.Button()
        Me.BtnTreeAcc = New System.Windows.Forms.Button()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.BtnUndo = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn3 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn4 = New System.Windows.Forms.DataGridViewImageColumn()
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
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.groupBox2.SuspendLayout()
        CType(Me.barcode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.DataGridViewU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DGVINVOICEJ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.DGVINVOICEALTER, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.PBImageItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.PBFav, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Name = "Label10"
        '
        'TxtUCostSales
        '
        Me.TxtUCostSales.BackColor = System.Drawing.Color.White
        Me.TxtUCostSales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtUCostSales, "TxtUCostSales")
        Me.TxtUCostSales.ForeColor = System.Drawing.Color.Navy
        Me.TxtUCostSales.Name = "TxtUCostSales"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        '
        'TxtUAvaragePrice
        '
        Me.TxtUAvaragePrice.BackColor = System.Drawing.Color.White
        Me.TxtUAvaragePrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtUAvaragePrice, "TxtUAvaragePrice")
        Me.TxtUAvaragePrice.ForeColor = System.Drawing.Color.Navy
        Me.TxtUAvaragePrice.Name = "TxtUAvaragePrice"
        '
        'TxtLocation
        '
        Me.TxtLocation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtLocation, "TxtLocation")
        Me.TxtLocation.ForeColor = System.Drawing.Color.Navy
        Me.TxtLocation.Name = "TxtLocation"
        '
        'TxtExtraDate
        '
        Me.TxtExtraDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtExtraDate, "TxtExtraDate")
        Me.TxtExtraDate.ForeColor = System.Drawing.Color.Black
        Me.TxtExtraDate.Name = "TxtExtraDate"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label28.Name = "Label28"
        '
        'TxtImageLog
        '
        Me.TxtImageLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtImageLog, "TxtImageLog")
        Me.TxtImageLog.ForeColor = System.Drawing.Color.Navy
        Me.TxtImageLog.Name = "TxtImageLog"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Name = "Label11"
        '
        'TXTBarcode
        '
        Me.TXTBarcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TXTBarcode, "TXTBarcode")
        Me.TXTBarcode.ForeColor = System.Drawing.Color.Navy
        Me.TXTBarcode.Name = "TXTBarcode"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label14.Name = "Label14"
        '
        'TxtProfit
        '
        Me.TxtProfit.BackColor = System.Drawing.Color.White
        Me.TxtProfit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtProfit, "TxtProfit")
        Me.TxtProfit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtProfit.Name = "TxtProfit"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'groupBox2
        '
        Me.groupBox2.BackColor = System.Drawing.Color.White
        Me.groupBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.groupBox2.Controls.Add(Me.barcode)
        Me.groupBox2.Controls.Add(Me.TxtImageLog)
        Me.groupBox2.Controls.Add(Me.TXTBarcode)
        resources.ApplyResources(Me.groupBox2, "groupBox2")
        Me.groupBox2.Name = "groupBox2"
        '
        'barcode
        '
        Me.barcode.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.barcode, "barcode")
        Me.barcode.Name = "barcode"
        Me.barcode.TabStop = False
        '
        'txtEncoded
        '
        resources.ApplyResources(Me.txtEncoded, "txtEncoded")
        Me.txtEncoded.Name = "txtEncoded"
        '
        'lblEncodingTime
        '
        resources.ApplyResources(Me.lblEncodingTime, "lblEncodingTime")
        Me.lblEncodingTime.Name = "lblEncodingTime"
        '
        'TxtID
        '
        resources.ApplyResources(Me.TxtID, "TxtID")
        Me.TxtID.Name = "TxtID"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.ImageList = Me.ImageList2
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.CmbTaxExempReason)
        Me.TabPage5.Controls.Add(Me.TxtWeight)
        Me.TabPage5.Controls.Add(Me.Label55)
        Me.TabPage5.Controls.Add(Me.Panel4)
        Me.TabPage5.Controls.Add(Me.Label53)
        Me.TabPage5.Controls.Add(Me.Label52)
        Me.TabPage5.Controls.Add(Me.TxtUPriceAfter)
        Me.TabPage5.Controls.Add(Me.LblPerTax)
        Me.TabPage5.Controls.Add(Me.CmbCategoriesVat)
        Me.TabPage5.Controls.Add(Me.Label39)
        Me.TabPage5.Controls.Add(Me.TxtTaxAmount)
        Me.TabPage5.Controls.Add(Me.Label38)
        Me.TabPage5.Controls.Add(Me.TxtCostOpen)
        Me.TabPage5.Controls.Add(Me.Label37)
        Me.TabPage5.Controls.Add(Me.TxtUWohPriceP)
        Me.TabPage5.Controls.Add(Me.TxtUminPriceP)
        Me.TabPage5.Controls.Add(Me.TxtUPriceP)
        Me.TabPage5.Controls.Add(Me.Label32)
        Me.TabPage5.Controls.Add(Me.Label31)
        Me.TabPage5.Controls.Add(Me.Label26)
        Me.TabPage5.Controls.Add(Me.DataGridViewU)
        Me.TabPage5.Controls.Add(Me.BtnAddUnit)
        Me.TabPage5.Controls.Add(Me.TxtUBarcode)
        Me.TabPage5.Controls.Add(Me.TxtUWohPrice)
        Me.TabPage5.Controls.Add(Me.TxtUminPrice)
        Me.TabPage5.Controls.Add(Me.TxtUPrice)
        Me.TabPage5.Controls.Add(Me.Label30)
        Me.TabPage5.Controls.Add(Me.Label27)
        Me.TabPage5.Controls.Add(Me.Label15)
        Me.TabPage5.Controls.Add(Me.Label29)
        Me.TabPage5.Controls.Add(Me.TxtProfit)
        Me.TabPage5.Controls.Add(Me.Label22)
        Me.TabPage5.Controls.Add(Me.Label23)
        Me.TabPage5.Controls.Add(Me.Label24)
        Me.TabPage5.Controls.Add(Me.TxtUCostSales)
        Me.TabPage5.Controls.Add(Me.Label14)
        Me.TabPage5.Controls.Add(Me.Label8)
        Me.TabPage5.Controls.Add(Me.CmbUnitItems)
        Me.TabPage5.Controls.Add(Me.TxtUAvaragePrice)
        Me.TabPage5.Controls.Add(Me.Label4)
        Me.TabPage5.Controls.Add(Me.TxtFillQty)
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        Me.TabPage5.Name = "TabPage5"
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
        'TxtWeight
        '
        Me.TxtWeight.BackColor = System.Drawing.Color.White
        Me.TxtWeight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtWeight, "TxtWeight")
        Me.TxtWeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtWeight.Name = "TxtWeight"
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label55.Name = "Label55"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.ChKDefu)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'ChKDefu
        '
        resources.ApplyResources(Me.ChKDefu, "ChKDefu")
        Me.ChKDefu.BackColor = System.Drawing.Color.Transparent
        Me.ChKDefu.ForeColor = System.Drawing.Color.Navy
        Me.ChKDefu.Name = "ChKDefu"
        Me.ChKDefu.UseVisualStyleBackColor = False
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.ForeColor = System.Drawing.Color.White
        Me.Label53.Name = "Label53"
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label52.Name = "Label52"
        '
        'TxtUPriceAfter
        '
        Me.TxtUPriceAfter.BackColor = System.Drawing.Color.White
        Me.TxtUPriceAfter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtUPriceAfter, "TxtUPriceAfter")
        Me.TxtUPriceAfter.ForeColor = System.Drawing.Color.Maroon
        Me.TxtUPriceAfter.Name = "TxtUPriceAfter"
        '
        'LblPerTax
        '
        Me.LblPerTax.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.LblPerTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LblPerTax, "LblPerTax")
        Me.LblPerTax.ForeColor = System.Drawing.Color.White
        Me.LblPerTax.Name = "LblPerTax"
        '
        'CmbCategoriesVat
        '
        Me.CmbCategoriesVat.BackColor = System.Drawing.SystemColors.Control
        Me.CmbCategoriesVat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbCategoriesVat, "CmbCategoriesVat")
        Me.CmbCategoriesVat.ForeColor = System.Drawing.Color.Navy
        Me.CmbCategoriesVat.FormattingEnabled = True
        Me.CmbCategoriesVat.Name = "CmbCategoriesVat"
        Me.ToolTip1.SetToolTip(Me.CmbCategoriesVat, resources.GetString("CmbCategoriesVat.ToolTip"))
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.Name = "Label39"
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
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label38.Name = "Label38"
        '
        'TxtCostOpen
        '
        Me.TxtCostOpen.BackColor = System.Drawing.Color.White
        Me.TxtCostOpen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtCostOpen, "TxtCostOpen")
        Me.TxtCostOpen.ForeColor = System.Drawing.Color.Navy
        Me.TxtCostOpen.Name = "TxtCostOpen"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Name = "Label37"
        '
        'TxtUWohPriceP
        '
        Me.TxtUWohPriceP.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtUWohPriceP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtUWohPriceP, "TxtUWohPriceP")
        Me.TxtUWohPriceP.ForeColor = System.Drawing.Color.Red
        Me.TxtUWohPriceP.Name = "TxtUWohPriceP"
        '
        'TxtUminPriceP
        '
        Me.TxtUminPriceP.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtUminPriceP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtUminPriceP, "TxtUminPriceP")
        Me.TxtUminPriceP.ForeColor = System.Drawing.Color.Red
        Me.TxtUminPriceP.Name = "TxtUminPriceP"
        '
        'TxtUPriceP
        '
        Me.TxtUPriceP.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtUPriceP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtUPriceP, "TxtUPriceP")
        Me.TxtUPriceP.ForeColor = System.Drawing.Color.Red
        Me.TxtUPriceP.Name = "TxtUPriceP"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Name = "Label32"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Name = "Label31"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Name = "Label26"
        '
        'DataGridViewU
        '
        Me.DataGridViewU.AllowUserToAddRows = False
        Me.DataGridViewU.AllowUserToDeleteRows = False
        Me.DataGridViewU.AllowUserToOrderColumns = True
        Me.DataGridViewU.AllowUserToResizeColumns = False
        Me.DataGridViewU.AllowUserToResizeRows = False
        Me.DataGridViewU.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridViewU.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridViewU.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewU.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.DataGridViewU, "DataGridViewU")
        Me.DataGridViewU.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridViewU.ColumnHeadersVisible = False
        Me.DataGridViewU.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.UnitID, Me.CmbUnit, Me.Qty, Me.UnitPriceCostOpen, Me.UnitPriceCost, Me.UnitPriceAverage, Me.UnitSalesPrice, Me.UnitMinSalesPrice, Me.UnitWholePrice, Me.UnitBarcode, Me.UnitDefaut, Me.DeleteU})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewU.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewU.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridViewU.EnableHeadersVisualStyles = False
        Me.DataGridViewU.GridColor = System.Drawing.Color.Gray
        Me.DataGridViewU.MultiSelect = False
        Me.DataGridViewU.Name = "DataGridViewU"
        Me.DataGridViewU.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewU.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewU.RowHeadersVisible = False
        Me.DataGridViewU.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridViewU.RowTemplate.Height = 29
        Me.DataGridViewU.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewU.Tag = "عدم إظهار الحسابات التي رصيدها صفر"
        '
        'UnitID
        '
        Me.UnitID.DataPropertyName = "UnitID"
        resources.ApplyResources(Me.UnitID, "UnitID")
        Me.UnitID.Name = "UnitID"
        '
        'CmbUnit
        '
        Me.CmbUnit.DataPropertyName = "CmbUnit"
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Navy
        Me.CmbUnit.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.CmbUnit, "CmbUnit")
        Me.CmbUnit.Name = "CmbUnit"
        Me.CmbUnit.ReadOnly = True
        Me.CmbUnit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Qty
        '
        Me.Qty.DataPropertyName = "Qty"
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Qty.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.Qty, "Qty")
        Me.Qty.Name = "Qty"
        Me.Qty.ReadOnly = True
        Me.Qty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'UnitPriceCostOpen
        '
        Me.UnitPriceCostOpen.DataPropertyName = "UnitPriceCostOpen"
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.UnitPriceCostOpen.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.UnitPriceCostOpen, "UnitPriceCostOpen")
        Me.UnitPriceCostOpen.Name = "UnitPriceCostOpen"
        Me.UnitPriceCostOpen.ReadOnly = True
        Me.UnitPriceCostOpen.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'UnitPriceCost
        '
        Me.UnitPriceCost.DataPropertyName = "UnitPriceCost"
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.UnitPriceCost.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.UnitPriceCost, "UnitPriceCost")
        Me.UnitPriceCost.Name = "UnitPriceCost"
        Me.UnitPriceCost.ReadOnly = True
        Me.UnitPriceCost.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'UnitPriceAverage
        '
        Me.UnitPriceAverage.DataPropertyName = "UnitPriceAverage"
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.UnitPriceAverage.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.UnitPriceAverage, "UnitPriceAverage")
        Me.UnitPriceAverage.Name = "UnitPriceAverage"
        Me.UnitPriceAverage.ReadOnly = True
        Me.UnitPriceAverage.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'UnitSalesPrice
        '
        Me.UnitSalesPrice.DataPropertyName = "UnitSalesPrice"
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.UnitSalesPrice.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.UnitSalesPrice, "UnitSalesPrice")
        Me.UnitSalesPrice.Name = "UnitSalesPrice"
        Me.UnitSalesPrice.ReadOnly = True
        Me.UnitSalesPrice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'UnitMinSalesPrice
        '
        Me.UnitMinSalesPrice.DataPropertyName = "UnitMinSalesPrice"
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.UnitMinSalesPrice.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.UnitMinSalesPrice, "UnitMinSalesPrice")
        Me.UnitMinSalesPrice.Name = "UnitMinSalesPrice"
        Me.UnitMinSalesPrice.ReadOnly = True
        Me.UnitMinSalesPrice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'UnitWholePrice
        '
        Me.UnitWholePrice.DataPropertyName = "UnitWholePrice"
        DataGridViewCellStyle11.Format = "N2"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.UnitWholePrice.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.UnitWholePrice, "UnitWholePrice")
        Me.UnitWholePrice.Name = "UnitWholePrice"
        Me.UnitWholePrice.ReadOnly = True
        Me.UnitWholePrice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'UnitBarcode
        '
        Me.UnitBarcode.DataPropertyName = "UnitBarcode"
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Navy
        Me.UnitBarcode.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.UnitBarcode, "UnitBarcode")
        Me.UnitBarcode.Name = "UnitBarcode"
        Me.UnitBarcode.ReadOnly = True
        Me.UnitBarcode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'UnitDefaut
        '
        Me.UnitDefaut.DataPropertyName = "UnitDefaut"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle13.NullValue = False
        Me.UnitDefaut.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.UnitDefaut, "UnitDefaut")
        Me.UnitDefaut.Name = "UnitDefaut"
        Me.UnitDefaut.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'DeleteU
        '
        Me.DeleteU.DataPropertyName = "DeleteU"
        resources.ApplyResources(Me.DeleteU, "DeleteU")
        Me.DeleteU.Image = Global.BasicData.My.Resources.Resources.error_32x32
        Me.DeleteU.Name = "DeleteU"
        Me.DeleteU.ReadOnly = True
        Me.DeleteU.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DeleteU.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'BtnAddUnit
        '
        Me.BtnAddUnit.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnAddUnit, "BtnAddUnit")
        Me.BtnAddUnit.ForeColor = System.Drawing.Color.Black
        Me.BtnAddUnit.Image = Global.BasicData.My.Resources.Resources.down_32
        Me.BtnAddUnit.Name = "BtnAddUnit"
        Me.BtnAddUnit.UseVisualStyleBackColor = False
        '
        'TxtUBarcode
        '
        Me.TxtUBarcode.BackColor = System.Drawing.Color.White
        Me.TxtUBarcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtUBarcode, "TxtUBarcode")
        Me.TxtUBarcode.ForeColor = System.Drawing.Color.Navy
        Me.TxtUBarcode.Name = "TxtUBarcode"
        '
        'TxtUWohPrice
        '
        Me.TxtUWohPrice.BackColor = System.Drawing.Color.White
        Me.TxtUWohPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtUWohPrice, "TxtUWohPrice")
        Me.TxtUWohPrice.ForeColor = System.Drawing.Color.Maroon
        Me.TxtUWohPrice.Name = "TxtUWohPrice"
        '
        'TxtUminPrice
        '
        Me.TxtUminPrice.BackColor = System.Drawing.Color.White
        Me.TxtUminPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtUminPrice, "TxtUminPrice")
        Me.TxtUminPrice.ForeColor = System.Drawing.Color.Maroon
        Me.TxtUminPrice.Name = "TxtUminPrice"
        '
        'TxtUPrice
        '
        Me.TxtUPrice.BackColor = System.Drawing.Color.White
        Me.TxtUPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtUPrice, "TxtUPrice")
        Me.TxtUPrice.ForeColor = System.Drawing.Color.Maroon
        Me.TxtUPrice.Name = "TxtUPrice"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Name = "Label30"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Name = "Label27"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Name = "Label29"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Name = "Label22"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Name = "Label23"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Name = "Label24"
        '
        'CmbUnitItems
        '
        Me.CmbUnitItems.BackColor = System.Drawing.SystemColors.Control
        Me.CmbUnitItems.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbUnitItems, "CmbUnitItems")
        Me.CmbUnitItems.ForeColor = System.Drawing.Color.Navy
        Me.CmbUnitItems.FormattingEnabled = True
        Me.CmbUnitItems.Name = "CmbUnitItems"
        Me.ToolTip1.SetToolTip(Me.CmbUnitItems, resources.GetString("CmbUnitItems.ToolTip"))
        '
        'TxtFillQty
        '
        Me.TxtFillQty.BackColor = System.Drawing.Color.White
        Me.TxtFillQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtFillQty, "TxtFillQty")
        Me.TxtFillQty.ForeColor = System.Drawing.Color.Maroon
        Me.TxtFillQty.Name = "TxtFillQty"
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPage6.Controls.Add(Me.DataGridView1)
        Me.TabPage6.Controls.Add(Me.Panel2)
        Me.TabPage6.Controls.Add(Me.Label33)
        Me.TabPage6.Controls.Add(Me.DtExpireData)
        Me.TabPage6.Controls.Add(Me.Label67)
        Me.TabPage6.Controls.Add(Me.DUDayNo)
        Me.TabPage6.Controls.Add(Me.Label61)
        Me.TabPage6.Controls.Add(Me.Txtrequset)
        Me.TabPage6.Controls.Add(Me.CmbColor)
        Me.TabPage6.Controls.Add(Me.Label13)
        Me.TabPage6.Controls.Add(Me.CmbSize)
        Me.TabPage6.Controls.Add(Me.Txtpoint)
        Me.TabPage6.Controls.Add(Me.Label12)
        Me.TabPage6.Controls.Add(Me.Label42)
        Me.TabPage6.Controls.Add(Me.Label25)
        Me.TabPage6.Controls.Add(Me.TxtNotesNo)
        Me.TabPage6.Controls.Add(Me.Label7)
        Me.TabPage6.Controls.Add(Me.Label19)
        Me.TabPage6.Controls.Add(Me.Label18)
        Me.TabPage6.Controls.Add(Me.Label17)
        Me.TabPage6.Controls.Add(Me.CmbWarehouseNAme)
        Me.TabPage6.Controls.Add(Me.TxtQtyAv)
        Me.TabPage6.Controls.Add(Me.TxtQtyOpen)
        Me.TabPage6.Controls.Add(Me.BtnAddWare)
        resources.ApplyResources(Me.TabPage6, "TabPage6")
        Me.TabPage6.Name = "TabPage6"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.ColumnHeadersVisible = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WareHouseID, Me.CmbWarehouse, Me.QuantityInW, Me.QuantityAvW, Me.RequestPoint, Me.RequestQuantity, Me.SizeName, Me.ColorName, Me.BatchNo, Me.ExpireDate, Me.ExpireDayNo, Me.ColorID, Me.SizeID, Me.StatusItem, Me.DeleteW})
        Me.DataGridView1.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.GridColor = System.Drawing.Color.Gray
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView1.RowTemplate.Height = 29
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'WareHouseID
        '
        Me.WareHouseID.DataPropertyName = "WareHouseID"
        resources.ApplyResources(Me.WareHouseID, "WareHouseID")
        Me.WareHouseID.Name = "WareHouseID"
        Me.WareHouseID.ReadOnly = True
        '
        'CmbWarehouse
        '
        Me.CmbWarehouse.DataPropertyName = "CmbWarehouse"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.CmbWarehouse.DefaultCellStyle = DataGridViewCellStyle17
        resources.ApplyResources(Me.CmbWarehouse, "CmbWarehouse")
        Me.CmbWarehouse.Name = "CmbWarehouse"
        Me.CmbWarehouse.ReadOnly = True
        Me.CmbWarehouse.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CmbWarehouse.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'QuantityInW
        '
        Me.QuantityInW.DataPropertyName = "QuantityInW"
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Navy
        Me.QuantityInW.DefaultCellStyle = DataGridViewCellStyle18
        resources.ApplyResources(Me.QuantityInW, "QuantityInW")
        Me.QuantityInW.Name = "QuantityInW"
        Me.QuantityInW.ReadOnly = True
        Me.QuantityInW.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'QuantityAvW
        '
        Me.QuantityAvW.DataPropertyName = "QuantityAvW"
        resources.ApplyResources(Me.QuantityAvW, "QuantityAvW")
        Me.QuantityAvW.Name = "QuantityAvW"
        Me.QuantityAvW.ReadOnly = True
        Me.QuantityAvW.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'RequestPoint
        '
        Me.RequestPoint.DataPropertyName = "RequestPoint"
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle19.NullValue = Nothing
        Me.RequestPoint.DefaultCellStyle = DataGridViewCellStyle19
        resources.ApplyResources(Me.RequestPoint, "RequestPoint")
        Me.RequestPoint.Name = "RequestPoint"
        Me.RequestPoint.ReadOnly = True
        Me.RequestPoint.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'RequestQuantity
        '
        Me.RequestQuantity.DataPropertyName = "RequestQuantity"
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle20.NullValue = Nothing
        Me.RequestQuantity.DefaultCellStyle = DataGridViewCellStyle20
        resources.ApplyResources(Me.RequestQuantity, "RequestQuantity")
        Me.RequestQuantity.Name = "RequestQuantity"
        Me.RequestQuantity.ReadOnly = True
        Me.RequestQuantity.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'SizeName
        '
        Me.SizeName.DataPropertyName = "SizeName"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SizeName.DefaultCellStyle = DataGridViewCellStyle21
        Me.SizeName.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.SizeName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.SizeName, "SizeName")
        Me.SizeName.Name = "SizeName"
        Me.SizeName.ReadOnly = True
        Me.SizeName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'ColorName
        '
        Me.ColorName.DataPropertyName = "ColorName"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ColorName.DefaultCellStyle = DataGridViewCellStyle22
        Me.ColorName.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.ColorName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.ColorName, "ColorName")
        Me.ColorName.Name = "ColorName"
        Me.ColorName.ReadOnly = True
        Me.ColorName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'BatchNo
        '
        Me.BatchNo.DataPropertyName = "BatchNo"
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Teal
        Me.BatchNo.DefaultCellStyle = DataGridViewCellStyle23
        resources.ApplyResources(Me.BatchNo, "BatchNo")
        Me.BatchNo.Name = "BatchNo"
        Me.BatchNo.ReadOnly = True
        Me.BatchNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ExpireDate
        '
        Me.ExpireDate.DataPropertyName = "ExpireDate"
        resources.ApplyResources(Me.ExpireDate, "ExpireDate")
        Me.ExpireDate.Name = "ExpireDate"
        Me.ExpireDate.ReadOnly = True
        Me.ExpireDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ExpireDayNo
        '
        Me.ExpireDayNo.DataPropertyName = "ExpireDayNo"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.Red
        Me.ExpireDayNo.DefaultCellStyle = DataGridViewCellStyle24
        resources.ApplyResources(Me.ExpireDayNo, "ExpireDayNo")
        Me.ExpireDayNo.Name = "ExpireDayNo"
        Me.ExpireDayNo.ReadOnly = True
        Me.ExpireDayNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColorID
        '
        Me.ColorID.DataPropertyName = "ColorID"
        resources.ApplyResources(Me.ColorID, "ColorID")
        Me.ColorID.Name = "ColorID"
        Me.ColorID.ReadOnly = True
        '
        'SizeID
        '
        Me.SizeID.DataPropertyName = "SizeID"
        resources.ApplyResources(Me.SizeID, "SizeID")
        Me.SizeID.Name = "SizeID"
        Me.SizeID.ReadOnly = True
        '
        'StatusItem
        '
        Me.StatusItem.DataPropertyName = "StatusItem"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle25.NullValue = False
        Me.StatusItem.DefaultCellStyle = DataGridViewCellStyle25
        resources.ApplyResources(Me.StatusItem, "StatusItem")
        Me.StatusItem.Name = "StatusItem"
        Me.StatusItem.ReadOnly = True
        '
        'DeleteW
        '
        Me.DeleteW.DataPropertyName = "DeleteW"
        resources.ApplyResources(Me.DeleteW, "DeleteW")
        Me.DeleteW.Image = Global.BasicData.My.Resources.Resources.error_32x32
        Me.DeleteW.Name = "DeleteW"
        Me.DeleteW.ReadOnly = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.ChActiveItems)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'ChActiveItems
        '
        resources.ApplyResources(Me.ChActiveItems, "ChActiveItems")
        Me.ChActiveItems.BackColor = System.Drawing.Color.Transparent
        Me.ChActiveItems.ForeColor = System.Drawing.Color.Navy
        Me.ChActiveItems.Name = "ChActiveItems"
        Me.ChActiveItems.UseVisualStyleBackColor = False
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Name = "Label33"
        '
        'DtExpireData
        '
        Me.DtExpireData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.DtExpireData, "DtExpireData")
        Me.DtExpireData.ForeColor = System.Drawing.Color.Maroon
        Me.DtExpireData.Name = "DtExpireData"
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.ForeColor = System.Drawing.Color.White
        Me.Label67.Name = "Label67"
        '
        'DUDayNo
        '
        Me.DUDayNo.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.DUDayNo, "DUDayNo")
        Me.DUDayNo.ForeColor = System.Drawing.Color.Maroon
        Me.DUDayNo.Name = "DUDayNo"
        Me.DUDayNo.ReadOnly = True
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.ForeColor = System.Drawing.Color.White
        Me.Label61.Name = "Label61"
        Me.Label61.Tag = ""
        '
        'Txtrequset
        '
        Me.Txtrequset.BackColor = System.Drawing.Color.White
        Me.Txtrequset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Txtrequset, "Txtrequset")
        Me.Txtrequset.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Txtrequset.Name = "Txtrequset"
        '
        'CmbColor
        '
        Me.CmbColor.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbColor.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbColor.BackColor = System.Drawing.SystemColors.Control
        Me.CmbColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbColor, "CmbColor")
        Me.CmbColor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CmbColor.FormattingEnabled = True
        Me.CmbColor.Name = "CmbColor"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Name = "Label13"
        '
        'CmbSize
        '
        Me.CmbSize.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbSize.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbSize.BackColor = System.Drawing.SystemColors.Control
        Me.CmbSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbSize, "CmbSize")
        Me.CmbSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CmbSize.FormattingEnabled = True
        Me.CmbSize.Name = "CmbSize"
        '
        'Txtpoint
        '
        Me.Txtpoint.BackColor = System.Drawing.Color.White
        Me.Txtpoint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Txtpoint, "Txtpoint")
        Me.Txtpoint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Txtpoint.Name = "Txtpoint"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Name = "Label42"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Name = "Label25"
        '
        'TxtNotesNo
        '
        Me.TxtNotesNo.BackColor = System.Drawing.Color.White
        Me.TxtNotesNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtNotesNo, "TxtNotesNo")
        Me.TxtNotesNo.ForeColor = System.Drawing.Color.Black
        Me.TxtNotesNo.Name = "TxtNotesNo"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Name = "Label19"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Name = "Label18"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Name = "Label17"
        '
        'CmbWarehouseNAme
        '
        Me.CmbWarehouseNAme.BackColor = System.Drawing.SystemColors.Control
        Me.CmbWarehouseNAme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbWarehouseNAme, "CmbWarehouseNAme")
        Me.CmbWarehouseNAme.FormattingEnabled = True
        Me.CmbWarehouseNAme.Name = "CmbWarehouseNAme"
        Me.ToolTip1.SetToolTip(Me.CmbWarehouseNAme, resources.GetString("CmbWarehouseNAme.ToolTip"))
        '
        'TxtQtyAv
        '
        Me.TxtQtyAv.BackColor = System.Drawing.Color.White
        Me.TxtQtyAv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtQtyAv, "TxtQtyAv")
        Me.TxtQtyAv.ForeColor = System.Drawing.Color.Black
        Me.TxtQtyAv.Name = "TxtQtyAv"
        '
        'TxtQtyOpen
        '
        Me.TxtQtyOpen.BackColor = System.Drawing.Color.White
        Me.TxtQtyOpen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtQtyOpen, "TxtQtyOpen")
        Me.TxtQtyOpen.ForeColor = System.Drawing.Color.Black
        Me.TxtQtyOpen.Name = "TxtQtyOpen"
        '
        'BtnAddWare
        '
        Me.BtnAddWare.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnAddWare, "BtnAddWare")
        Me.BtnAddWare.ForeColor = System.Drawing.Color.Black
        Me.BtnAddWare.Image = Global.BasicData.My.Resources.Resources.down_32
        Me.BtnAddWare.Name = "BtnAddWare"
        Me.BtnAddWare.UseVisualStyleBackColor = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.DGVINVOICEJ)
        Me.TabPage1.Controls.Add(Me.Panel3)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        '
        'DGVINVOICEJ
        '
        Me.DGVINVOICEJ.AllowUserToAddRows = False
        Me.DGVINVOICEJ.AllowUserToDeleteRows = False
        Me.DGVINVOICEJ.AllowUserToResizeColumns = False
        Me.DGVINVOICEJ.AllowUserToResizeRows = False
        Me.DGVINVOICEJ.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGVINVOICEJ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVINVOICEJ.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICEJ.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        resources.ApplyResources(Me.DGVINVOICEJ, "DGVINVOICEJ")
        Me.DGVINVOICEJ.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVINVOICEJ.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.S, Me.ItemIDJ, Me.CmbItemNameD, Me.UnitIDJ, Me.CmbUnitD, Me.BatchNoJ, Me.Quantity, Me.QuantityFull, Me.Delete, Me.HidePriceJoin, Me.HidePriceMain})
        Me.DGVINVOICEJ.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVINVOICEJ.DefaultCellStyle = DataGridViewCellStyle27
        Me.DGVINVOICEJ.EnableHeadersVisualStyles = False
        Me.DGVINVOICEJ.GridColor = System.Drawing.Color.Gray
        Me.DGVINVOICEJ.Name = "DGVINVOICEJ"
        Me.DGVINVOICEJ.ReadOnly = True
        Me.DGVINVOICEJ.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICEJ.RowHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.DGVINVOICEJ.RowHeadersVisible = False
        Me.DGVINVOICEJ.RowTemplate.Height = 29
        Me.DGVINVOICEJ.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'S
        '
        Me.S.DataPropertyName = "S"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.White
        Me.S.DefaultCellStyle = DataGridViewCellStyle29
        resources.ApplyResources(Me.S, "S")
        Me.S.Name = "S"
        Me.S.ReadOnly = True
        Me.S.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemIDJ
        '
        Me.ItemIDJ.DataPropertyName = "ItemIDJ"
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.Navy
        Me.ItemIDJ.DefaultCellStyle = DataGridViewCellStyle30
        resources.ApplyResources(Me.ItemIDJ, "ItemIDJ")
        Me.ItemIDJ.Name = "ItemIDJ"
        Me.ItemIDJ.ReadOnly = True
        Me.ItemIDJ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CmbItemNameD
        '
        Me.CmbItemNameD.DataPropertyName = "CmbItemNameD"
        resources.ApplyResources(Me.CmbItemNameD, "CmbItemNameD")
        Me.CmbItemNameD.Name = "CmbItemNameD"
        Me.CmbItemNameD.ReadOnly = True
        Me.CmbItemNameD.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CmbItemNameD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'UnitIDJ
        '
        Me.UnitIDJ.DataPropertyName = "UnitIDJ"
        resources.ApplyResources(Me.UnitIDJ, "UnitIDJ")
        Me.UnitIDJ.Name = "UnitIDJ"
        Me.UnitIDJ.ReadOnly = True
        '
        'CmbUnitD
        '
        Me.CmbUnitD.DataPropertyName = "CmbUnitD"
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CmbUnitD.DefaultCellStyle = DataGridViewCellStyle31
        resources.ApplyResources(Me.CmbUnitD, "CmbUnitD")
        Me.CmbUnitD.Name = "CmbUnitD"
        Me.CmbUnitD.ReadOnly = True
        Me.CmbUnitD.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CmbUnitD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'BatchNoJ
        '
        Me.BatchNoJ.DataPropertyName = "BatchNoJ"
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.Teal
        Me.BatchNoJ.DefaultCellStyle = DataGridViewCellStyle32
        resources.ApplyResources(Me.BatchNoJ, "BatchNoJ")
        Me.BatchNoJ.Name = "BatchNoJ"
        Me.BatchNoJ.ReadOnly = True
        Me.BatchNoJ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Quantity
        '
        Me.Quantity.DataPropertyName = "Quantity"
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Quantity.DefaultCellStyle = DataGridViewCellStyle33
        resources.ApplyResources(Me.Quantity, "Quantity")
        Me.Quantity.Name = "Quantity"
        Me.Quantity.ReadOnly = True
        Me.Quantity.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'QuantityFull
        '
        Me.QuantityFull.DataPropertyName = "QuantityFull"
        resources.ApplyResources(Me.QuantityFull, "QuantityFull")
        Me.QuantityFull.Name = "QuantityFull"
        Me.QuantityFull.ReadOnly = True
        '
        'Delete
        '
        Me.Delete.DataPropertyName = "Delete"
        resources.ApplyResources(Me.Delete, "Delete")
        Me.Delete.Image = Global.BasicData.My.Resources.Resources.error_32x32
        Me.Delete.Name = "Delete"
        Me.Delete.ReadOnly = True
        '
        'HidePriceJoin
        '
        Me.HidePriceJoin.DataPropertyName = "HidePriceJoin"
        resources.ApplyResources(Me.HidePriceJoin, "HidePriceJoin")
        Me.HidePriceJoin.Name = "HidePriceJoin"
        Me.HidePriceJoin.ReadOnly = True
        '
        'HidePriceMain
        '
        Me.HidePriceMain.DataPropertyName = "HidePriceMain"
        resources.ApplyResources(Me.HidePriceMain, "HidePriceMain")
        Me.HidePriceMain.Name = "HidePriceMain"
        Me.HidePriceMain.ReadOnly = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.ChMainItem)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'ChMainItem
        '
        resources.ApplyResources(Me.ChMainItem, "ChMainItem")
        Me.ChMainItem.BackColor = System.Drawing.Color.White
        Me.ChMainItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ChMainItem.Name = "ChMainItem"
        Me.ChMainItem.UseVisualStyleBackColor = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.DGVINVOICEALTER)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        '
        'DGVINVOICEALTER
        '
        Me.DGVINVOICEALTER.AllowUserToAddRows = False
        Me.DGVINVOICEALTER.AllowUserToDeleteRows = False
        Me.DGVINVOICEALTER.AllowUserToResizeColumns = False
        Me.DGVINVOICEALTER.AllowUserToResizeRows = False
        Me.DGVINVOICEALTER.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGVINVOICEALTER.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVINVOICEALTER.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICEALTER.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle34
        resources.ApplyResources(Me.DGVINVOICEALTER, "DGVINVOICEALTER")
        Me.DGVINVOICEALTER.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGVINVOICEALTER.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SS, Me.ItemIDA, Me.CmbItemNameAlter, Me.AlterNotes, Me.DeleteAlter})
        Me.DGVINVOICEALTER.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVINVOICEALTER.DefaultCellStyle = DataGridViewCellStyle35
        Me.DGVINVOICEALTER.EnableHeadersVisualStyles = False
        Me.DGVINVOICEALTER.GridColor = System.Drawing.Color.Gray
        Me.DGVINVOICEALTER.Name = "DGVINVOICEALTER"
        Me.DGVINVOICEALTER.ReadOnly = True
        Me.DGVINVOICEALTER.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle36.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVINVOICEALTER.RowHeadersDefaultCellStyle = DataGridViewCellStyle36
        Me.DGVINVOICEALTER.RowHeadersVisible = False
        Me.DGVINVOICEALTER.RowTemplate.Height = 29
        Me.DGVINVOICEALTER.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'SS
        '
        Me.SS.DataPropertyName = "SS"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle37.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle37.ForeColor = System.Drawing.Color.White
        Me.SS.DefaultCellStyle = DataGridViewCellStyle37
        resources.ApplyResources(Me.SS, "SS")
        Me.SS.Name = "SS"
        Me.SS.ReadOnly = True
        Me.SS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ItemIDA
        '
        Me.ItemIDA.DataPropertyName = "ItemIDA"
        DataGridViewCellStyle38.ForeColor = System.Drawing.Color.Navy
        Me.ItemIDA.DefaultCellStyle = DataGridViewCellStyle38
        resources.ApplyResources(Me.ItemIDA, "ItemIDA")
        Me.ItemIDA.Name = "ItemIDA"
        Me.ItemIDA.ReadOnly = True
        Me.ItemIDA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CmbItemNameAlter
        '
        Me.CmbItemNameAlter.DataPropertyName = "CmbItemNameAlter"
        resources.ApplyResources(Me.CmbItemNameAlter, "CmbItemNameAlter")
        Me.CmbItemNameAlter.Name = "CmbItemNameAlter"
        Me.CmbItemNameAlter.ReadOnly = True
        Me.CmbItemNameAlter.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CmbItemNameAlter.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'AlterNotes
        '
        Me.AlterNotes.DataPropertyName = "AlterNotes"
        DataGridViewCellStyle39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.AlterNotes.DefaultCellStyle = DataGridViewCellStyle39
        resources.ApplyResources(Me.AlterNotes, "AlterNotes")
        Me.AlterNotes.Name = "AlterNotes"
        Me.AlterNotes.ReadOnly = True
        Me.AlterNotes.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DeleteAlter
        '
        Me.DeleteAlter.DataPropertyName = "DeleteAlter"
        resources.ApplyResources(Me.DeleteAlter, "DeleteAlter")
        Me.DeleteAlter.Image = Global.BasicData.My.Resources.Resources.error_32x32
        Me.DeleteAlter.Name = "DeleteAlter"
        Me.DeleteAlter.ReadOnly = True
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.groupBox2)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Controls.Add(Me.lblEncodingTime)
        Me.TabPage4.Controls.Add(Me.txtEncoded)
        Me.TabPage4.Controls.Add(Me.cbLabelLocation)
        Me.TabPage4.Controls.Add(Me.BtnDesginNotes)
        Me.TabPage4.Controls.Add(Me.BtnCamrItems)
        Me.TabPage4.Controls.Add(Me.BtnStandBarcode)
        Me.TabPage4.Controls.Add(Me.BtnPrintMBar)
        Me.TabPage4.Controls.Add(Me.BtnLoadImage)
        Me.TabPage4.Controls.Add(Me.PBImageItem)
        Me.TabPage4.Controls.Add(Me.BtnDeleteImage)
        Me.TabPage4.Controls.Add(Me.BtnPrintBar)
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.Name = "TabPage4"
        '
        'cbLabelLocation
        '
        Me.cbLabelLocation.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cbLabelLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbLabelLocation, "cbLabelLocation")
        Me.cbLabelLocation.FormattingEnabled = True
        Me.cbLabelLocation.Items.AddRange(New Object() {resources.GetString("cbLabelLocation.Items"), resources.GetString("cbLabelLocation.Items1"), resources.GetString("cbLabelLocation.Items2"), resources.GetString("cbLabelLocation.Items3"), resources.GetString("cbLabelLocation.Items4"), resources.GetString("cbLabelLocation.Items5")})
        Me.cbLabelLocation.Name = "cbLabelLocation"
        '
        'BtnDesginNotes
        '
        Me.BtnDesginNotes.BackColor = System.Drawing.Color.Transparent
        Me.BtnDesginNotes.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnDesginNotes, "BtnDesginNotes")
        Me.BtnDesginNotes.Image = Global.BasicData.My.Resources.Resources.Medical_invoice_information_icon
        Me.BtnDesginNotes.Name = "BtnDesginNotes"
        Me.BtnDesginNotes.UseVisualStyleBackColor = False
        '
        'BtnCamrItems
        '
        Me.BtnCamrItems.BackColor = System.Drawing.Color.Transparent
        Me.BtnCamrItems.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnCamrItems, "BtnCamrItems")
        Me.BtnCamrItems.Image = Global.BasicData.My.Resources.Resources.Camera_icon__2_
        Me.BtnCamrItems.Name = "BtnCamrItems"
        Me.BtnCamrItems.UseVisualStyleBackColor = False
        '
        'BtnStandBarcode
        '
        Me.BtnStandBarcode.BackColor = System.Drawing.Color.Transparent
        Me.BtnStandBarcode.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnStandBarcode, "BtnStandBarcode")
        Me.BtnStandBarcode.Image = Global.BasicData.My.Resources.Resources.Barcode_Scanner_icon
        Me.BtnStandBarcode.Name = "BtnStandBarcode"
        Me.BtnStandBarcode.UseVisualStyleBackColor = False
        '
        'BtnPrintMBar
        '
        Me.BtnPrintMBar.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnPrintMBar, "BtnPrintMBar")
        Me.BtnPrintMBar.Image = Global.BasicData.My.Resources.Resources.barcode
        Me.BtnPrintMBar.Name = "BtnPrintMBar"
        Me.BtnPrintMBar.UseVisualStyleBackColor = False
        '
        'BtnLoadImage
        '
        Me.BtnLoadImage.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnLoadImage, "BtnLoadImage")
        Me.BtnLoadImage.Image = Global.BasicData.My.Resources.Resources.check_mark_32x321
        Me.BtnLoadImage.Name = "BtnLoadImage"
        Me.BtnLoadImage.UseVisualStyleBackColor = False
        '
        'PBImageItem
        '
        Me.PBImageItem.BackColor = System.Drawing.Color.White
        Me.PBImageItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PBImageItem.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.PBImageItem, "PBImageItem")
        Me.PBImageItem.Name = "PBImageItem"
        Me.PBImageItem.TabStop = False
        '
        'BtnDeleteImage
        '
        Me.BtnDeleteImage.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnDeleteImage, "BtnDeleteImage")
        Me.BtnDeleteImage.Image = Global.BasicData.My.Resources.Resources.error_32x321
        Me.BtnDeleteImage.Name = "BtnDeleteImage"
        Me.BtnDeleteImage.UseVisualStyleBackColor = False
        '
        'BtnPrintBar
        '
        Me.BtnPrintBar.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnPrintBar, "BtnPrintBar")
        Me.BtnPrintBar.Image = Global.BasicData.My.Resources.Resources.barcode_product
        Me.BtnPrintBar.Name = "BtnPrintBar"
        Me.BtnPrintBar.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.BtnProfitItem)
        Me.TabPage2.Controls.Add(Me.PriePurchase)
        Me.TabPage2.Controls.Add(Me.PriceSales)
        Me.TabPage2.Controls.Add(Me.BtnItemMult)
        Me.TabPage2.Controls.Add(Me.BtnRepetItem)
        Me.TabPage2.Controls.Add(Me.BtnItemOnly)
        Me.TabPage2.Controls.Add(Me.BtnDeleteAll)
        Me.TabPage2.Controls.Add(Me.Label59)
        Me.TabPage2.Controls.Add(Me.Label84)
        Me.TabPage2.Controls.Add(Me.Label83)
        Me.TabPage2.Controls.Add(Me.Label82)
        Me.TabPage2.Controls.Add(Me.LblReComplexQty)
        Me.TabPage2.Controls.Add(Me.Label79)
        Me.TabPage2.Controls.Add(Me.LblComplexQty)
        Me.TabPage2.Controls.Add(Me.Label81)
        Me.TabPage2.Controls.Add(Me.LblRecProdctionQty)
        Me.TabPage2.Controls.Add(Me.Label75)
        Me.TabPage2.Controls.Add(Me.LblProdctionQty)
        Me.TabPage2.Controls.Add(Me.Label77)
        Me.TabPage2.Controls.Add(Me.LblIncSalesmanQty)
        Me.TabPage2.Controls.Add(Me.Label71)
        Me.TabPage2.Controls.Add(Me.LblOutSalesmanQty)
        Me.TabPage2.Controls.Add(Me.Label73)
        Me.TabPage2.Controls.Add(Me.LblIncomQty)
        Me.TabPage2.Controls.Add(Me.Label70)
        Me.TabPage2.Controls.Add(Me.LblOutQty)
        Me.TabPage2.Controls.Add(Me.Label68)
        Me.TabPage2.Controls.Add(Me.LblEditAddQty)
        Me.TabPage2.Controls.Add(Me.Label66)
        Me.TabPage2.Controls.Add(Me.LblEditSubQty)
        Me.TabPage2.Controls.Add(Me.Label64)
        Me.TabPage2.Controls.Add(Me.LblReceiveQty)
        Me.TabPage2.Controls.Add(Me.Label62)
        Me.TabPage2.Controls.Add(Me.LblTransferQty)
        Me.TabPage2.Controls.Add(Me.Label60)
        Me.TabPage2.Controls.Add(Me.LblPurchesQty)
        Me.TabPage2.Controls.Add(Me.Label58)
        Me.TabPage2.Controls.Add(Me.LblRPurchaseQty)
        Me.TabPage2.Controls.Add(Me.Label56)
        Me.TabPage2.Controls.Add(Me.LblRSalesQty)
        Me.TabPage2.Controls.Add(Me.Label54)
        Me.TabPage2.Controls.Add(Me.LblSalesQty)
        Me.TabPage2.Controls.Add(Me.Label51)
        Me.TabPage2.Controls.Add(Me.Label49)
        Me.TabPage2.Controls.Add(Me.Label50)
        Me.TabPage2.Controls.Add(Me.Label48)
        Me.TabPage2.Controls.Add(Me.Label47)
        Me.TabPage2.Controls.Add(Me.Label46)
        Me.TabPage2.Controls.Add(Me.Label45)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        '
        'BtnProfitItem
        '
        Me.BtnProfitItem.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnProfitItem.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnProfitItem, "BtnProfitItem")
        Me.BtnProfitItem.ForeColor = System.Drawing.Color.Maroon
        Me.BtnProfitItem.Image = Global.BasicData.My.Resources.Resources.coupon_icon
        Me.BtnProfitItem.Name = "BtnProfitItem"
        Me.BtnProfitItem.UseVisualStyleBackColor = False
        '
        'PriePurchase
        '
        Me.PriePurchase.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PriePurchase.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.PriePurchase, "PriePurchase")
        Me.PriePurchase.ForeColor = System.Drawing.Color.Maroon
        Me.PriePurchase.Image = Global.BasicData.My.Resources.Resources.price_icon
        Me.PriePurchase.Name = "PriePurchase"
        Me.PriePurchase.UseVisualStyleBackColor = False
        '
        'PriceSales
        '
        Me.PriceSales.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PriceSales.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.PriceSales, "PriceSales")
        Me.PriceSales.ForeColor = System.Drawing.Color.Maroon
        Me.PriceSales.Image = Global.BasicData.My.Resources.Resources.basket_icon
        Me.PriceSales.Name = "PriceSales"
        Me.PriceSales.UseVisualStyleBackColor = False
        '
        'BtnItemMult
        '
        Me.BtnItemMult.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnItemMult.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnItemMult, "BtnItemMult")
        Me.BtnItemMult.ForeColor = System.Drawing.Color.Maroon
        Me.BtnItemMult.Image = Global.BasicData.My.Resources.Resources.gift_icon
        Me.BtnItemMult.Name = "BtnItemMult"
        Me.BtnItemMult.UseVisualStyleBackColor = False
        '
        'BtnRepetItem
        '
        Me.BtnRepetItem.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnRepetItem.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnRepetItem, "BtnRepetItem")
        Me.BtnRepetItem.ForeColor = System.Drawing.Color.Maroon
        Me.BtnRepetItem.Image = Global.BasicData.My.Resources.Resources.check_list_icon
        Me.BtnRepetItem.Name = "BtnRepetItem"
        Me.BtnRepetItem.UseVisualStyleBackColor = False
        '
        'BtnItemOnly
        '
        Me.BtnItemOnly.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnItemOnly.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnItemOnly, "BtnItemOnly")
        Me.BtnItemOnly.ForeColor = System.Drawing.Color.Maroon
        Me.BtnItemOnly.Image = Global.BasicData.My.Resources.Resources.library_icon
        Me.BtnItemOnly.Name = "BtnItemOnly"
        Me.BtnItemOnly.UseVisualStyleBackColor = False
        '
        'BtnDeleteAll
        '
        Me.BtnDeleteAll.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnDeleteAll.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnDeleteAll, "BtnDeleteAll")
        Me.BtnDeleteAll.ForeColor = System.Drawing.Color.Maroon
        Me.BtnDeleteAll.Image = Global.BasicData.My.Resources.Resources.scissors_icon
        Me.BtnDeleteAll.Name = "BtnDeleteAll"
        Me.BtnDeleteAll.UseVisualStyleBackColor = False
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label59.Name = "Label59"
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label84.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label84.Name = "Label84"
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label83.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label83.Name = "Label83"
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.Transparent
        Me.Label82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label82.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label82, "Label82")
        Me.Label82.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label82.Name = "Label82"
        '
        'LblReComplexQty
        '
        Me.LblReComplexQty.BackColor = System.Drawing.Color.White
        Me.LblReComplexQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblReComplexQty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.LblReComplexQty, "LblReComplexQty")
        Me.LblReComplexQty.ForeColor = System.Drawing.Color.Maroon
        Me.LblReComplexQty.Name = "LblReComplexQty"
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label79.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label79, "Label79")
        Me.Label79.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label79.Name = "Label79"
        Me.Label79.Tag = ""
        '
        'LblComplexQty
        '
        Me.LblComplexQty.BackColor = System.Drawing.Color.White
        Me.LblComplexQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblComplexQty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.LblComplexQty, "LblComplexQty")
        Me.LblComplexQty.ForeColor = System.Drawing.Color.Maroon
        Me.LblComplexQty.Name = "LblComplexQty"
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.Color.Transparent
        Me.Label81.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label81.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label81, "Label81")
        Me.Label81.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label81.Name = "Label81"
        '
        'LblRecProdctionQty
        '
        Me.LblRecProdctionQty.BackColor = System.Drawing.Color.White
        Me.LblRecProdctionQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblRecProdctionQty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.LblRecProdctionQty, "LblRecProdctionQty")
        Me.LblRecProdctionQty.ForeColor = System.Drawing.Color.Maroon
        Me.LblRecProdctionQty.Name = "LblRecProdctionQty"
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label75.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label75, "Label75")
        Me.Label75.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label75.Name = "Label75"
        Me.Label75.Tag = ""
        '
        'LblProdctionQty
        '
        Me.LblProdctionQty.BackColor = System.Drawing.Color.White
        Me.LblProdctionQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblProdctionQty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.LblProdctionQty, "LblProdctionQty")
        Me.LblProdctionQty.ForeColor = System.Drawing.Color.Maroon
        Me.LblProdctionQty.Name = "LblProdctionQty"
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label77.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label77, "Label77")
        Me.Label77.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label77.Name = "Label77"
        '
        'LblIncSalesmanQty
        '
        Me.LblIncSalesmanQty.BackColor = System.Drawing.Color.White
        Me.LblIncSalesmanQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblIncSalesmanQty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.LblIncSalesmanQty, "LblIncSalesmanQty")
        Me.LblIncSalesmanQty.ForeColor = System.Drawing.Color.Maroon
        Me.LblIncSalesmanQty.Name = "LblIncSalesmanQty"
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label71.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label71, "Label71")
        Me.Label71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label71.Name = "Label71"
        '
        'LblOutSalesmanQty
        '
        Me.LblOutSalesmanQty.BackColor = System.Drawing.Color.White
        Me.LblOutSalesmanQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblOutSalesmanQty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.LblOutSalesmanQty, "LblOutSalesmanQty")
        Me.LblOutSalesmanQty.ForeColor = System.Drawing.Color.Maroon
        Me.LblOutSalesmanQty.Name = "LblOutSalesmanQty"
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label73.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label73, "Label73")
        Me.Label73.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label73.Name = "Label73"
        '
        'LblIncomQty
        '
        Me.LblIncomQty.BackColor = System.Drawing.Color.White
        Me.LblIncomQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblIncomQty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.LblIncomQty, "LblIncomQty")
        Me.LblIncomQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblIncomQty.Name = "LblIncomQty"
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label70.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label70.Name = "Label70"
        '
        'LblOutQty
        '
        Me.LblOutQty.BackColor = System.Drawing.Color.White
        Me.LblOutQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblOutQty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.LblOutQty, "LblOutQty")
        Me.LblOutQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblOutQty.Name = "LblOutQty"
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label68.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label68.Name = "Label68"
        '
        'LblEditAddQty
        '
        Me.LblEditAddQty.BackColor = System.Drawing.Color.White
        Me.LblEditAddQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblEditAddQty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.LblEditAddQty, "LblEditAddQty")
        Me.LblEditAddQty.ForeColor = System.Drawing.Color.Maroon
        Me.LblEditAddQty.Name = "LblEditAddQty"
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label66.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label66, "Label66")
        Me.Label66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label66.Name = "Label66"
        '
        'LblEditSubQty
        '
        Me.LblEditSubQty.BackColor = System.Drawing.Color.White
        Me.LblEditSubQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblEditSubQty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.LblEditSubQty, "LblEditSubQty")
        Me.LblEditSubQty.ForeColor = System.Drawing.Color.Maroon
        Me.LblEditSubQty.Name = "LblEditSubQty"
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label64.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label64.Name = "Label64"
        '
        'LblReceiveQty
        '
        Me.LblReceiveQty.BackColor = System.Drawing.Color.White
        Me.LblReceiveQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblReceiveQty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.LblReceiveQty, "LblReceiveQty")
        Me.LblReceiveQty.ForeColor = System.Drawing.Color.Maroon
        Me.LblReceiveQty.Name = "LblReceiveQty"
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label62.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label62.Name = "Label62"
        '
        'LblTransferQty
        '
        Me.LblTransferQty.BackColor = System.Drawing.Color.White
        Me.LblTransferQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTransferQty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.LblTransferQty, "LblTransferQty")
        Me.LblTransferQty.ForeColor = System.Drawing.Color.Maroon
        Me.LblTransferQty.Name = "LblTransferQty"
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label60.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label60.Name = "Label60"
        '
        'LblPurchesQty
        '
        Me.LblPurchesQty.BackColor = System.Drawing.Color.White
        Me.LblPurchesQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblPurchesQty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.LblPurchesQty, "LblPurchesQty")
        Me.LblPurchesQty.ForeColor = System.Drawing.Color.Maroon
        Me.LblPurchesQty.Name = "LblPurchesQty"
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label58.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label58.Name = "Label58"
        '
        'LblRPurchaseQty
        '
        Me.LblRPurchaseQty.BackColor = System.Drawing.Color.White
        Me.LblRPurchaseQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblRPurchaseQty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.LblRPurchaseQty, "LblRPurchaseQty")
        Me.LblRPurchaseQty.ForeColor = System.Drawing.Color.Maroon
        Me.LblRPurchaseQty.Name = "LblRPurchaseQty"
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label56.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label56.Name = "Label56"
        '
        'LblRSalesQty
        '
        Me.LblRSalesQty.BackColor = System.Drawing.Color.White
        Me.LblRSalesQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblRSalesQty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.LblRSalesQty, "LblRSalesQty")
        Me.LblRSalesQty.ForeColor = System.Drawing.Color.Maroon
        Me.LblRSalesQty.Name = "LblRSalesQty"
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label54.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label54.Name = "Label54"
        '
        'LblSalesQty
        '
        Me.LblSalesQty.BackColor = System.Drawing.Color.White
        Me.LblSalesQty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblSalesQty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.LblSalesQty, "LblSalesQty")
        Me.LblSalesQty.ForeColor = System.Drawing.Color.Maroon
        Me.LblSalesQty.Name = "LblSalesQty"
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label51.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label51.Name = "Label51"
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label49.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label49.Name = "Label49"
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label50.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label50.Name = "Label50"
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label48.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label48.Name = "Label48"
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label47.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label47.Name = "Label47"
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label46.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label46.Name = "Label46"
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label45.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label45.Name = "Label45"
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "Glyphish-Glyphish-15-tags.ico")
        Me.ImageList2.Images.SetKeyName(1, "Glyphish-Glyphish-68-paperclip.ico")
        Me.ImageList2.Images.SetKeyName(2, "Glyphish-Glyphish-53-house.ico")
        Me.ImageList2.Images.SetKeyName(3, "Glyphish-Glyphish-05-shuffle.ico")
        Me.ImageList2.Images.SetKeyName(4, "Glyphish-Glyphish-195-barcode.ico")
        Me.ImageList2.Images.SetKeyName(5, "Glyphish-Glyphish-12-eye.ico")
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label21.Name = "Label21"
        '
        'CmbType
        '
        Me.CmbType.BackColor = System.Drawing.SystemColors.Control
        Me.CmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbType, "CmbType")
        Me.CmbType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbType.FormattingEnabled = True
        Me.CmbType.Items.AddRange(New Object() {resources.GetString("CmbType.Items"), resources.GetString("CmbType.Items1"), resources.GetString("CmbType.Items2"), resources.GetString("CmbType.Items3"), resources.GetString("CmbType.Items4"), resources.GetString("CmbType.Items5"), resources.GetString("CmbType.Items6")})
        Me.CmbType.Name = "CmbType"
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
        'CmbCompany
        '
        Me.CmbCompany.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbCompany.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbCompany.BackColor = System.Drawing.SystemColors.Control
        Me.CmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCompany.DropDownWidth = 298
        resources.ApplyResources(Me.CmbCompany, "CmbCompany")
        Me.CmbCompany.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbCompany.FormattingEnabled = True
        Me.CmbCompany.Name = "CmbCompany"
        Me.ToolTip1.SetToolTip(Me.CmbCompany, resources.GetString("CmbCompany.ToolTip"))
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Name = "Label2"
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
        Me.CmbGruopName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbGruopName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbGruopName.BackColor = System.Drawing.SystemColors.Control
        Me.CmbGruopName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGruopName.DropDownWidth = 298
        resources.ApplyResources(Me.CmbGruopName, "CmbGruopName")
        Me.CmbGruopName.ForeColor = System.Drawing.Color.Black
        Me.CmbGruopName.FormattingEnabled = True
        Me.CmbGruopName.Name = "CmbGruopName"
        Me.ToolTip1.SetToolTip(Me.CmbGruopName, resources.GetString("CmbGruopName.ToolTip"))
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
        Me.TxtItemNameArb.ForeColor = System.Drawing.Color.Black
        Me.TxtItemNameArb.Name = "TxtItemNameArb"
        '
        'TxtItemNo
        '
        Me.TxtItemNo.BackColor = System.Drawing.Color.White
        Me.TxtItemNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtItemNo, "TxtItemNo")
        Me.TxtItemNo.ForeColor = System.Drawing.Color.Navy
        Me.TxtItemNo.Name = "TxtItemNo"
        Me.TxtItemNo.ReadOnly = True
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Label5.Name = "Label5"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Name = "Label3"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Name = "Label6"
        '
        'CmbUnitName
        '
        Me.CmbUnitName.BackColor = System.Drawing.SystemColors.Control
        Me.CmbUnitName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbUnitName, "CmbUnitName")
        Me.CmbUnitName.ForeColor = System.Drawing.Color.Navy
        Me.CmbUnitName.FormattingEnabled = True
        Me.CmbUnitName.Name = "CmbUnitName"
        Me.ToolTip1.SetToolTip(Me.CmbUnitName, resources.GetString("CmbUnitName.ToolTip"))
        '
        'CmbModeName
        '
        Me.CmbModeName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbModeName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbModeName.BackColor = System.Drawing.SystemColors.Control
        Me.CmbModeName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbModeName.DropDownWidth = 298
        resources.ApplyResources(Me.CmbModeName, "CmbModeName")
        Me.CmbModeName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbModeName.FormattingEnabled = True
        Me.CmbModeName.Name = "CmbModeName"
        Me.ToolTip1.SetToolTip(Me.CmbModeName, resources.GetString("CmbModeName.ToolTip"))
        '
        'CmbGruopNameS
        '
        Me.CmbGruopNameS.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbGruopNameS.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CmbGruopNameS.BackColor = System.Drawing.SystemColors.Control
        Me.CmbGruopNameS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGruopNameS.DropDownWidth = 298
        resources.ApplyResources(Me.CmbGruopNameS, "CmbGruopNameS")
        Me.CmbGruopNameS.ForeColor = System.Drawing.Color.Black
        Me.CmbGruopNameS.FormattingEnabled = True
        Me.CmbGruopNameS.Name = "CmbGruopNameS"
        Me.ToolTip1.SetToolTip(Me.CmbGruopNameS, resources.GetString("CmbGruopNameS.ToolTip"))
        '
        'UnitNameJ
        '
        Me.UnitNameJ.BackColor = System.Drawing.Color.White
        Me.UnitNameJ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.UnitNameJ, "UnitNameJ")
        Me.UnitNameJ.ForeColor = System.Drawing.Color.Maroon
        Me.UnitNameJ.FormattingEnabled = True
        Me.UnitNameJ.Name = "UnitNameJ"
        '
        'RECORDSLABEL
        '
        Me.RECORDSLABEL.BackColor = System.Drawing.Color.White
        Me.RECORDSLABEL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.RECORDSLABEL, "RECORDSLABEL")
        Me.RECORDSLABEL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RECORDSLABEL.Name = "RECORDSLABEL"
        '
        'BtnFirst
        '
        Me.BtnFirst.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnFirst, "BtnFirst")
        Me.BtnFirst.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnFirst.Name = "BtnFirst"
        Me.BtnFirst.UseVisualStyleBackColor = False
        '
        'BtnLast
        '
        Me.BtnLast.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnLast, "BtnLast")
        Me.BtnLast.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnLast.Name = "BtnLast"
        Me.BtnLast.UseVisualStyleBackColor = False
        '
        'BtnPrevious
        '
        Me.BtnPrevious.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnPrevious, "BtnPrevious")
        Me.BtnPrevious.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnPrevious.Name = "BtnPrevious"
        Me.BtnPrevious.UseVisualStyleBackColor = False
        '
        'BtnNext
        '
        Me.BtnNext.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnNext, "BtnNext")
        Me.BtnNext.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnNext.Name = "BtnNext"
        Me.BtnNext.UseVisualStyleBackColor = False
        '
        'LisNo
        '
        Me.LisNo.BackColor = System.Drawing.Color.White
        Me.LisNo.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.LisNo, "LisNo")
        Me.LisNo.ForeColor = System.Drawing.Color.Navy
        Me.LisNo.FormattingEnabled = True
        Me.LisNo.Name = "LisNo"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Name = "Label9"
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
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label43.Name = "Label43"
        '
        'CmbNotes
        '
        Me.CmbNotes.BackColor = System.Drawing.SystemColors.Control
        Me.CmbNotes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbNotes, "CmbNotes")
        Me.CmbNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbNotes.FormattingEnabled = True
        Me.CmbNotes.Items.AddRange(New Object() {resources.GetString("CmbNotes.Items"), resources.GetString("CmbNotes.Items1")})
        Me.CmbNotes.Name = "CmbNotes"
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label69.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources.ApplyResources(Me.Label69, "Label69")
        Me.Label69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label69.Name = "Label69"
        '
        'CmbCurrency
        '
        Me.CmbCurrency.BackColor = System.Drawing.SystemColors.Control
        Me.CmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CmbCurrency, "CmbCurrency")
        Me.CmbCurrency.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbCurrency.FormattingEnabled = True
        Me.CmbCurrency.Items.AddRange(New Object() {resources.GetString("CmbCurrency.Items")})
        Me.CmbCurrency.Name = "CmbCurrency"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.ChFav)
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        '
        'ChFav
        '
        resources.ApplyResources(Me.ChFav, "ChFav")
        Me.ChFav.BackColor = System.Drawing.Color.Transparent
        Me.ChFav.ForeColor = System.Drawing.Color.Navy
        Me.ChFav.Name = "ChFav"
        Me.ChFav.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Name = "Panel1"
        '
        'BtnStopItems
        '
        Me.BtnStopItems.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnStopItems, "BtnStopItems")
        Me.BtnStopItems.ForeColor = System.Drawing.Color.Black
        Me.BtnStopItems.Image = Global.BasicData.My.Resources.Resources.no_data
        Me.BtnStopItems.Name = "BtnStopItems"
        Me.BtnStopItems.UseVisualStyleBackColor = False
        '
        'PBFav
        '
        Me.PBFav.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.PBFav, "PBFav")
        Me.PBFav.Image = Global.BasicData.My.Resources.Resources.Action_bookmark_silver_icon
        Me.PBFav.Name = "PBFav"
        Me.PBFav.TabStop = False
        '
        'BtnVatItems
        '
        Me.BtnVatItems.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnVatItems, "BtnVatItems")
        Me.BtnVatItems.ForeColor = System.Drawing.Color.Black
        Me.BtnVatItems.Image = Global.BasicData.My.Resources.Resources.tax
        Me.BtnVatItems.Name = "BtnVatItems"
        Me.BtnVatItems.UseVisualStyleBackColor = False
        '
        'BtnTreeAcc
        '
        Me.BtnTreeAcc.BackColor = System.Drawing.Color.Transparent
        Me.BtnTreeAcc.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnTreeAcc, "BtnTreeAcc")
        Me.BtnTreeAcc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnTreeAcc.Image = Global.BasicData.My.Resources.Resources.props
        Me.BtnTreeAcc.Name = "BtnTreeAcc"
        Me.BtnTreeAcc.UseVisualStyleBackColor = False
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
        'BtnPrint
        '
        Me.BtnPrint.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnPrint, "BtnPrint")
        Me.BtnPrint.ForeColor = System.Drawing.Color.Black
        Me.BtnPrint.Image = Global.BasicData.My.Resources.Resources.print_32x32
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.UseVisualStyleBackColor = False
        '
        'BtnUndo
        '
        Me.BtnUndo.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnUndo, "BtnUndo")
        Me.BtnUndo.ForeColor = System.Drawing.Color.Black
        Me.BtnUndo.Image = Global.BasicData.My.Resources.Resources.undo_32x32
        Me.BtnUndo.Name = "BtnUndo"
        Me.BtnUndo.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnExit, "BtnExit")
        Me.BtnExit.ForeColor = System.Drawing.Color.Black
        Me.BtnExit.Image = Global.BasicData.My.Resources.Resources.Exit_32x32
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'BtnNew
        '
        Me.BtnNew.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnNew, "BtnNew")
        Me.BtnNew.ForeColor = System.Drawing.Color.Black
        Me.BtnNew.Image = Global.BasicData.My.Resources.Resources.add_32x32
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.UseVisualStyleBackColor = False
        '
        'BtnDelete
        '
        Me.BtnDelete.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnDelete, "BtnDelete")
        Me.BtnDelete.ForeColor = System.Drawing.Color.Black
        Me.BtnDelete.Image = Global.BasicData.My.Resources.Resources.delete_32x32
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'BtnEdit
        '
        Me.BtnEdit.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnEdit, "BtnEdit")
        Me.BtnEdit.ForeColor = System.Drawing.Color.Black
        Me.BtnEdit.Image = Global.BasicData.My.Resources.Resources.edit_32x32
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnSave, "BtnSave")
        Me.BtnSave.ForeColor = System.Drawing.Color.Black
        Me.BtnSave.Image = Global.BasicData.My.Resources.Resources.save_32x32
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.DataPropertyName = "DeleteU"
        resources.ApplyResources(Me.DataGridViewImageColumn1, "DataGridViewImageColumn1")
        Me.DataGridViewImageColumn1.Image = Global.BasicData.My.Resources.Resources.error_32x32
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewImageColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.DataPropertyName = "DeleteU"
        resources.ApplyResources(Me.DataGridViewImageColumn2, "DataGridViewImageColumn2")
        Me.DataGridViewImageColumn2.Image = Global.BasicData.My.Resources.Resources.error_32x32
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.ReadOnly = True
        Me.DataGridViewImageColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewImageColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewImageColumn3
        '
        Me.DataGridViewImageColumn3.DataPropertyName = "Delete"
        resources.ApplyResources(Me.DataGridViewImageColumn3, "DataGridViewImageColumn3")
        Me.DataGridViewImageColumn3.Image = Global.BasicData.My.Resources.Resources.error_32x32
        Me.DataGridViewImageColumn3.Name = "DataGridViewImageColumn3"
        Me.DataGridViewImageColumn3.ReadOnly = True
        '
        'DataGridViewImageColumn4
        '
        Me.DataGridViewImageColumn4.DataPropertyName = "DeleteAlter"
        resources.ApplyResources(Me.DataGridViewImageColumn4, "DataGridViewImageColumn4")
        Me.DataGridViewImageColumn4.Image = Global.BasicData.My.Resources.Resources.error_32x32
        Me.DataGridViewImageColumn4.Name = "DataGridViewImageColumn4"
        Me.DataGridViewImageColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "UnitID"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "CmbUnit"
        DataGridViewCellStyle40.ForeColor = System.Drawing.Color.Navy
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle40
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Qty"
        DataGridViewCellStyle41.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle41.Format = "N0"
        DataGridViewCellStyle41.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle41
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "UnitPriceCostOpen"
        DataGridViewCellStyle42.Format = "N2"
        DataGridViewCellStyle42.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle42
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "UnitPriceCost"
        DataGridViewCellStyle43.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle43.Format = "N2"
        DataGridViewCellStyle43.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle43
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "UnitPriceAverage"
        DataGridViewCellStyle44.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle44.Format = "N2"
        DataGridViewCellStyle44.NullValue = Nothing
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle44
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "UnitSalesPrice"
        DataGridViewCellStyle45.Format = "N2"
        DataGridViewCellStyle45.NullValue = Nothing
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle45
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "UnitMinSalesPrice"
        DataGridViewCellStyle46.Format = "N2"
        DataGridViewCellStyle46.NullValue = Nothing
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle46
        resources.ApplyResources(Me.DataGridViewTextBoxColumn8, "DataGridViewTextBoxColumn8")
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "UnitWholePrice"
        DataGridViewCellStyle47.Format = "N2"
        DataGridViewCellStyle47.NullValue = Nothing
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle47
        resources.ApplyResources(Me.DataGridViewTextBoxColumn9, "DataGridViewTextBoxColumn9")
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "UnitBarcode"
        DataGridViewCellStyle48.ForeColor = System.Drawing.Color.Navy
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle48
        resources.ApplyResources(Me.DataGridViewTextBoxColumn10, "DataGridViewTextBoxColumn10")
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "WareHouseID"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn11, "DataGridViewTextBoxColumn11")
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "CmbWarehouse"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle49
        resources.ApplyResources(Me.DataGridViewTextBoxColumn12, "DataGridViewTextBoxColumn12")
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "QuantityInW"
        DataGridViewCellStyle50.ForeColor = System.Drawing.Color.Navy
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle50
        resources.ApplyResources(Me.DataGridViewTextBoxColumn13, "DataGridViewTextBoxColumn13")
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "QuantityAvW"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn14, "DataGridViewTextBoxColumn14")
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "RequestPoint"
        DataGridViewCellStyle51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle51.NullValue = Nothing
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle51
        resources.ApplyResources(Me.DataGridViewTextBoxColumn15, "DataGridViewTextBoxColumn15")
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "RequestQuantity"
        DataGridViewCellStyle52.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle52.NullValue = Nothing
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle52
        resources.ApplyResources(Me.DataGridViewTextBoxColumn16, "DataGridViewTextBoxColumn16")
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "Note"
        DataGridViewCellStyle53.ForeColor = System.Drawing.Color.Teal
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle53
        resources.ApplyResources(Me.DataGridViewTextBoxColumn17, "DataGridViewTextBoxColumn17")
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "ExpireDate"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn18, "DataGridViewTextBoxColumn18")
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "ID"
        DataGridViewCellStyle54.ForeColor = System.Drawing.Color.Red
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle54
        resources.ApplyResources(Me.DataGridViewTextBoxColumn19, "DataGridViewTextBoxColumn19")
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "S"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn20, "DataGridViewTextBoxColumn20")
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "ItemIDJ"
        DataGridViewCellStyle55.ForeColor = System.Drawing.Color.Navy
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle55
        resources.ApplyResources(Me.DataGridViewTextBoxColumn21, "DataGridViewTextBoxColumn21")
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.DataPropertyName = "CmbItemNameD"
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle56.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(123, Byte), Integer))
        DataGridViewCellStyle56.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle56.ForeColor = System.Drawing.Color.White
        Me.DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle56
        resources.ApplyResources(Me.DataGridViewTextBoxColumn22, "DataGridViewTextBoxColumn22")
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.DataPropertyName = "UnitIDJ"
        DataGridViewCellStyle57.ForeColor = System.Drawing.Color.Navy
        Me.DataGridViewTextBoxColumn23.DefaultCellStyle = DataGridViewCellStyle57
        resources.ApplyResources(Me.DataGridViewTextBoxColumn23, "DataGridViewTextBoxColumn23")
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        Me.DataGridViewTextBoxColumn23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.DataPropertyName = "CmbUnitD"
        DataGridViewCellStyle58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DataGridViewTextBoxColumn24.DefaultCellStyle = DataGridViewCellStyle58
        resources.ApplyResources(Me.DataGridViewTextBoxColumn24, "DataGridViewTextBoxColumn24")
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        Me.DataGridViewTextBoxColumn24.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn24.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.DataPropertyName = "Quantity"
        DataGridViewCellStyle59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DataGridViewTextBoxColumn25.DefaultCellStyle = DataGridViewCellStyle59
        resources.ApplyResources(Me.DataGridViewTextBoxColumn25, "DataGridViewTextBoxColumn25")
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.DataPropertyName = "QuantityFull"
        DataGridViewCellStyle60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DataGridViewTextBoxColumn26.DefaultCellStyle = DataGridViewCellStyle60
        resources.ApplyResources(Me.DataGridViewTextBoxColumn26, "DataGridViewTextBoxColumn26")
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        Me.DataGridViewTextBoxColumn26.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn26.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.DataPropertyName = "HidePriceJoin"
        DataGridViewCellStyle61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DataGridViewTextBoxColumn27.DefaultCellStyle = DataGridViewCellStyle61
        resources.ApplyResources(Me.DataGridViewTextBoxColumn27, "DataGridViewTextBoxColumn27")
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        Me.DataGridViewTextBoxColumn27.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.DataPropertyName = "HidePriceMain"
        DataGridViewCellStyle62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DataGridViewTextBoxColumn28.DefaultCellStyle = DataGridViewCellStyle62
        resources.ApplyResources(Me.DataGridViewTextBoxColumn28, "DataGridViewTextBoxColumn28")
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        Me.DataGridViewTextBoxColumn28.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.DataPropertyName = "HidePriceJoin"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn29, "DataGridViewTextBoxColumn29")
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.DataPropertyName = "HidePriceMain"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn30, "DataGridViewTextBoxColumn30")
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.DataPropertyName = "SS"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn31, "DataGridViewTextBoxColumn31")
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.DataPropertyName = "ItemIDA"
        DataGridViewCellStyle63.ForeColor = System.Drawing.Color.Navy
        Me.DataGridViewTextBoxColumn32.DefaultCellStyle = DataGridViewCellStyle63
        resources.ApplyResources(Me.DataGridViewTextBoxColumn32, "DataGridViewTextBoxColumn32")
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.DataPropertyName = "CmbItemNameAlter"
        DataGridViewCellStyle64.ForeColor = System.Drawing.Color.Navy
        Me.DataGridViewTextBoxColumn33.DefaultCellStyle = DataGridViewCellStyle64
        resources.ApplyResources(Me.DataGridViewTextBoxColumn33, "DataGridViewTextBoxColumn33")
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn33.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.DataPropertyName = "AlterNotes"
        DataGridViewCellStyle65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DataGridViewTextBoxColumn34.DefaultCellStyle = DataGridViewCellStyle65
        resources.ApplyResources(Me.DataGridViewTextBoxColumn34, "DataGridViewTextBoxColumn34")
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn34.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.DataPropertyName = "AlterNotes"
        DataGridViewCellStyle66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DataGridViewTextBoxColumn35.DefaultCellStyle = DataGridViewCellStyle66
        resources.ApplyResources(Me.DataGridViewTextBoxColumn35, "DataGridViewTextBoxColumn35")
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'FrmItems
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.BtnStopItems)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.PBFav)
        Me.Controls.Add(Me.CmbCurrency)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.CmbNotes)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.CmbModeName)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.TxtItemNameEng)
        Me.Controls.Add(Me.BtnVatItems)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.CmbGruopNameS)
        Me.Controls.Add(Me.LisNo)
        Me.Controls.Add(Me.RECORDSLABEL)
        Me.Controls.Add(Me.BtnFirst)
        Me.Controls.Add(Me.BtnLast)
        Me.Controls.Add(Me.BtnPrevious)
        Me.Controls.Add(Me.BtnNext)
        Me.Controls.Add(Me.BtnTreeAcc)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CmbUnitName)
        Me.Controls.Add(Me.BtnFind)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.CmbType)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.BtnUndo)
        Me.Controls.Add(Me.CmbStats)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.CmbCompany)
        Me.Controls.Add(Me.BtnNew)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.CmbGruopName)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.TxtManufactureNo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtItemNameArb)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtLocation)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.TxtExtraDate)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtItemNo)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TxtID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FrmItems"
        Me.groupBox2.ResumeLayout(False)
        Me.groupBox2.PerformLayout()
        CType(Me.barcode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.DataGridViewU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        CType(Me.DGVINVOICEJ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.DGVINVOICEALTER, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.PBImageItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.PBFav, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
