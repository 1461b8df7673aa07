' Opens report template files that sit beside the executable, one per link or label on the form.
' Each click handler builds a path from the application's startup folder and a fixed .rpt file
' name, stores it in the shared strReportPath field, then hands it to Process.Start. Process.Start
' opens the file with whatever program the shell associates with .rpt files. ProcessCmdKey adds
' keyboard shortcuts to the whole form: Enter moves focus to the next control and Escape closes
' the form.
Imports System.Windows
Public Class FrmReportDesign
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Shared by every handler and overwritten on each click, so it only ever holds the most
    ''' recently opened path. It stays empty until the first click.
    ''' </summary>
    Dim strReportPath As String = ""
    Private Sub FrmReportDesign_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Runs before the focused control sees the key. Enter is turned into a simulated Tab so focus
    ''' advances as if Tab were pressed.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Windows.Forms.Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Windows.Forms.Keys.Escape Then
            Me.Close()
        End If
        ' Returning False marks the key as not handled, so it still goes on to normal processing
        ' after the Tab is queued or the close is requested.
        Return False
    End Function
    Private Sub LSalasInvoice_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LSalasInvoice.LinkClicked
        ' Application.StartupPath has no trailing separator, hence the leading backslash. A
        ' startup folder of <dir> gives <dir>\SalesInvoices.rpt.
        strReportPath = Application.StartupPath & "\SalesInvoices.rpt"
        ' Opens the file through the shell rather than loading it in this form. If the file is
        ' missing or no program is registered for .rpt, Process.Start throws, and nothing in this
        ' form catches it.
        Process.Start(strReportPath)
    End Sub

    ''' <summary>
    ''' The handlers from here on repeat the same two steps and differ only in the file name.
    ''' </summary>
    Private Sub LRetrunSales_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LRetrunSales.LinkClicked
        strReportPath = Application.StartupPath & "\SalesReturnInvoices.rpt"
        Process.Start(strReportPath)
    End Sub


    Private Sub LQutotion_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LQutotion.LinkClicked
        strReportPath = Application.StartupPath & "\Quotations.rpt"
        Process.Start(strReportPath)
    End Sub

    Private Sub LBooking_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LBooking.LinkClicked
        strReportPath = Application.StartupPath & "\BookingInvoice.rpt"
        Process.Start(strReportPath)
    End Sub

    Private Sub LSalasCashier_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LSalasCashier.LinkClicked
        strReportPath = Application.StartupPath & "\SalesInvoicesCash.rpt"
        Process.Start(strReportPath)
    End Sub

    Private Sub LReturnSalesCashier_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LReturnSalesCashier.LinkClicked
        strReportPath = Application.StartupPath & "\SalesInvoicesReturnCash.rpt"
        Process.Start(strReportPath)
    End Sub

    Private Sub LPurchasesOrder_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LPurchasesOrder.LinkClicked
        strReportPath = Application.StartupPath & "\PurchasesOrder.rpt"
        Process.Start(strReportPath)
    End Sub

    Private Sub LPurchases_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LPurchases.LinkClicked
        strReportPath = Application.StartupPath & "\PurchasesInvoices.rpt"
        Process.Start(strReportPath)
    End Sub

    Private Sub LReturnPurchases_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LReturnPurchases.LinkClicked
        strReportPath = Application.StartupPath & "\PurchasesReturnInvoices.rpt"
        Process.Start(strReportPath)
    End Sub

    Private Sub LTransferBranch_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LTransferBranch.LinkClicked
        strReportPath = Application.StartupPath & "\TransferStocks.rpt"
        Process.Start(strReportPath)
    End Sub

    Private Sub LReceiptBranch_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LReceiptBranch.LinkClicked
        strReportPath = Application.StartupPath & "\ReceiveStocks.rpt"
        Process.Start(strReportPath)
    End Sub

    Private Sub LReceive_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LReceive.LinkClicked
        strReportPath = Application.StartupPath & "\ReveiptVouchers.rpt"
        Process.Start(strReportPath)
    End Sub

    Private Sub LPayment_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LPayment.LinkClicked
        strReportPath = Application.StartupPath & "\PaymentVouchers.rpt"
        Process.Start(strReportPath)
    End Sub

    Private Sub LDiscount_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LDiscount.LinkClicked
        strReportPath = Application.StartupPath & "\DiscountVouchers.rpt"
        Process.Start(strReportPath)
    End Sub

    ''' <summary>
    ''' Handles Click rather than LinkClicked, so a click anywhere on the control opens the file,
    ''' not just a click on its link text.
    ''' </summary>
    Private Sub LGaid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LGaid.Click
        strReportPath = Application.StartupPath & "\MovementGaid.rpt"
        Process.Start(strReportPath)
    End Sub

    ''' <summary>
    ''' Also wired to Click, on a plain label, so a click anywhere on it opens the statement balance
    ''' file.
    ''' </summary>
    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click
        strReportPath = Application.StartupPath & "\StatmentBalance.rpt"
        Process.Start(strReportPath)
    End Sub

    ''' <summary>
    ''' The file name is fixed here, so the tax report file must keep exactly this name in the
    ''' startup folder.
    ''' </summary>
    Private Sub LReportTax_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LReportTax.LinkClicked
        strReportPath = Application.StartupPath & "\TaxBookDay.rpt"
        Process.Start(strReportPath)
    End Sub
End Class
