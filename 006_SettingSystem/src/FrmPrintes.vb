' Lets the user pick a printer and a page size for each kind of print job and switch printing
' options on or off, storing every choice as a value under the application's name through the
' ClsClasses helper. On load, the UI culture is set first. LoadPrinter then fills each printer
' combo with a "no printer" entry followed by the installed printers, and ShowSetting restores the
' saved choices. That order matters because restoring selects entries by name and by index within
' those lists. Saving writes each printer as an empty value or a printer name, each size as an
' index and each option as a Boolean, and the keyboard shortcuts mirror the Save and Exit buttons.
Imports System.Drawing.Printing
Public Class FrmPrintes
    ''' <summary>
    ''' Shared helper used for every settings read and write, for the application name that scopes
    ''' those keys, and for localized message text.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    Dim X As Boolean = True

    Private Sub FrmPrintes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The culture is switched before anything else is filled, so any culture-dependent text
        ' loaded afterwards uses the chosen language.
        My.Application.ChangeUICulture(currentLanguage)

        ' LoadPrinter has to run before ShowSetting, because restoring a saved printer selects an
        ' existing list entry by its text and an empty setting selects index 0.
        LoadPrinter()
        ShowSetting()
    End Sub

    ''' <summary>
    ''' Builds the printer lists that the save and restore code relies on: index 0 of every printer
    ''' combo is the "no printer" choice, and indexes from 1 onward are installed printer names in
    ''' the order the system lists them. Any exception is caught and ignored, so the steps after the
    ''' failing one are simply not done.
    ''' </summary>
    Sub LoadPrinter()
        Dim i As String
        Try
            Me.Cursor = Cursors.WaitCursor
            CmbPrintInvoice1.Items.Clear()
            CmbCashier1.Items.Clear()

            Dim objprinter As New Printing.PrinterSettings

            ' The placeholder goes in first so that SelectedIndex 0 always means "no printer",
            ' which is what BTNSAVEANDUPDATERECORD tests before it writes an empty value.
            CmbPrintInvoice1.Items.Add("No Printer- بدون طابعه")
            CmbPrintInvoice2.Items.Add("No Printer- بدون طابعه")
            CmbCashier1.Items.Add("No Printer- بدون طابعه")
            CmbCashier2.Items.Add("No Printer- بدون طابعه")
            CmbReport.Items.Add("No Printer- بدون طابعه")
            CmbVouchers.Items.Add("No Printer- بدون طابعه")
            CmbBarcde.Items.Add("No Printer- بدون طابعه")
            ' InstalledPrinters yields printer names as strings, so each combo holds plain names
            ' and its Text can be saved and matched back directly. For example, with two printers
            ' installed each combo ends up with three items: the placeholder, then the two names.
            For Each i In Printing.PrinterSettings.InstalledPrinters
                CmbPrintInvoice1.Items.Add(i)
                CmbPrintInvoice2.Items.Add(i)
                CmbCashier1.Items.Add(i)
                CmbCashier2.Items.Add(i)
                CmbBarcde.Items.Add(i)
                CmbVouchers.Items.Add(i)
                CmbReport.Items.Add(i)
            Next
            Me.Cursor = Cursors.Default
            ' Every combo starts on "no printer" and on the first size entry; ShowSetting
            ' overrides these defaults only where a saved value exists.
            CmbPrintInvoice1.SelectedIndex = 0
            CmbPrintInvoice2.SelectedIndex = 0
            CmbCashier1.SelectedIndex = 0
            CmbCashier2.SelectedIndex = 0
            CmbBarcde.SelectedIndex = 0
            CmbReport.SelectedIndex = 0
            CmbVouchers.SelectedIndex = 0
            CmbSizePrintInvoice1.SelectedIndex = 0
            CmbSizePrintInvoice2.SelectedIndex = 0
            CmbSizeReport.SelectedIndex = 0
            CmbSizeVouchers.SelectedIndex = 0
            CmbSizeCashier1.SelectedIndex = 0
            CmbSizeCashier2.SelectedIndex = 0
            CmbSizeBarcde.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes every control's state under the application name. For printer combos, index 0 becomes
    ''' an empty value and any other index becomes the selected printer name; the size combos store
    ''' their SelectedIndex, and checkboxes store Checked. For example, choosing the second
    ''' installed printer (index 2) for barcodes stores that printer's name under "printbarcode".
    ''' The key strings must match those read in ShowSetting exactly, or a saved value won't be
    ''' restored.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If CmbBarcde.SelectedIndex = 0 Then
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "printbarcode", "")
        Else
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "printbarcode", CmbBarcde.Text)
        End If

        ' Cashier 1 maps to "printcashier" and cashier 2 to "printcashier1"; the invoice combos
        ' follow the same pattern with "printinvoice" and "printinvoice1".
        If CmbCashier1.SelectedIndex = 0 Then
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "printcashier", "")
        Else
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "printcashier", CmbCashier1.Text)
        End If
        If CmbCashier2.SelectedIndex = 0 Then
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "printcashier1", "")
        Else
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "printcashier1", CmbCashier2.Text)
        End If

        If CmbPrintInvoice1.SelectedIndex = 0 Then
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "printinvoice", "")
        Else
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "printinvoice", CmbPrintInvoice1.Text)
        End If
        ' The size is stored as a list position rather than as text, so reordering the size
        ' combo's items would change what existing saved values mean.
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "sizeprintinvoice", CmbSizePrintInvoice1.SelectedIndex)
        If CmbPrintInvoice2.SelectedIndex = 0 Then
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "printinvoice1", "")
        Else
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "printinvoice1", CmbPrintInvoice2.Text)
        End If
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "sizeprintinvoice1", CmbSizePrintInvoice2.SelectedIndex)

        If CmbVouchers.SelectedIndex = 0 Then
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "printvouchars", "")
        Else
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "printvouchars", CmbVouchers.Text)
        End If
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "sizeprintvouchars", CmbSizeVouchers.SelectedIndex)
        If CmbReport.SelectedIndex = 0 Then
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "printreport", "")
        Else
            Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "printreport", CmbReport.Text)
        End If
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "sizeprintreport", CmbSizeReport.SelectedIndex)
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "Chprintinvoice", ChPIn.Checked)
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "Chprintvouchars", ChVIn.Checked)
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "CompanyName", TxtCompanyName.Text)
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "CashierFooter", TxtUnder.Text)
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "ChprintQuotation", ChPQutatoin.Checked)
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "ChprintPurchases", ChPPurchase.Checked)
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "ChprintTransfer", ChPTransfer.Checked)
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "ChprintReceipt", ChPrintOutSales.Checked)

        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "ChprintBarcode", ChPBarcode.Checked)
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "TypeBarcode", ChBIn.Checked)
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "StandBarcode", ChCIn.Checked)
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "ChReceiptCashier", ChPrintReciveVou.Checked)
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "ChPaymentCashier", ChPrintPayVou.Checked)
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "ChprintRePurchases", ChRPPurchase.Checked)
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "ChprintReSales", ChRPSales.Checked)

        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "ChprintCashier", ChCashIn.Checked)
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "ChprintPreparation", ChPrintPreparation.Checked)
        Clsmain.SetCommCurrentUserVar(Clsmain.GetApplicationName(), "ChprintOrderPurchases", ChprintOrderPurchases.Checked)
        ' The confirmation is shown only after all the writes, so seeing it means every
        ' SetCommCurrentUserVar call returned without throwing.
        MessageBox.Show(Clsmain.GetMsg("SaveSettingN"), Clsmain.GetMsg("HeaderRepN"))
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Enter is turned into a Tab so the user can move through the fields with Enter. F5 saves and
    ''' Escape closes, but only while the matching button is enabled, so disabling a button also
    ''' disables its shortcut. No return value is assigned, so the function returns False and each
    ''' key is still passed on for normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        If (keyData = Keys.F5) Then
            If BtnSave.Enabled Then
                BTNSAVEANDUPDATERECORD()
            End If
        End If

        If (keyData = Keys.Escape) Then
            If BtnExit.Enabled Then Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Restores the saved state onto controls already filled by LoadPrinter. For printer and text
    ''' settings, an empty stored value leaves the default: index 0 or a blank box. Otherwise the
    ''' stored name is put into the combo's Text so it selects the matching entry. Everything runs
    ''' inside one Try, so the first value that fails to apply ends the restore, and every control
    ''' after it keeps its LoadPrinter default.
    ''' </summary>
    Public Function ShowSetting()
        Try

            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printbarcode") = "" Then
                CmbBarcde.SelectedIndex = 0
            Else
                CmbBarcde.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printbarcode")
            End If

            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printcashier") = "" Then
                CmbCashier1.SelectedIndex = 0
            Else
                CmbCashier1.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printcashier")
            End If
            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printcashier1") = "" Then
                CmbCashier2.SelectedIndex = 0
            Else
                CmbCashier2.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printcashier1")
            End If
            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printinvoice") = "" Then
                CmbPrintInvoice1.SelectedIndex = 0
            Else
                CmbPrintInvoice1.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printinvoice")
            End If
            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "sizeprintinvoice") = "" Then
                CmbSizePrintInvoice1.SelectedIndex = 0
            Else
                ' The stored size text is converted to an Integer index. A number outside the
                ' combo's item range throws, and the Catch then skips all of the remaining
                ' settings.
                CmbSizePrintInvoice1.SelectedIndex = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "sizeprintinvoice")
            End If

            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printinvoice1") = "" Then
                CmbPrintInvoice2.SelectedIndex = 0
            Else
                CmbPrintInvoice2.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printinvoice1")
            End If
            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "sizeprintinvoice1") = "" Then
                CmbSizePrintInvoice2.SelectedIndex = 0
            Else
                CmbSizePrintInvoice2.SelectedIndex = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "sizeprintinvoice1")
            End If
            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "CompanyName") = "" Then
                TxtCompanyName.Text = ""
            Else
                TxtCompanyName.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "CompanyName")
            End If
            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printvouchars") = "" Then
                CmbVouchers.SelectedIndex = 0
            Else
                CmbVouchers.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printvouchars")
            End If
            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "sizeprintvouchars") = "" Then
                CmbSizeVouchers.SelectedIndex = 0
            Else
                CmbSizeVouchers.SelectedIndex = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "sizeprintvouchars")
            End If
            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printreport") = "" Then
                CmbReport.SelectedIndex = 0
            Else
                CmbReport.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "printreport")
            End If
            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "sizeprintreport") = "" Then
                CmbSizeReport.SelectedIndex = 0
            Else
                CmbSizeReport.SelectedIndex = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "sizeprintreport")
            End If
            If Clsmain.GetRegValue(Clsmain.GetApplicationName(), "CashierFooter") = "" Then
                TxtUnder.Text = ""
            Else
                TxtUnder.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "CashierFooter")
            End If

            ' Each stored value is converted from text to Boolean by VB's implicit conversion. A
            ' value that doesn't convert throws, and the checkboxes after it keep their current
            ' state.
            ChPIn.Checked = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "Chprintinvoice")
            ChVIn.Checked = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "Chprintvouchars")

            ChPQutatoin.Checked = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChprintQuotation")
            ChPPurchase.Checked = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChprintPurchases")
            ChPTransfer.Checked = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChprintTransfer")
            ChPrintOutSales.Checked = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChprintReceipt")
            ChPBarcode.Checked = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChprintBarcode")
            ChBIn.Checked = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "TypeBarcode")
            ChCIn.Checked = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "StandBarcode")
            ChPrintReciveVou.Checked = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChReceiptCashier")
            ChPrintPayVou.Checked = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChPaymentCashier")
            ChRPPurchase.Checked = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChprintRePurchases")
            ChRPSales.Checked = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChprintReSales")
            ChCashIn.Checked = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChprintCashier")
            ChPrintPreparation.Checked = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChprintPreparation")
            ChprintOrderPurchases.Checked = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "ChprintOrderPurchases")
        Catch ex As Exception

        End Try

    End Function

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user changes the selection, not when
    ''' ShowSetting sets it in code. So the size combo's Enabled state changes only after user
    ''' interaction. Picking "no printer" resets the size to its first entry, so the value saved for
    ''' that job is 0.
    ''' </summary>
    Private Sub CmbPrintInvoice1_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbPrintInvoice1.SelectionChangeCommitted
        If CmbPrintInvoice1.SelectedIndex = 0 Then
            CmbSizePrintInvoice1.SelectedIndex = 0
            CmbSizePrintInvoice1.Enabled = False
        Else
            CmbSizePrintInvoice1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the report printer: no printer means the size is fixed at the first entry and
    ''' can't be changed.
    ''' </summary>
    Private Sub CmbReport_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbReport.SelectionChangeCommitted
        If CmbReport.SelectedIndex = 0 Then
            CmbSizeReport.SelectedIndex = 0
            CmbSizeReport.Enabled = False
        Else
            CmbSizeReport.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the vouchers printer and its size combo.
    ''' </summary>
    Private Sub CmbVouchers_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbVouchers.SelectionChangeCommitted
        If CmbVouchers.SelectedIndex = 0 Then
            CmbSizeVouchers.SelectedIndex = 0
            CmbSizeVouchers.Enabled = False
        Else
            CmbSizeVouchers.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the second invoice printer, which is saved under "printinvoice1" with its size
    ''' under "sizeprintinvoice1".
    ''' </summary>
    Private Sub CmbPrintInvoice2_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbPrintInvoice2.SelectionChangeCommitted
        If CmbPrintInvoice2.SelectedIndex = 0 Then
            CmbSizePrintInvoice2.SelectedIndex = 0
            CmbSizePrintInvoice2.Enabled = False
        Else
            CmbSizePrintInvoice2.Enabled = True
        End If
    End Sub
End Class
