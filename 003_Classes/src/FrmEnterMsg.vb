''' <summary>
''' Collects a free-text message and returns it through the public field MSGL. Save or F5 stores the
''' trimmed text, and Exit or Escape stores an empty string. Before the form is shown, TyMSG can be
''' set to "P", "G" or "C" so the Load button fills the box from the matching stored registry value.
''' Focusing the text box switches the keyboard layout to follow ModClasses.currentLanguage.
''' </summary>
Public Class FrmEnterMsg
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Starts as Nothing, so it stays Nothing if the form closes any other way than these handlers.
    ''' </summary>
    Public MSGL As String
    Public TyMSG As String = ""
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        MSGL = ""
        Close()
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            End If
        End If
        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                MSGL = ""
                Me.Close()
            End If
        End If
    End Function
    Private Sub BTNSAVEANDUPDATERECORD()
        MSGL = TxtNotes.Text.Trim
        Close()
    End Sub
    Private Sub FrmEnterMsg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TxtNotes.Focus()
    End Sub

    Private Sub BtnLoad_Click(sender As Object, e As EventArgs) Handles BtnLoad.Click
        ' Any other TyMSG value, including the default empty string, leaves the text box
        ' unchanged.
        If TyMSG = "P" Then
            TxtNotes.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "LastLetterPoint")
        ElseIf TyMSG = "G" Then
            TxtNotes.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "LastLetterGift")
        ElseIf TyMSG = "C" Then
            TxtNotes.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "LastLetterCoupon")
        End If
    End Sub

    Private Sub TxtNotes_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNotes.GotFocus
        ' Only the exact codes "ar-Sa" and "en-Us" switch the layout; any other value leaves it as
        ' it is.
        If ModClasses.currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf ModClasses.currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub


End Class
