''' <summary>
''' Lets the user edit serial-port settings (port, speed, data bits, stop bits, parity), an LED type
''' and a welcome message, which are stored through Clsmain under the application name. Load lists
''' the available ports, then reads each stored value back into its control, falling back to a
''' default item when a control is still empty. Save writes the same names back and closes the form.
''' Choosing the first LED type item disables every other input.
''' </summary>
Public Class FrmDisplayCustomer
    Dim Clsmain As New Classes.ClsClasses()

    Sub FillPorts()
        For Each s As String In My.Computer.Ports.SerialPortNames
            CmbPorts.Items.Add(s)
        Next
    End Sub

    Private Sub FrmDisplayCustomer_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        CmbTypeLED.Focus()
    End Sub

    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click
        Try

            ' The LED type and parity are stored as list indexes, the rest as text; Load reads
            ' them back under the same names.
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "ZTypeLED", CmbTypeLED.SelectedIndex)
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "ZParityNo", CmbType.SelectedIndex)
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "ZMSGWelcome", txtHeader.Text.Trim)
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "ZPortNo", CmbPorts.Text.Trim)
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "ZSpeed", CmdSpeed.Text.Trim)
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "ZDataBit", CmbDataBit.Text)
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName, "ZStopBit", CmbStopBit.Text)


        Catch ex As Exception

        End Try
        ' The form closes even when saving throws, because the exception is caught and ignored.
        Me.Close()

    End Sub


    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' Enter moves focus to the next control. With no Return the function yields False, so the
        ' key is not marked handled.
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    Private Sub BtnExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmDisplayCustomer_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try

            ' The ports are listed before the stored values are applied to the controls.
            FillPorts()
            CmbTypeLED.SelectedIndex = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZTypeLED")
            CmbType.SelectedIndex = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZParityNo")
            txtHeader.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZMSGWelcome")
            CmbPorts.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZPortNo")
            CmdSpeed.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZSpeed")
            CmbDataBit.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZDataBit")
            CmbStopBit.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName, "ZStopBit")
            ' These defaults apply only when nothing was stored or nothing matched. The data-bit
            ' default is the fifth item (index 4).
            If CmbTypeLED.Text = "" Then CmbTypeLED.SelectedIndex = 0
            If CmbDataBit.Text = "" Then CmbDataBit.SelectedIndex = 4
            If CmbStopBit.Text = "" Then CmbStopBit.SelectedIndex = 0
            If CmdSpeed.Text = "" Then CmdSpeed.SelectedIndex = 0
            If CmbType.Text = "" Then CmbType.SelectedIndex = 0
        Catch ex As Exception

        End Try

    End Sub

    Private Sub CmbTypeLED_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbTypeLED.SelectedIndexChanged
        ' This also runs during Load, when the stored LED index is assigned.
        If CmbTypeLED.SelectedIndex = 0 Then
            CmbType.Enabled = False
            CmbStopBit.Enabled = False
            CmbDataBit.Enabled = False
            CmbPorts.Enabled = False
            CmdSpeed.Enabled = False
            txtHeader.Enabled = False

        Else
            CmbType.Enabled = True
            CmbStopBit.Enabled = True
            CmbDataBit.Enabled = True
            CmbPorts.Enabled = True
            CmdSpeed.Enabled = True
            txtHeader.Enabled = True

        End If
    End Sub
End Class
