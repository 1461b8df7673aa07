' Holds the form's per-instance state (helper objects, two data tables, and flag and text fields
' created once with the form), plus its constructor and the disposal of designer components.
Imports BasicData.BasicDataClass
Imports Classes.ClsMain.ClsMainClass
Imports Classes.ClsPer.ClsPermissionsClass
Imports Classes.ClsPostingAcc.ClsPostingAccClass
Imports CrystalDecisions.CrystalReports.Engine
Imports BasicData
Imports Classes
Imports System.Data.SqlClient

Partial Public Class FrmInventoryStocks
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    Dim ClsPoAcc As New Classes.ClsPostingAcc
    Dim Tb As New DataTable
    Dim TbD As New DataTable
    Private X As Boolean = True
    Dim adjuR As String = ""
    Dim CostHide As Boolean = True
    Dim DeleteROW As String = ""
    Dim T As String = "0"

    ''' <summary>
    ''' InitializeComponent builds the designer controls and must run before any of them is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Form dispose even if releasing components throws.
        Try
            ' Components are released only on explicit disposal, and only when the designer
            ' created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
