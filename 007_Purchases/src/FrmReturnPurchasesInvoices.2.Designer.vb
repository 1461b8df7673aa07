Partial Class FrmReturnPurchasesInvoices
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtIDDe As TextBox
    Friend WithEvents DGVINVOICE As DataGridView
    Friend WithEvents CmbItemName As ComboBox
    Friend WithEvents TxtQty As TextBox
    Friend WithEvents BtnAddItem As Button
    Friend WithEvents CmbUnitName As ComboBox
    Friend WithEvents CmbWarehoseName As ComboBox
    Friend WithEvents TxtPrice As TextBox
    Friend WithEvents TxtQtyFill As TextBox
    Friend WithEvents TxtID As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents TxtInvoiceNo As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TxtNet As TextBox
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
    Friend WithEvents LblType As Label
    Friend WithEvents CmbNameProvider As ComboBox
    Friend WithEvents TxtNote As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents TxtTotals As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TxtDiscountAmount As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TxtDiscountPer As TextBox
    Friend WithEvents CmbTypeInvoice As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents TxtDiscountItems As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents CmbFund As ComboBox
    Friend WithEvents Label17 As Label
    Friend WithEvents TxtInvoiceSalesNo As TextBox
End Class
