Partial Class FrmEmployee
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label6 As Label
    Friend WithEvents TxtEmployeeNameE As TextBox
    Friend WithEvents TxtEmployeeNameA As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents CmbQualification As ComboBox
    Friend WithEvents Label93 As Label
    Friend WithEvents Label92 As Label
    Friend WithEvents CmbMaritalStatus As ComboBox
    Friend WithEvents Label90 As Label
    Friend WithEvents CmbGender As ComboBox
    Friend WithEvents CmbNationality As ComboBox
    Friend WithEvents Label89 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents PCBLog As PictureBox
    Friend WithEvents Label106 As Label
    Friend WithEvents TxtEmail As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TxtMobile As TextBox
    Friend WithEvents TxtPhone As TextBox
    Friend WithEvents TxtAddressE As TextBox
    Friend WithEvents TxtAddressA As TextBox
    Friend WithEvents BtnPrint As Button
    Friend WithEvents BtnUndo As Button
    Friend WithEvents BtnExit As Button
    Friend WithEvents BtnDelete As Button
    Friend WithEvents BtnEdit As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnAddImage As Button
    Friend WithEvents BtnClear As Button
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents TxtImageLog As TextBox
    Friend WithEvents BtnFind As Button
    Friend WithEvents miniToolStrip As ToolStrip
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents Label3 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents CmbBranchName As ComboBox
    Friend WithEvents CmbProfessions As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents TxtPassportNo As TextBox
    Friend WithEvents TxtResidenceNo As TextBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents BtnCamra As Button

    ''' <summary>
    ''' Builds the form: the personal, job, contract and account data on four tabs, each as two
    ''' columns of caption and field laid out right to left (flipflop mirrors them for English), the
    ''' week's working periods in DataGridView2 and the command buttons below the tabs.
    ''' </summary>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TxtEmployeeCode = New System.Windows.Forms.TextBox()
        Me.TxtEmployeeNameA = New System.Windows.Forms.TextBox()
        Me.TxtEmployeeNameE = New System.Windows.Forms.TextBox()
        Me.CmbBranchName = New System.Windows.Forms.ComboBox()
        Me.CmbGender = New System.Windows.Forms.ComboBox()
        Me.DtpDOB = New System.Windows.Forms.DateTimePicker()
        Me.CmbNationality = New System.Windows.Forms.ComboBox()
        Me.CmbType = New System.Windows.Forms.ComboBox()
        Me.CmbMaritalStatus = New System.Windows.Forms.ComboBox()
        Me.CmbQualification = New System.Windows.Forms.ComboBox()
        Me.TxtMajor = New System.Windows.Forms.TextBox()
        Me.CmbProfessions = New System.Windows.Forms.ComboBox()
        Me.TxtResidenceNo = New System.Windows.Forms.TextBox()
        Me.TxtPassportNo = New System.Windows.Forms.TextBox()
        Me.TxtPhone = New System.Windows.Forms.TextBox()
        Me.TxtMobile = New System.Windows.Forms.TextBox()
        Me.TxtEmail = New System.Windows.Forms.TextBox()
        Me.TxtAddressA = New System.Windows.Forms.TextBox()
        Me.TxtAddressE = New System.Windows.Forms.TextBox()
        Me.CmbStatus = New System.Windows.Forms.ComboBox()
        Me.CmbJobDepartment = New System.Windows.Forms.ComboBox()
        Me.CmbJobManager = New System.Windows.Forms.ComboBox()
        Me.DTWorkJob = New System.Windows.Forms.DateTimePicker()
        Me.CmbEmpCategory = New System.Windows.Forms.ComboBox()
        Me.CmbJobID = New System.Windows.Forms.ComboBox()
        Me.CmbCostCenter = New System.Windows.Forms.ComboBox()
        Me.TxtConNo = New System.Windows.Forms.TextBox()
        Me.DTEndContract = New System.Windows.Forms.DateTimePicker()
        Me.CmbEmpPayment = New System.Windows.Forms.ComboBox()
        Me.TxtHouersNo = New System.Windows.Forms.TextBox()
        Me.TxtBasicSalary = New System.Windows.Forms.TextBox()
        Me.TxtHousAllow = New System.Windows.Forms.TextBox()
        Me.TxtTransAllow = New System.Windows.Forms.TextBox()
        Me.TxtHostP = New System.Windows.Forms.TextBox()
        Me.TxtOtherAllow = New System.Windows.Forms.TextBox()
        Me.TxtSocialInsurance = New System.Windows.Forms.TextBox()
        Me.TxtHod5year = New System.Windows.Forms.TextBox()
        Me.TxtNet = New System.Windows.Forms.Label()
        Me.TxtBounsNo = New System.Windows.Forms.TextBox()
        Me.TxtAbsenNo = New System.Windows.Forms.TextBox()
        Me.TxtLeatNo = New System.Windows.Forms.TextBox()
        Me.TxtLeatMNo = New System.Windows.Forms.TextBox()
        Me.TxtAccountNo = New System.Windows.Forms.TextBox()
        Me.TxtAccountNoSD = New System.Windows.Forms.TextBox()
        Me.TxtAccountNoOh = New System.Windows.Forms.TextBox()
        Me.TxtAccountNoLoans = New System.Windows.Forms.TextBox()
        Me.CmbBank = New System.Windows.Forms.ComboBox()
        Me.TxtAccNo = New System.Windows.Forms.TextBox()
        Me.TxtPassword = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.LabelCostCenter = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.BtnBrowse2 = New System.Windows.Forms.Button()
        Me.BtnBrowse3 = New System.Windows.Forms.Button()
        Me.BtnBrowse4 = New System.Windows.Forms.Button()
        Me.BtnBrowse5 = New System.Windows.Forms.Button()
        Me.PCBLog = New System.Windows.Forms.PictureBox()
        Me.TxtImageLog = New System.Windows.Forms.TextBox()
        Me.BtnAddImage = New System.Windows.Forms.Button()
        Me.BtnCamra = New System.Windows.Forms.Button()
        Me.BtnClear = New System.Windows.Forms.Button()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.DayID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DayValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NameDayArb = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NameDayEng = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FromTime1 = New JThomas.Controls.DataGridViewMaskedTextColumn()
        Me.ToTime1 = New JThomas.Controls.DataGridViewMaskedTextColumn()
        Me.FromTime2 = New JThomas.Controls.DataGridViewMaskedTextColumn()
        Me.ToTime2 = New JThomas.Controls.DataGridViewMaskedTextColumn()
        Me.Hourse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnAllDays = New System.Windows.Forms.Button()
        Me.ChAddStock = New System.Windows.Forms.CheckBox()
        Me.lBLlETTER = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.BtnNew = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnUndo = New System.Windows.Forms.Button()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.BtnPrintCard = New System.Windows.Forms.Button()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Dim english As Boolean = currentLanguage = "en-Us"
        Me.TabPage1.Text = If(english, "Personal data", "البيانات الشخصية")
        AddField(Me.TabPage1, Me.Label1, If(english, "Employee code", "رقم الموظف"), Me.TxtEmployeeCode, 0)
        AddField(Me.TabPage1, Me.Label2, If(english, "Arabic name", "الاسم عربي"), Me.TxtEmployeeNameA, 1)
        AddField(Me.TabPage1, Me.Label3, If(english, "English name", "الاسم إنجليزي"), Me.TxtEmployeeNameE, 2)
        AddField(Me.TabPage1, Me.Label4, If(english, "Branch", "الفرع"), Me.CmbBranchName, 3)
        AddField(Me.TabPage1, Me.Label5, If(english, "Gender", "الجنس"), Me.CmbGender, 4)
        AddField(Me.TabPage1, Me.Label6, If(english, "Date of birth", "تاريخ الميلاد"), Me.DtpDOB, 5)
        AddField(Me.TabPage1, Me.Label7, If(english, "Nationality", "الجنسية"), Me.CmbNationality, 6)
        AddField(Me.TabPage1, Me.Label8, If(english, "Employee type", "نوع الموظف"), Me.CmbType, 7)
        AddField(Me.TabPage1, Me.Label9, If(english, "Marital status", "الحالة الاجتماعية"), Me.CmbMaritalStatus, 8)
        AddField(Me.TabPage1, Me.Label10, If(english, "Qualification", "المؤهل"), Me.CmbQualification, 9)
        AddField(Me.TabPage1, Me.Label11, If(english, "Major", "التخصص"), Me.TxtMajor, 10)
        AddField(Me.TabPage1, Me.Label12, If(english, "Profession", "المهنة"), Me.CmbProfessions, 11)
        AddField(Me.TabPage1, Me.Label13, If(english, "Residence no.", "رقم الإقامة"), Me.TxtResidenceNo, 12)
        AddField(Me.TabPage1, Me.Label14, If(english, "Passport no.", "رقم الجواز"), Me.TxtPassportNo, 13)
        AddField(Me.TabPage1, Me.Label15, If(english, "Phone", "الهاتف"), Me.TxtPhone, 14)
        AddField(Me.TabPage1, Me.Label16, If(english, "Mobile", "الجوال"), Me.TxtMobile, 15)
        AddField(Me.TabPage1, Me.Label17, If(english, "E-mail", "البريد الإلكتروني"), Me.TxtEmail, 16)
        AddField(Me.TabPage1, Me.Label18, If(english, "Arabic address", "العنوان عربي"), Me.TxtAddressA, 17)
        AddField(Me.TabPage1, Me.Label19, If(english, "English address", "العنوان إنجليزي"), Me.TxtAddressE, 18)
        Me.TabPage2.Text = If(english, "Job", "بيانات الوظيفة")
        AddField(Me.TabPage2, Me.Label20, If(english, "Status", "حالة الموظف"), Me.CmbStatus, 0)
        AddField(Me.TabPage2, Me.Label21, If(english, "Department", "القسم"), Me.CmbJobDepartment, 1)
        AddField(Me.TabPage2, Me.Label22, If(english, "Manager", "المدير المباشر"), Me.CmbJobManager, 2)
        AddField(Me.TabPage2, Me.Label23, If(english, "Hire date", "تاريخ المباشرة"), Me.DTWorkJob, 3)
        AddField(Me.TabPage2, Me.Label24, If(english, "Category", "الفئة"), Me.CmbEmpCategory, 4)
        AddField(Me.TabPage2, Me.Label25, If(english, "Job title", "الوظيفة"), Me.CmbJobID, 5)
        AddField(Me.TabPage2, Me.LabelCostCenter, If(english, "Cost center", "مركز التكلفة"), Me.CmbCostCenter, 6)
        Me.TabPage3.Text = If(english, "Contract and hours", "العقد والدوام")
        AddField(Me.TabPage3, Me.Label26, If(english, "Contract no.", "رقم العقد"), Me.TxtConNo, 0)
        AddField(Me.TabPage3, Me.Label27, If(english, "Contract end", "نهاية العقد"), Me.DTEndContract, 1)
        AddField(Me.TabPage3, Me.Label28, If(english, "Payment", "طريقة الدفع"), Me.CmbEmpPayment, 2)
        AddField(Me.TabPage3, Me.Label29, If(english, "Working hours", "ساعات العمل"), Me.TxtHouersNo, 3)
        AddField(Me.TabPage3, Me.Label30, If(english, "Basic salary", "الراتب الأساسي"), Me.TxtBasicSalary, 4)
        AddField(Me.TabPage3, Me.Label31, If(english, "Housing allowance", "بدل السكن"), Me.TxtHousAllow, 5)
        AddField(Me.TabPage3, Me.Label32, If(english, "Transport allowance", "بدل النقل"), Me.TxtTransAllow, 6)
        AddField(Me.TabPage3, Me.Label33, If(english, "Health insurance", "التأمين الصحي"), Me.TxtHostP, 7)
        AddField(Me.TabPage3, Me.Label34, If(english, "Other allowances", "بدلات أخرى"), Me.TxtOtherAllow, 8)
        AddField(Me.TabPage3, Me.Label35, If(english, "Social insurance", "التأمينات الاجتماعية"), Me.TxtSocialInsurance, 9)
        AddField(Me.TabPage3, Me.Label36, If(english, "Vacation days", "أيام الإجازة"), Me.TxtHod5year, 10)
        AddField(Me.TabPage3, Me.Label37, If(english, "Net salary", "صافي الراتب"), Me.TxtNet, 11)
        AddField(Me.TabPage3, Me.Label38, If(english, "Overtime rate", "معدل الإضافي"), Me.TxtBounsNo, 12)
        AddField(Me.TabPage3, Me.Label39, If(english, "Absence rate", "معدل الغياب"), Me.TxtAbsenNo, 13)
        AddField(Me.TabPage3, Me.Label40, If(english, "Lateness rate", "معدل التأخير"), Me.TxtLeatNo, 14)
        AddField(Me.TabPage3, Me.Label41, If(english, "Lateness factor", "مضاعف التأخير"), Me.TxtLeatMNo, 15)
        Me.TabPage4.Text = If(english, "Accounts", "الحسابات")
        AddField(Me.TabPage4, Me.Label42, If(english, "Employee account", "حساب الموظف"), Me.TxtAccountNo, 0)
        AddField(Me.TabPage4, Me.Label43, If(english, "Salaries account", "حساب الرواتب"), Me.TxtAccountNoSD, 1)
        AddField(Me.TabPage4, Me.Label44, If(english, "Custody account", "حساب العهد"), Me.TxtAccountNoOh, 2)
        AddField(Me.TabPage4, Me.Label45, If(english, "Loans account", "حساب السلف"), Me.TxtAccountNoLoans, 3)
        AddField(Me.TabPage4, Me.Label46, If(english, "Bank", "البنك"), Me.CmbBank, 4)
        AddField(Me.TabPage4, Me.Label47, If(english, "Bank account no.", "رقم الحساب البنكي"), Me.TxtAccNo, 5)
        AddField(Me.TabPage4, Me.Label48, If(english, "Password", "كلمة المرور"), Me.TxtPassword, 6)
        For Each pair In {(Me.TxtAccountNo, Me.BtnBrowse2), (Me.TxtAccountNoSD, Me.BtnBrowse3), (Me.TxtAccountNoOh, Me.BtnBrowse4), (Me.TxtAccountNoLoans, Me.BtnBrowse5)}
            pair.Item1.SetBounds(pair.Item1.Left + 32, pair.Item1.Top, pair.Item1.Width - 32, pair.Item1.Height)
            pair.Item2.SetBounds(pair.Item1.Left - 32, pair.Item1.Top, 28, 23)
            pair.Item2.Text = "..."
            pair.Item1.Parent.Controls.Add(pair.Item2)
        Next
        Me.CmbType.Items.AddRange(If(english, New Object() {"Saudi", "Non-Saudi"}, New Object() {"سعودي", "غير سعودي"}))
        Me.CmbEmpPayment.Items.AddRange(If(english, New Object() {"Cash", "Bank transfer"}, New Object() {"نقدي", "تحويل بنكي"}))
        Me.CmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbEmpPayment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TxtNet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lBLlETTER.SetBounds(110, 15 + 32 * 8, 750, 23)
        Me.TabPage3.Controls.Add(Me.lBLlETTER)
        Me.PCBLog.SetBounds(20, 15, 165, 150)
        Me.PCBLog.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PCBLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtImageLog.Visible = False
        For Each pic In {(Me.BtnAddImage, "صورة", "Picture"), (Me.BtnCamra, "كاميرا", "Camera"), (Me.BtnClear, "مسح", "Clear")}
            pic.Item1.Text = If(english, pic.Item3, pic.Item2)
        Next
        Me.BtnAddImage.SetBounds(20, 170, 53, 25)
        Me.BtnCamra.SetBounds(76, 170, 53, 25)
        Me.BtnClear.SetBounds(132, 170, 53, 25)
        Me.TabPage1.Controls.AddRange(New System.Windows.Forms.Control() {Me.PCBLog, Me.TxtImageLog, Me.BtnAddImage, Me.BtnCamra, Me.BtnClear})
        Me.DayID.Name = "DayID"
        Me.DayID.DataPropertyName = "DayID"
        Me.DayValue.Name = "DayValue"
        Me.DayValue.DataPropertyName = "DayValue"
        Me.NameDayArb.Name = "NameDayArb"
        Me.NameDayArb.DataPropertyName = "NameDayArb"
        Me.NameDayEng.Name = "NameDayEng"
        Me.NameDayEng.DataPropertyName = "NameDayEng"
        Me.FromTime1.Name = "FromTime1"
        Me.FromTime1.DataPropertyName = "FromTime1"
        Me.ToTime1.Name = "ToTime1"
        Me.ToTime1.DataPropertyName = "ToTime1"
        Me.FromTime2.Name = "FromTime2"
        Me.FromTime2.DataPropertyName = "FromTime2"
        Me.ToTime2.Name = "ToTime2"
        Me.ToTime2.DataPropertyName = "ToTime2"
        Me.Hourse.Name = "Hourse"
        Me.Hourse.DataPropertyName = "Hourse"
        Me.DayID.Visible = False
        Me.DayValue.Visible = False
        Me.NameDayArb.Visible = Not english
        Me.NameDayEng.Visible = english
        Me.NameDayArb.HeaderText = "اليوم"
        Me.NameDayEng.HeaderText = "Day"
        Me.FromTime1.HeaderText = If(english, "From 1", "من 1")
        Me.ToTime1.HeaderText = If(english, "To 1", "إلى 1")
        Me.FromTime2.HeaderText = If(english, "From 2", "من 2")
        Me.ToTime2.HeaderText = If(english, "To 2", "إلى 2")
        Me.Hourse.HeaderText = If(english, "Hours", "الساعات")
        Me.FromTime1.Mask = "00:00:00"
        Me.ToTime1.Mask = "00:00:00"
        Me.FromTime2.Mask = "00:00:00"
        Me.ToTime2.Mask = "00:00:00"
        Me.DataGridView2.AutoGenerateColumns = False
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DayID, Me.DayValue, Me.NameDayArb, Me.NameDayEng, Me.FromTime1, Me.ToTime1, Me.FromTime2, Me.ToTime2, Me.Hourse})
        Me.DataGridView2.SetBounds(20, 15 + 32 * 9, 830, 190)
        Me.BtnAllDays.Text = If(english, "Same times every day", "نفس الأوقات لكل الأيام")
        Me.BtnAllDays.SetBounds(690, 15 + 32 * 9 + 195, 160, 25)
        Me.ChAddStock.Text = If(english, "Apply the times to all employees", "تطبيق الأوقات على كل الموظفين")
        Me.ChAddStock.SetBounds(380, 15 + 32 * 9 + 195, 300, 25)
        Me.TabPage3.Controls.AddRange(New System.Windows.Forms.Control() {Me.DataGridView2, Me.BtnAllDays, Me.ChAddStock})
        Me.TabControl1.TabPages.AddRange(New System.Windows.Forms.TabPage() {Me.TabPage1, Me.TabPage2, Me.TabPage3, Me.TabPage4})
        Me.TabControl1.SetBounds(8, 8, 878, 560)
        Me.OpenFileDialog1.FileName = ""
        Dim buttonLeft As Integer = 790
        For Each btn In {(Me.BtnNew, "جديد", "New"), (Me.BtnSave, "حفظ", "Save"), (Me.BtnEdit, "تعديل", "Edit"), (Me.BtnDelete, "حذف", "Delete"), (Me.BtnUndo, "تراجع", "Undo"), (Me.BtnPrint, "طباعة", "Print"), (Me.BtnPrintCard, "طباعة البطاقة", "Print card"), (Me.BtnFind, "بحث", "Find"), (Me.BtnExit, "خروج", "Exit")}
            btn.Item1.Text = If(english, btn.Item3, btn.Item2)
            btn.Item1.SetBounds(buttonLeft, 575, 92, 30)
            Me.Controls.Add(btn.Item1)
            buttonLeft -= 97
        Next
        Me.Controls.Add(Me.TabControl1)
        Me.ClientSize = New System.Drawing.Size(894, 615)
        Me.RightToLeft = If(english, System.Windows.Forms.RightToLeft.No, System.Windows.Forms.RightToLeft.Yes)
        Me.KeyPreview = True
        Me.Name = "FrmEmployee"
        Me.Text = If(english, "Employees", "بيانات الموظفين")
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>Places field number index of a tab and its caption: two a row, the first on the right.</summary>
    Private Shared Sub AddField(page As System.Windows.Forms.TabPage, caption As System.Windows.Forms.Label, text As String, field As System.Windows.Forms.Control, index As Integer)
        Dim captionLeft As Integer = If(index Mod 2 = 0, 750, 410)
        Dim top As Integer = 15 + 32 * (index \ 2)
        caption.SetBounds(captionLeft, top, 110, 23)
        caption.Text = text
        field.SetBounds(captionLeft - 220, top, 210, 23)
        page.Controls.Add(caption)
        page.Controls.Add(field)
    End Sub
End Class
