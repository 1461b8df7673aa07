' Holds the purchase-order form's shared helper objects, tables and flags, builds its designer
' controls when constructed and frees its components on disposal.
Imports Classes
Imports System.Data.SqlClient
Imports BasicData
Partial Public Class FrmOrderPurchase
    Inherits Form

    Dim ClsPer As New ClsPermissions
    Dim Clsmain As New ClsClasses
    Dim ClsCust As New ClsCustomerData
    Dim ClsItem As New ClsItemsUnitPrice
    Dim CLsYear As New ClsFinancialYear
    ''' <summary>
    ''' As New applies to both names, so TbD and Tb2 are two separate tables.
    ''' </summary>
    Dim TbD, Tb2 As New DataTable
    Dim X As Boolean = True
    Dim adjuR As String = ""
    Dim ProTax As String = "1"
    Dim DeleteROW As String = ""
    Dim TaxPerOld As Decimal = 0
    Dim PK As Short = 0
    Public DTRe As New DataTable
    Dim T0 As String = "0"
    Dim T1 As String = "0"

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            ' In Finally so base disposal still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
