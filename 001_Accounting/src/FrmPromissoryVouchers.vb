' Declares the controls of a Windows Forms voucher screen held in a designer partial class. These
' include selectors for account and cost center, labels for counts, balance and identifiers, an
' invoice lookup box, and two grids whose typed columns fix each cell kind. Two adapter and
' command-builder pairs are form-level fields, so their state outlives any single method call. The
' WithEvents fields let handler methods bind to control events through Handles clauses.
Imports Classes
Imports System.Data.SqlClient
Imports Inventory_Stocks

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmPromissoryVouchers
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from any code in the same assembly, not only from this
    ''' form.
    ''' </summary>
    Friend WithEvents CmbAccountName As ComboBox
    Friend WithEvents Panel5 As Panel
    Friend WithEvents LblNotPayCountNo As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents LblPayCountNo As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents LblCountNo As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents LblSecurityInNo As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents LblCopyNo As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents LblID As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents LblBalance As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents LblUserNo As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents LblGaidNo As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents LisNo As ListBox
    Friend WithEvents GridDateControl1 As Classes.GridDateControl
    Friend WithEvents LblBrCode As Label
    Friend WithEvents BtnBrowse As Button
    Friend WithEvents TxtInvoceNo As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents DataGridView2 As DataGridView
    Friend WithEvents BtnPayDone As Button
    ''' <summary>
    ''' Text columns for invoice rows: serial, invoice id, date, name, net total and payment policy
    ''' id.
    ''' </summary>
    Friend WithEvents Sr As DataGridViewTextBoxColumn
    Friend WithEvents InvoiceID As DataGridViewTextBoxColumn
    Friend WithEvents DateGr As DataGridViewTextBoxColumn
    Friend WithEvents PCName As DataGridViewTextBoxColumn
    Friend WithEvents NetTotal As DataGridViewTextBoxColumn
    Friend WithEvents PaymentPolicyID As DataGridViewTextBoxColumn
    Friend WithEvents CmbCostCenter As ComboBox
    Friend WithEvents LabelCostCenter As Label
    ''' <summary>
    ''' Voucher line columns, where AccountName holds combo-box cells, BtnPrintPay button cells and
    ''' PromissoryStats check-box cells, while the rest hold text cells.
    ''' </summary>
    Friend WithEvents S As DataGridViewTextBoxColumn
    Friend WithEvents ID As DataGridViewTextBoxColumn
    Friend WithEvents VoucherID As DataGridViewTextBoxColumn
    Friend WithEvents ToAccID As DataGridViewTextBoxColumn
    Friend WithEvents AccountName As DataGridViewComboBoxColumn
    Friend WithEvents VoucherDescriptions As DataGridViewTextBoxColumn
    Friend WithEvents CheckNo As DataGridViewTextBoxColumn
    Friend WithEvents CheckDate As Classes.GridDateControl
    Friend WithEvents VoucherAmount As DataGridViewTextBoxColumn
    Friend WithEvents BtnPayment As DataGridViewTextBoxColumn
    Friend WithEvents BtnPrintPay As DataGridViewButtonColumn
    Friend WithEvents PromissoryStats As DataGridViewCheckBoxColumn
    Friend WithEvents CostCenterID As DataGridViewTextBoxColumn

    ''' <summary>
    ''' Both fields start as Nothing, and a SqlCommandBuilder only generates insert, update and
    ''' delete commands for an adapter it is attached to that already has a select command.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder


    ''' <summary>
    ''' A second pair, kept apart from Ad and cmd so each adapter holds its own select command and
    ''' generated commands.
    ''' </summary>
    Dim Ad1 As SqlDataAdapter
    Dim cmd1 As SqlCommandBuilder
End Class
