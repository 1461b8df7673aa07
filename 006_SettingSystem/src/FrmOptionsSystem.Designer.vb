Partial Class FrmOptionsSystem
    Inherits System.Windows.Forms.Form

    Friend WithEvents CkCreateBEP As System.Windows.Forms.CheckBox
    Friend WithEvents TxtBackupPath As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnPath As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DULanguege As System.Windows.Forms.DomainUpDown
    Friend WithEvents DUCalendar As System.Windows.Forms.DomainUpDown
    Friend WithEvents CKPrintNameC As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents CBBarcode As System.Windows.Forms.CheckBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ChkPrintInvoice As CheckBox
    Friend WithEvents TxtReturnInvoice As TextBox
    Friend WithEvents TxtDueInvoice As TextBox
    Friend WithEvents ChICons As CheckBox
    Friend WithEvents ChkPost As CheckBox
    Friend WithEvents ChExpress As CheckBox
    Friend WithEvents ChShowFormCashier As CheckBox
    Friend WithEvents TxtDayChange As TextBox
    Friend WithEvents CmbPrice As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents ChSerialGroup As CheckBox
    Friend WithEvents ChSerialItems As CheckBox
    Friend WithEvents ChRepetDis As CheckBox
    Friend WithEvents ChAddUnit As CheckBox
    Friend WithEvents ChTableIn As CheckBox
    Friend WithEvents ChGaidOnly As CheckBox
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents CmbType As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents ChUpdatePrice As CheckBox
    Friend WithEvents DGVPOST As DataGridView
    Friend WithEvents ChOptionPrintDoc As CheckBox
    Friend WithEvents CmbPriceTransfer As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents ChPaymentPos As CheckBox
    Friend WithEvents ChDep As CheckBox
    Friend WithEvents TxtBookDay As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents TMClose As DateTimePicker
    Friend WithEvents Label28 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents TxtExpirDate As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents CmbQtyDei As ComboBox
    Friend WithEvents CmbPriceDei As ComboBox
    Friend WithEvents Label15 As Label
    Friend WithEvents BtnArchive As Button
    Friend WithEvents TxtArchivePath As TextBox
    Friend WithEvents Label39 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents TxtSalesTax As TextBox
    Friend WithEvents Label41 As Label
    Friend WithEvents ChRoundSales As CheckBox
    Friend WithEvents ChkTaxBounsPurchase As CheckBox
    ''' <summary>
    ''' Builds the form: the options on six tabs (general, invoices, items and stock, posting, HR,
    ''' points of sale and tax), each as captions and fields laid out right to left (flipflop mirrors
    ''' them for English), and the save and exit buttons below the tabs. The order of each list is
    ''' the code that SAVERECORD stores and that the other parts read.
    ''' </summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.DULanguege = New System.Windows.Forms.DomainUpDown()
        Me.DUCalendar = New System.Windows.Forms.DomainUpDown()
        Me.DUDay = New System.Windows.Forms.DomainUpDown()
        Me.CmbTypeReport = New System.Windows.Forms.ComboBox()
        Me.ListBoxNameDataBase = New System.Windows.Forms.ComboBox()
        Me.CmbPrice = New System.Windows.Forms.ComboBox()
        Me.CmbPriceTransfer = New System.Windows.Forms.ComboBox()
        Me.CmbType = New System.Windows.Forms.ComboBox()
        Me.CmbPriceDei = New System.Windows.Forms.ComboBox()
        Me.CmbQtyDei = New System.Windows.Forms.ComboBox()
        Me.CmbTypePayCash = New System.Windows.Forms.ComboBox()
        Me.CmbTypeApprovedTax = New System.Windows.Forms.ComboBox()
        Me.CmbOverTime = New System.Windows.Forms.ComboBox()
        Me.CmbAbsentTime = New System.Windows.Forms.ComboBox()
        Me.CmbSettlemant = New System.Windows.Forms.ComboBox()
        Me.TxtBackupPath = New System.Windows.Forms.TextBox()
        Me.TxtArchivePath = New System.Windows.Forms.TextBox()
        Me.TxtDueInvoice = New System.Windows.Forms.TextBox()
        Me.TxtReturnInvoice = New System.Windows.Forms.TextBox()
        Me.TxtDayChange = New System.Windows.Forms.TextBox()
        Me.TxtSalesTax = New System.Windows.Forms.TextBox()
        Me.TxtDayPostNo = New System.Windows.Forms.TextBox()
        Me.TxtPayInstallNo = New System.Windows.Forms.TextBox()
        Me.TxtExpirDate = New System.Windows.Forms.TextBox()
        Me.TxtBookDay = New System.Windows.Forms.TextBox()
        Me.TxtOpOne = New System.Windows.Forms.TextBox()
        Me.TxtCloOne = New System.Windows.Forms.TextBox()
        Me.TxtOpTwo = New System.Windows.Forms.TextBox()
        Me.TxtCloTwo = New System.Windows.Forms.TextBox()
        Me.TxtID = New System.Windows.Forms.TextBox()
        Me.TMClose = New System.Windows.Forms.DateTimePicker()
        Me.ListBoxLeave = New System.Windows.Forms.CheckedListBox()
        Me.DGVPOST = New System.Windows.Forms.DataGridView()
        Me.MDDValueNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MDDCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MDDName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MDDNameEng = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PostAuto = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.BtnPath = New System.Windows.Forms.Button()
        Me.BtnArchive = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.CkCreateBEP = New System.Windows.Forms.CheckBox()
        Me.CKPrintNameC = New System.Windows.Forms.CheckBox()
        Me.ChICons = New System.Windows.Forms.CheckBox()
        Me.ChkPrintInvoice = New System.Windows.Forms.CheckBox()
        Me.ChOptionPrintDoc = New System.Windows.Forms.CheckBox()
        Me.ChDetialDocForms = New System.Windows.Forms.CheckBox()
        Me.ChUserOld = New System.Windows.Forms.CheckBox()
        Me.ChDataBarnches = New System.Windows.Forms.CheckBox()
        Me.CBBarcode = New System.Windows.Forms.CheckBox()
        Me.ChExpress = New System.Windows.Forms.CheckBox()
        Me.ChPrintInvoice = New System.Windows.Forms.CheckBox()
        Me.ChRoundSales = New System.Windows.Forms.CheckBox()
        Me.ChKPriceTax = New System.Windows.Forms.CheckBox()
        Me.ChkTaxBounsSales = New System.Windows.Forms.CheckBox()
        Me.ChkTaxBounsPurchase = New System.Windows.Forms.CheckBox()
        Me.ChNotShowBalanceCustomer = New System.Windows.Forms.CheckBox()
        Me.ChkDeleiveryPrice = New System.Windows.Forms.CheckBox()
        Me.ChDefinCustomerNo = New System.Windows.Forms.CheckBox()
        Me.ChSerialItems = New System.Windows.Forms.CheckBox()
        Me.ChSerialGroup = New System.Windows.Forms.CheckBox()
        Me.ChAddUnit = New System.Windows.Forms.CheckBox()
        Me.ChUpdatePrice = New System.Windows.Forms.CheckBox()
        Me.ChItemsPointQty = New System.Windows.Forms.CheckBox()
        Me.ChExpiredItem = New System.Windows.Forms.CheckBox()
        Me.ChBatchNo = New System.Windows.Forms.CheckBox()
        Me.ChSerialBatchNo = New System.Windows.Forms.CheckBox()
        Me.ChEditUnit = New System.Windows.Forms.CheckBox()
        Me.ChBarcodStock = New System.Windows.Forms.CheckBox()
        Me.ChAddWare = New System.Windows.Forms.CheckBox()
        Me.ChkShowBatchName = New System.Windows.Forms.CheckBox()
        Me.ChkPost = New System.Windows.Forms.CheckBox()
        Me.ChGaidOnly = New System.Windows.Forms.CheckBox()
        Me.ChRepetDis = New System.Windows.Forms.CheckBox()
        Me.ChkNotesGaid = New System.Windows.Forms.CheckBox()
        Me.ChGaidSerialNo = New System.Windows.Forms.CheckBox()
        Me.ChPostVouchares = New System.Windows.Forms.CheckBox()
        Me.ChCostCenter = New System.Windows.Forms.CheckBox()
        Me.ChShowFormCashier = New System.Windows.Forms.CheckBox()
        Me.ChTableIn = New System.Windows.Forms.CheckBox()
        Me.ChPaymentPos = New System.Windows.Forms.CheckBox()
        Me.ChDep = New System.Windows.Forms.CheckBox()
        Me.ChCustomerMobile = New System.Windows.Forms.CheckBox()
        Me.ChReturnInvoiceSMS = New System.Windows.Forms.CheckBox()
        Me.ChAddCustomerCards = New System.Windows.Forms.CheckBox()
        Me.ChkZacatApproved = New System.Windows.Forms.CheckBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.DGVPOST, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Dim english As Boolean = currentLanguage = "en-Us"
        Dim Ar As Func(Of String, String, String) = Function(arb, eng) If(english, eng, arb)
        ' Price types in the order of the item price columns (FrmMantenPriceItems).
        Dim PriceTypes As Object() = {Ar("سعر البيع", "Sales price"), Ar("سعر التكلفة", "Cost price"), Ar("متوسط التكلفة", "Average cost"), Ar("أقل سعر بيع", "Minimum sales price"), Ar("سعر الجملة", "Wholesale price")}
        ' The other parts take the number of decimals from the length of this text less 2.
        Dim Decimals As Object() = {"0.0", "0.00", "0.000", "0.0000"}
        ' The pay items that HR works overtime and absence out on (FrmOverTimeOrder, FrmAbsenceOrder).
        Dim PayParts As Object() = {Ar("الراتب", "Salary"), Ar("الراتب+إضافي+مخاطر+نثريات", "Salary+extra+risk+sundries"), Ar("الراتب+إضافي", "Salary+extra"), Ar("الراتب+إضافي+نثريات", "Salary+extra+sundries"), Ar("الراتب+مخاطر", "Salary+risk")}

        Me.TabPage1.Text = Ar("عام", "General")
        AddField(Me.TabPage1, Me.Label2, Ar("اللغة", "Language"), Me.DULanguege, 0)
        AddField(Me.TabPage1, Me.Label5, Ar("التقويم", "Calendar"), Me.DUCalendar, 1)
        AddField(Me.TabPage1, Me.Label64, Ar("التقارير تبدأ من", "Reports start from"), Me.CmbTypeReport, 2)
        AddField(Me.TabPage1, Me.Label43, Ar("قاعدة بيانات الحضور", "Attendance database"), Me.ListBoxNameDataBase, 3)
        AddField(Me.TabPage1, Me.Label1, Ar("مجلد النسخ الاحتياطي", "Backup folder"), Me.TxtBackupPath, 4)
        AddField(Me.TabPage1, Me.Label39, Ar("مجلد أرشيف المستندات", "Document archive folder"), Me.TxtArchivePath, 5)
        Me.DULanguege.Items.AddRange({"العربية", "English"})
        Me.DUCalendar.Items.AddRange({Ar("ميلادي", "Gregorian"), Ar("هجري", "Hijri")})
        Me.CmbTypeReport.Items.AddRange({Ar("اليوم", "Today"), Ar("بداية الشهر", "Start of the month"), Ar("بداية السنة", "Start of the year"), Ar("قبل شهر", "A month ago"), Ar("قبل سنة", "A year ago")})
        For Each pair In {(Me.TxtBackupPath, Me.BtnPath), (Me.TxtArchivePath, Me.BtnArchive)}
            pair.Item1.SetBounds(pair.Item1.Left + 32, pair.Item1.Top, pair.Item1.Width - 32, pair.Item1.Height)
            pair.Item2.SetBounds(pair.Item1.Left - 32, pair.Item1.Top, 28, 23)
            pair.Item2.Text = "..."
            Me.TabPage1.Controls.Add(pair.Item2)
        Next
        AddChecks(Me.TabPage1, 15 + 32 * 3, {(Me.CkCreateBEP, "نسخة احتياطية عند الخروج", "Back up on exit"), (Me.CKPrintNameC, "طباعة اسم الشركة", "Print the company name"), (Me.ChICons, "إظهار الأيقونات", "Show icons"),
            (Me.ChkPrintInvoice, "اختيار الطابعة قبل الطباعة", "Choose the printer first"), (Me.ChOptionPrintDoc, "خيارات طباعة المستندات", "Ask for print options"), (Me.ChDetialDocForms, "التفاصيل في شاشات المستندات", "Details in document screens"),
            (Me.ChUserOld, "تغيير مستخدم المستند", "Change a document's user"), (Me.ChDataBarnches, "بيانات الفرع في الترويسة", "Branch data in the header")}, english)
        Me.Label9.Text = Ar("اتصل بنا", "Contact us")
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label9.SetBounds(710, 420, 150, 23)
        Me.TabPage1.Controls.Add(Me.Label9)

        Me.TabPage2.Text = Ar("الفواتير", "Invoices")
        AddField(Me.TabPage2, Me.Label3, Ar("التنبيه بالمستحقات (أيام)", "Due invoice warning (days)"), Me.TxtDueInvoice, 0)
        AddField(Me.TabPage2, Me.Label4, Ar("المرتجع خلال (أيام)", "Returns within (days)"), Me.TxtReturnInvoice, 1)
        AddField(Me.TabPage2, Me.Label7, Ar("الاستبدال خلال (أيام)", "Exchanges within (days)"), Me.TxtDayChange, 2)
        AddField(Me.TabPage2, Me.Label44, Ar("أيام تعديل الفاتورة", "Days to edit an invoice"), Me.TxtDayPostNo, 3)
        AddField(Me.TabPage2, Me.Label46, Ar("فترة القسط (أيام)", "Instalment period (days)"), Me.TxtPayInstallNo, 4)
        AddField(Me.TabPage2, Me.Label40, Ar("نسبة الضريبة %", "Sales tax %"), Me.TxtSalesTax, 5)
        AddField(Me.TabPage2, Me.Label6, Ar("سعر المندوب", "Salesman price"), Me.CmbPrice, 6)
        AddField(Me.TabPage2, Me.Label14, Ar("سعر التحويل بين الفروع", "Branch transfer price"), Me.CmbPriceTransfer, 7)
        AddField(Me.TabPage2, Me.Label13, Ar("نوع فاتورة المشتريات", "Purchase invoice type"), Me.CmbType, 8)
        AddField(Me.TabPage2, Me.Label15, Ar("منازل الأسعار", "Price decimals"), Me.CmbPriceDei, 9)
        AddField(Me.TabPage2, Me.Label8, Ar("منازل الكميات", "Quantity decimals"), Me.CmbQtyDei, 10)
        Me.CmbPrice.Items.AddRange(PriceTypes)
        Me.CmbPriceTransfer.Items.Add(Ar("بدون", "None"))
        Me.CmbPriceTransfer.Items.AddRange(PriceTypes)
        Me.CmbType.Items.AddRange({Ar("بدون", "None"), Ar("نقدي", "Cash"), Ar("آجل", "Credit")})
        Me.CmbPriceDei.Items.AddRange(Decimals)
        Me.CmbQtyDei.Items.AddRange(Decimals)
        AddChecks(Me.TabPage2, 15 + 32 * 6, {(Me.CBBarcode, "الباركود على الفاتورة", "Barcode on invoices"), (Me.ChExpress, "الطباعة السريعة للفاتورة", "Express invoice printing"), (Me.ChPrintInvoice, "طباعة فاتورة المبيعات", "Print the sales invoice"),
            (Me.ChRoundSales, "تقريب المبيعات", "Round sales totals"), (Me.ChKPriceTax, "الأسعار شاملة الضريبة", "Prices include tax"), (Me.ChkTaxBounsSales, "ضريبة على مجاني المبيعات", "Tax on free sales quantities"),
            (Me.ChkTaxBounsPurchase, "ضريبة على مجاني المشتريات", "Tax on free purchase quantities"), (Me.ChNotShowBalanceCustomer, "عدم إظهار رصيد العميل", "Hide the customer balance"), (Me.ChkDeleiveryPrice, "إظهار سعر التوصيل", "Show the delivery price"),
            (Me.ChDefinCustomerNo, "إدخال هوية العميل", "Enter the customer's ID")}, english)

        Me.TabPage3.Text = Ar("الأصناف والمخزون", "Items and stock")
        AddField(Me.TabPage3, Me.Label34, Ar("التنبيه بانتهاء الصلاحية (أيام)", "Expiry warning (days)"), Me.TxtExpirDate, 0)
        AddChecks(Me.TabPage3, 15 + 32, {(Me.ChSerialItems, "ترقيم الأصناف تلقائياً", "Number items automatically"), (Me.ChSerialGroup, "ترقيم الأصناف حسب المجموعة", "Number items by group"), (Me.ChAddUnit, "إضافة الأصناف للمستودعات", "Add items to the warehouses"),
            (Me.ChUpdatePrice, "تحديث الأسعار من المشتريات", "Update prices from purchases"), (Me.ChItemsPointQty, "التنبيه عند حد الطلب", "Warn at the reorder point"), (Me.ChExpiredItem, "تفعيل تواريخ الصلاحية", "Track expiry dates"),
            (Me.ChBatchNo, "تفعيل أرقام التشغيلة", "Track batch numbers"), (Me.ChSerialBatchNo, "ترقيم التشغيلات تلقائياً", "Number batches automatically"), (Me.ChEditUnit, "تحديث المستودعات تلقائياً", "Update warehouses automatically"),
            (Me.ChBarcodStock, "الباركود في مستندات المخزون", "Barcode in stock documents"), (Me.ChAddWare, "ربط الأصناف بالمستودعات", "Link items to warehouses"), (Me.ChkShowBatchName, "إظهار اسم التشغيلة", "Show the batch name")}, english)

        Me.TabPage5.Text = Ar("الترحيل", "Posting")
        AddChecks(Me.TabPage5, 15, {(Me.ChkPost, "ترحيل كل المستندات تلقائياً", "Post every document automatically"), (Me.ChGaidOnly, "قيد واحد لكل مستند", "One entry per document"), (Me.ChRepetDis, "تكرار البيان في أسطر القيد", "Repeat the description on lines"),
            (Me.ChkNotesGaid, "رقم المستند في بيان القيد", "Document number in entry notes"), (Me.ChGaidSerialNo, "ترقيم القيود تسلسلياً", "Number entries in sequence"), (Me.ChPostVouchares, "ترحيل السندات مجمعة", "Post vouchers in summary"),
            (Me.ChCostCenter, "تفعيل مراكز التكلفة", "Use cost centres")}, english)
        Me.MDDValueNo.DataPropertyName = "MDDValueNo"
        Me.MDDCode.DataPropertyName = "MDDCode"
        Me.MDDName.DataPropertyName = "MDDName"
        Me.MDDNameEng.DataPropertyName = "MDDNameEng"
        Me.PostAuto.DataPropertyName = "PostAuto"
        For Each col As System.Windows.Forms.DataGridViewColumn In {Me.MDDValueNo, Me.MDDCode, Me.MDDName, Me.MDDNameEng, Me.PostAuto}
            col.Name = col.DataPropertyName
            ' FillData shows each row's name in its row header.
            col.Visible = col Is Me.PostAuto
        Next
        Me.PostAuto.HeaderText = Ar("ترحيل تلقائي", "Post automatically")
        Me.PostAuto.Width = 150
        Me.DGVPOST.AutoGenerateColumns = False
        Me.DGVPOST.AllowUserToAddRows = False
        Me.DGVPOST.AllowUserToDeleteRows = False
        Me.DGVPOST.RowHeadersWidth = 400
        Me.DGVPOST.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MDDValueNo, Me.MDDCode, Me.MDDName, Me.MDDNameEng, Me.PostAuto})
        Me.DGVPOST.SetBounds(10, 15 + 28 * 3, 850, 360)
        Me.TabPage5.Controls.Add(Me.DGVPOST)

        Me.TabPage6.Text = Ar("شؤون الموظفين", "HR")
        AddField(Me.TabPage6, Me.Label48, Ar("أيام الشهر", "Days in a month"), Me.DUDay, 0)
        AddField(Me.TabPage6, Me.Label50, Ar("احتساب الإضافي من", "Overtime worked out on"), Me.CmbOverTime, 1)
        AddField(Me.TabPage6, Me.Label51, Ar("احتساب الغياب من", "Absence worked out on"), Me.CmbAbsentTime, 2)
        AddField(Me.TabPage6, Me.Label52, Ar("احتساب المخالصة من", "Settlement worked out on"), Me.CmbSettlemant, 3)
        AddField(Me.TabPage6, Me.Label56, Ar("بداية الفترة الأولى", "First period starts"), Me.TxtOpOne, 4)
        AddField(Me.TabPage6, Me.Label57, Ar("نهاية الفترة الأولى", "First period ends"), Me.TxtCloOne, 5)
        AddField(Me.TabPage6, Me.Label54, Ar("بداية الفترة الثانية", "Second period starts"), Me.TxtOpTwo, 6)
        AddField(Me.TabPage6, Me.Label55, Ar("نهاية الفترة الثانية", "Second period ends"), Me.TxtCloTwo, 7)
        AddField(Me.TabPage6, Me.Label49, Ar("أيام الإجازة الأسبوعية", "Weekly days off"), Me.ListBoxLeave, 8)
        Me.DUDay.Items.AddRange({Ar("أيام الشهر الفعلية", "Actual days of the month"), Ar("30 يوماً", "30 days")})
        Me.CmbOverTime.Items.AddRange(PayParts)
        Me.CmbAbsentTime.Items.AddRange(PayParts)
        Me.CmbSettlemant.Items.AddRange(PayParts)
        Me.ListBoxLeave.Height = 130
        Me.TxtID.Visible = False
        Me.TabPage6.Controls.Add(Me.TxtID)

        Me.TabPage7.Text = Ar("نقاط البيع والضريبة", "Points of sale and tax")
        AddField(Me.TabPage7, Me.Label19, Ar("مدة الحجز (أيام)", "Booking period (days)"), Me.TxtBookDay, 0)
        AddField(Me.TabPage7, Me.Label28, Ar("وقت إغلاق الطلبات", "Orders close at"), Me.TMClose, 1)
        AddField(Me.TabPage7, Me.Label11, Ar("الدفع في البيع النقدي", "Cash sale payment"), Me.CmbTypePayCash, 2)
        AddField(Me.TabPage7, Me.Label12, Ar("نوع الفاتورة الضريبية", "Tax invoice type"), Me.CmbTypeApprovedTax, 3)
        Me.TMClose.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.TMClose.ShowUpDown = True
        Me.CmbTypePayCash.Items.AddRange({Ar("نقدي", "Cash"), Ar("شبكة", "Bank card")})
        Me.CmbTypeApprovedTax.Items.AddRange({Ar("مبسطة", "Simplified"), Ar("قياسية", "Standard")})
        Me.CmbTypeApprovedTax.Enabled = False
        AddChecks(Me.TabPage7, 15 + 32 * 2, {(Me.ChkZacatApproved, "الربط مع هيئة الزكاة والضريبة", "Linked to ZATCA e-invoicing"), (Me.ChShowFormCashier, "شاشة المندوب في الكاشير", "Salesman screen at the cashier"), (Me.ChTableIn, "الطاولات في الفاتورة", "Tables in invoices"),
            (Me.ChPaymentPos, "شاشة الدفع في نقاط البيع", "Payment screen at the till"), (Me.ChDep, "اختيار القسم في نقاط البيع", "Choose the department at the till"), (Me.ChCustomerMobile, "جوال العميل في الكاشير", "Customer mobile at the cashier"),
            (Me.ChReturnInvoiceSMS, "المرتجع برقم الجوال", "Returns by the customer's mobile"), (Me.ChAddCustomerCards, "بطاقات العملاء بالجوال", "Customer cards by mobile")}, english)

        For Each Cmb In {Me.CmbTypeReport, Me.ListBoxNameDataBase, Me.CmbPrice, Me.CmbPriceTransfer, Me.CmbType, Me.CmbPriceDei, Me.CmbQtyDei, Me.CmbTypePayCash, Me.CmbTypeApprovedTax, Me.CmbOverTime, Me.CmbAbsentTime, Me.CmbSettlemant}
            Cmb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Next
        For Each Du In {Me.DULanguege, Me.DUCalendar, Me.DUDay}
            Du.ReadOnly = True
        Next
        Me.TabControl1.TabPages.AddRange(New System.Windows.Forms.TabPage() {Me.TabPage1, Me.TabPage2, Me.TabPage3, Me.TabPage5, Me.TabPage6, Me.TabPage7})
        Me.TabControl1.SetBounds(8, 8, 878, 500)
        Me.BtnSave.Text = Ar("حفظ", "Save")
        Me.BtnSave.SetBounds(794, 515, 92, 30)
        Me.BtnExit.Text = Ar("خروج", "Exit")
        Me.BtnExit.SetBounds(697, 515, 92, 30)
        Me.OpenFileDialog1.FileName = ""
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.TabControl1, Me.BtnSave, Me.BtnExit})
        Me.ClientSize = New System.Drawing.Size(894, 553)
        Me.RightToLeft = If(english, System.Windows.Forms.RightToLeft.No, System.Windows.Forms.RightToLeft.Yes)
        Me.KeyPreview = True
        Me.Name = "FrmOptionsSystem"
        Me.Text = Ar("خيارات النظام", "System options")
        CType(Me.DGVPOST, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>Places field number index of a tab and its caption: two a row, the first on the right.</summary>
    Private Shared Sub AddField(page As System.Windows.Forms.TabPage, caption As System.Windows.Forms.Label, text As String, field As System.Windows.Forms.Control, index As Integer)
        Dim captionLeft As Integer = If(index Mod 2 = 0, 710, 280)
        Dim top As Integer = 15 + 32 * (index \ 2)
        caption.SetBounds(captionLeft, top, 150, 23)
        caption.Text = text
        field.SetBounds(captionLeft - 220, top, 210, 23)
        page.Controls.Add(caption)
        page.Controls.Add(field)
    End Sub

    ''' <summary>Places check boxes from top down, three a row, the first on the right.</summary>
    Private Shared Sub AddChecks(page As System.Windows.Forms.TabPage, top As Integer, checks As (Box As System.Windows.Forms.CheckBox, Arb As String, Eng As String)(), english As Boolean)
        For i As Integer = 0 To checks.Length - 1
            checks(i).Box.Text = If(english, checks(i).Eng, checks(i).Arb)
            checks(i).Box.SetBounds(580 - 285 * (i Mod 3), top + 28 * (i \ 3), 280, 24)
            page.Controls.Add(checks(i).Box)
        Next
    End Sub
End Class
