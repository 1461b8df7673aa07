' Adds form-level behaviour to the movements entry form. It asks for confirmation before closing
' while unsaved edits remain, and moves focus onward when Enter is pressed on the document-number
' picker. It also fills the cost-center combo and turns mouse-wheel turns into arrow keys.
Imports System.Data.SqlClient
Partial Public Class FrmMovementsEntry
    Inherits System.Windows.Forms.Form

    Private WithEvents POST As System.Windows.Forms.PictureBox

    Private Sub FrmMovementsEntry_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim answer As String
        ' An enabled Save button is taken to mean there are unsaved edits, and any answer other
        ' than Yes cancels the close.
        If BtnSave.Enabled Then
            answer = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), _
                                     MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                     MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If answer = vbYes Then
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub DTDocNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTDocNo.KeyUp

        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' When the cost center is disabled, Enter skips straight to the debit field.
                If CmbCostCenter.Enabled Then
                    CmbCostCenter.Focus()
                Else
                    TxtDebit.Focus()
                End If

        End Select
    End Sub

    Public Sub FillComboBoxes()
        Dim strSQL As String
        Dim ds As New DataSet
        ' Lists only the codes that no row of the same branch uses as a PerNo.
        strSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " )"
        Clsmain.filldataset(CmbCostCenter, ds, strSQL, "2")

        CmbCostCenter.SelectedValue = 0

    End Sub

    Private Sub DTFrom_MouseWheel(sender As Object, e As MouseEventArgs) Handles DTDocNo.MouseWheel
        ' A positive Delta (wheel forward) sends Up, so the picker steps its focused part as the
        ' arrow keys would.
        If e.Delta > 0 Then
            SendKeys.Send("{up}")
        Else
            SendKeys.Send("{DOWN}")
        End If
    End Sub


End Class
