' Declares part of a Windows form: nine grid text columns whose events the form can handle, and
' two SQL Server data adapters, each beside a command builder field.
Imports System.Data.SqlClient
Imports Classes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Public Class FrmReturnPurchasesInvoices
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the form attach to these columns.
    ''' </summary>
    Friend WithEvents PerDis As DataGridViewTextBoxColumn
    Friend WithEvents OfferItem As DataGridViewTextBoxColumn
    Friend WithEvents ProductItem As DataGridViewTextBoxColumn
    Friend WithEvents SerialNo As DataGridViewTextBoxColumn
    Friend WithEvents NotesItem As DataGridViewTextBoxColumn
    Friend WithEvents TaxPerItem As DataGridViewTextBoxColumn
    Friend WithEvents TaxCode As DataGridViewTextBoxColumn
    Friend WithEvents AmountVan As DataGridViewTextBoxColumn
    Friend WithEvents ItemTaxCode As DataGridViewTextBoxColumn

    ''' <summary>
    ''' A SqlCommandBuilder generates update commands only for the adapter it is attached to.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Dim Ad2 As SqlDataAdapter
    Dim cmd2 As SqlCommandBuilder

End Class
