' Declares this partial form's helper instances, working tables, and the public fields DB, DtFrom,
' DtTo and TypID that callers can set, plus its constructor and a Dispose override that releases
' the designer components.
Imports System.ComponentModel
Imports Classes

Partial Public Class FrmSalemanIncomingStocks
    Inherits System.Windows.Forms.Form

    ' --- Shared Class Instances ---
    Dim Clsmain As New ClsClasses()
    Dim ClsPer As New ClsPermissions()
    Dim ClsPoAcc As New ClsPostingAcc()
    Dim ClsItem As New ClsItemsUnitPrice

    Dim Tb As New DataTable
    Dim X As Boolean = True
    Dim adjuR As String = ""
    Public DB As New DataTable
    Public DtFrom As String = ""
    Public DtTo As String = ""
    Public TypID As String = "0"
    Dim DeleteROW As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base Dispose still runs even if releasing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
