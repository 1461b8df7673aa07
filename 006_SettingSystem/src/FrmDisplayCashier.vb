' A settings form for the cashier display: three size values, an invoice type and a background
' image, each read with GetRegValue and written with SetCommCurrentUserVar under the application
' name. On load the type list is set to its first entry, then ShowSetting fills the controls with
' the stored values. Saving writes the sizes and type, then closes the form. The image is stored
' as soon as it is loaded or deleted, not by Save.
Imports Classes

Public Class FrmDisplayCashier
  Dim Clsmain As New ClsClasses
  Private Sub FrmDisplayCashier_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' The list starts at its first entry so it still has a selection if ShowSetting fails, since
    ' that method ignores all errors.
    DType.SelectedIndex=0
    Call ShowSetting()
  End Sub

  Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
    SAVERECORD()
  End Sub
#Region "Process key"
  ''' <summary>
  ''' Enter is sent on as a Tab keystroke. F5 and Escape act only while their buttons are enabled.
  ''' No value is returned, so the result is False and every key still goes on to normal handling.
  ''' </summary>
  Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
    If keyData = Keys.Enter Then
      SendKeys.Send("{TAB}")
    End If

    If keyData = Keys.F5 Then
      If BtnSave.Enabled = True Then
        SAVERECORD()
      Else
        Exit Function
      End If
    End If

    If keyData = Keys.Escape Then
      If BtnExit.Enabled = True Then
        Me.Close()
      Else
        Exit Function
      End If
    End If
  End Function
#End Region

  Public Function ShowSetting()
    ' Any error, such as a missing value or an image file that no longer exists, goes to the empty
    ' Catch. The controls not yet filled keep their earlier contents.
    Try
      DType.SelectedIndex=Clsmain.GetRegValue(Clsmain.GetApplicationName, "TypeSalesInvoice")
      txth.Text=Clsmain.GetRegValue(Clsmain.GetApplicationName, "DSH")
      txtw.Text=Clsmain.GetRegValue(Clsmain.GetApplicationName, "DSW")
      txts.Text=Clsmain.GetRegValue(Clsmain.GetApplicationName, "DSS")
      If (Clsmain.GetRegValue(Clsmain.GetApplicationName, "BGDisplay") = "") Then
      Else
        PBImageItem.Image = Image.FromFile(Clsmain.GetRegValue(Clsmain.GetApplicationName, "BGDisplay"))
      End If
    Catch ex As Exception
    End Try
  End Function

  Public Sub SAVERECORD()
    'TODISPLAY
    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "DSH", Val(txth.Text))
    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "DSW", Val(txtw.Text))
    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "DSS", Val(txts.Text))
    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "TypeSalesInvoice", DType.SelectedIndex)
    Me.Close()
  End Sub
  Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
    Me.Close()
  End Sub

  Private Sub FrmDisplayCashier_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
   
  End Sub


  Private Sub TxtAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txth.KeyPress, txtw.KeyPress
    ' Only digits (48 to 57), '.', backspace and '%' get through. Any other key is marked handled
    ' so the box never sees it. This applies to txth and txtw, not txts.
    If ((Asc(e.KeyChar) >= 48) And (Asc(e.KeyChar) <= 57)) Then ''Numbers
    ElseIf ((Asc(e.KeyChar) = 46) Or (Asc(e.KeyChar) = 8)) Then ''dot and backspace
    ElseIf (Asc(e.KeyChar) = 37) Then
    Else
      e.Handled = True
    End If
  End Sub

  Private Sub BtnDeleteImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteImage.Click
    ' Only the stored path is cleared. The picture box keeps the current image until the form is
    ' opened again.
    Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "BGDisplay", "")
  End Sub

  Private Sub BtnLoadImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLoadImage.Click
    Try
      Dim path As String = ""
      OpenFileDialog1.Filter = "JPEGFILES(*.jpg)|*.jpg |ALLFILES(*.*)|*.*"
      With OpenFileDialog1
        .FilterIndex = 1
        .Title = "SelectIamge"
        .ShowDialog()
        If Len(.FileName) > 0 Then
          PBImageItem.Image = Image.FromFile(OpenFileDialog1.FileName)
          TxtImageLog.Text = OpenFileDialog1.FileName
        End If


        If IO.Directory.Exists(Application.StartupPath & "\Images") = True Then
        Else
          IO.Directory.CreateDirectory(Application.StartupPath & "\Images")
        End If
        Dim DestinationPath As String = Application.StartupPath & "\Images\"

        Dim fso As New Scripting.FileSystemObject

        ' The file is copied into the Images folder, replacing any file with the same name. A copy
        ' error goes to the empty Catch, so the path is not stored.
        fso.CopyFile(TxtImageLog.Text, DestinationPath, True)

        fso = Nothing
        Dim substrings() As String = TxtImageLog.Text.Split("\")
        Dim i As Integer
        Dim FileName As String = ""
        ' After splitting on "\", the loop keeps the last part. For example, "C:\pics\bg.jpg"
        ' gives "bg.jpg".
        For i = 0 To substrings.Length - 1


          FileName = substrings(i)
        Next

        TxtImageLog.Text = FileName

        path = "\Images\" & FileName

        If IO.File.Exists(Application.StartupPath & "\Images\" & TxtImageLog.Text) = True Then
          PBImageItem.Image = Image.FromFile(DestinationPath & TxtImageLog.Text)
        Else
        End If
        ' The setting gets the full path of the copy, while the text box shows the shorter
        ' "\Images\bg.jpg".
        FileName = DestinationPath & FileName
        TxtImageLog.Text = path
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "BGDisplay", FileName)
      End With
    Catch ex As Exception

    End Try

  End Sub

  Private Sub txth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txth.TextChanged

  End Sub
End Class
