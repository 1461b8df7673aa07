' Declares the fields of a Windows Forms form that is also defined in other partial parts of this
' class: grid columns for voucher lines, a panel holding four buttons, and a second set of
' columns. The columns include account, description, check, amount, cost-center and tax entries.
' Two data adapters, each paired with a command builder, are kept as form-level fields so any part
' of the class can reach them.
Imports System.Data.SqlClient
Imports Classes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmPaymentVouchersComposite
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToAccID As DataGridViewTextBoxColumn
    Friend WithEvents AccountName As DataGridViewComboBoxColumn
    Friend WithEvents VoucherDescriptions As DataGridViewTextBoxColumn
    Friend WithEvents CheckNo As DataGridViewTextBoxColumn
    Friend WithEvents CheckDate As DataGridViewTextBoxColumn
    Friend WithEvents VoucherAmount As DataGridViewTextBoxColumn
    Friend WithEvents CostCenter As DataGridViewComboBoxColumn
    Friend WithEvents Delete As DataGridViewImageColumn
    Friend WithEvents TypeDoc As DataGridViewTextBoxColumn
    Friend WithEvents InvoiceNo As DataGridViewTextBoxColumn
    Friend WithEvents CostCenterID As DataGridViewTextBoxColumn
    Friend WithEvents BankID As DataGridViewTextBoxColumn
    Friend WithEvents PerTaxExp As DataGridViewTextBoxColumn
    Friend WithEvents TaxAmountExp As DataGridViewTextBoxColumn
    Friend WithEvents TaxNo As DataGridViewTextBoxColumn
    Friend WithEvents PInvoice As Panel
    Friend WithEvents BtnSelectAll As Button
    Friend WithEvents BtnUnselected As Button
    Friend WithEvents BtnAddIn As Button
    Friend WithEvents BtnExitIn As Button
    Friend WithEvents Sr As DataGridViewTextBoxColumn
    Friend WithEvents InvoiceID As DataGridViewTextBoxColumn
    Friend WithEvents PCName As DataGridViewTextBoxColumn
    Friend WithEvents NetTotal As DataGridViewTextBoxColumn
    Friend WithEvents TaxNoR As DataGridViewTextBoxColumn
    ''' <summary>
    ''' ChSe is the only checkbox column declared here, giving each row a true/false cell.
    ''' </summary>
    Friend WithEvents ChSe As DataGridViewCheckBoxColumn

    ''' <summary>
    ''' When bound to an adapter, a SqlCommandBuilder generates that adapter's insert, update and
    ''' delete commands from its select command.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Dim Ad1 As SqlDataAdapter
    Dim cmd1 As SqlCommandBuilder

End Class
