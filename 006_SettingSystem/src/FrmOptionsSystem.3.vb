' Copies the saved system settings into this options form's controls. ShowSetting opens a
' connection with SqlConstring, reads the first row of SettingSystem and assigns each column to a
' check box, text box or combo index, relying on VB's implicit conversion from String for Boolean
' and Integer targets. Any exception in the database part silently ends that part, so later
' columns are not applied. Language, attendance database name and report type are then set from
' registry and application settings whatever happened in the database part.
Imports System.Data.SqlClient
Imports BasicData.DataClass
Partial Public Class FrmOptionsSystem
    Inherits System.Windows.Forms.Form

    Function ShowSetting()
        Try
            Dim ConnectionS As New SqlClient.SqlConnection
            ConnectionS.ConnectionString = SqlConstring
            Dim Commands As New SqlClient.SqlCommand
            Commands.Connection = ConnectionS
            ConnectionS.Open()
            ' Only the first row returned is used; any further rows are ignored.
            Commands.CommandText = "Select * from SettingSystem"
            Dim PReader As SqlClient.SqlDataReader
            PReader = Commands.ExecuteReader()

            ' On an empty table no control is changed, and the code goes straight to closing the
            ' reader and connection.
            If PReader.Read Then
                ' The string is converted to Boolean at run time; "True" or "False" work, but a
                ' NULL column gives an empty string, which throws InvalidCastException and jumps
                ' to the Catch, leaving this and every later control unchanged.
                CKPrintNameC.Checked = PReader.Item("PrintNameC").ToString
                TxtDueInvoice.Text = PReader.Item("WarningDays").ToString

                TxtReturnInvoice.Text = PReader.Item("afterDays").ToString
                CkCreateBEP.Checked = PReader.Item("CeateBackupExitP").ToString
                TxtBackupPath.Text = PReader.Item("BackupPath").ToString
                ' The text is converted to Integer for the index; a value outside the combo's item
                ' range throws and also ends the load.
                DUCalendar.SelectedIndex = PReader.Item("TypeCalendarNo").ToString
                ChkPrintInvoice.Checked = PReader.Item("ChSelectPrint").ToString
                CBBarcode.Checked = PReader.Item("BarcodeInvoice").ToString
                ChICons.Checked = PReader.Item("ShowIcons").ToString
                ChkPost.Checked = PReader.Item("PostType").ToString
                ChExpress.Checked = PReader.Item("ExpressInvoicePrint").ToString
                ChShowFormCashier.Checked = PReader.Item("ShowFormSalesman").ToString
                TxtDayChange.Text = PReader.Item("WarningDaysCh").ToString
                ChSerialItems.Checked = PReader.Item("ItemSerail").ToString
                ChSerialGroup.Checked = PReader.Item("ItemSerialGroup").ToString
                ChRepetDis.Checked = PReader.Item("RepDescGaid").ToString
                ChAddUnit.Checked = PReader.Item("AddWarehouseAuto").ToString
                CmbPrice.SelectedIndex = PReader.Item("SalesmanPrice").ToString
                ChTableIn.Checked = PReader.Item("TableInvoice").ToString
                ChGaidOnly.Checked = PReader.Item("GaidOnly").ToString
                ChUpdatePrice.Checked = PReader.Item("UpdatePirce").ToString
                ' Val is used here instead of implicit conversion, so an empty or non-numeric
                ' value yields index 0 rather than an exception.
                CmbType.SelectedIndex = Val(PReader.Item("TypeIn").ToString)
                ' The stored value is offset by one: stored -1 selects item 0, stored 0 selects
                ' item 1, and an empty value also gives item 1.
                CmbPriceTransfer.SelectedIndex = Val(PReader.Item("PriceTransferQty").ToString) + 1
                ChOptionPrintDoc.Checked = PReader.Item("PrintOptionDoc").ToString
                ChPaymentPos.Checked = PReader.Item("ShowPaymentPos").ToString
                ChDep.Checked = PReader.Item("SelectDepPos").ToString
                ' Val returns a Double that is shown as text, so an empty column displays "0" and
                ' "7" stays "7".
                TxtBookDay.Text = Val(PReader.Item("BookingDay").ToString)
                TxtExpirDate.Text = Val(PReader.Item("ExpireDate").ToString)
                TMClose.Text = PReader.Item("TimeOrder").ToString
                CmbQtyDei.Text = PReader.Item("QtyDeci").ToString
                CmbPriceDei.Text = PReader.Item("PriceDeci").ToString
                TxtArchivePath.Text = PReader.Item("PathArchiveDoc").ToString
                TxtSalesTax.Text = Val(PReader.Item("PerSalesTax").ToString)
                ChRoundSales.Checked = PReader.Item("ChRoundSales").ToString
                ChkNotesGaid.Checked = PReader.Item("SerialInvoiceNo").ToString
                TxtDayPostNo.Text = Val(PReader.Item("DayNoEditInvoice").ToString)
                TxtPayInstallNo.Text = Val(PReader.Item("DayNoInstallement").ToString)
                ChGaidSerialNo.Checked = PReader.Item("GaidNoSerial").ToString
                ChDetialDocForms.Checked = PReader.Item("ShowDetailsForm").ToString
                ChItemsPointQty.Checked = PReader.Item("ChRequsetQty").ToString
                ChExpiredItem.Checked = PReader.Item("ActiveExpired").ToString
                ChBatchNo.Checked = PReader.Item("ActiveBatchNo").ToString
                ChSerialBatchNo.Checked = PReader.Item("SerialBatchNo").ToString
                ChEditUnit.Checked = PReader.Item("UpdateWarehouseAuto").ToString
                ChPrintInvoice.Checked = PReader.Item("PrintSalesInvoice").ToString
                ChKPriceTax.Checked = PReader.Item("ChPriceTaxAdd").ToString
                ChAddWare.Checked = PReader.Item("AddItemWare").ToString
                ChBarcodStock.Checked = PReader.Item("BarcodeStock").ToString
                ChUserOld.Checked = PReader.Item("ChangeUserDoc").ToString
                ChCustomerMobile.Checked = PReader.Item("MobieCustCahsier").ToString
                ChAddCustomerCards.Checked = PReader.Item("CustomerMobileCards").ToString
                ChReturnInvoiceSMS.Checked = PReader.Item("RerturnInvoiceMobile").ToString
                ChkShowBatchName.Checked = PReader.Item("ShowNameBatch").ToString
                ChCostCenter.Checked = PReader.Item("ChCostCenter").ToString
                ChkDeleiveryPrice.Checked = PReader.Item("ShowDeleiveryPrice").ToString
                ChNotShowBalanceCustomer.Checked = PReader.Item("ShowBalanceCustomer").ToString
                ChDefinCustomerNo.Checked = PReader.Item("EnterIndentifyCustomer").ToString
                ChDataBarnches.Checked = PReader.Item("PrintHeaderBranch").ToString
                ChPostVouchares.Checked = PReader.Item("PostVouchersSummary").ToString
                ' CInt, unlike Val, throws on an empty or non-numeric value, ending the database
                ' load at this point.
                CmbTypePayCash.SelectedIndex = CInt(PReader.Item("TypeInvoicePayCash").ToString)
                ChkZacatApproved.Checked = PReader.Item("ZacatApproved").ToString
                CmbTypeApprovedTax.SelectedIndex = PReader.Item("ZacatTypeApproved").ToString
            End If


            ' Reached only when no exception occurred above.
            PReader.Close()
            ConnectionS.Close()

        Catch ex As Exception

        End Try

        ' The comparison is exact and case-sensitive; any other value, including a missing
        ' registry entry, selects item 1.
        If CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName(), "Lang")) = "ar-Sa" Then
            DULanguege.SelectedIndex = 0
        Else
            DULanguege.SelectedIndex = 1
        End If

        ' An empty registry entry falls back to the DBName value for the shown database name.
        If CStr(Clsmain.GetRegValue(Clsmain.GetApplicationName(), "DBAttandance")) = "" Then
            ListBoxNameDataBase.Text = DBName
        Else
            ListBoxNameDataBase.Text = Clsmain.GetRegValue(Clsmain.GetApplicationName(), "DBAttandance")
        End If
        ' Val turns a missing or non-numeric "SD" setting into 0, selecting the first report type.
        CmbTypeReport.SelectedIndex = Val(Clsmain.GetSetting("SD"))



    End Function

End Class
