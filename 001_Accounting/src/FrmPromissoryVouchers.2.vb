' Declares the form's field state, builds its controls through InitializeComponent in the
' constructor, and releases its component container on disposal.
Imports System.Data
Imports System.Data.SqlClient


Partial Public Class FrmPromissoryVouchers
    Inherits System.Windows.Forms.Form

    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    Dim X As Boolean = True
    Dim Tb As New DataTable
    Dim adjuR As String = ""
    Dim g As New Classes.UserControl2
    Dim Tb1 As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit dispose, not when disposing is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form disposes even if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
