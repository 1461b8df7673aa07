Partial Class FrmSalemanOutStocks
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtIDDe As TextBox
    Friend WithEvents DGVINVOICE As DataGridView
    Friend WithEvents CmbItemName As ComboBox
    Friend WithEvents TxtQty As TextBox
    Friend WithEvents BtnAddItem As Button
    Friend WithEvents CmbUnitName As ComboBox
    Friend WithEvents CmbWarehoseName As ComboBox
    Friend WithEvents TxtPrice As TextBox
    Friend WithEvents TxtID As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label11 As Label

    Friend WithEvents TxtInvoiceNo As TextBox
    Friend WithEvents TxtTotal As TextBox
    Friend WithEvents BtnFind As Button
    Friend WithEvents BtnPrint As Button
    Friend WithEvents BtnUndo As Button
    Friend WithEvents BtnExit As Button
    Friend WithEvents BtnNew As Button
    Friend WithEvents BtnDelete As Button
    Friend WithEvents BtnEdit As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents CmbItemNo As ComboBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents TxtTime As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents CmbPrice As ComboBox
    Friend WithEvents CmbNameSalesman As ComboBox
    Friend WithEvents TxtNote As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents DataGridViewImageColumn1 As DataGridViewImageColumn
    Friend WithEvents Label3 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents TxtQtyFill As Label
    Friend WithEvents TxtNetItems As TextBox
    Friend WithEvents DTInvoice As Classes.NullableDateTimePicker2
    Friend WithEvents LabelCostCenter As Label
    Friend WithEvents CmbCostCenter As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents RbCostCenter As RadioButton
    Friend WithEvents RbSalesman As RadioButton
End Class
