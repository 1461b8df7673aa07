' Holds the state shared by the purchase-return invoice form: helper-class instances, two data
' tables, and string, flag and number fields used elsewhere in this partial class, plus the
' constructor and the dispose override.
Imports System.Data.SqlClient
Partial Public Class FrmReturnPurchasesInvoices
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim ClsPer As New Classes.ClsPermissions
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsCust As New Classes.ClsCustomerData
    Dim ClsItem As New Classes.ClsItemsUnitPrice
    Dim CLsYear As New Classes.ClsFinancialYear
    Dim ClsReturn As New Classes.ClsInvoiceReturnItems
    Dim ClsPoAcc As New Classes.ClsPostingAcc
    Dim TbD As New DataTable
    Dim Tb2 As New DataTable
    Dim adjuR As String = ""
    Dim ProTax As String = "1"
    Dim X As Boolean = True
    Dim DeleteROW As String = ""
    Dim TaxPerOld As Decimal = 0
    Dim PK As Int16 = 0
    Dim T0 As String = "0"
    Dim T1 As String = "0"

    ''' <summary>
    ''' InitializeComponent must run first, because it builds the form's controls before any other
    ''' code touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The component container can be Nothing, so it is checked before disposing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form is still disposed if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
