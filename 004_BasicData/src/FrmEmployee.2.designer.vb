Partial Class FrmEmployee
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtEmployeeCode As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CmbType As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents CmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents CmbJobManager As System.Windows.Forms.ComboBox
    Friend WithEvents CmbJobDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents CmbJobID As System.Windows.Forms.ComboBox
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtLeatMNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtBounsNo As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtLeatNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtAbsenNo As System.Windows.Forms.TextBox
    Friend WithEvents BtnAllDays As System.Windows.Forms.Button
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TxtHouersNo As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtBasicSalary As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents DtpDOB As System.Windows.Forms.DateTimePicker
    Friend WithEvents BtnPrintCard As System.Windows.Forms.Button
    Friend WithEvents DayID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameDayArb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameDayEng As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FromTime1 As JThomas.Controls.DataGridViewMaskedTextColumn
    Friend WithEvents ToTime1 As JThomas.Controls.DataGridViewMaskedTextColumn
    Friend WithEvents FromTime2 As JThomas.Controls.DataGridViewMaskedTextColumn
    Friend WithEvents ToTime2 As JThomas.Controls.DataGridViewMaskedTextColumn
    Friend WithEvents Hourse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DayValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LabelCostCenter As System.Windows.Forms.Label
    Friend WithEvents CmbCostCenter As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
