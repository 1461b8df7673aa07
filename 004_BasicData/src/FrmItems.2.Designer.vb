Imports System.Windows.Forms
Partial Class FrmItems
    Inherits System.Windows.Forms.Form

    Friend WithEvents groupBox2 As Panel
    Friend WithEvents barcode As PictureBox
    Friend WithEvents Label10 As Label
    Friend WithEvents TxtID As TextBox
    Friend WithEvents BtnPrint As Button
    Friend WithEvents BtnUndo As Button
    Friend WithEvents BtnExit As Button
    Friend WithEvents BtnNew As Button
    Friend WithEvents BtnDelete As Button
    Friend WithEvents BtnEdit As Button
    Friend WithEvents BtnSave As Button
    Friend WithEvents TxtUCostSales As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents TxtUAvaragePrice As TextBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TxtManufactureNo As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TxtItemNameArb As TextBox
    Friend WithEvents TxtLocation As TextBox
    Friend WithEvents TxtExtraDate As TextBox
    Friend WithEvents TxtItemNo As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents lblEncodingTime As Label
    Friend WithEvents txtEncoded As Label
    Friend WithEvents TxtImageLog As TextBox
    Friend WithEvents PBImageItem As PictureBox
    Friend WithEvents BtnDeleteImage As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents DataGridViewU As DataGridView
    Friend WithEvents TXTBarcode As TextBox
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents BtnLoadImage As Button
    Friend WithEvents Label15 As Label
    Friend WithEvents TxtProfit As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents DataGridViewImageColumn1 As DataGridViewImageColumn
    Friend WithEvents BtnFind As Button
    Friend WithEvents CmbUnitItems As ComboBox
    Friend WithEvents TxtFillQty As TextBox
    Friend WithEvents BtnAddUnit As Button
    Friend WithEvents Label16 As Label
End Class
