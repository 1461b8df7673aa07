' Constructs the form, releases its designer components on disposal, and declares per-form helper
' objects, two data tables and string flags for the rest of the partial class.
Imports Classes
Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Public Class FrmReceivesBranches
    Inherits Form

    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    Dim ClsPoAcc As New ClsPostingAcc
    Dim adjuR As String = ""
    Dim TbD As New DataTable
    Dim TbU As New DataTable
    Dim X As Boolean = True
    '----update parameters 
    Dim UpdatePr As String = "False"
    Dim DeleteROW As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
