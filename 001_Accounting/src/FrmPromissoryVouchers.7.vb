' Lets the user pick an invoice, builds an installment schedule of promissory vouchers for it, and
' opens a receipt form for the selected vouchers. Double-clicking a row in DataGridView2 copies
' the invoice number, start date and net total into the form. If the invoice has a payment policy,
' FillPaymentPolicy builds the schedule; otherwise the user types the installment count.
' FillPaymentPolicy rewrites the shared table Tb and binds it to DGVINVOICE. BtnPayDone_Click
' reads the comma-separated document list from CountRecord(2) to choose a single or composite
' receipt form.
Imports System.Data.SqlClient
Imports Classes
Partial Public Class FrmPromissoryVouchers
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView2_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        TxtInvoceNo.Text = DataGridView2.CurrentRow.Cells("InvoiceID").Value
        DtStartInstall.Text = DataGridView2.CurrentRow.Cells("DateGr").Value
        TxtNet.Text = Math.Round(Val(DataGridView2.CurrentRow.Cells("NetTotal").Value), 2)
        TxtNet.Enabled = False
        DataGridView2.Visible = False
        ' A nonzero policy id fixes the schedule, so the installment count is locked; zero leaves
        ' it for the user to enter.
        If DataGridView2.CurrentRow.Cells("PaymentPolicyID").Value <> 0 Then
            TxtInstallNo.Enabled = False
            FillPaymentPolicy(DataGridView2.CurrentRow.Cells("PaymentPolicyID").Value)
            BtnSave.Focus()
        Else
            TxtInstallNo.Enabled = True
            TxtInstallNo.Focus()
        End If
    End Sub
#Disable Warning IDE1006 ' Naming Styles
    Private Sub FillPaymentPolicy(ByVal PoID As String)
#Enable Warning IDE1006 ' Naming Styles
        Try
            Dim da As New DataTable
            ' Each returned row is one installment, and PerOrDay is its day offset from the start
            ' date.
            Ad = New SqlClient.SqlDataAdapter("Select  PerOrDay from View_PolicyPayment where PolicyNo = @PoID and PolicyType=1", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@PoID", PoID)
            cmd = New SqlCommandBuilder(Ad)

            da.Clear()
            Ad.Fill(da)
            If da.Rows.Count > 0 Then
                TxtInstallNo.Text = Val(da.Rows.Count)
                ' The net total is split evenly across the rows; for example, a net of 1000 with 3
                ' rows gives 333.33 per voucher.
                Dim VouchersAmount As Double = Math.Round(Val(TxtNet.Text) / Val(TxtInstallNo.Text), 2)
                ' Clearing first makes the new schedule replace any earlier one instead of
                ' appending to it.
                Tb.Clear()
                For i As Integer = 0 To da.Rows.Count - 1

                    Dim Row As DataRow = Tb.NewRow()
                    Row("ToAccID") = TxtAccountNo.Text
                    Row("CheckNo") = i + 1
                    ' The due date is the start date plus PerOrDay days, so an offset of 30 falls
                    ' 30 days after the start, formatted yyyy/MM/dd.
                    Row("CheckDate") = Format(DateAdd("d", Val(da.Rows(i)("PerOrDay").ToString), DtStartInstall.Text), "yyyy/MM/dd")
                    Row("VoucherAmount") = Math.Round(Val(VouchersAmount), 2)
                    ' The description embeds the voucher number and its due date taken from this
                    ' row.
                    Row("VoucherDescriptions") = "سند أمر رقم : " & Row("CheckNo") & " , تاريخ إستحقاق السند : " & Row("CheckDate")
                    ' Every newly built voucher starts as not paid.
                    Row("PromissoryStats") = "False"
                    Row("BtnPayment") = Clsmain.GetMsg("VochNotPay")
                    Row("BtnPrintPay") = Clsmain.GetMsg("Print")

                    Tb.Rows.Add(Row)
                Next
                DGVINVOICE.DataSource = Tb
            Else
                ' With no policy rows, no schedule is built and the count stays editable.
                TxtInstallNo.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnPayDone_Click(sender As Object, e As EventArgs) Handles BtnPayDone.Click
        ' An empty string means no vouchers are selected.
        Dim ListDocument As String = CountRecord(2)
        If Not ListDocument = "" Then
            Dim SaveMsg As String = MessageBox.Show(Clsmain.GetMsg("TransferPromiss"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If SaveMsg = MsgBoxResult.Yes Then
                Dim SplitList As Object = Split(ListDocument, ",")
                ' One document opens the single receipt form with that id; several open the
                ' composite form with the whole list.
                If SplitList.length = 1 Then
                    Dim FrmDocR As New FrmReceiptVouchers
                    If Not Clsmain.GetSizeWForm("Vou") = "0" Then
                        FrmDocR.Width = Clsmain.GetSizeWForm("Vou")
                    End If
                    FrmDocR.PromID = TxtEntryNo.Text
                    FrmDocR.DocPromID = SplitList(0)
                    FrmDocR.InvPromID = TxtInvoceNo.Text
                    FrmDocR.MdiParent = Me.MdiParent
                    FrmDocR.Show()
                Else
                    Dim FrmDocR As New FrmReceiptVouchersComposite
                    If Not Clsmain.GetSizeWForm("Vou") = "0" Then
                        FrmDocR.Width = Clsmain.GetSizeWForm("Vou")
                    End If
                    FrmDocR.PromID = TxtEntryNo.Text
                    FrmDocR.InvPromID = TxtInvoceNo.Text
                    FrmDocR.DocPromID = ListDocument
                    FrmDocR.MdiParent = Me.MdiParent
                    FrmDocR.Show()
                End If
            End If
        Else
            MessageBox.Show(Clsmain.GetMsg("SelectOnPromiss"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub

    Private Sub DataGridView2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub

    Private Sub TxtNet_Leave(sender As Object, e As EventArgs) Handles TxtNet.Leave
        ' Rounds to two decimals, matching the rounding used for voucher amounts.
        TxtNet.Text = Math.Round(Val(TxtNet.Text), 2)
    End Sub
End Class
