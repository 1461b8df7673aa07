<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmAccountVirualBalanceBedget
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAccountVirualBalanceBedget))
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
        DGVINVOICE = New DataGridView()
        Sr = New DataGridViewTextBoxColumn()
        AccID = New DataGridViewTextBoxColumn()
        AccName = New DataGridViewTextBoxColumn()
        CmbMainFinalAccount = New DataGridViewComboBoxColumn()
        StartDebit = New DataGridViewTextBoxColumn()
        BalanceDebit = New DataGridViewTextBoxColumn()
        BalanceCredit = New DataGridViewTextBoxColumn()
        Bal = New DataGridViewTextBoxColumn()
        VirualBalance = New DataGridViewTextBoxColumn()
        VirualBalanceDiff = New DataGridViewTextBoxColumn()
        VirualBalanceStats = New DataGridViewTextBoxColumn()
        MainFinalAccount = New DataGridViewTextBoxColumn()
        LevelAccount = New DataGridViewTextBoxColumn()
        JoinCostCenter = New DataGridViewTextBoxColumn()
        MainOrSub = New DataGridViewTextBoxColumn()
        CmbAccountName = New ComboBox()
        CmbLevel = New ComboBox()
        Label1 = New Label()
        Label5 = New Label()
        Label2 = New Label()
        DTFrom = New Classes.NullableDateTimePicker1()
        DTTo = New Classes.NullableDateTimePicker1()
        Label3 = New Label()
        Label4 = New Label()
        DataGridViewTextBoxColumn1 = New DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn2 = New DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn3 = New DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn4 = New DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn5 = New DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn6 = New DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn7 = New DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn8 = New DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn9 = New DataGridViewTextBoxColumn()
        Panel1 = New Panel()
        ChKStartBalance = New CheckBox()
        LabelCostCenter = New Label()
        CmbCostCenter = New ComboBox()
        CmbFininName = New ComboBox()
        Label7 = New Label()
        BtnShow = New Button()
        BtnPrint = New Button()
        BtnExit = New Button()
        CmbTypeRport = New ComboBox()
        Label8 = New Label()
        CmbBranch = New Classes.UserBranches()
        CType(DGVINVOICE, ComponentModel.ISupportInitialize).BeginInit()
        Panel1.SuspendLayout()
        SuspendLayout()
        ' 
        ' DGVINVOICE
        ' 
        resources.ApplyResources(DGVINVOICE, "DGVINVOICE")
        DGVINVOICE.AllowUserToAddRows = False
        DGVINVOICE.AllowUserToDeleteRows = False
        DGVINVOICE.AllowUserToResizeColumns = False
        DGVINVOICE.AllowUserToResizeRows = False
        DGVINVOICE.BackgroundColor = Color.WhiteSmoke
        DGVINVOICE.BorderStyle = BorderStyle.Fixed3D
        DGVINVOICE.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle1.BackColor = Color.FromArgb(CByte(11), CByte(67), CByte(123))
        DataGridViewCellStyle1.Font = New Font("Times New Roman", 11F, FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = Color.White
        DataGridViewCellStyle1.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = DataGridViewTriState.[True]
        DGVINVOICE.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        DGVINVOICE.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DGVINVOICE.Columns.AddRange(New DataGridViewColumn() {Sr, AccID, AccName, CmbMainFinalAccount, StartDebit, BalanceDebit, BalanceCredit, Bal, VirualBalance, VirualBalanceDiff, VirualBalanceStats, MainFinalAccount, LevelAccount, JoinCostCenter, MainOrSub})
        DGVINVOICE.Cursor = Cursors.Hand
        DataGridViewCellStyle2.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = SystemColors.Window
        DataGridViewCellStyle2.Font = New Font("Times New Roman", 11F, FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = DataGridViewTriState.[False]
        DGVINVOICE.DefaultCellStyle = DataGridViewCellStyle2
        DGVINVOICE.EnableHeadersVisualStyles = False
        DGVINVOICE.GridColor = Color.Gray
        DGVINVOICE.Name = "DGVINVOICE"
        DGVINVOICE.ReadOnly = True
        DGVINVOICE.RowHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
        DGVINVOICE.RowHeadersVisible = False
        DGVINVOICE.RowTemplate.Height = 28
        DGVINVOICE.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' 
        ' Sr
        ' 
        Sr.DataPropertyName = "Sr"
        DataGridViewCellStyle3.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.BackColor = Color.FromArgb(CByte(11), CByte(67), CByte(123))
        DataGridViewCellStyle3.Font = New Font("Times New Roman", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        DataGridViewCellStyle3.ForeColor = Color.White
        Sr.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Sr, "Sr")
        Sr.Name = "Sr"
        Sr.ReadOnly = True
        Sr.SortMode = DataGridViewColumnSortMode.NotSortable
        ' 
        ' AccID
        ' 
        AccID.DataPropertyName = "AccID"
        resources.ApplyResources(AccID, "AccID")
        AccID.Name = "AccID"
        AccID.ReadOnly = True
        AccID.SortMode = DataGridViewColumnSortMode.NotSortable
        ' 
        ' AccName
        ' 
        AccName.DataPropertyName = "AccName"
        DataGridViewCellStyle4.Alignment = DataGridViewContentAlignment.MiddleLeft
        AccName.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(AccName, "AccName")
        AccName.Name = "AccName"
        AccName.ReadOnly = True
        AccName.SortMode = DataGridViewColumnSortMode.NotSortable
        ' 
        ' CmbMainFinalAccount
        ' 
        CmbMainFinalAccount.DataPropertyName = "CmbMainFinalAccount"
        CmbMainFinalAccount.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        resources.ApplyResources(CmbMainFinalAccount, "CmbMainFinalAccount")
        CmbMainFinalAccount.Name = "CmbMainFinalAccount"
        CmbMainFinalAccount.ReadOnly = True
        CmbMainFinalAccount.Resizable = DataGridViewTriState.[True]
        ' 
        ' StartDebit
        ' 
        StartDebit.DataPropertyName = "StartDebit"
        DataGridViewCellStyle5.Format = "N2"
        StartDebit.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(StartDebit, "StartDebit")
        StartDebit.Name = "StartDebit"
        StartDebit.ReadOnly = True
        StartDebit.SortMode = DataGridViewColumnSortMode.NotSortable
        ' 
        ' BalanceDebit
        ' 
        BalanceDebit.DataPropertyName = "BalanceDebit"
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        BalanceDebit.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(BalanceDebit, "BalanceDebit")
        BalanceDebit.Name = "BalanceDebit"
        BalanceDebit.ReadOnly = True
        BalanceDebit.SortMode = DataGridViewColumnSortMode.NotSortable
        ' 
        ' BalanceCredit
        ' 
        BalanceCredit.DataPropertyName = "BalanceCredit"
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        BalanceCredit.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(BalanceCredit, "BalanceCredit")
        BalanceCredit.Name = "BalanceCredit"
        BalanceCredit.ReadOnly = True
        BalanceCredit.SortMode = DataGridViewColumnSortMode.NotSortable
        ' 
        ' Bal
        ' 
        Bal.DataPropertyName = "Bal"
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Bal.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Bal, "Bal")
        Bal.Name = "Bal"
        Bal.ReadOnly = True
        Bal.SortMode = DataGridViewColumnSortMode.NotSortable
        ' 
        ' VirualBalance
        ' 
        VirualBalance.DataPropertyName = "VirualBalance"
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        VirualBalance.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(VirualBalance, "VirualBalance")
        VirualBalance.Name = "VirualBalance"
        VirualBalance.ReadOnly = True
        VirualBalance.SortMode = DataGridViewColumnSortMode.NotSortable
        ' 
        ' VirualBalanceDiff
        ' 
        VirualBalanceDiff.DataPropertyName = "VirualBalanceDiff"
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = Nothing
        VirualBalanceDiff.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(VirualBalanceDiff, "VirualBalanceDiff")
        VirualBalanceDiff.Name = "VirualBalanceDiff"
        VirualBalanceDiff.ReadOnly = True
        VirualBalanceDiff.SortMode = DataGridViewColumnSortMode.NotSortable
        ' 
        ' VirualBalanceStats
        ' 
        VirualBalanceStats.DataPropertyName = "VirualBalanceStats"
        DataGridViewCellStyle11.ForeColor = Color.Blue
        VirualBalanceStats.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(VirualBalanceStats, "VirualBalanceStats")
        VirualBalanceStats.Name = "VirualBalanceStats"
        VirualBalanceStats.ReadOnly = True
        VirualBalanceStats.SortMode = DataGridViewColumnSortMode.NotSortable
        ' 
        ' MainFinalAccount
        ' 
        MainFinalAccount.DataPropertyName = "MainFinalAccount"
        resources.ApplyResources(MainFinalAccount, "MainFinalAccount")
        MainFinalAccount.Name = "MainFinalAccount"
        MainFinalAccount.ReadOnly = True
        ' 
        ' LevelAccount
        ' 
        LevelAccount.DataPropertyName = "LevelAccount"
        resources.ApplyResources(LevelAccount, "LevelAccount")
        LevelAccount.Name = "LevelAccount"
        LevelAccount.ReadOnly = True
        ' 
        ' JoinCostCenter
        ' 
        JoinCostCenter.DataPropertyName = "JoinCostCenter"
        resources.ApplyResources(JoinCostCenter, "JoinCostCenter")
        JoinCostCenter.Name = "JoinCostCenter"
        JoinCostCenter.ReadOnly = True
        ' 
        ' MainOrSub
        ' 
        MainOrSub.DataPropertyName = "MainOrSub"
        resources.ApplyResources(MainOrSub, "MainOrSub")
        MainOrSub.Name = "MainOrSub"
        MainOrSub.ReadOnly = True
        ' 
        ' CmbAccountName
        ' 
        resources.ApplyResources(CmbAccountName, "CmbAccountName")
        CmbAccountName.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        CmbAccountName.AutoCompleteSource = AutoCompleteSource.ListItems
        CmbAccountName.BackColor = Color.WhiteSmoke
        CmbAccountName.ForeColor = Color.DarkSlateGray
        CmbAccountName.FormattingEnabled = True
        CmbAccountName.Name = "CmbAccountName"
        ' 
        ' CmbLevel
        ' 
        resources.ApplyResources(CmbLevel, "CmbLevel")
        CmbLevel.BackColor = Color.WhiteSmoke
        CmbLevel.DropDownStyle = ComboBoxStyle.DropDownList
        CmbLevel.ForeColor = Color.DarkSlateGray
        CmbLevel.FormattingEnabled = True
        CmbLevel.Name = "CmbLevel"
        CmbLevel.Sorted = True
        ' 
        ' Label1
        ' 
        resources.ApplyResources(Label1, "Label1")
        Label1.BackColor = Color.LightGray
        Label1.BorderStyle = BorderStyle.FixedSingle
        Label1.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label1.Name = "Label1"
        Label1.Tag = ""
        ' 
        ' Label5
        ' 
        resources.ApplyResources(Label5, "Label5")
        Label5.BackColor = Color.LightGray
        Label5.BorderStyle = BorderStyle.FixedSingle
        Label5.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label5.Name = "Label5"
        Label5.Tag = ""
        ' 
        ' Label2
        ' 
        resources.ApplyResources(Label2, "Label2")
        Label2.BackColor = Color.LightGray
        Label2.BorderStyle = BorderStyle.FixedSingle
        Label2.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label2.Name = "Label2"
        Label2.Tag = ""
        ' 
        ' DTFrom
        ' 
        resources.ApplyResources(DTFrom, "DTFrom")
        DTFrom.BackColor = Color.Transparent
        DTFrom.BorderStyle = BorderStyle.FixedSingle
        DTFrom.Name = "DTFrom"
        DTFrom.Value = Nothing
        ' 
        ' DTTo
        ' 
        resources.ApplyResources(DTTo, "DTTo")
        DTTo.BackColor = Color.Transparent
        DTTo.BorderStyle = BorderStyle.FixedSingle
        DTTo.Name = "DTTo"
        DTTo.Value = Nothing
        ' 
        ' Label3
        ' 
        resources.ApplyResources(Label3, "Label3")
        Label3.BackColor = Color.LightGray
        Label3.BorderStyle = BorderStyle.FixedSingle
        Label3.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label3.Name = "Label3"
        Label3.Tag = ""
        ' 
        ' Label4
        ' 
        resources.ApplyResources(Label4, "Label4")
        Label4.BackColor = Color.LightGray
        Label4.BorderStyle = BorderStyle.FixedSingle
        Label4.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label4.Name = "Label4"
        Label4.Tag = ""
        ' 
        ' DataGridViewTextBoxColumn1
        ' 
        DataGridViewTextBoxColumn1.DataPropertyName = "Sr"
        DataGridViewCellStyle12.ForeColor = Color.Navy
        DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.SortMode = DataGridViewColumnSortMode.NotSortable
        ' 
        ' DataGridViewTextBoxColumn2
        ' 
        DataGridViewTextBoxColumn2.DataPropertyName = "AccID"
        resources.ApplyResources(DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        DataGridViewTextBoxColumn2.ReadOnly = True
        DataGridViewTextBoxColumn2.SortMode = DataGridViewColumnSortMode.NotSortable
        ' 
        ' DataGridViewTextBoxColumn3
        ' 
        DataGridViewTextBoxColumn3.DataPropertyName = "AccName"
        DataGridViewCellStyle13.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        DataGridViewTextBoxColumn3.ReadOnly = True
        DataGridViewTextBoxColumn3.SortMode = DataGridViewColumnSortMode.NotSortable
        ' 
        ' DataGridViewTextBoxColumn4
        ' 
        DataGridViewTextBoxColumn4.DataPropertyName = "StartBalance"
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        DataGridViewTextBoxColumn4.ReadOnly = True
        DataGridViewTextBoxColumn4.SortMode = DataGridViewColumnSortMode.NotSortable
        ' 
        ' DataGridViewTextBoxColumn5
        ' 
        DataGridViewTextBoxColumn5.DataPropertyName = "BalanceDebit"
        DataGridViewCellStyle15.Format = "N2"
        DataGridViewCellStyle15.NullValue = Nothing
        DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        DataGridViewTextBoxColumn5.ReadOnly = True
        DataGridViewTextBoxColumn5.SortMode = DataGridViewColumnSortMode.NotSortable
        ' 
        ' DataGridViewTextBoxColumn6
        ' 
        DataGridViewTextBoxColumn6.DataPropertyName = "BalanceCredit"
        DataGridViewCellStyle16.Format = "N2"
        DataGridViewCellStyle16.NullValue = Nothing
        DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        DataGridViewTextBoxColumn6.ReadOnly = True
        DataGridViewTextBoxColumn6.SortMode = DataGridViewColumnSortMode.NotSortable
        ' 
        ' DataGridViewTextBoxColumn7
        ' 
        DataGridViewTextBoxColumn7.DataPropertyName = "CurrentBalance"
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.NullValue = Nothing
        DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle17
        resources.ApplyResources(DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        DataGridViewTextBoxColumn7.ReadOnly = True
        DataGridViewTextBoxColumn7.SortMode = DataGridViewColumnSortMode.NotSortable
        ' 
        ' DataGridViewTextBoxColumn8
        ' 
        DataGridViewTextBoxColumn8.DataPropertyName = "MainFinalAccount"
        resources.ApplyResources(DataGridViewTextBoxColumn8, "DataGridViewTextBoxColumn8")
        DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        DataGridViewTextBoxColumn8.ReadOnly = True
        ' 
        ' DataGridViewTextBoxColumn9
        ' 
        DataGridViewTextBoxColumn9.DataPropertyName = "LevelAccount"
        resources.ApplyResources(DataGridViewTextBoxColumn9, "DataGridViewTextBoxColumn9")
        DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        DataGridViewTextBoxColumn9.ReadOnly = True
        ' 
        ' Panel1
        ' 
        resources.ApplyResources(Panel1, "Panel1")
        Panel1.BorderStyle = BorderStyle.FixedSingle
        Panel1.Controls.Add(ChKStartBalance)
        Panel1.Name = "Panel1"
        ' 
        ' ChKStartBalance
        ' 
        resources.ApplyResources(ChKStartBalance, "ChKStartBalance")
        ChKStartBalance.BackColor = Color.LightGray
        ChKStartBalance.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        ChKStartBalance.Name = "ChKStartBalance"
        ChKStartBalance.UseVisualStyleBackColor = False
        ' 
        ' LabelCostCenter
        ' 
        resources.ApplyResources(LabelCostCenter, "LabelCostCenter")
        LabelCostCenter.BackColor = Color.LightGray
        LabelCostCenter.BorderStyle = BorderStyle.FixedSingle
        LabelCostCenter.FlatStyle = FlatStyle.Popup
        LabelCostCenter.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        LabelCostCenter.Name = "LabelCostCenter"
        LabelCostCenter.Tag = ""
        ' 
        ' CmbCostCenter
        ' 
        resources.ApplyResources(CmbCostCenter, "CmbCostCenter")
        CmbCostCenter.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        CmbCostCenter.AutoCompleteSource = AutoCompleteSource.ListItems
        CmbCostCenter.BackColor = Color.WhiteSmoke
        CmbCostCenter.DropDownStyle = ComboBoxStyle.DropDownList
        CmbCostCenter.ForeColor = Color.DarkSlateGray
        CmbCostCenter.FormattingEnabled = True
        CmbCostCenter.Name = "CmbCostCenter"
        ' 
        ' CmbFininName
        ' 
        resources.ApplyResources(CmbFininName, "CmbFininName")
        CmbFininName.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        CmbFininName.AutoCompleteSource = AutoCompleteSource.ListItems
        CmbFininName.BackColor = Color.WhiteSmoke
        CmbFininName.DropDownStyle = ComboBoxStyle.DropDownList
        CmbFininName.ForeColor = Color.DarkSlateGray
        CmbFininName.FormattingEnabled = True
        CmbFininName.Name = "CmbFininName"
        ' 
        ' Label7
        ' 
        resources.ApplyResources(Label7, "Label7")
        Label7.BackColor = Color.LightGray
        Label7.BorderStyle = BorderStyle.FixedSingle
        Label7.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label7.Name = "Label7"
        Label7.Tag = ""
        ' 
        ' BtnShow
        ' 
        resources.ApplyResources(BtnShow, "BtnShow")
        BtnShow.BackColor = Color.Transparent
        BtnShow.ForeColor = Color.Black
        BtnShow.Image = My.Resources.lens_32x32
        BtnShow.Name = "BtnShow"
        BtnShow.UseVisualStyleBackColor = False
        ' 
        ' BtnPrint
        ' 
        resources.ApplyResources(BtnPrint, "BtnPrint")
        BtnPrint.BackColor = Color.Transparent
        BtnPrint.ForeColor = Color.Black
        BtnPrint.Image = My.Resources.print_32x32
        BtnPrint.Name = "BtnPrint"
        BtnPrint.UseVisualStyleBackColor = False
        ' 
        ' BtnExit
        ' 
        resources.ApplyResources(BtnExit, "BtnExit")
        BtnExit.BackColor = Color.Transparent
        BtnExit.ForeColor = Color.Black
        BtnExit.Image = My.Resources.Exit_32x32
        BtnExit.Name = "BtnExit"
        BtnExit.UseVisualStyleBackColor = False
        ' 
        ' CmbTypeRport
        ' 
        resources.ApplyResources(CmbTypeRport, "CmbTypeRport")
        CmbTypeRport.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        CmbTypeRport.AutoCompleteSource = AutoCompleteSource.ListItems
        CmbTypeRport.BackColor = Color.WhiteSmoke
        CmbTypeRport.DropDownStyle = ComboBoxStyle.DropDownList
        CmbTypeRport.ForeColor = Color.DarkSlateGray
        CmbTypeRport.FormattingEnabled = True
        CmbTypeRport.Items.AddRange(New Object() {resources.GetString("CmbTypeRport.Items"), resources.GetString("CmbTypeRport.Items1"), resources.GetString("CmbTypeRport.Items2")})
        CmbTypeRport.Name = "CmbTypeRport"
        ' 
        ' Label8
        ' 
        resources.ApplyResources(Label8, "Label8")
        Label8.BackColor = Color.LightGray
        Label8.BorderStyle = BorderStyle.FixedSingle
        Label8.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label8.Name = "Label8"
        Label8.Tag = ""
        ' 
        ' CmbBranch
        ' 
        resources.ApplyResources(CmbBranch, "CmbBranch")
        CmbBranch.BackColor = Color.FromArgb(CByte(224), CByte(224), CByte(224))
        CmbBranch.Name = "CmbBranch"
        ' 
        ' FrmAccountVirualBalanceBedget
        ' 
        resources.ApplyResources(Me, "$this")
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.FromArgb(CByte(224), CByte(224), CByte(224))
        Controls.Add(CmbBranch)
        Controls.Add(CmbTypeRport)
        Controls.Add(Label8)
        Controls.Add(CmbFininName)
        Controls.Add(Label7)
        Controls.Add(LabelCostCenter)
        Controls.Add(CmbCostCenter)
        Controls.Add(Panel1)
        Controls.Add(DTFrom)
        Controls.Add(DTTo)
        Controls.Add(Label1)
        Controls.Add(Label3)
        Controls.Add(Label4)
        Controls.Add(BtnShow)
        Controls.Add(BtnPrint)
        Controls.Add(BtnExit)
        Controls.Add(CmbAccountName)
        Controls.Add(CmbLevel)
        Controls.Add(Label2)
        Controls.Add(Label5)
        Controls.Add(DGVINVOICE)
        FormBorderStyle = FormBorderStyle.Fixed3D
        Name = "FrmAccountVirualBalanceBedget"
        CType(DGVINVOICE, ComponentModel.ISupportInitialize).EndInit()
        Panel1.ResumeLayout(False)
        Panel1.PerformLayout()
        ResumeLayout(False)
    End Sub

    Friend WithEvents DGVINVOICE As DataGridView
    Friend WithEvents CmbAccountName As ComboBox
    Friend WithEvents CmbLevel As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents BtnShow As Button
    Friend WithEvents BtnPrint As Button
    Friend WithEvents BtnExit As Button
    Friend WithEvents DTFrom As Classes.NullableDateTimePicker1
    Friend WithEvents DTTo As Classes.NullableDateTimePicker1
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ChKStartBalance As CheckBox
    Friend WithEvents LabelCostCenter As Label
    Friend WithEvents CmbCostCenter As ComboBox
    Friend WithEvents CmbFininName As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents CmbTypeRport As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Sr As DataGridViewTextBoxColumn
    Friend WithEvents AccID As DataGridViewTextBoxColumn
    Friend WithEvents AccName As DataGridViewTextBoxColumn
    Friend WithEvents CmbMainFinalAccount As DataGridViewComboBoxColumn
    Friend WithEvents StartDebit As DataGridViewTextBoxColumn
    Friend WithEvents BalanceDebit As DataGridViewTextBoxColumn
    Friend WithEvents BalanceCredit As DataGridViewTextBoxColumn
    Friend WithEvents Bal As DataGridViewTextBoxColumn
    Friend WithEvents VirualBalance As DataGridViewTextBoxColumn
    Friend WithEvents VirualBalanceDiff As DataGridViewTextBoxColumn
    Friend WithEvents VirualBalanceStats As DataGridViewTextBoxColumn
    Friend WithEvents MainFinalAccount As DataGridViewTextBoxColumn
    Friend WithEvents LevelAccount As DataGridViewTextBoxColumn
    Friend WithEvents JoinCostCenter As DataGridViewTextBoxColumn
    Friend WithEvents MainOrSub As DataGridViewTextBoxColumn
    Friend WithEvents CmbBranch As Classes.UserBranches
End Class
