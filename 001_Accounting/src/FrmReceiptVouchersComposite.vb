' Declares one part of a partial Windows Forms class: the labels, list box, buttons, panel, text
' boxes and grid columns of a receipt voucher form, plus form-level data fields. Two DataTable,
' SqlDataAdapter and SqlCommandBuilder sets hold the form's working data and the objects that can
' write it back to SQL Server. Each WithEvents control field and each adapter or builder field is
' Nothing until some code assigns it.
Imports System.Data.SqlClient
Imports Accounting.BasicData
Imports Classes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmReceiptVouchersComposite
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents LblID As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents LblBalance As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents LblUserNo As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents LblGaidNo As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents LisNo As System.Windows.Forms.ListBox
    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class attach to these buttons' events, and
    ''' assigning a new instance to a field moves those handlers to that instance.
    ''' </summary>
    Friend WithEvents BtnBrowseGaid As System.Windows.Forms.Button
    Friend WithEvents LblBrCode As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtTaxNo As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents PInvoice As System.Windows.Forms.Panel
    Friend WithEvents BtnExitIn As System.Windows.Forms.Button
    Friend WithEvents BtnAddIn As System.Windows.Forms.Button
    Friend WithEvents BtnSelectAll As System.Windows.Forms.Button
    Friend WithEvents BtnUnselected As System.Windows.Forms.Button
    Friend WithEvents TxtPerCommTax As System.Windows.Forms.TextBox
    Friend WithEvents TxtCommTax As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A grid column's name does not bind it to a DataTable field; its DataPropertyName does, so
    ''' renaming a column here does not change what it shows.
    ''' </summary>
    Friend WithEvents S As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VoucherID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToAccID As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A combo box column cell whose value is not in its item list raises the grid's DataError
    ''' event, so its list must be filled before rows holding account or cost center values load.
    ''' </summary>
    Friend WithEvents AccountName As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents VoucherDescriptions As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CheckNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CheckDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VoucherAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostCenter As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Delete As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents TypeDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvoiceNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostCenterID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BankID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PromissoryID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DocPromissoryID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BankCardTypeID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComissCard As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComissPerTax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComissTax As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This second run of columns, ending in a check box column, is separate from the voucher line
    ''' columns above.
    ''' </summary>
    Friend WithEvents Sr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvoiceID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PCName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NetTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxNoR As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A check box cell in a new row holds Nothing rather than False, so code reading it must allow
    ''' for Nothing.
    ''' </summary>
    Friend WithEvents ChSe As DataGridViewCheckBoxColumn

    ''' <summary>
    ''' Helper objects are created when the form is constructed and shared by the class's methods.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    Dim ClsPoAcc As New ClsPostingAcc
    Dim Tb As New DataTable
    ''' <summary>
    ''' SqlCommandBuilder generates insert, update and delete commands only after the adapter's
    ''' SelectCommand is set and its query returns a key column.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' A second table, adapter and builder set, so two data sets can be filled and saved
    ''' separately.
    ''' </summary>
    Dim Tb1 As New DataTable
    Dim Ad1 As SqlDataAdapter
    Dim cmd1 As SqlCommandBuilder
    Dim X As Boolean
    Dim adjuR As String
    Dim g As New Classes.UserControl2
    ''' <summary>
    ''' Public so another form can set these strings; each is Nothing until assigned.
    ''' </summary>
    Public PromID As String
    Public DocPromID As String
    Public InvPromID As String
    Dim DeleteROW As String
End Class
