' Saves the system options form to the SettingSystem table and then writes the auto-post flags
' from a grid into MainDataDefault. SAVERECORD counts the stored settings rows to choose between
' an INSERT, when none exist, and an UPDATE. It binds parameters by ordinal position from check
' boxes, text boxes and combo boxes. Only when its statement changes at least one row does it call
' UPDATERECORDPOST, refresh the language, show a confirmation and store the per-user language,
' attendance database and report type. Each method opens its own connection from SqlConstring and
' closes it at the end.
Imports System.Data.SqlClient
Imports System.Resources
Imports BasicData.ClsMain
Imports Classes.Classmain
Partial Public Class FrmOptionsSystem
    Inherits Form

    ''' <summary>
    ''' Writes the settings row. The numbered parameter indexes must stay in step with the order of
    ''' the Add calls, because every Value is set through Cmd.Parameters(n), not by name.
    ''' </summary>
    Public Sub SAVERECORD()
        ' The count comes back as text and is compared with the literal "0", so only an exactly
        ' empty table takes the insert path; any other count, such as "1", updates.
        Dim MaxRec As String = MaxAccount("Select Count(*) from SettingSystem")
        ' The connection is opened before the Try and serves only this one statement;
        ' UPDATERECORDPOST opens a second connection of its own.
        Dim MyConn As New SqlConnection
        MyConn.ConnectionString = SqlConstring
        MyConn.Open()
        Dim Cmd As New SqlCommand
        Cmd.Connection = MyConn
        Cmd.CommandType = CommandType.Text
        Dim rowAffected As Integer
        Try

            ' An empty table gets a new row with every column, including the card and loyalty
            ' defaults bound further down.
            If MaxRec = "0" Then

                'Add
                Cmd.CommandText = "INSERT INTO [SettingSystem] (PrintNameC,WarningDue,InvoiceReturn,WarningDays,afterDays,CeateBackupExitP,CreateBackupFDay,BackupPath,TypeCalendarNo,TybeLangeugeNo,CurrencyName,CurrencyPart,CurrencyCode,NamePrintInvoice,NamePrintVouchars,ChSelectPrint,BarcodeInvoice,ShowIcons,PostType,SerialInvoiceNo,ExpressInvoicePrint,ShowFormSalesman,InvoiceReturnCh,WarningDaysCh,SalesmanPrice,ItemSerail,ItemSerialGroup,AddWarehouseAuto,GaidOnly,RepDescGaid,TableInvoice,TypeIn,UpdatePirce,PrintOptionDoc,PriceTransferQty,ShowPaymentPos,SelectDepPos,BookingDay,TimeOrder,ExpireDate,QtyDeci,PriceDeci,PathArchiveDoc,PerSalesTax,ChRoundSales,ChCostCenter,ChTaxBounsSales,ChTaxBounsPurch,ChPriceTaxAdd,ChShowDetailsItem,ChShowSalesman,DayNoEditInvoice,GaidNoSerial,ShowDetailsForm,DayNoInstallement,ChRequsetQty,ActiveExpired,ActiveBatchNo,SerialBatchNo,UpdateWarehouseAuto,PrintSalesInvoice,BarcodeStock,AddItemWare,GaidCostTransfer,TypeCardNo,StatsCardNo,DisPercent,MinAmount,DisPoint,CashierUnder,SendSMSCusto,LetterPoint,TypePayPoint,PassWordUser,ChangeUserDoc,MobieCustCahsier,RerturnInvoiceMobile,ShowNameBatch,CustomerMobileCards,ShowBalanceCustomer,ShowDeleiveryPrice,EnterIndentifyCustomer,PrintHeaderBranch,PostVouchersSummary,TypeInvoicePayCash,ZacatApproved,ZacatTypeApproved,DisPercentCashBack) VALUES (@PrintNameC,@WarningDue,@InvoiceReturn,@WarningDays,@afterDays,@CeateBackupExitP,@CreateBackupFDay,@BackupPath,@TypeCalendarNo,@TybeLangeugeNo,@CurrencyName,@CurrencyPart,@CurrencyCode,@NamePrintInvoice,@NamePrintVouchars,@ChSelectPrint,@BarcodeInvoice,@ShowIcons,@PostType,@SerialInvoiceNo  ,@ExpressInvoicePrint,@ShowFormSalesman,@InvoiceReturnCh,@WarningDaysCh,@SalesmanPrice,@ItemSerail,@ItemSerialGroup,@AddWarehouseAuto,@GaidOnly,@RepDescGaid,@TableInvoice,@TypeIn,@UpdatePirce,@PrintOptionDoc,@PriceTransferQty,@ShowPaymentPos,@SelectDepPos,@BookingDay,@TimeOrder,@ExpireDate,@QtyDeci,@PriceDeci,@PathArchiveDoc,@PerSalesTax,@ChRoundSales,@ChCostCenter,@ChTaxBounsSales,@ChTaxBounsPurch,@ChPriceTaxAdd,@ChShowDetailsItem,@ChShowSalesman,@DayNoEditInvoice,@GaidNoSerial,@ShowDetailsForm,@DayNoInstallement,@ChRequsetQty,@ActiveExpired,@ActiveBatchNo,@SerialBatchNo,@UpdateWarehouseAuto,@PrintSalesInvoice,@BarcodeStock,@AddItemWare,@GaidCostTransfer,@TypeCardNo,@StatsCardNo,@DisPercent,@MinAmount,@DisPoint,@CashierUnder,@SendSMSCusto,@LetterPoint,@TypePayPoint,@PassWordUser,@ChangeUserDoc,@MobieCustCahsier,@RerturnInvoiceMobile,@ShowNameBatch,@CustomerMobileCards,@ShowBalanceCustomer,@ShowDeleiveryPrice,@EnterIndentifyCustomer,@PrintHeaderBranch,@PostVouchersSummary,@TypeInvoicePayCash,@ZacatApproved,@ZacatTypeApproved,@DisPercentCashBack)"
            Else
                ' The UPDATE has no WHERE clause, so it rewrites every row in SettingSystem. It
                ' leaves out TypeCardNo through PassWordUser and DisPercentCashBack, so those
                ' columns keep whatever the insert stored.
                Cmd.CommandText = "Update SettingSystem Set PrintNameC=@PrintNameC,WarningDue=@WarningDue,InvoiceReturn=@InvoiceReturn,WarningDays=@WarningDays,afterDays=@afterDays,CeateBackupExitP=@CeateBackupExitP,CreateBackupFDay=@CreateBackupFDay,BackupPath=@BackupPath,TypeCalendarNo=@TypeCalendarNo,TybeLangeugeNo=@TybeLangeugeNo,CurrencyName=@CurrencyName,CurrencyPart=@CurrencyPart,CurrencyCode=@CurrencyCode,NamePrintInvoice=@NamePrintInvoice,NamePrintVouchars=@NamePrintVouchars,ChSelectPrint=@ChSelectPrint,BarcodeInvoice=@BarcodeInvoice,ShowIcons=@ShowIcons,PostType=@PostType,SerialInvoiceNo=@SerialInvoiceNo,ExpressInvoicePrint=@ExpressInvoicePrint,ShowFormSalesman=@ShowFormSalesman,InvoiceReturnCh=@InvoiceReturnCh,WarningDaysCh=@WarningDaysCh,SalesmanPrice=@SalesmanPrice,ItemSerail=@ItemSerail,ItemSerialGroup=@ItemSerialGroup,AddWarehouseAuto=@AddWarehouseAuto,GaidOnly=@GaidOnly,RepDescGaid=@RepDescGaid,TableInvoice=@TableInvoice,TypeIn=@TypeIn,UpdatePirce=@UpdatePirce,PrintOptionDoc=@PrintOptionDoc,PriceTransferQty=@PriceTransferQty,ShowPaymentPos=@ShowPaymentPos,SelectDepPos=@SelectDepPos,BookingDay=@BookingDay,TimeOrder=@TimeOrder,ExpireDate=@ExpireDate,QtyDeci=@QtyDeci,PriceDeci=@PriceDeci,PathArchiveDoc=@PathArchiveDoc,PerSalesTax=@PerSalesTax,ChRoundSales=@ChRoundSales,ChCostCenter=@ChCostCenter,ChTaxBounsSales=@ChTaxBounsSales,ChTaxBounsPurch=@ChTaxBounsPurch,ChPriceTaxAdd=@ChPriceTaxAdd,ChShowDetailsItem=@ChShowDetailsItem,ChShowSalesman=@ChShowSalesman,DayNoEditInvoice=@DayNoEditInvoice,GaidNoSerial=@GaidNoSerial,ShowDetailsForm=@ShowDetailsForm,DayNoInstallement=@DayNoInstallement,ChRequsetQty=@ChRequsetQty,ActiveExpired=@ActiveExpired,ActiveBatchNo=@ActiveBatchNo,SerialBatchNo=@SerialBatchNo,UpdateWarehouseAuto=@UpdateWarehouseAuto,PrintSalesInvoice=@PrintSalesInvoice,BarcodeStock=@BarcodeStock,AddItemWare=@AddItemWare,GaidCostTransfer=@GaidCostTransfer,ChangeUserDoc=@ChangeUserDoc,MobieCustCahsier=@MobieCustCahsier,RerturnInvoiceMobile=@RerturnInvoiceMobile,ShowNameBatch=@ShowNameBatch,CustomerMobileCards=@CustomerMobileCards,ShowBalanceCustomer=@ShowBalanceCustomer,ShowDeleiveryPrice=@ShowDeleiveryPrice,EnterIndentifyCustomer=@EnterIndentifyCustomer,PrintHeaderBranch=@PrintHeaderBranch,PostVouchersSummary=@PostVouchersSummary,TypeInvoicePayCash=@TypeInvoicePayCash,ZacatApproved=@ZacatApproved,ZacatTypeApproved=@ZacatTypeApproved"
            End If
            ' SqlClient matches parameters to the SQL text by name, so the column order in the
            ' statements does not matter. Each Add must be followed by the index equal to the
            ' count of parameters added before it; inserting a new parameter here shifts every
            ' later index.
            Cmd.Parameters.Add("@PrintNameC", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(0).Value = CKPrintNameC.Checked

            Cmd.Parameters.Add("@WarningDue", SqlDbType.Bit).Direction = ParameterDirection.Input
            ' WarningDue is always written as False, whatever the form shows.
            Cmd.Parameters(1).Value = False


            Cmd.Parameters.Add("@InvoiceReturn", SqlDbType.Bit).Direction = ParameterDirection.Input
            ' The flag is derived from the day count. "7" gives Val 7 > 0, so True. Empty or
            ' non-numeric text gives 0, so False. Val reads only the leading number, so "12x"
            ' counts as 12.
            If Val(TxtReturnInvoice.Text) > 0 Then
                Cmd.Parameters(2).Value = True
            Else
                Cmd.Parameters(2).Value = False
            End If

            Cmd.Parameters.Add("@WarningDays", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The due-warning day count comes from TxtDueInvoice, independent of the fixed
            ' WarningDue flag above.
            Cmd.Parameters(3).Value = Val(TxtDueInvoice.Text)

            Cmd.Parameters.Add("@afterDays", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The same text box feeds both InvoiceReturn and afterDays, so the flag is True
            ' exactly when the stored day count is positive.
            Cmd.Parameters(4).Value = Val(TxtReturnInvoice.Text)

            Cmd.Parameters.Add("@CeateBackupExitP", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(5).Value = CkCreateBEP.Checked

            Cmd.Parameters.Add("@CreateBackupFDay", SqlDbType.Bit).Direction = ParameterDirection.Input
            ' The first-day backup option is always stored as 0, that is, off.
            Cmd.Parameters(6).Value = 0

            Cmd.Parameters.Add("@BackupPath", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            ' The path is bound as NVarChar of size 200.
            Cmd.Parameters(7).Value = TxtBackupPath.Text

            Cmd.Parameters.Add("@TypeCalendarNo", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The combo's SelectedIndex is stored, so the first entry is 0 and no selection is -1.
            ' The language index below is also read again after the save to pick the culture
            ' string.
            Cmd.Parameters(8).Value = DUCalendar.SelectedIndex
            Cmd.Parameters.Add("@TybeLangeugeNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(9).Value = DULanguege.SelectedIndex
            Cmd.Parameters.Add("@CurrencyName", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The currency and print-name fields are always written empty, so on update any
            ' earlier values in these columns are cleared.
            Cmd.Parameters(10).Value = ""
            Cmd.Parameters.Add("@CurrencyPart", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(11).Value = ""
            Cmd.Parameters.Add("@CurrencyCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Cmd.Parameters(12).Value = ""
            Cmd.Parameters.Add("@NamePrintInvoice", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters(13).Value = ""
            Cmd.Parameters.Add("@NamePrintVouchars", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters(14).Value = ""

            Cmd.Parameters.Add("@ChSelectPrint", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(15).Value = ChkPrintInvoice.Checked

            Cmd.Parameters.Add("@BarcodeInvoice", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(16).Value = CBBarcode.Checked

            Cmd.Parameters.Add("@ShowIcons", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(17).Value = ChICons.Checked

            Cmd.Parameters.Add("@PostType", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(18).Value = ChkPost.Checked

            Cmd.Parameters.Add("@SerialInvoiceNo", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(19).Value = ChkNotesGaid.Checked
            Cmd.Parameters.Add("@ExpressInvoicePrint", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(20).Value = ChExpress.Checked
            Cmd.Parameters.Add("@ShowFormSalesman", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(21).Value = ChShowFormCashier.Checked

            Cmd.Parameters.Add("@InvoiceReturnCh", SqlDbType.Bit).Direction = ParameterDirection.Input
            ' This is the same pattern as InvoiceReturn, driven by TxtDayChange. A positive number
            ' sets the flag, and the same number is saved as WarningDaysCh.
            If Val(TxtDayChange.Text) > 0 Then
                Cmd.Parameters(22).Value = True
            Else
                Cmd.Parameters(22).Value = False
            End If

            Cmd.Parameters.Add("@WarningDaysCh", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(23).Value = Val(TxtDayChange.Text)

            Cmd.Parameters.Add("@SalesmanPrice", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The selected price list is stored by position in the combo, not by its text.
            Cmd.Parameters(24).Value = CmbPrice.SelectedIndex

            Cmd.Parameters.Add("@ItemSerail", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(25).Value = ChSerialItems.Checked

            Cmd.Parameters.Add("@ItemSerialGroup", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(26).Value = ChSerialGroup.Checked

            Cmd.Parameters.Add("@AddWarehouseAuto", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(27).Value = ChAddUnit.Checked


            Cmd.Parameters.Add("@GaidOnly", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(28).Value = ChGaidOnly.Checked


            Cmd.Parameters.Add("@RepDescGaid", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(29).Value = ChRepetDis.Checked


            Cmd.Parameters.Add("@TableInvoice", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(30).Value = ChTableIn.Checked


            Cmd.Parameters.Add("@TypeIn", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(31).Value = CmbType.SelectedIndex

            Cmd.Parameters.Add("@UpdatePirce", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(32).Value = ChUpdatePrice.Checked

            Cmd.Parameters.Add("@PrintOptionDoc", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(33).Value = ChOptionPrintDoc.Checked

            Cmd.Parameters.Add("@PriceTransferQty", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The index is shifted down by one. The first entry is stored as -1, the second as 0,
            ' and no selection as -2.
            Cmd.Parameters(34).Value = CmbPriceTransfer.SelectedIndex - 1

            Cmd.Parameters.Add("@ShowPaymentPos", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(35).Value = ChPaymentPos.Checked

            Cmd.Parameters.Add("@SelectDepPos", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(36).Value = ChDep.Checked

            Cmd.Parameters.Add("@BookingDay", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Val turns an empty booking-day box into 0.
            Cmd.Parameters(37).Value = Val(TxtBookDay.Text)

            Cmd.Parameters.Add("@TimeOrder", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            ' The time control's display text is stored as is, within 20 characters.
            Cmd.Parameters(38).Value = TMClose.Text

            Cmd.Parameters.Add("@ExpireDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The column is text but receives the numeric result of Val. "30 days" is therefore
            ' saved as 30, and anything not starting with a digit is saved as 0.
            Cmd.Parameters(39).Value = Val(TxtExpirDate.Text)

            Cmd.Parameters.Add("@QtyDeci", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            ' The decimal-place settings store the combo's visible text rather than its index.
            Cmd.Parameters(40).Value = CmbQtyDei.Text

            Cmd.Parameters.Add("@PriceDeci", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            Cmd.Parameters(41).Value = CmbPriceDei.Text


            Cmd.Parameters.Add("@PathArchiveDoc", SqlDbType.NText).Direction = ParameterDirection.Input
            Cmd.Parameters(42).Value = TxtArchivePath.Text

            Cmd.Parameters.Add("@PerSalesTax", SqlDbType.Float).Direction = ParameterDirection.Input
            ' The tax percentage goes through Val, which always uses a period as the decimal
            ' separator: "5.5" gives 5.5, while "5,5" gives 5.
            Cmd.Parameters(43).Value = Val(TxtSalesTax.Text)

            Cmd.Parameters.Add("@ChRoundSales", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(44).Value = ChRoundSales.Checked

            Cmd.Parameters.Add("@ChCostCenter", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(45).Value = ChCostCenter.Checked

            Cmd.Parameters.Add("@ChTaxBounsSales", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(46).Value = ChkTaxBounsSales.Checked

            Cmd.Parameters.Add("@ChTaxBounsPurch", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(47).Value = ChkTaxBounsPurchase.Checked

            Cmd.Parameters.Add("@ChPriceTaxAdd", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(48).Value = ChKPriceTax.Checked

            Cmd.Parameters.Add("@ChShowDetailsItem", SqlDbType.Bit).Direction = ParameterDirection.Input
            ' These two bit columns always receive false, passed as the string "False".
            Cmd.Parameters(49).Value = "False"

            Cmd.Parameters.Add("@ChShowSalesman", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(50).Value = "False"

            Cmd.Parameters.Add("@DayNoEditInvoice", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The number of days goes through Val, so blank text becomes 0.
            Cmd.Parameters(51).Value = Val(TxtDayPostNo.Text)

            Cmd.Parameters.Add("@GaidNoSerial", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(52).Value = ChGaidSerialNo.Checked


            Cmd.Parameters.Add("@ShowDetailsForm", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(53).Value = ChDetialDocForms.Checked

            Cmd.Parameters.Add("@DayNoInstallement", SqlDbType.Int).Direction = ParameterDirection.Input
            Cmd.Parameters(54).Value = Val(TxtPayInstallNo.Text)

            Cmd.Parameters.Add("@ChRequsetQty", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(55).Value = ChItemsPointQty.Checked

            Cmd.Parameters.Add("@ActiveExpired", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(56).Value = ChExpiredItem.Checked


            Cmd.Parameters.Add("@ActiveBatchNo", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(57).Value = ChBatchNo.Checked

            Cmd.Parameters.Add("@SerialBatchNo", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(58).Value = ChSerialBatchNo.Checked


            Cmd.Parameters.Add("@UpdateWarehouseAuto", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(59).Value = ChEditUnit.Checked

            Cmd.Parameters.Add("@PrintSalesInvoice", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(60).Value = ChPrintInvoice.Checked

            Cmd.Parameters.Add("@BarcodeStock", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(61).Value = ChBarcodStock.Checked


            Cmd.Parameters.Add("@AddItemWare", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(62).Value = ChAddWare.Checked

            Cmd.Parameters.Add("@GaidCostTransfer", SqlDbType.Bit).Direction = ParameterDirection.Input
            ' GaidCostTransfer is always saved as True, with no control on the form.
            Cmd.Parameters(63).Value = True

            Cmd.Parameters.Add("@ChangeUserDoc", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(64).Value = ChUserOld.Checked

            Cmd.Parameters.Add("@MobieCustCahsier", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(65).Value = ChCustomerMobile.Checked

            Cmd.Parameters.Add("@RerturnInvoiceMobile", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(66).Value = ChReturnInvoiceSMS.Checked


            Cmd.Parameters.Add("@ShowNameBatch", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(67).Value = ChkShowBatchName.Checked

            Cmd.Parameters.Add("@CustomerMobileCards", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(68).Value = ChAddCustomerCards.Checked

            Cmd.Parameters.Add("@ShowBalanceCustomer", SqlDbType.Bit).Direction = ParameterDirection.Input
            ' The check box state is written directly into ShowBalanceCustomer, with no inversion.
            Cmd.Parameters(69).Value = ChNotShowBalanceCustomer.Checked

            Cmd.Parameters.Add("@ShowDeleiveryPrice", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(70).Value = ChkDeleiveryPrice.Checked

            Cmd.Parameters.Add("@EnterIndentifyCustomer", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(71).Value = ChDefinCustomerNo.Checked

            Cmd.Parameters.Add("@PrintHeaderBranch", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(72).Value = ChDataBarnches.Checked

            Cmd.Parameters.Add("@PostVouchersSummary", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(73).Value = ChPostVouchares.Checked

            Cmd.Parameters.Add("@TypeInvoicePayCash", SqlDbType.Int).Direction = ParameterDirection.Input
            ' The cash-payment invoice type is stored as the combo index, -1 when nothing is
            ' selected.
            Cmd.Parameters(74).Value = CmbTypePayCash.SelectedIndex

            Cmd.Parameters.Add("@ZacatApproved", SqlDbType.Bit).Direction = ParameterDirection.Input
            Cmd.Parameters(75).Value = ChkZacatApproved.Checked

            Cmd.Parameters.Add("@ZacatTypeApproved", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Index 76 is the last parameter shared by both statements. The UPDATE text references
            ' exactly these and no more.
            Cmd.Parameters(76).Value = CmbTypeApprovedTax.SelectedIndex
            ' Only the INSERT names the card and loyalty columns, so their parameters are added
            ' only on that path. The new row gets TypeCardNo 1 and zero or empty values for the
            ' rest. Adding them on the update path would leave unused parameters, which SQL Server
            ' ignores.
            If MaxRec = "0" Then

                Cmd.Parameters.Add("@TypeCardNo", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(77).Value = 1
                Cmd.Parameters.Add("@StatsCardNo", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(78).Value = 0
                Cmd.Parameters.Add("@DisPercent", SqlDbType.Float).Direction = ParameterDirection.Input
                Cmd.Parameters(79).Value = 0
                Cmd.Parameters.Add("@MinAmount", SqlDbType.Float).Direction = ParameterDirection.Input
                Cmd.Parameters(80).Value = 0
                Cmd.Parameters.Add("@DisPoint", SqlDbType.Float).Direction = ParameterDirection.Input
                Cmd.Parameters(81).Value = 0
                Cmd.Parameters.Add("@CashierUnder", SqlDbType.NText).Direction = ParameterDirection.Input
                Cmd.Parameters(82).Value = ""
                Cmd.Parameters.Add("@SendSMSCusto", SqlDbType.Bit).Direction = ParameterDirection.Input
                Cmd.Parameters(83).Value = False
                Cmd.Parameters.Add("@LetterPoint", SqlDbType.NText).Direction = ParameterDirection.Input
                Cmd.Parameters(84).Value = ""
                Cmd.Parameters.Add("@TypePayPoint", SqlDbType.Int).Direction = ParameterDirection.Input
                Cmd.Parameters(85).Value = 0
                Cmd.Parameters.Add("@PassWordUser", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                Cmd.Parameters(86).Value = ""
                Cmd.Parameters.Add("@DisPercentCashBack", SqlDbType.Float).Direction = ParameterDirection.Input
                Cmd.Parameters(87).Value = 0


            End If

            ' ExecuteNonQuery returns the number of rows written. The steps that follow run only
            ' when that number is positive, so a statement that changes nothing saves no grid
            ' flags and shows no message.
            rowAffected = Cmd.ExecuteNonQuery()
            If rowAffected > 0 Then
                ' The grid flags are saved after the settings succeed, on a separate connection,
                ' while this one is still open.
                UPDATERECORDPOST()
                ' CangeLang runs before GetMsg builds the confirmation text.
                CangeLang()
                MessageBox.Show(GetMsg("SaveSettingN"), GetMsg("HeaderRepN"))
                ' Index 0 maps to "ar-Sa". Any other index, including -1 for no selection, maps to
                ' "en-Us". This matches the TybeLangeugeNo value just saved.
                If DULanguege.SelectedIndex = 0 Then
                    SetCommCurrentUserVar(GetApplicationName(), "Lang", "ar-Sa")
                Else
                    SetCommCurrentUserVar(GetApplicationName(), "Lang", "en-Us")

                End If
                ' The database name is taken from the list box's current text, per user, and is
                ' empty if nothing is selected.
                SetCommCurrentUserVar(GetApplicationName(), "DBAttandance", ListBoxNameDataBase.Text)
                ' The report type is saved as its index turned into text, so no selection is
                ' stored as "-1".
                SaveSetting(CStr(CmbTypeReport.SelectedIndex))
            End If
        Catch ex As Exception

        End Try

        ' Any exception in the Try ends it without a message. Control still reaches these lines,
        ' so the command and connection are released in every case that gets past the opening of
        ' the connection.
        Cmd.Dispose()
        MyConn.Close()

    End Sub

    ''' <summary>
    ''' Writes each grid row's PostAuto value to MainDataDefault, matching rows by MDDCode. It
    ''' reuses one command and one connection, sending one UPDATE per row.
    ''' </summary>
    Private Sub UPDATERECORDPOST()
        Dim MyConn As New SqlConnection
        MyConn.ConnectionString = SqlConstring
        MyConn.Open()
        Dim Cmd As New SqlCommand
        Cmd.Connection = MyConn
        Cmd.CommandType = CommandType.Text
        Dim rowAffected As Integer
        Try
            ' The collection is cleared again inside the loop for each row. This first clear only
            ' matters when the grid has no rows.
            Cmd.Parameters.Clear()

            For Each drw As DataGridViewRow In DGVPOST.Rows
                ' The grid's placeholder row for new entries has no data and is skipped.
                If Not drw.IsNewRow Then
                    Cmd.CommandText = "Update dbo.MainDataDefault set PostAuto =@PostAuto where MDDCode=@MDDCode"
                    ' Without this clear, the second row's AddWithValue would add a duplicate
                    ' @PostAuto and the command would fail.
                    Cmd.Parameters.Clear()
                    ' Prefixing with "" turns each cell into a string. A Nothing or DBNull cell is
                    ' sent as an empty string and a Boolean True as "True"; SQL Server converts
                    ' the value to the column's type.
                    Cmd.Parameters.AddWithValue("@PostAuto", "" & drw.Cells("PostAuto").Value)
                    Cmd.Parameters.AddWithValue("@MDDCode", "" & drw.Cells("MDDCode").Value)
                    ' There is no transaction. If one row throws, the loop stops there, and rows
                    ' already updated keep their new values.
                    rowAffected = Cmd.ExecuteNonQuery()
                End If
            Next

        Catch ex As Exception

        End Try
        ' This cleanup runs after the loop or after a caught exception; the connection is closed
        ' either way.
        Cmd.Dispose()
        MyConn.Close()

    End Sub


End Class
