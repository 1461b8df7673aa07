''' <summary>
''' Closes the financial year: FrmProgressBackup (job "C") makes the new year's database from the
''' year-opening script and carries over the groups ticked here.
''' </summary>
Public Class FrmCloseYear
    Private Sub FrmCloseYear_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTFrom.Value = New Date(Date.Today.Year + 1, 1, 1)
        DTTo.Value = New Date(Date.Today.Year + 1, 12, 31)
    End Sub

    Private Sub BtnRun_Click(sender As Object, e As EventArgs) Handles BtnRun.Click
        If TxtNewDataBase.Text.Trim = "" Then
            TxtNewDataBase.Focus()
            Exit Sub
        End If
        Dim Frm As New FrmProgressBackup
        Frm.TR = "C"
        Frm.PathBackup = TxtNewDataBase.Text.Trim
        Frm.DFN = Format(DTFrom.Value, "yyyy/MM/dd")
        Frm.DTN = Format(DTTo.Value, "yyyy/MM/dd")
        Frm.BS = ChkBalances.Checked.ToString
        Frm.QS = ChkQuantities.Checked.ToString
        Frm.PR = ChkProfit.Checked.ToString
        Frm.PO = ChkPoints.Checked.ToString
        Frm.VO = ChkPromissory.Checked.ToString
        Frm.SP = ChkOffers.Checked.ToString
        Frm.JO = ChkJobOrders.Checked.ToString
        Frm.CO = ChkCoupons.Checked.ToString
        Frm.ShowDialog()
    End Sub
End Class
