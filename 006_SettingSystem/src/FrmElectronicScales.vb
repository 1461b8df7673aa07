' Edits the electronic-scale barcode settings stored per application. On load, the form fills its
' boxes from the stored values; Save writes them back under the same key names and closes. Price
' and weight exclude each other, and the tax check box works only when pricing by price. The text
' boxes accept digits only.
Imports Classes
Public Class FrmElectronicScales

    Dim Clsmain As New ClsClasses

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Key names must match those read on load. The check box is stored as Boolean text and the
        ' barcode type as its list index.
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "PostFlag", txtPOSFlag.Text.Trim)
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "PosCode", txtPosCode.Text.Trim)
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "Price", txtPrice.Text.Trim)
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "Weight", txtWeight.Text.Trim)
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "CheckDigit", txtCheckDigit.Text.Trim)
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "BarcodeType", CboBarcodeType.SelectedIndex.ToString)
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "ChTax", CStr(ChPIn.Checked))
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter moves focus onward as Tab would, and Escape closes without saving. With no
        ' explicit return, the function yields False.
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmElectronicScales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            txtPOSFlag.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName, "PostFlag")
            txtPosCode.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName, "PosCode")
            txtPrice.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName, "Price")
            txtWeight.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName, "Weight")
            txtCheckDigit.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName, "CheckDigit")
            ' Val turns a missing or non-numeric stored value into 0, which selects the first
            ' barcode type.
            CboBarcodeType.SelectedIndex = Val(Clsmain.GetRegValue(Clsmain.GetApplicationName, "BarcodeType"))
            ' Converts the stored text to Boolean. A failure here or above falls into the empty
            ' Catch and skips any remaining assignments.
            ChPIn.Checked = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ChTax")

        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtPOSFlag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPOSFlag.KeyPress, txtPosCode.KeyPress, txtPrice.KeyPress, txtCheckDigit.KeyPress, txtWeight.KeyPress
        ' Lets through Enter (13), NUL (0), Backspace (8) and digits; any other key is swallowed.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso (IsNumeric(e.KeyChar) = False) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtPOSFlag_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPOSFlag.TextChanged

    End Sub


    Private Sub txtPrice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrice.TextChanged

        ' Typing 5 sets weight to 0, and the weight handler then keeps the tax box enabled.
        If Val(txtPrice.Text) > 0 Then
            txtWeight.Text = 0
            ChPIn.Enabled = True
        Else
            ChPIn.Enabled = False
        End If

    End Sub

    Private Sub txtWeight_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWeight.TextChanged
        If Val(txtWeight.Text) > 0 Then
            ' Zeroing price re-enters the price handler, which disables the tax box again.
            txtPrice.Text = 0
            ChPIn.Enabled = False
        Else
            ChPIn.Enabled = True
        End If
    End Sub
End Class
