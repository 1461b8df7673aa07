''' <summary>
''' Asks which copy label to print and leaves it in the public TypePrint field for the caller to
''' read after the dialog closes. CmbType index 0 and 1 map to two fixed captions; cancelling,
''' Escape or closing without confirming leaves TypePrint empty.
''' </summary>
Public Class FrmOptionsPrint
    Public TypePrint As String = ""
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        TypePrint = ""
        Me.Close()
    End Sub
    ''' <summary>
    ''' F4 confirms like the Print button. No value is returned, so the result is False and the key
    ''' is still passed on as unhandled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            TypePrint = ""
            Me.Close()
        End If
        If keyData = Keys.F4 Then
            PrintOption()
            Me.Close()
        End If
    End Function
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        PrintOption()
        Me.Close()
    End Sub
    Sub PrintOption()
        If Me.CmbType.SelectedIndex = 0 Then
            TypePrint = "( سند أصل )"
        ElseIf Me.CmbType.SelectedIndex = 1 Then
            TypePrint = "( سند نسخة )"
        End If

    End Sub
    Private Sub FrmOptionsPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.CmbType.SelectedIndex = 0
        Me.CmbType.Focus()
    End Sub
End Class
