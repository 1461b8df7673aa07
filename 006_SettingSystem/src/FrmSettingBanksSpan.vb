' Stores the payment terminal's serial port and terminal type in per-user settings and, for a
' non-zero type, can run a one-unit test sale on that terminal. Load fills the port list from the
' machine's serial ports and then restores the saved values. The type combo enables the port list
' only for non-zero types. Save writes both settings first, asks for confirmation, and then
' branches on the type: index 1 uses SpanInteg and reads an XML reply, while index 2 uses ECRLIB
' and reads a fixed-position ASCII reply.
Imports SpanapiWrapper
Imports System.Text

Public Class FrmSettingBanksSpan
    Dim Clsmain As New Classes.ClsClasses
    Dim spanClient As New SpanInteg()
    ''' <summary>
    ''' Shared, so every instance of this form uses one ECRLIB object.
    ''' </summary>
    Private Shared CUSTOMDLLNET As New dotNET_ECRLIB.ECRLIB

    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click
        ' Both values are written before the prompt, so they persist even when the user declines
        ' the test; the index saved here is what Load assigns back to CmbTypeSpan.SelectedIndex.
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "PortSpan", ListPorts.Text.Trim)
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "TypeSpan", CmbTypeSpan.SelectedIndex)

        If Not CmbTypeSpan.SelectedIndex = 0 Then
            Dim DlgRes As String = MessageBox.Show(Clsmain.GetMsg("CheckSpan"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)

            If DlgRes = vbYes Then


                Dim Result_Amount As String
                ' The test amount is 0.01 scaled to minor units: 0.01 * 100 = 1, and rounding
                ' keeps it at 1, so the terminal is asked for a one-unit sale.
                Result_Amount = Val("0.01") * 100
                Result_Amount = Math.Round(CDbl(Result_Amount), 2)



                If (CmbTypeSpan.SelectedIndex = 1) Then
                    Dim spani As SpanInteg = New SpanInteg
                    ' The sale is attempted only when this check returns 0; any other value ends
                    ' the test with no message.
                    Dim res1 As Long = spani.CheckExistance(ListPorts.Text.Trim)
                    If (res1 = 0) Then
                        ' Reply buffer of 20480 characters, filled by PerformMadaEcrTrxWithCom and
                        ' then parsed as XML.
                        Dim responseData As New StringBuilder(20480)
                        Dim langNum As Long
                        langNum = 0
                        Dim res As Long = spani.PerformMadaEcrTrxWithCom(ListPorts.Text.Trim, "SALE", "  ", Result_Amount, "", responseData, langNum)

                        Dim Responsexml As XDocument = XDocument.Parse(responseData.ToString)
                        ' A message appears only when the Result element's English attribute is
                        ' APPROVED; even then a non-zero return code from the call is shown as a
                        ' cancellation.
                        If Responsexml.Root.Element("Result").Attribute("English").Value = "APPROVED" Then
                            Dim CardScheme As String = Responsexml.Root.Element("CardScheme").Attribute("ID").Value
                            If res = 0 Then
                                MessageBox.Show("APPROVED : مقبولة", Clsmain.GetMsg("HeaderRepN"))
                            Else
                                MessageBox.Show("CANCEL : مرفوضة", Clsmain.GetMsg("HeaderRepN"))
                            End If
                        End If
                    End If
                ElseIf CmbTypeSpan.SelectedIndex = 2 Then

                    Dim strConnect As String = ListPorts.Text.Trim
                    Dim strConnID As String = "E"
                    Dim strTransAmount As String = Result_Amount


                    Dim StrCheck As Boolean
                    ' The handle from checkDevice2 is tested by checkDeviceFn, and the purchase is
                    ' sent only when that returns True.
                    Dim conn = CUSTOMDLLNET.checkDevice2(strConnect)
                    StrCheck = CUSTOMDLLNET.checkDeviceFn(conn)
                    If StrCheck = True Then


                        Try

                            Dim byteConnID As Byte() = System.Text.Encoding.ASCII.GetBytes(strConnID)
                            Dim byteTransWavNo As Byte() = System.Text.Encoding.ASCII.GetBytes(" ")
                            Dim byteTransHostName As Byte() = System.Text.Encoding.ASCII.GetBytes(" ")
                            Dim byteTransHostID As Byte() = System.Text.Encoding.ASCII.GetBytes(" ")
                            Dim byteRoc As Byte() = System.Text.Encoding.ASCII.GetBytes(" ")


                            ' Purchase request with fixed host serial and ROC values; the amount
                            ' is the ASCII text of Result_Amount, "1".
                            Dim TRANSTYPE As Byte() = System.Text.Encoding.ASCII.GetBytes("PUR")
                            Dim hostser As Byte() = System.Text.Encoding.ASCII.GetBytes("123")
                            Dim roc As Byte() = System.Text.Encoding.ASCII.GetBytes("0123456789")
                            Dim samount As Byte() = System.Text.Encoding.ASCII.GetBytes(strTransAmount)

                            Dim res As Byte()
                            res = CUSTOMDLLNET.StartAUCECRTran(TRANSTYPE, hostser, roc, samount, byteConnID, byteRoc, byteTransWavNo, byteTransHostName, byteTransHostID, ListPorts.Text.Trim, 1)

                            If res Is Nothing Then

                            Else
                                Dim str As String = System.Text.Encoding.ASCII.GetString(res)

                                If str.Contains("APPROVED") Then
                                    ' The reply is read by fixed character positions: 16
                                    ' characters from index 92 for the terminal id, 10 from index
                                    ' 54 for the type, and 12 from index 15 for the amount in
                                    ' minor units, so "000000000001" shows as 0.01. A reply
                                    ' shorter than 108 characters makes Substring throw, which the
                                    ' empty Catch absorbs with no message.
                                    MessageBox.Show("APPROVED : مقبولة" & vbCrLf & "Tid : " & str.Substring(92, 16) & vbCrLf & "Type Span : " & str.Substring(54, 10) & vbCrLf & "Amount : " & Math.Round(Val(str.Substring(15, 12)) / 100, 2), Clsmain.GetMsg("HeaderRepN"))
                                Else
                                    MessageBox.Show("CANCEL : مرفوضة" & vbCrLf & "Tid : " & str.Substring(92, 16) & vbCrLf & "Type Span : None" & vbCrLf & "Amount : " & Math.Round(Val(str.Substring(15, 12)) / 100, 2), Clsmain.GetMsg("HeaderRepN"))
                                End If
                            End If

                        Catch ex As Exception

                        End Try

                    End If
                End If
            End If


        End If

        Me.Close()
    End Sub
    ''' <summary>
    ''' Enter moves focus as if Tab were pressed, and Escape closes the form; the function returns
    ''' the default False, so the key is still processed normally.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmSettingBanksSpan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Ports are listed before the saved port is assigned; if reading a setting fails, the
            ' empty Catch still lets the form open.
            FillPorts()
            ListPorts.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "PortSpan")
            CmbTypeSpan.SelectedIndex = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "TypeSpan")

        Catch ex As Exception

        End Try
    End Sub
    Sub FillPorts()
        For Each sp As String In My.Computer.Ports.SerialPortNames
            ListPorts.Items.Add(sp)
        Next
    End Sub
    Private Sub txtPOSFlag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CmbTypeSpan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTypeSpan.SelectedIndexChanged
        ' Index 0 means no terminal, matching Save, which skips the test for index 0.
        If CmbTypeSpan.SelectedIndex = 0 Then
            ListPorts.Enabled = False
        Else
            ListPorts.Enabled = True
        End If
    End Sub

    Private Sub TxtPort_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' Digits (codes 48 to 57), the period (46) and backspace (8) pass through; any other key
        ' is marked handled and discarded.
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then

        Else
            If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then


            Else

                e.Handled = True

            End If
        End If
    End Sub
End Class
