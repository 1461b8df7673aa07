<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrintes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPrintes))
        Me.ChBIn = New System.Windows.Forms.CheckBox()
        Me.ChCIn = New System.Windows.Forms.CheckBox()
        Me.ChVIn = New System.Windows.Forms.CheckBox()
        Me.TxtUnder = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CmbReport = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CmbVouchers = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtCompanyName = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CmbBarcde = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CmbCashier1 = New System.Windows.Forms.ComboBox()
        Me.CmbPrintInvoice1 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ChPQutatoin = New System.Windows.Forms.CheckBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.ChPPurchase = New System.Windows.Forms.CheckBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.ChPTransfer = New System.Windows.Forms.CheckBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.ChPrintOutSales = New System.Windows.Forms.CheckBox()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.ChCashIn = New System.Windows.Forms.CheckBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.ChPBarcode = New System.Windows.Forms.CheckBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.ChPrintReciveVou = New System.Windows.Forms.CheckBox()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.ChPrintPayVou = New System.Windows.Forms.CheckBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.ChRPPurchase = New System.Windows.Forms.CheckBox()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.ChRPSales = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbPrintInvoice2 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbCashier2 = New System.Windows.Forms.ComboBox()
        Me.CmbSizePrintInvoice1 = New System.Windows.Forms.ComboBox()
        Me.CmbSizeReport = New System.Windows.Forms.ComboBox()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.ChPrintPreparation = New System.Windows.Forms.CheckBox()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.ChprintOrderPurchases = New System.Windows.Forms.CheckBox()
        Me.CmbSizeVouchers = New System.Windows.Forms.ComboBox()
        Me.CmbSizePrintInvoice2 = New System.Windows.Forms.ComboBox()
        Me.ChPIn = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.ChRIn = New System.Windows.Forms.CheckBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmbSizeCashier1 = New System.Windows.Forms.ComboBox()
        Me.CmbSizeCashier2 = New System.Windows.Forms.ComboBox()
        Me.CmbSizeBarcde = New System.Windows.Forms.ComboBox()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.SuspendLayout()
        '
        'ChBIn
        '
        resources.ApplyResources(Me.ChBIn, "ChBIn")
        Me.ChBIn.BackColor = System.Drawing.Color.Transparent
        Me.ChBIn.Checked = True
        Me.ChBIn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChBIn.ForeColor = System.Drawing.Color.Olive
        Me.ChBIn.Name = "ChBIn"
        Me.ChBIn.UseVisualStyleBackColor = False
        '
        'ChCIn
        '
        resources.ApplyResources(Me.ChCIn, "ChCIn")
        Me.ChCIn.BackColor = System.Drawing.Color.Transparent
        Me.ChCIn.ForeColor = System.Drawing.Color.Maroon
        Me.ChCIn.Name = "ChCIn"
        Me.ChCIn.UseVisualStyleBackColor = False
        '
        'ChVIn
        '
        resources.ApplyResources(Me.ChVIn, "ChVIn")
        Me.ChVIn.BackColor = System.Drawing.Color.Transparent
        Me.ChVIn.ForeColor = System.Drawing.Color.Olive
        Me.ChVIn.Name = "ChVIn"
        Me.ChVIn.UseVisualStyleBackColor = False
        '
        'TxtUnder
        '
        resources.ApplyResources(Me.TxtUnder, "TxtUnder")
        Me.TxtUnder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtUnder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtUnder.Name = "TxtUnder"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.Name = "Label19"
        '
        'CmbReport
        '
        resources.ApplyResources(Me.CmbReport, "CmbReport")
        Me.CmbReport.BackColor = System.Drawing.SystemColors.Control
        Me.CmbReport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbReport.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbReport.FormattingEnabled = True
        Me.CmbReport.Name = "CmbReport"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Name = "Label15"
        '
        'CmbVouchers
        '
        resources.ApplyResources(Me.CmbVouchers, "CmbVouchers")
        Me.CmbVouchers.BackColor = System.Drawing.SystemColors.Control
        Me.CmbVouchers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbVouchers.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbVouchers.FormattingEnabled = True
        Me.CmbVouchers.Name = "CmbVouchers"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Name = "Label14"
        '
        'TxtCompanyName
        '
        resources.ApplyResources(Me.TxtCompanyName, "TxtCompanyName")
        Me.TxtCompanyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCompanyName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCompanyName.Name = "TxtCompanyName"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.Name = "Label13"
        '
        'CmbBarcde
        '
        resources.ApplyResources(Me.CmbBarcde, "CmbBarcde")
        Me.CmbBarcde.BackColor = System.Drawing.SystemColors.Control
        Me.CmbBarcde.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBarcde.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbBarcde.FormattingEnabled = True
        Me.CmbBarcde.Name = "CmbBarcde"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Name = "Label12"
        '
        'CmbCashier1
        '
        resources.ApplyResources(Me.CmbCashier1, "CmbCashier1")
        Me.CmbCashier1.BackColor = System.Drawing.SystemColors.Control
        Me.CmbCashier1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCashier1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbCashier1.FormattingEnabled = True
        Me.CmbCashier1.Name = "CmbCashier1"
        '
        'CmbPrintInvoice1
        '
        resources.ApplyResources(Me.CmbPrintInvoice1, "CmbPrintInvoice1")
        Me.CmbPrintInvoice1.BackColor = System.Drawing.SystemColors.Control
        Me.CmbPrintInvoice1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPrintInvoice1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbPrintInvoice1.FormattingEnabled = True
        Me.CmbPrintInvoice1.Name = "CmbPrintInvoice1"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Name = "Label3"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ChVIn)
        Me.Panel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel1.Name = "Panel1"
        '
        'Panel4
        '
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.ChBIn)
        Me.Panel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel4.Name = "Panel4"
        '
        'Panel6
        '
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.ChCIn)
        Me.Panel6.ForeColor = System.Drawing.Color.Navy
        Me.Panel6.Name = "Panel6"
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.ChPQutatoin)
        Me.Panel3.Name = "Panel3"
        '
        'ChPQutatoin
        '
        resources.ApplyResources(Me.ChPQutatoin, "ChPQutatoin")
        Me.ChPQutatoin.BackColor = System.Drawing.Color.Transparent
        Me.ChPQutatoin.ForeColor = System.Drawing.Color.Maroon
        Me.ChPQutatoin.Name = "ChPQutatoin"
        Me.ChPQutatoin.UseVisualStyleBackColor = False
        '
        'Panel7
        '
        resources.ApplyResources(Me.Panel7, "Panel7")
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.ChPPurchase)
        Me.Panel7.Name = "Panel7"
        '
        'ChPPurchase
        '
        resources.ApplyResources(Me.ChPPurchase, "ChPPurchase")
        Me.ChPPurchase.BackColor = System.Drawing.Color.Transparent
        Me.ChPPurchase.ForeColor = System.Drawing.Color.Maroon
        Me.ChPPurchase.Name = "ChPPurchase"
        Me.ChPPurchase.UseVisualStyleBackColor = False
        '
        'Panel8
        '
        resources.ApplyResources(Me.Panel8, "Panel8")
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.ChPTransfer)
        Me.Panel8.Name = "Panel8"
        '
        'ChPTransfer
        '
        resources.ApplyResources(Me.ChPTransfer, "ChPTransfer")
        Me.ChPTransfer.BackColor = System.Drawing.Color.Transparent
        Me.ChPTransfer.ForeColor = System.Drawing.Color.Maroon
        Me.ChPTransfer.Name = "ChPTransfer"
        Me.ChPTransfer.UseVisualStyleBackColor = False
        '
        'Panel9
        '
        resources.ApplyResources(Me.Panel9, "Panel9")
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.ChPrintOutSales)
        Me.Panel9.Name = "Panel9"
        '
        'ChPrintOutSales
        '
        resources.ApplyResources(Me.ChPrintOutSales, "ChPrintOutSales")
        Me.ChPrintOutSales.BackColor = System.Drawing.Color.Transparent
        Me.ChPrintOutSales.ForeColor = System.Drawing.Color.Maroon
        Me.ChPrintOutSales.Name = "ChPrintOutSales"
        Me.ChPrintOutSales.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        resources.ApplyResources(Me.BtnExit, "BtnExit")
        Me.BtnExit.BackColor = System.Drawing.Color.Transparent
        Me.BtnExit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnExit.Image = My.Resources.Resources.Exit_32x32
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        resources.ApplyResources(Me.BtnSave, "BtnSave")
        Me.BtnSave.BackColor = System.Drawing.Color.Transparent
        Me.BtnSave.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnSave.Image = My.Resources.Resources.save_32x32
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'Panel10
        '
        resources.ApplyResources(Me.Panel10, "Panel10")
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.ChCashIn)
        Me.Panel10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel10.Name = "Panel10"
        '
        'ChCashIn
        '
        resources.ApplyResources(Me.ChCashIn, "ChCashIn")
        Me.ChCashIn.BackColor = System.Drawing.Color.Transparent
        Me.ChCashIn.ForeColor = System.Drawing.Color.Olive
        Me.ChCashIn.Name = "ChCashIn"
        Me.ChCashIn.UseVisualStyleBackColor = False
        '
        'Panel11
        '
        resources.ApplyResources(Me.Panel11, "Panel11")
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.ChPBarcode)
        Me.Panel11.ForeColor = System.Drawing.Color.Navy
        Me.Panel11.Name = "Panel11"
        '
        'ChPBarcode
        '
        resources.ApplyResources(Me.ChPBarcode, "ChPBarcode")
        Me.ChPBarcode.BackColor = System.Drawing.Color.Transparent
        Me.ChPBarcode.ForeColor = System.Drawing.Color.Maroon
        Me.ChPBarcode.Name = "ChPBarcode"
        Me.ChPBarcode.UseVisualStyleBackColor = False
        '
        'Panel12
        '
        resources.ApplyResources(Me.Panel12, "Panel12")
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.ChPrintReciveVou)
        Me.Panel12.ForeColor = System.Drawing.Color.Navy
        Me.Panel12.Name = "Panel12"
        '
        'ChPrintReciveVou
        '
        resources.ApplyResources(Me.ChPrintReciveVou, "ChPrintReciveVou")
        Me.ChPrintReciveVou.BackColor = System.Drawing.Color.Transparent
        Me.ChPrintReciveVou.ForeColor = System.Drawing.Color.Maroon
        Me.ChPrintReciveVou.Name = "ChPrintReciveVou"
        Me.ChPrintReciveVou.UseVisualStyleBackColor = False
        '
        'Panel13
        '
        resources.ApplyResources(Me.Panel13, "Panel13")
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.ChPrintPayVou)
        Me.Panel13.ForeColor = System.Drawing.Color.Navy
        Me.Panel13.Name = "Panel13"
        '
        'ChPrintPayVou
        '
        resources.ApplyResources(Me.ChPrintPayVou, "ChPrintPayVou")
        Me.ChPrintPayVou.BackColor = System.Drawing.Color.Transparent
        Me.ChPrintPayVou.ForeColor = System.Drawing.Color.Maroon
        Me.ChPrintPayVou.Name = "ChPrintPayVou"
        Me.ChPrintPayVou.UseVisualStyleBackColor = False
        '
        'Panel14
        '
        resources.ApplyResources(Me.Panel14, "Panel14")
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.ChRPPurchase)
        Me.Panel14.Name = "Panel14"
        '
        'ChRPPurchase
        '
        resources.ApplyResources(Me.ChRPPurchase, "ChRPPurchase")
        Me.ChRPPurchase.BackColor = System.Drawing.Color.Transparent
        Me.ChRPPurchase.ForeColor = System.Drawing.Color.Maroon
        Me.ChRPPurchase.Name = "ChRPPurchase"
        Me.ChRPPurchase.UseVisualStyleBackColor = False
        '
        'Panel15
        '
        resources.ApplyResources(Me.Panel15, "Panel15")
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.ChRPSales)
        Me.Panel15.Name = "Panel15"
        '
        'ChRPSales
        '
        resources.ApplyResources(Me.ChRPSales, "ChRPSales")
        Me.ChRPSales.BackColor = System.Drawing.Color.Transparent
        Me.ChRPSales.ForeColor = System.Drawing.Color.Maroon
        Me.ChRPSales.Name = "ChRPSales"
        Me.ChRPSales.UseVisualStyleBackColor = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Name = "Label1"
        '
        'CmbPrintInvoice2
        '
        resources.ApplyResources(Me.CmbPrintInvoice2, "CmbPrintInvoice2")
        Me.CmbPrintInvoice2.BackColor = System.Drawing.SystemColors.Control
        Me.CmbPrintInvoice2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPrintInvoice2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbPrintInvoice2.FormattingEnabled = True
        Me.CmbPrintInvoice2.Name = "CmbPrintInvoice2"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Name = "Label2"
        '
        'CmbCashier2
        '
        resources.ApplyResources(Me.CmbCashier2, "CmbCashier2")
        Me.CmbCashier2.BackColor = System.Drawing.SystemColors.Control
        Me.CmbCashier2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCashier2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbCashier2.FormattingEnabled = True
        Me.CmbCashier2.Name = "CmbCashier2"
        '
        'CmbSizePrintInvoice1
        '
        resources.ApplyResources(Me.CmbSizePrintInvoice1, "CmbSizePrintInvoice1")
        Me.CmbSizePrintInvoice1.BackColor = System.Drawing.SystemColors.Control
        Me.CmbSizePrintInvoice1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSizePrintInvoice1.ForeColor = System.Drawing.Color.Maroon
        Me.CmbSizePrintInvoice1.FormattingEnabled = True
        Me.CmbSizePrintInvoice1.Items.AddRange(New Object() {resources.GetString("CmbSizePrintInvoice1.Items"), resources.GetString("CmbSizePrintInvoice1.Items1"), resources.GetString("CmbSizePrintInvoice1.Items2"), resources.GetString("CmbSizePrintInvoice1.Items3"), resources.GetString("CmbSizePrintInvoice1.Items4")})
        Me.CmbSizePrintInvoice1.Name = "CmbSizePrintInvoice1"
        '
        'CmbSizeReport
        '
        resources.ApplyResources(Me.CmbSizeReport, "CmbSizeReport")
        Me.CmbSizeReport.BackColor = System.Drawing.SystemColors.Control
        Me.CmbSizeReport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSizeReport.ForeColor = System.Drawing.Color.Maroon
        Me.CmbSizeReport.FormattingEnabled = True
        Me.CmbSizeReport.Items.AddRange(New Object() {resources.GetString("CmbSizeReport.Items"), resources.GetString("CmbSizeReport.Items1"), resources.GetString("CmbSizeReport.Items2"), resources.GetString("CmbSizeReport.Items3"), resources.GetString("CmbSizeReport.Items4")})
        Me.CmbSizeReport.Name = "CmbSizeReport"
        '
        'Panel18
        '
        resources.ApplyResources(Me.Panel18, "Panel18")
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel18.Controls.Add(Me.ChPrintPreparation)
        Me.Panel18.Name = "Panel18"
        '
        'ChPrintPreparation
        '
        resources.ApplyResources(Me.ChPrintPreparation, "ChPrintPreparation")
        Me.ChPrintPreparation.BackColor = System.Drawing.Color.Transparent
        Me.ChPrintPreparation.ForeColor = System.Drawing.Color.Maroon
        Me.ChPrintPreparation.Name = "ChPrintPreparation"
        Me.ChPrintPreparation.UseVisualStyleBackColor = False
        '
        'Panel19
        '
        resources.ApplyResources(Me.Panel19, "Panel19")
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel19.Controls.Add(Me.ChprintOrderPurchases)
        Me.Panel19.Name = "Panel19"
        '
        'ChprintOrderPurchases
        '
        resources.ApplyResources(Me.ChprintOrderPurchases, "ChprintOrderPurchases")
        Me.ChprintOrderPurchases.BackColor = System.Drawing.Color.Transparent
        Me.ChprintOrderPurchases.ForeColor = System.Drawing.Color.Maroon
        Me.ChprintOrderPurchases.Name = "ChprintOrderPurchases"
        Me.ChprintOrderPurchases.UseVisualStyleBackColor = False
        '
        'CmbSizeVouchers
        '
        resources.ApplyResources(Me.CmbSizeVouchers, "CmbSizeVouchers")
        Me.CmbSizeVouchers.BackColor = System.Drawing.SystemColors.Control
        Me.CmbSizeVouchers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSizeVouchers.ForeColor = System.Drawing.Color.Maroon
        Me.CmbSizeVouchers.FormattingEnabled = True
        Me.CmbSizeVouchers.Items.AddRange(New Object() {resources.GetString("CmbSizeVouchers.Items"), resources.GetString("CmbSizeVouchers.Items1"), resources.GetString("CmbSizeVouchers.Items2"), resources.GetString("CmbSizeVouchers.Items3"), resources.GetString("CmbSizeVouchers.Items4")})
        Me.CmbSizeVouchers.Name = "CmbSizeVouchers"
        '
        'CmbSizePrintInvoice2
        '
        resources.ApplyResources(Me.CmbSizePrintInvoice2, "CmbSizePrintInvoice2")
        Me.CmbSizePrintInvoice2.BackColor = System.Drawing.SystemColors.Control
        Me.CmbSizePrintInvoice2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSizePrintInvoice2.ForeColor = System.Drawing.Color.Maroon
        Me.CmbSizePrintInvoice2.FormattingEnabled = True
        Me.CmbSizePrintInvoice2.Items.AddRange(New Object() {resources.GetString("CmbSizePrintInvoice2.Items"), resources.GetString("CmbSizePrintInvoice2.Items1"), resources.GetString("CmbSizePrintInvoice2.Items2"), resources.GetString("CmbSizePrintInvoice2.Items3"), resources.GetString("CmbSizePrintInvoice2.Items4")})
        Me.CmbSizePrintInvoice2.Name = "CmbSizePrintInvoice2"
        '
        'ChPIn
        '
        resources.ApplyResources(Me.ChPIn, "ChPIn")
        Me.ChPIn.BackColor = System.Drawing.Color.Transparent
        Me.ChPIn.ForeColor = System.Drawing.Color.Olive
        Me.ChPIn.Name = "ChPIn"
        Me.ChPIn.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.ChPIn)
        Me.Panel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel2.Name = "Panel2"
        '
        'CheckBox2
        '
        resources.ApplyResources(Me.CheckBox2, "CheckBox2")
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.ForeColor = System.Drawing.Color.Olive
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'Panel17
        '
        resources.ApplyResources(Me.Panel17, "Panel17")
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Controls.Add(Me.CheckBox2)
        Me.Panel17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel17.Name = "Panel17"
        '
        'ChRIn
        '
        resources.ApplyResources(Me.ChRIn, "ChRIn")
        Me.ChRIn.BackColor = System.Drawing.Color.Transparent
        Me.ChRIn.ForeColor = System.Drawing.Color.Olive
        Me.ChRIn.Name = "ChRIn"
        Me.ChRIn.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.ChRIn)
        Me.Panel5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel5.Name = "Panel5"
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.ForeColor = System.Drawing.Color.Olive
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Panel16
        '
        resources.ApplyResources(Me.Panel16, "Panel16")
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Controls.Add(Me.CheckBox1)
        Me.Panel16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel16.Name = "Panel16"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Name = "Label7"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Name = "Label5"
        '
        'CmbSizeCashier1
        '
        resources.ApplyResources(Me.CmbSizeCashier1, "CmbSizeCashier1")
        Me.CmbSizeCashier1.BackColor = System.Drawing.SystemColors.Control
        Me.CmbSizeCashier1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSizeCashier1.ForeColor = System.Drawing.Color.Maroon
        Me.CmbSizeCashier1.FormattingEnabled = True
        Me.CmbSizeCashier1.Items.AddRange(New Object() {resources.GetString("CmbSizeCashier1.Items"), resources.GetString("CmbSizeCashier1.Items1"), resources.GetString("CmbSizeCashier1.Items2"), resources.GetString("CmbSizeCashier1.Items3"), resources.GetString("CmbSizeCashier1.Items4")})
        Me.CmbSizeCashier1.Name = "CmbSizeCashier1"
        '
        'CmbSizeCashier2
        '
        resources.ApplyResources(Me.CmbSizeCashier2, "CmbSizeCashier2")
        Me.CmbSizeCashier2.BackColor = System.Drawing.SystemColors.Control
        Me.CmbSizeCashier2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSizeCashier2.ForeColor = System.Drawing.Color.Maroon
        Me.CmbSizeCashier2.FormattingEnabled = True
        Me.CmbSizeCashier2.Items.AddRange(New Object() {resources.GetString("CmbSizeCashier2.Items"), resources.GetString("CmbSizeCashier2.Items1"), resources.GetString("CmbSizeCashier2.Items2"), resources.GetString("CmbSizeCashier2.Items3"), resources.GetString("CmbSizeCashier2.Items4")})
        Me.CmbSizeCashier2.Name = "CmbSizeCashier2"
        '
        'CmbSizeBarcde
        '
        resources.ApplyResources(Me.CmbSizeBarcde, "CmbSizeBarcde")
        Me.CmbSizeBarcde.BackColor = System.Drawing.SystemColors.Control
        Me.CmbSizeBarcde.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSizeBarcde.ForeColor = System.Drawing.Color.Maroon
        Me.CmbSizeBarcde.FormattingEnabled = True
        Me.CmbSizeBarcde.Items.AddRange(New Object() {resources.GetString("CmbSizeBarcde.Items"), resources.GetString("CmbSizeBarcde.Items1"), resources.GetString("CmbSizeBarcde.Items2"), resources.GetString("CmbSizeBarcde.Items3"), resources.GetString("CmbSizeBarcde.Items4")})
        Me.CmbSizeBarcde.Name = "CmbSizeBarcde"
        '
        'FrmPrintes
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.CmbSizeBarcde)
        Me.Controls.Add(Me.CmbSizeCashier2)
        Me.Controls.Add(Me.CmbSizeCashier1)
        Me.Controls.Add(Me.CmbCashier2)
        Me.Controls.Add(Me.CmbPrintInvoice2)
        Me.Controls.Add(Me.CmbReport)
        Me.Controls.Add(Me.CmbVouchers)
        Me.Controls.Add(Me.CmbPrintInvoice1)
        Me.Controls.Add(Me.CmbBarcde)
        Me.Controls.Add(Me.CmbCashier1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CmbSizePrintInvoice2)
        Me.Controls.Add(Me.CmbSizeVouchers)
        Me.Controls.Add(Me.Panel19)
        Me.Controls.Add(Me.Panel18)
        Me.Controls.Add(Me.CmbSizeReport)
        Me.Controls.Add(Me.CmbSizePrintInvoice1)
        Me.Controls.Add(Me.Panel17)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel16)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Panel14)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.TxtUnder)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.TxtCompanyName)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FrmPrintes"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnExit As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents CmbCashier1 As ComboBox
    Friend WithEvents CmbPrintInvoice1 As ComboBox
    Friend WithEvents CmbBarcde As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Public WithEvents TxtCompanyName As TextBox
    Friend WithEvents CmbReport As ComboBox
    Friend WithEvents Label15 As Label
    Friend WithEvents CmbVouchers As ComboBox
    Friend WithEvents Label14 As Label
    Public WithEvents TxtUnder As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents ChBIn As CheckBox
    Friend WithEvents ChCIn As CheckBox
    Friend WithEvents ChVIn As CheckBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents ChPQutatoin As CheckBox
    Friend WithEvents Panel7 As Panel
    Friend WithEvents ChPPurchase As CheckBox
    Friend WithEvents Panel8 As Panel
    Friend WithEvents ChPTransfer As CheckBox
    Friend WithEvents Panel9 As Panel
    Friend WithEvents ChPrintOutSales As CheckBox
    Friend WithEvents Panel10 As Panel
    Friend WithEvents ChCashIn As CheckBox
    Friend WithEvents Panel11 As Panel
    Friend WithEvents ChPBarcode As CheckBox
    Friend WithEvents Panel12 As Panel
    Friend WithEvents ChPrintReciveVou As CheckBox
    Friend WithEvents Panel13 As Panel
    Friend WithEvents ChPrintPayVou As CheckBox
    Friend WithEvents Panel14 As Panel
    Friend WithEvents ChRPPurchase As CheckBox
    Friend WithEvents Panel15 As Panel
    Friend WithEvents ChRPSales As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents CmbPrintInvoice2 As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents CmbCashier2 As ComboBox
    Friend WithEvents CmbSizePrintInvoice1 As ComboBox
    Friend WithEvents CmbSizeReport As ComboBox
    Friend WithEvents Panel18 As Panel
    Friend WithEvents ChPrintPreparation As CheckBox
    Friend WithEvents Panel19 As Panel
    Friend WithEvents ChprintOrderPurchases As CheckBox
    Friend WithEvents CmbSizeVouchers As ComboBox
    Friend WithEvents CmbSizePrintInvoice2 As ComboBox
    Friend WithEvents ChPIn As CheckBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents Panel17 As Panel
    Friend WithEvents ChRIn As CheckBox
    Friend WithEvents Panel5 As Panel
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Panel16 As Panel
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents CmbSizeCashier1 As ComboBox
    Friend WithEvents CmbSizeCashier2 As ComboBox
    Friend WithEvents CmbSizeBarcde As ComboBox
End Class
