Imports Classes

Partial Class FrmFxiedAsset
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtProvider As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtPlanNo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtAssetNo As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TxtPer As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TxtPrice As System.Windows.Forms.TextBox
    Friend WithEvents TxtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnUndo As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents TxtID As System.Windows.Forms.TextBox
    Friend WithEvents CmbType As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbAssetGroup As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents TxtLocation As TextBox
    Friend WithEvents BtnFind As Button
    Friend WithEvents BtnFinised As Button
    Friend WithEvents CmbCostCenter As ComboBox
    Friend WithEvents LabelCostCenter As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents BtnBrowseAcc As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents CmbTypeDep As ComboBox
    Friend WithEvents TxtAccountDeNo As UserControl2
    Friend WithEvents TxtAccountExNo As UserControl2
    Friend WithEvents TxtAccountNo As UserControl2
    Friend WithEvents DtStart As NullableDateTimePicker1
    Friend WithEvents DTPurchase As NullableDateTimePicker1
    Friend WithEvents DGVINVOICE As DataGridView
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents DateFixedAdd As NullableDateTimePicker1
    Friend WithEvents Label25 As Label
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents BtnAddWare As Button
    'The form's layout: the toolbar on top, then the asset's data, its depreciation lines and its
    'additions on three tab pages, laid out right to left (flipflop mirrors them for English).
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New TabControl() : Me.TabPage1 = New TabPage() : Me.TabPage2 = New TabPage() : Me.TabPage3 = New TabPage()
        Me.BtnNew = New Button() : Me.BtnEdit = New Button() : Me.BtnSave = New Button() : Me.BtnUndo = New Button()
        Me.BtnDelete = New Button() : Me.BtnPrint = New Button() : Me.BtnFind = New Button() : Me.BtnFinised = New Button()
        Me.BtnFirst = New Button() : Me.BtnPrevious = New Button() : Me.BtnNext = New Button() : Me.BtnLast = New Button()
        Me.BtnExit = New Button() : Me.BtnBrowseAcc = New Button() : Me.BtnBrowseGaid = New Button() : Me.BtnAddWare = New Button()
        Me.TxtID = New TextBox() : Me.TxtAssetNo = New TextBox() : Me.TxtPrice = New TextBox() : Me.TxtPer = New TextBox()
        Me.TxtPlanNo = New TextBox() : Me.TxtProvider = New TextBox() : Me.TxtLocation = New TextBox() : Me.TxtNotes = New TextBox()
        Me.TxtAddAmount = New TextBox() : Me.TxtNoteAdded = New TextBox()
        Me.CmbAssetGroup = New ComboBox() : Me.CmbType = New ComboBox() : Me.CmbTypeDep = New ComboBox() : Me.CmbCostCenter = New ComboBox()
        Me.DTPurchase = New Classes.NullableDateTimePicker1() : Me.DtStart = New Classes.NullableDateTimePicker1() : Me.DateFixedAdd = New Classes.NullableDateTimePicker1()
        Me.TxtAccountNo = New Classes.UserControl2() : Me.TxtAccountDeNo = New Classes.UserControl2() : Me.TxtAccountExNo = New Classes.UserControl2()
        Me.LisNo = New ListBox()
        Me.DGVINVOICE = New DataGridView() : Me.DataGridView1 = New DataGridView()
        Me.S = New DataGridViewTextBoxColumn() : Me.AssetNo = New DataGridViewTextBoxColumn() : Me.FromDate = New DataGridViewTextBoxColumn()
        Me.ToDate = New DataGridViewTextBoxColumn() : Me.RateM = New DataGridViewTextBoxColumn() : Me.AccAmount = New DataGridViewTextBoxColumn()
        Me.PerAmount = New DataGridViewTextBoxColumn() : Me.NewAmount = New DataGridViewTextBoxColumn() : Me.BookAmount = New DataGridViewTextBoxColumn()
        Me.SubAmount = New DataGridViewTextBoxColumn() : Me.Done = New DataGridViewTextBoxColumn()
        Me.Notes = New DataGridViewTextBoxColumn() : Me.PriceAdded = New DataGridViewTextBoxColumn() : Me.DateAddGr = New DataGridViewTextBoxColumn()
        Me.DeleteW = New DataGridViewImageColumn()
        Me.Label1 = New Label() : Me.Label2 = New Label() : Me.Label3 = New Label() : Me.Label4 = New Label() : Me.Label5 = New Label()
        Me.Label6 = New Label() : Me.Label7 = New Label() : Me.Label8 = New Label() : Me.Label9 = New Label() : Me.Label10 = New Label()
        Me.Label11 = New Label() : Me.Label12 = New Label() : Me.Label13 = New Label() : Me.Label14 = New Label() : Me.Label15 = New Label()
        Me.Label16 = New Label() : Me.Label18 = New Label() : Me.Label25 = New Label() : Me.Label27 = New Label() : Me.Label34 = New Label()
        Me.Label35 = New Label() : Me.Label37 = New Label() : Me.Label38 = New Label() : Me.Label39 = New Label() : Me.Label40 = New Label()
        Me.Label41 = New Label() : Me.Label42 = New Label() : Me.Label44 = New Label() : Me.Label46 = New Label() : Me.Label48 = New Label()
        Me.LabelCostCenter = New Label() : Me.LBL1 = New Label() : Me.LBL2 = New Label() : Me.LBL3 = New Label() : Me.RECORDSLABEL = New Label()
        Me.LblID = New Label() : Me.LblBrCode = New Label() : Me.LblCopyNo = New Label() : Me.LblGaidNo = New Label() : Me.LblUserNo = New Label()
        Me.LblSecurityInNo = New Label() : Me.LblCountAddNo = New Label() : Me.LblCountDepNo = New Label()
        Me.SuspendLayout()
        '
        'Panel5: the toolbar
        '
        Dim x As Integer = 4
        For Each b As Button In {BtnNew, BtnEdit, BtnSave, BtnUndo, BtnDelete, BtnPrint, BtnFind, BtnFinised, BtnFirst, BtnPrevious, BtnNext, BtnLast, BtnExit}
            b.SetBounds(x, 6, 66, 28)
            x += 68
        Next
        BtnNew.Text = "New" : BtnEdit.Text = "Edit" : BtnSave.Text = "Save" : BtnUndo.Text = "Undo" : BtnDelete.Text = "Delete"
        BtnPrint.Text = "Print" : BtnFind.Text = "Find" : BtnFinised.Text = "Dispose" : BtnFirst.Text = "|<" : BtnPrevious.Text = "<"
        BtnNext.Text = ">" : BtnLast.Text = ">|" : BtnExit.Text = "Exit"
        RECORDSLABEL.SetBounds(x + 4, 12, 80, 20)
        Me.Panel5.Controls.AddRange(New Control() {BtnNew, BtnEdit, BtnSave, BtnUndo, BtnDelete, BtnPrint, BtnFind, BtnFinised, BtnFirst, BtnPrevious, BtnNext, BtnLast, BtnExit, RECORDSLABEL})
        Me.Panel5.Dock = DockStyle.Top
        Me.Panel5.Height = 40
        '
        'TabPage1: the asset's data, each caption right of its field
        '
        Dim Fields As New List(Of KeyValuePair(Of Label, Control)) From {
            New KeyValuePair(Of Label, Control)(Label11, TxtAssetNo), New KeyValuePair(Of Label, Control)(Label1, CmbAssetGroup),
            New KeyValuePair(Of Label, Control)(Label4, CmbType), New KeyValuePair(Of Label, Control)(Label6, CmbTypeDep),
            New KeyValuePair(Of Label, Control)(Label40, TxtPrice), New KeyValuePair(Of Label, Control)(Label37, TxtPer),
            New KeyValuePair(Of Label, Control)(Label8, TxtPlanNo), New KeyValuePair(Of Label, Control)(Label9, DTPurchase),
            New KeyValuePair(Of Label, Control)(Label12, DtStart), New KeyValuePair(Of Label, Control)(Label7, TxtProvider),
            New KeyValuePair(Of Label, Control)(Label3, TxtLocation), New KeyValuePair(Of Label, Control)(LabelCostCenter, CmbCostCenter),
            New KeyValuePair(Of Label, Control)(Label2, TxtAccountNo), New KeyValuePair(Of Label, Control)(Label5, TxtAccountDeNo),
            New KeyValuePair(Of Label, Control)(Label35, TxtAccountExNo), New KeyValuePair(Of Label, Control)(Label41, TxtNotes)}
        Dim Captions() As String = {"Asset No", "Asset group", "Type", "Depreciation", "Price", "Rate %", "Plan No", "Purchase date",
                                    "Start date", "Supplier", "Location", "Cost center", "Asset account", "Depreciation account", "Expense account", "Notes"}
        Dim y As Integer = 12
        For i As Integer = 0 To Fields.Count - 1
            Dim Col As Integer = i Mod 2
            Fields(i).Key.Text = Captions(i)
            Fields(i).Key.SetBounds(780 - Col * 420, y, 110, 22)
            Fields(i).Value.SetBounds(460 - Col * 420, y, 310, 26)
            Me.TabPage1.Controls.Add(Fields(i).Key)
            Me.TabPage1.Controls.Add(Fields(i).Value)
            If Col = 1 Then y += 34
        Next
        BtnBrowseAcc.Text = "..." : BtnBrowseAcc.SetBounds(426, 12 + 34 * 5, 30, 26)
        TxtID.Visible = False : LisNo.Visible = False
        Dim Totals() As Label = {Label13, LBL1, Label14, LBL2, Label15, LBL3}
        Label13.Text = "Price" : Label14.Text = "Additions" : Label15.Text = "Total"
        Dim Info() As Label = {Label16, LblID, Label18, LblGaidNo, Label27, LblUserNo, Label34, LblCopyNo, Label38, LblBrCode, Label39, LblSecurityInNo}
        Label16.Text = "ID" : Label18.Text = "Entry No" : Label27.Text = "User" : Label34.Text = "Copies" : Label38.Text = "Branch" : Label39.Text = "Security"
        For i As Integer = 0 To Totals.Length - 1
            Totals(i).SetBounds(780 - i * 130, y + 10, 110, 22)
        Next
        For i As Integer = 0 To Info.Length - 1
            Info(i).SetBounds(780 - (i Mod 6) * 130, y + 44 + (i \ 6) * 28, 110, 22)
        Next
        BtnBrowseGaid.Text = "..." : BtnBrowseGaid.SetBounds(4, y + 44, 30, 22)
        Me.TabPage1.Controls.AddRange(Totals)
        Me.TabPage1.Controls.AddRange(Info)
        Me.TabPage1.Controls.AddRange(New Control() {BtnBrowseAcc, BtnBrowseGaid, TxtID, LisNo})
        '
        'TabPage2: the depreciation lines
        '
        Dim Cols() As DataGridViewColumn = {S, AssetNo, FromDate, ToDate, RateM, AccAmount, PerAmount, NewAmount, BookAmount, SubAmount, Done}
        Dim ColNames() As String = {"S", "AssetNo", "FromDate", "ToDate", "RateM", "AccAmount", "PerAmount", "NewAmount", "BookAmount", "SubAmount", "Done"}
        For i As Integer = 0 To Cols.Length - 1
            Cols(i).Name = ColNames(i)
            Cols(i).DataPropertyName = ColNames(i)
            Cols(i).HeaderText = ColNames(i)
        Next
        S.Visible = False
        Me.DGVINVOICE.AutoGenerateColumns = False
        Me.DGVINVOICE.Columns.AddRange(Cols)
        Me.DGVINVOICE.Dock = DockStyle.Fill
        Me.DGVINVOICE.AllowUserToAddRows = False
        Label25.Text = "Lines" : Label25.SetBounds(780, 4, 80, 22) : LblCountDepNo.SetBounds(700, 4, 80, 22)
        Dim Head2 As New Panel With {.Dock = DockStyle.Top, .Height = 30}
        Head2.Controls.AddRange(New Control() {Label25, LblCountDepNo})
        Me.TabPage2.Controls.Add(Me.DGVINVOICE)
        Me.TabPage2.Controls.Add(Head2)
        '
        'TabPage3: the additions to the asset
        '
        Notes.Name = "Notes" : PriceAdded.Name = "PriceAdded" : DateAddGr.Name = "DateAddGr" : DeleteW.Name = "DeleteW"
        For Each c As DataGridViewColumn In New DataGridViewColumn() {Notes, PriceAdded, DateAddGr}
            c.DataPropertyName = c.Name
            c.HeaderText = c.Name
        Next
        DeleteW.HeaderText = "" : DeleteW.Width = 30
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.Columns.AddRange(New DataGridViewColumn() {Notes, PriceAdded, DateAddGr, DeleteW})
        Me.DataGridView1.Dock = DockStyle.Fill
        Me.DataGridView1.AllowUserToAddRows = False
        Label10.Text = "Amount" : Label42.Text = "Date" : Label44.Text = "Notes" : Label46.Text = "Lines" : BtnAddWare.Text = "Add"
        Label10.SetBounds(780, 8, 80, 22) : TxtAddAmount.SetBounds(660, 6, 115, 26)
        Label42.SetBounds(580, 8, 70, 22) : DateFixedAdd.SetBounds(430, 6, 145, 26)
        Label44.SetBounds(360, 8, 60, 22) : TxtNoteAdded.SetBounds(130, 6, 225, 26)
        BtnAddWare.SetBounds(60, 6, 66, 26) : Label46.SetBounds(780, 40, 80, 22) : LblCountAddNo.SetBounds(700, 40, 80, 22)
        Label48.SetBounds(600, 40, 80, 22)
        Dim Head3 As New Panel With {.Dock = DockStyle.Top, .Height = 66}
        Head3.Controls.AddRange(New Control() {Label10, TxtAddAmount, Label42, DateFixedAdd, Label44, TxtNoteAdded, BtnAddWare, Label46, LblCountAddNo, Label48})
        Me.TabPage3.Controls.Add(Me.DataGridView1)
        Me.TabPage3.Controls.Add(Head3)
        '
        'TabControl1
        '
        Me.TabPage1.Text = "Asset" : Me.TabPage2.Text = "Depreciation" : Me.TabPage3.Text = "Additions"
        Me.TabControl1.Controls.AddRange(New Control() {TabPage1, TabPage2, TabPage3})
        Me.TabControl1.Dock = DockStyle.Fill
        '
        'FrmFxiedAsset
        '
        Me.ClientSize = New System.Drawing.Size(920, 560)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel5)
        Me.RightToLeft = RightToLeft.Yes
        Me.Name = "FrmFxiedAsset"
        Me.Text = "Fixed assets"
        Me.ResumeLayout(False)
    End Sub
End Class
