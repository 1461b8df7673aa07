' Declares the controls and per-instance state of a Windows form: a Dispose override, Friend
' WithEvents control fields, helper objects from the Classes library, and two DataTable,
' SqlDataAdapter and SqlCommandBuilder groups for database work. Field initializers create the
' helper objects and tables when the form is constructed, and only then does the constructor build
' the controls. So the helpers and tables already exist for any event raised while the controls
' are being built.
Imports System.Data.SqlClient
Imports Classes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDiscountVouchers
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure MyBase.Dispose still runs if disposing the component
        ' container throws, so the form's own handle and resources are released either way.
        Try
            ' disposing is False when this is reached from finalization. Then only the base
            ' cleanup runs and managed components are left alone, since they may already have been
            ' finalized.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field hooks any Handles-clause handlers when an object is assigned to it.
    ''' Until the constructor builds the controls, these fields are Nothing.
    ''' </summary>
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNet As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite the Lbl prefix this is a TextBox, just as LisNo below is a ListBox, so go by the
    ''' declared type when changing code that uses them.
    ''' </summary>
    Friend WithEvents LblLetterAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtNote As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtTime As System.Windows.Forms.TextBox
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnUndo As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtEntryNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtID As System.Windows.Forms.TextBox
    Friend WithEvents TxtIDDe As System.Windows.Forms.TextBox
    Friend WithEvents RECORDSLABEL As System.Windows.Forms.Label
    Friend WithEvents BtnFirst As System.Windows.Forms.Button
    Friend WithEvents BtnLast As System.Windows.Forms.Button
    Friend WithEvents BtnPrevious As System.Windows.Forms.Button
    Friend WithEvents BtnNext As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtBalanceFrom As System.Windows.Forms.TextBox
    Friend WithEvents DTInvoice As Classes.NullableDateTimePicker2
    Friend WithEvents CmbNameSalesman As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BtnBrowse As System.Windows.Forms.Button
    Friend WithEvents TxtInvoiceNo As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents DTSalesman As Classes.NullableDateTimePicker1
    Friend WithEvents TxtSalesmanNo As System.Windows.Forms.TextBox
    Friend WithEvents BtnArchive As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtPerTax As System.Windows.Forms.TextBox
    Friend WithEvents TxtNetTax As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ChAddTax As System.Windows.Forms.CheckBox
    Friend WithEvents TxtTaxNo As System.Windows.Forms.TextBox
    Friend WithEvents LblTaxNo As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents LblCountNo As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents LblSecurityInNo As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents LblCopyNo As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents LblID As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents LblUserNo As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents LblGaidNo As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents LisNo As System.Windows.Forms.ListBox
    Friend WithEvents BtnBrowseGaid As System.Windows.Forms.Button
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' TxtAccountNo is a Classes.UserControl2, not a TextBox, so members used on it come from that
    ''' control rather than from TextBox.
    ''' </summary>
    Friend WithEvents TxtAccountNo As Classes.UserControl2
    Friend WithEvents Sr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvoiceID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PCName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NetTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnBrowseAcc As System.Windows.Forms.Button
    Friend WithEvents CmbCostCenter As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCostCenter As System.Windows.Forms.Label
    Friend WithEvents LblBrCode As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CmbTypeDoc As System.Windows.Forms.ComboBox
    Friend WithEvents LblUUID As Label
    Friend WithEvents TxtTypeTax As TextBox
    Friend WithEvents TxtNetInvoice As TextBox
    Friend WithEvents TxtCountNo As System.Windows.Forms.TextBox

    ''' <summary>
    ''' These helper objects are created by field initializers, which VB runs before the constructor
    ''' body. Each form instance therefore gets its own set before InitializeComponent starts.
    ''' </summary>
    Dim Clsmain As New ClsClasses()
    Dim ClsPer As New ClsPermissions()
    Dim ClsPoAcc As New ClsPostingAcc()
    Dim ClsCom As New ClsCompanyInfo()
    ''' <summary>
    ''' Private here gives the same access as the class-level Dim used on the neighbouring fields.
    ''' </summary>
    Private CLsYear As New ClsFinancialYear()
    Dim ClsXml As New ClsInvoiceXml
    Dim ClsZCsr As New ClsSettingZacat
    Dim ClsTlv As New ClsTLV
    Dim ClsCust As New ClsCustomerData

    Dim Tb As New DataTable
    Dim Ad As SqlDataAdapter
    ''' <summary>
    ''' A SqlCommandBuilder built over a SqlDataAdapter generates that adapter's insert, update and
    ''' delete commands from its select command. That select must return a primary key or unique
    ''' column for the update and delete commands to be generated.
    ''' </summary>
    Dim cmd As SqlCommandBuilder
    Dim Tb1 As New DataTable
    ''' <summary>
    ''' Ad1, like the other adapter and both command builders, is declared without New and stays
    ''' Nothing until assigned, so its builder can only be created after it.
    ''' </summary>
    Dim Ad1 As SqlDataAdapter
    Dim cmd1 As SqlCommandBuilder
    Dim X As Boolean = True
    ''' <summary>
    ''' Starting as an empty string keeps this field from being Nothing, so comparisons or
    ''' concatenation on it do not fail before it is first set.
    ''' </summary>
    Dim adjuR As String = ""
    Dim g As New UserControl2
    Dim DeleteROW As String = ""

    ''' <summary>
    ''' InitializeComponent must run first in the constructor. The control fields are Nothing until
    ''' it creates them, so any setup added here belongs after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
