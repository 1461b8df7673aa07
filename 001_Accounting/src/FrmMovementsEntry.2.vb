' Declares the form's helper objects and state fields, builds its designer controls in the
' constructor, and releases designer components when the form is disposed.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Classes
Imports System.Drawing.Drawing2D
Imports BasicData.ClsMainModule
Partial Public Class FrmMovementsEntry
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private Clsmain As New ClsClasses
    Private ClsPer As New ClsPermissions
    Private ClsPoAcc As New ClsPostingAcc
    Dim Tb As New DataTable
    Dim X As Boolean = True
    Dim RepDis As String = ""
    Dim GaidSerialNo As String = "False"
    Public DocNoR As String = ""
    Dim DeleteROW As String = ""

    ''' <summary>
    ''' InitializeComponent must run first so the designer-created controls exist before other code
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, not when disposing is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally ensures the base form is disposed even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
