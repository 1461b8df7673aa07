' Holds the form's shared helper objects and empty data containers, builds its controls in the
' constructor, and releases them on disposal.
Imports Classes
Imports BasicData
Imports Classes.ClsPostingAcc
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmFxiedAsset
    Inherits System.Windows.Forms.Form

    Dim Clsmain As New ClsClasses
    Dim ClsPoAcc As New ClsPostingAcc
    Dim X As Boolean = True
    Private Tb1 As New DataSet
    Private adjuR As String = ""
    Dim Tb As New DataSet
    Dim TbA As DataTable = New DataTable
    Dim ClsPer As New ClsPermissions
    Dim g As New Classes.UserControl2

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal and only if they were created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
