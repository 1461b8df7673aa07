Partial Public Class FrmEmployee
    Inherits System.Windows.Forms.Form

    Private Clsmain As New Classes.ClsClasses(), PermData As New Classes.ClsPermissions()
    Dim strName As String = Space(100), strVer As String = Space(100)
    Private x As Integer = 0
    Private Tb As New DataTable()
    Private Tb1 As New DataTable()
    Public EmpID As String = ""
    Private CurrName As String = "", PartCurr As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It must be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call, never when disposing is
            ' False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is always disposed, even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
