' Declares the controls of a Windows Forms window and two data-access fields, with no logic of its
' own. Each control field is WithEvents, so handlers with Handles clauses can attach to its
' events. Each control field stays Nothing until an instance is created and assigned.
Imports Classes
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmCustomers
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from any code in the same assembly, not only from this
    ''' form.
    ''' </summary>
    Friend WithEvents TxtTaxNo As TextBox
    Friend WithEvents CmbType As ComboBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents ChAddTax As CheckBox
    Friend WithEvents BtnArchive As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents BtnPurchasesPriceItems As Button
    Friend WithEvents BtnDebitLimieCustomer As Button
    Friend WithEvents BtnReportStatment As Button
    Friend WithEvents BtnReportPurchasesMovement As Button
    Friend WithEvents BtnReportOpeningBalance As Button
    Friend WithEvents Label16 As Label
    Friend WithEvents TxtCustomerNameEng As TextBox
    Friend WithEvents TabPage6 As TabPage
    ''' <summary>
    ''' These Txt-prefixed balance fields are Labels, not TextBoxes, so the user cannot edit the
    ''' values they show.
    ''' </summary>
    Friend WithEvents TxtCurBal As Label
    Friend WithEvents Label66 As Label
    Friend WithEvents TxtCreditBal As Label
    Friend WithEvents Label62 As Label
    Friend WithEvents TxtDebitBal As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents TxtOpenBal As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents DGVINVOICE As DataGridView
    Friend WithEvents TxtIdnitityNo As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents CmbTypeDif As ComboBox
    Friend WithEvents Label28 As Label
    Friend WithEvents CmbStats As ComboBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label59 As Label
    Friend WithEvents BtnAddMultAcc As Button
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Label23 As Label
    Friend WithEvents lblDayNo As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label21 As Label
    Friend WithEvents LblMaxDebit As Label
    ''' <summary>
    ''' These are column objects of a DataGridView, so they hold column settings rather than cell
    ''' data.
    ''' </summary>
    Friend WithEvents Sr As DataGridViewTextBoxColumn
    Friend WithEvents ID As DataGridViewTextBoxColumn
    Friend WithEvents PCName As DataGridViewTextBoxColumn
    Friend WithEvents PCPerson As DataGridViewTextBoxColumn
    Friend WithEvents Mobile As DataGridViewTextBoxColumn
    Friend WithEvents Label25 As Label
    Friend WithEvents TxtGroupVatNo As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents TxtDist As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents TxtSubNo As TextBox
    Friend WithEvents TxtBulidNo As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents CmbSpecialOffers As ComboBox
    Friend WithEvents Label27 As Label
    Friend WithEvents CmbStatsCu As ComboBox
    ''' <summary>
    ''' These generically numbered columns cannot be told apart by name, so check which grid each
    ''' one is added to before changing it.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn

    ''' <summary>
    ''' Dim at class level makes this adapter Private to the form, so only the form's own members
    ''' can use it.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    ''' <summary>
    ''' A SqlCommandBuilder builds insert, update and delete commands from an adapter's select
    ''' command once it is linked to that adapter.
    ''' </summary>
    Dim cmd As SqlCommandBuilder
End Class
