''' <summary>
''' Decides whether a user may use a feature by reading a permission string, a run of characters
''' where each 1-based position stands for one feature and the character 1 means allowed. The nested
''' Permissions enum maps feature names to those positions. HasPermission takes the string and a
''' position, such as a Permissions value, and reports whether that one character is 1. The largest
''' member value listed is 884, which is below the 900 held in PermissionStringLength. Members that
''' share a number always read the same character, so they are granted or denied together.
''' </summary>
Public Class ClsPermissions
    ''' <summary>
    ''' Because the field is a String, it holds the text "900" and is converted whenever it is
    ''' compared with or used as a number. The highest Permissions value, 884, falls within a string
    ''' of that many characters.
    ''' </summary>
    Public PermissionStringLength As String = 900
    ''' <summary>
    ''' This separate length of 400 is an Integer, unlike the field above. A permission string of
    ''' this length only has positions 1 to 400, so HasPermission returns False for any higher
    ''' position read from it, because Mid returns an empty string there.
    ''' </summary>
    Public PermissionStringLengthHR As Integer = 400

    ''' <summary>
    ''' Reads the character at position Per of PerStr, counting from 1, and returns True only when
    ''' it is the digit 1. Example: with PerStr "0110", Per 2 reads "1" and gives True, Per 4 reads
    ''' "0" and gives False, and Per 5 is past the end. In that last case Mid yields an empty
    ''' string, CInt throws, and the empty Catch leaves the result False. A Per of 0 or less makes
    ''' Mid throw, which also ends as False.
    ''' </summary>
    Public Function HasPermission(ByVal PerStr As String, ByVal Per As Integer) As Boolean
        ' Presetting False means every early exit through the empty Catch reports "not allowed"
        ' instead of passing an error to the caller. Those exits come from a bad position, an
        ' empty read, or a character that is not a number.
        HasPermission = False
        Try
            ' Res is a String, so the Integer from CInt is stored back as text such as "1" or "0".
            ' The comparison that follows converts it to a number again.
            Dim Res As String = 0

            ' CInt of a letter or of an empty string throws and jumps straight to the Catch. If
            ' PerStr is Nothing, the result is also False, either through the Catch or because the
            ' value converts to 0.
            Res = CInt(Mid(PerStr, Per, 1))
            ' Only the exact value 1 grants the permission. Any other digit, such as 0 or 2,
            ' leaves the preset False in place.
            If Res = 1 Then HasPermission = True
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Each value is a 1-based character position in a permission string, given to HasPermission as
    ''' Per. Example: ExpiredDateitems = 371 means the 371st character decides that feature. The
    ''' order of lines has no effect, and the values are not unique. When a member is added, its
    ''' number decides which character it shares, if any.
    ''' </summary>
    Public Enum Permissions
        ExpiredDateitems = 371
        FrmCurrency = 349
        SettingPrinter = 309
        FrmCurrencyNew = 350
        FrmCurrencyDelete = 352
        FrmCurrencyEdit = 351
        ChangePassUser = 79
        ''' <summary>
        ''' The values 1 to 16 run in sequence from here. With a string that begins "10",
        ''' FilesManger (position 1) is granted and BaiscData (position 2) is denied.
        ''' </summary>
        FilesManger = 1
        BaiscData = 2
        Inventory = 3
        Sales = 4
        Purchases = 5 ' Purchases
        Accounting = 6
        Report = 7
        SystemSetting = 8
        CompanyInformation = 9
        MainAccountCompany = 10
        OpenYear = 11
        CloseYear = 12
        BackupData = 13
        UserPermission = 14
        BranchData = 15
        Warehouses = 16
        Salesman = 17
        Customers = 18
        Provider = 19
        Unit = 20
        GroupItems = 21
        Items = 22
        BanksCash = 23
        PagesInventory = 24
        InventroyStocks = 25
        DiveiceInventory = 26
        EditAdd = 27
        EditSub = 28
        ''' <summary>
        ''' Incoming and OutGoing are listed in the opposite order to their numbers: OutGoing is 29
        ''' and Incoming is 30. Each must be read from its own value, not from its place in the
        ''' list.
        ''' </summary>
        Incoming = 30
        OutGoing = 29
        TransferBranch = 31
        ReceiveBranch = 32
        Quotations = 33
        SalesInvocei = 34
        PreparationOrder = 804
        ReturnSalesInvocie = 35
        SalesPriceItesm = 36
        DeDateSalesPrice = 37
        OrderPurchases = 38
        PurchaseInvoice = 39
        ReturnPurchaseInvoice = 40
        PurchasesPriceItems = 41
        DebitLimieCustomer = 42
        EditDebitLimieCustomer = 197
        PrintDebitLimieCustomer = 198
        ChartAccountBalance = 63
        ReportNetworkbank = 302
        CardsAccount = 43
        GaidEntry = 44
        Payments = 45
        Receipts = 46
        ChartAccount = 47
        PostDocument = 49
        ReportInventory = 50
        ReportSales = 51
        ReportPurchase = 52
        ReportAccount = 53
        ReplicationData = 55
        ReportInventoryStocks = 56
        RportAddOrSubEdit = 57
        ReportIncomingOrOut = 58
        ReportTransferBranch = 59
        ReportReceiveBranch = 60
        ReportItemsRequst = 61
        ReportQtyInStocks = 62
        ReportStatge = 64
        ReportQuotation = 65
        ReportSalesInvoice = 66
        ReportPreparationOrder = 801
        ReportReturnSalesInvoice = 67
        ReportSalesMovement = 68
        ReportOrderPurchase = 69
        ReportPurchasesInvoice = 70
        ReportReturnPurchases = 71
        ReportPurchasesMovement = 72
        ReportStatment = 73
        ReportOpeningBalance = 74
        ReportReceipt = 76
        ReportPayments = 77
        ReportGaidEntry = 78
        ReportLedger = 80
        ReportTrading = 81
        ReportLossProfit = 82
        ReportReveiwTrail = 83
        ReportGeneralLadger = 84
        BaBackupData = 95
        ReBackupData = 96

        ''' <summary>
        ''' Each screen's actions are split into New, Edit, Delete and Print members, each with its
        ''' own character. Here the four take 91 through 94, one position each.
        ''' </summary>
        NewUserPermission = 91
        EditUserPermission = 92
        DeleteUserPermission = 93
        PrintUserPermission = 94

        ''' <summary>
        ''' The group-level user permissions use the later, unbroken range 816 to 820 rather than
        ''' sitting next to the single-user set at 91 to 94.
        ''' </summary>
        GroupUserPermission = 816
        NewGroupUserPermission = 817
        EditGroupUserPermission = 818
        DeleteGroupUserPermission = 819
        PrintGroupUserPermission = 820

        NewBranchData = 97
        EditBranchData = 98
        DeleteBranchData = 99
        PrintBranchData = 100
        NewWarehouses = 101
        EditWarehouses = 102
        DeleteWarehouses = 103
        PrintWarehouses = 104
        NewSalesman = 105
        EditSalesman = 106
        DeleteSalesman = 107
        PrintSalesman = 108
        ''' <summary>
        ''' ComissionItemsSalesman has 856, the same value as ConfigureVAT further down. Both
        ''' therefore read the 856th character and cannot be granted apart.
        ''' </summary>
        ComissionItemsSalesman = 856
        SaveComissionItemsSalesman = 857

        NewCustomersID = 109
        EditCustomersID = 110
        DeleteCustomersID = 111
        PrintCustomersID = 112
        NewProvider = 113
        EditProvider = 114
        DeleteProvider = 115
        PrintProvider = 116
        NewUnit = 117
        EditUnit = 118
        DeleteUnit = 119
        PrintUnit = 120
        NewGroupItems = 121
        EditGroupItems = 122
        DeleteGroupItems = 123
        PrintGroupItems = 124
        NewItems = 125
        EditItems = 126
        DeleteItems = 127
        PrintItems = 128
        TaxItems = 878
        StopItems = 879

        NewBanksCash = 129
        EditBanksCash = 130
        DeleteBanksCash = 131
        PrintBanksCash = 132
        MoveBetweenRecords = 133
        ShowInvoicesAllUsers = 134
        NewInventroyStocks = 135
        EditInventroyStocks = 136
        DeleteInventroyStocks = 137
        PrintInventroyStocks = 138
        ''' <summary>
        ''' Across documents, the EditDocNo and EditDocDate pairs mostly sit between 688 and 768,
        ''' away from their New, Edit, Delete and Print siblings. One document's rights are
        ''' therefore spread across distant parts of the string.
        ''' </summary>
        EditDocNoInventroyStocks = 723
        EditDocDateInventroyStocks = 724
        NewEditAdd = 143
        EditEditAdd = 144
        DeleteEditAdd = 145
        PrintEditAdd = 146
        EditDocNoEditAdd = 719
        EditDocDateEditAdd = 720
        NewEditSub = 147
        EditEditSub = 148
        DeleteEditSub = 149
        PrintEditSub = 150
        EditDocNoEditSub = 721
        EditDocDateEditSub = 722
        NewIncoming = 151
        EditIncoming = 152
        DeleteIncoming = 153
        PrintIncoming = 154
        EditDocNoIncoming = 729
        EditDocDateIncoming = 730
        MinPriceIncoming = 632
        NewOutGoing = 155
        EditOutGoing = 156
        DeleteOutGoing = 157
        PrintOutGoing = 158
        EditDocNoOutGoing = 731
        EditDocDateOutGoing = 732
        NewTransferBranch = 159
        EditTransferBranch = 160
        DeleteTransferBranch = 161
        PrintTransferBranch = 162
        EditDocNoTransferBranch = 725
        EditDocDateTransferBranch = 726
        MinPriceTransfer = 631
        NewReceiveBranch = 163
        EditReceiveBranch = 164
        DeleteReceiveBranch = 165
        PrintReceiveBranch = 166
        EditDocNoReceiveBranch = 727
        EditDocDateReceiveBranch = 728
        ChangeItemsReceiveBranch = 813
        NewQuotations = 167
        EditQuotations = 168
        DeleteQuotations = 169
        PrintQuotations = 170
        EditNoQuotations = 688
        EditDateQuotations = 689
        MinPriceQuotations = 566
        ApprovalOrderQuotations = 821
        ''' <summary>
        ''' This preparation-order set uses 805 to 811, with its report at 801 to 803 and the parent
        ''' at 804. The set is grouped by number even though it appears among much lower members.
        ''' </summary>
        NewPreparationOrder = 805
        EditPreparationOrder = 806
        DeletePreparationOrder = 807
        PrintPreparationOrder = 808
        EditNoPreparationOrder = 810
        EditDatePreparationOrder = 811
        MinPricePreparationOrder = 809
        ApprovalOrderPreparationOrder = 824
        CustomerPointsOffer = 825
        NewCustomerPointsOffers = 826
        EditCustomerPointsOffers = 827
        DeleteCustomerPointsOffers = 828
        SendCustomerPointsOffers = 829
        ApprovalCustomerPointsOffers = 830
        NewSalesInvocei = 171
        EditSalesInvocei = 172
        DeleteSalesInvocei = 173
        PrintSalesInvocei = 174
        ArchiveSalesInvocei = 762
        EditDocNoSalesInvocei = 763
        EditDocDateSalesInvocei = 764
        ''' <summary>
        ''' MinPriceSalesInVoice is 383, next to the 382 of ClassItems, rather than in the 171 to
        ''' 178 sales invoice run.
        ''' </summary>
        MinPriceSalesInVoice = 383
        NewReturnSalesInvocie = 175
        EditReturnSalesInvocie = 176
        DeleteReturnSalesInvocie = 177
        PrintReturnSalesInvocie = 178
        EditDocNoReturnSalesInvocie = 765
        EditDocDateReturnSalesInvocie = 766
        ShowSalesPriceItesm = 179
        PrintSalesPriceItesm = 180
        ShowDeDateSalesPrice = 181
        PrintDeDateSalesPrice = 182
        FrmSendingAndClearance = 863
        ShowSendingAndClearance = 864
        ClearanceSendingAndClearance = 865

        NewOrderPurchases = 183
        EditOrderPurchases = 184
        DeleteOrderPurchases = 185
        PrintOrderPurchases = 186
        EditDocNoOrderPurchases = 710
        EditDocDateOrderPurchases = 711
        ApprovalOrderOrderPurchases = 822

        NewPurchaseInvoice = 187
        EditPurchaseInvoice = 188
        DeletePurchaseInvoice = 189
        PrintPurchaseInvoice = 190
        ArchivePurchaseInvoice = 714
        EditDocNoPurchaseInvoice = 715
        EditDocDatePurchaseInvoice = 716
        NewReturnPurchaseInvoice = 191
        EditReturnPurchaseInvoice = 192
        DeleteReturnPurchaseInvoice = 193
        PrintReturnPurchaseInvoice = 194
        EditDocNoReturnPurchaseInvoice = 717
        EditDocDateReturnPurchaseInvoice = 718
        ShowPurchasesPriceItems = 195
        PrintPurchasesPriceItems = 196

        RequestsAndApprovals = 841
        ApprovalRequestsAndApprovals = 842

        AdjustPaymentPolicies = 843
        NewAdjustPaymentPolicies = 844
        EditAdjustPaymentPolicies = 845
        DeleteAdjustPaymentPolicies = 846

        AdjustContractTerms = 847
        EditAdjustContractTerms = 848
        ReportOfAlternativeItems = 849
        PrintReportOfAlternativeItemss = 850

        ''' <summary>
        ''' The VAT category screen and its four actions take the unbroken run 851 to 855.
        ''' </summary>
        CategoryVATData = 851
        NewCategoryVATData = 852
        EditCategoryVATData = 853
        DeleteCategoryVATData = 854
        PrintCategoryVATData = 855
        ConfigureVAT = 856


        NewCardsAccount = 199
        EditCardsAccount = 200
        DeleteCardsAccount = 201
        PrintCardsAccount = 202
        NewGaidEntry = 203
        EditGaidEntry = 204
        DeleteGaidEntry = 205
        PrintGaidEntry = 206
        ArchiveGaidEntry = 707
        EditDocNoGaidEntry = 708
        EditDocDateGaidEntry = 709

        NewPayments = 207
        EditPayments = 208
        DeletePayments = 209
        PrintPayments = 210
        ArchivePayments = 698
        EditDocNoPayments = 699
        EditDocDatePayments = 700
        NewReceipts = 212
        EditReceipts = 213
        DeleteReceipts = 214
        PrintReceipts = 215
        ArchiveReceipts = 701
        EditDocNoReceipts = 702
        EditDocDateReceipts = 703
        ShowChartAccount = 216
        PrintChartAccount = 217
        SaveDispostBank = 218
        ShowPostDocument = 219
        PostPostDocument = 220
        SaveOptions = 221
        SaveReplicationData = 222
        SycReplicationData = 223


        DepartmentPos = 547
        NewDepartmentPos = 548
        EditDepartmentPos = 549
        DeleteDepartmentPos = 550
        PrintDepartmentPos = 551
        NotesItems = 609
        NewNotesItems = 610
        EditNotesItems = 611
        DeleteNotesItems = 612
        ''' <summary>
        ''' Sites and its actions use 419 to 422, the same four numbers as UnitSit, NewUnitSit,
        ''' EditUnitSitt and DeleteUnitSit. Each name in one group reads the same character as its
        ''' partner in the other.
        ''' </summary>
        Sites = 419
        NewSites = 420
        EditSites = 421
        DeleteSites = 422
        QtyPOS = 496

        ''' <summary>
        ''' Report screens here come in Show and Print pairs on consecutive numbers, from 224 and
        ''' 225 up to 238 and 239. The Show member is always the even number of each pair.
        ''' </summary>
        ShowReportInventoryStocks = 224
        PrintReportInventoryStocks = 225
        ShowRportAddOrSubEdit = 226
        PrintRportAddOrSubEdit = 227
        ShowReportIncomingOrOut = 228
        PrintReportIncomingOrOut = 229
        ShowReportTransferBranch = 230
        PrintReportTransferBranch = 231
        ShowReportReceiveBranch = 232
        PrintReportReceiveBranch = 233
        ShowReportItemsRequst = 234
        PrintReportItemsRequst = 235
        ShowReportQtyInStocks = 236
        PrintReportQtyInStocks = 237
        ShowReportProfit = 238
        PrintReportProfit = 239

        ''' <summary>
        ''' The collecting-items screen and its Show, Print and Transfer actions occupy 858 to 861
        ''' in order.
        ''' </summary>
        FrmCollectingItems = 858
        ShowFrmCollectingItems = 859
        PrintFrmCollectingItems = 860
        TransferFrmCollectingItems = 861

        ShowReportQuotation = 242
        PrintReportQuotation = 243
        ShowReportSalesInvoice = 244
        PrintReportSalesInvoice = 245
        ''' <summary>
        ''' AllBranchReportSalesInvoice (866) and AllBranchReportReturnSalesInvoice (867) are
        ''' consecutive. The cash and credit views of the same reports use 874 to 877.
        ''' </summary>
        AllBranchReportSalesInvoice = 866

        ShowReportSalesInvoiceCash = 874
        ShowReportSalesInvoiceCredit = 875
        ShowReportPreparationOrder = 802
        PrintReportPreparationOrder = 803
        ShowReportReturnSalesInvoice = 246
        PrintReportReturnSalesInvoice = 247
        AllBranchReportReturnSalesInvoice = 867

        ShowReportReturnSalesInvoiceCash = 876
        ShowReportReturnSalesInvoiceCredit = 877

        ShowReportSalesMovement = 248
        PrintReportSalesMovement = 249
        ShowReportOrderPurchase = 250
        PrintReportOrderPurchase = 251
        ShowReportPurchasesInvoice = 252
        PrintReportPurchasesInvoice = 253
        ShowReportReturnPurchases = 254
        PrintReportReturnPurchases = 255
        ShowReportPurchasesMovement = 256
        PrintReportPurchasesMovement = 257
        ShowReportStatment = 258
        PrintReportStatment = 259
        ShowReportOpeningBalance = 260
        PrintReportOpeningBalance = 261
        ShowReportDebitOrCrditAccount = 262
        PrintReportDebitOrCrditAccount = 263
        ShowReportReceipt = 264
        PrintReportReceipt = 265
        ShowReportPayments = 266
        PrintReportPayments = 267
        ShowReportGaidEntry = 268
        PrintReportGaidEntry = 269
        ShowReportLedger = 272
        PrintReportLedger = 273
        ShowReportTrading = 274
        PrintReportTrading = 275
        ShowReportLossProfit = 276
        PrintReportLossProfit = 277
        ShowReportReveiwTrail = 278
        PrintReportReveiwTrail = 279
        ShowReportGeneralLadger = 280
        PrintReportGeneralLadger = 281
        CloseAmountBank = 882

        ImportItem = 86
        ''' <summary>
        ''' EmailSetting is 218, the same value as SaveDispostBank and PrintReportAttendaMonthly.
        ''' All three read one character.
        ''' </summary>
        EmailSetting = 218
        PerOthers = 282
        ''' <summary>
        ''' Several lines below give second names to earlier positions. MinSalesQty shares 283 with
        ''' SalesMinse, ReturnWithoutInvoice shares 285 with ReturnWithoutNo, and
        ''' SalesMinCostPriceInvoice shares 287 with SalesMinCostPrice. Either name of a pair can be
        ''' passed and gives the same answer.
        ''' </summary>
        SalesMinse = 283
        SalesPrice = 284
        ReturnWithoutNo = 285
        EditCostItems = 286
        SalesMinCostPrice = 287 'Does not save price less than Cost price
        UndoSaveCashier = 633
        MinSalesQty = 283
        ReturnWithoutInvoice = 285
        SalesMinCostPriceInvoice = 287

        ReturnMaxCostPrice = 288

        EditOpeningBalance = 289
        ''' <summary>
        ''' SaveSynchronization (222) and RunSynchronization (223) read the same characters as
        ''' SaveReplicationData and SycReplicationData.
        ''' </summary>
        SaveSynchronization = 222
        RunSynchronization = 223
        ReportEditItems = 291
        ReportEditItemsEdit = 292
        BranchesWarehouse = 293
        BalanceCustomer = 294

        MenCostCenter = 295
        NewCostCenter = 296
        EditCostCenter = 297
        DeleteCostCenter = 298
        PrintCostCenter = 299
        BalanceProvider = 300

        SalesmanSalesInvoice = 310
        ShowSalesmanSalesInvoice = 311
        PrintSalesmanSalesInvoice = 312

        Discount = 313
        NewDiscount = 314
        EditDiscount = 315
        DeleteDiscount = 316
        PrintDiscount = 317
        ReportDiscount = 318
        ArchiveDiscount = 695
        EditDocNoDiscount = 696
        EditDocDateDiscount = 697
        ShowReportDiscount = 319
        PrintReportDiscount = 320
        OpenNewFile = 321
        FrmSalesComissSalesman = 324
        ''' <summary>
        ''' FrmSearchByBarcode is 370, the same value as SalesMonthProfit declared further down.
        ''' </summary>
        FrmSearchByBarcode = 370
        FrmSearchByDocument = 780
        ReportEditItemsMove = 325


        ReportStagant = 326
        ReportProfitSales = 327
        ReportDebitOrCrdit = 328
        ''' <summary>
        ''' ReportCrditOrDebit is 64, equal to ReportStatge. Its Show and Print members take the
        ''' lower, separate values 87 and 88.
        ''' </summary>
        ReportCrditOrDebit = 64
        ReportCrditOrDebitShow = 87
        ReportCrditOrDebitPrint = 88
        ReportDebitOrCheck = 329
        ChangeDataBase = 330
        ReportExp = 331
        ''' <summary>
        ''' FundsMovement is 11, the same character as OpenYear.
        ''' </summary>
        FundsMovement = 11
        SalesPayment = 301
        PurchasePayment = 322
        SendSMS = 139
        ''' <summary>
        ''' SettingSMS shares 321 with OpenNewFile.
        ''' </summary>
        SettingSMS = 321
        CopayItem = 140
        MantenPrice = 141
        MantenAcc = 142
        InventroCash = 332
        ReportMovementItems = 333
        ShowReportMovementItems = 334
        PrintReportMovementItems = 335
        ReportBalanceCostCenter = 336
        ReportMovementCostCenter = 341
        ShowProfit = 337
        ReportFirstStock = 338
        ReportMovementSalesman = 339
        ReportMovementSalesmanDetail = 340
        ReportMovementsItemsDet = 211
        ReportMovementsItemsSum = 290
        EditDocAfterPost = 342
        ''' <summary>
        ''' NewInventorCashier takes 75, a number otherwise unused in the 73 to 78 report range. Its
        ''' delete partner is at 868.
        ''' </summary>
        NewInventorCashier = 75
        DeleteInventorCashier = 868
        ShowAmountSpan = 881
        EditPriceCost = 345
        HidePriceCost = 344
        DeleteItemsCashier = 346
        ActivePaymentsInvoicecash = 347
        SumAllInvoiceCashier = 348

        FrmReportTrnasferQty = 353
        DeliveySaleInvocie = 354
        NewDeliveySaleInvocie = 355
        EditDeliveySaleInvocie = 356
        DeleteDeliveySaleInvocie = 357
        PrintDeliveySaleInvocie = 358
        EditDocNoDeliveySaleInvocie = 767
        EditDocDateDeliveySaleInvocie = 768
        FrmReportDelivey = 359
        FrmReportDeliveyQty = 360
        CustomerGroup = 361
        NewCustomerGroup = 362
        EditCustomerGroup = 363
        DeleteCustomerGroup = 364
        PrintCustomerGroup = 365
        EditItemNo = 366
        IncominList = 367
        ShowIncominList = 368
        PrintIncominList = 369
        SalesMonthProfit = 370

        StockItemBalance = 270
        EnterOrderNo = 271

        ''' <summary>
        ''' The asset group and asset card members run without gaps from 384 to 397, covering the
        ''' card actions and the three fixed-asset reports.
        ''' </summary>
        AssetGroup = 384
        NewAssetGroup = 385
        EditAssetGroup = 386
        DeleteAssetGroup = 387
        PrintAssetGroup = 388
        AssetCards = 389
        NewAssetCards = 390
        EditAssetCards = 391
        DeleteAssetCards = 392

        PrintAssetCards = 393
        RemoveAssetCards = 394
        ReportFexidAssets = 395
        ReportFexidAssetsDepration = 396
        ReportFexidAssetsRemove = 397
        EditAccNo = 398
        ReportBalanceCash = 399
        ReportBalanceCashShow = 400
        ReportBalanceCashPrint = 401
        ReportAccBalanceShow = 403
        ReportAccBalancePrint = 404

        SpcialOffers = 405
        NewSpcialOfferss = 406
        EditSpcialOffers = 407
        DeleteSpcialOffers = 408
        PrintSpcialOffers = 409
        EditDocNoSpcialOffers = 733
        EditDocDateSpcialOffers = 734
        ReportSpcialOffers = 410
        ShowReportspcialOffers = 411
        PrintReportSpcialOffers = 412
        NotDiscount = 413

        CustomerPoint = 414
        NewCustomerPoint = 415
        EditCustomerPoint = 416
        DeleteCustomerPoint = 417
        ReportCustomerPoint = 418
        SendSMSReportCustomerPoint = 883
        EditDiscountReportCustomerPoint = 884

        ''' <summary>
        ''' These four reuse 419 to 422, the values of Sites and its actions above.
        ''' </summary>
        UnitSit = 419
        NewUnitSit = 420
        EditUnitSitt = 421
        DeleteUnitSit = 422

        ''' <summary>
        ''' The production members take 423 to 433 for the screens and reports. Their actions follow
        ''' from 434 to 462, in blocks of four for each screen.
        ''' </summary>
        Production = 423
        ProductionItem = 424
        ProductionType = 425
        ProductionStat = 426
        ProductionOrder = 427
        ProductionReceive = 428
        ProductionOrderReport = 429
        ProductionReceiveReport = 430
        ProductionItemReport = 431
        ProductionMoverReport = 432
        ProductionPlanReport = 433

        ProductionItemEdit = 434
        ProductionItemDelete = 435
        ProductionItemPrint = 436

        NewProductionType = 437
        EditProductionType = 438
        DeleteProductionType = 439
        PrintProductionType = 440

        NewProductionStat = 441
        EditProductionStat = 442
        DeleteProductionStat = 443
        PrintProductionStat = 444

        NewProductionOrder = 445
        EditProductionOrder = 446
        DeleteProductionOrder = 447
        PrintProductionOrder = 448
        ''' <summary>
        ''' The production order and receive document number and date rights use 742 to 745, well
        ''' after their 445 to 452 action blocks.
        ''' </summary>
        EditDocNoProductionOrder = 742
        EditDocDateProductionOrder = 743
        NewProductionReceive = 449
        EditProductionReceive = 450
        DeleteProductionReceive = 451
        PrintProductionReceive = 452
        EditDocNoProductionReceive = 744
        EditDocDateProductionReceive = 745
        ShowProductionOrderReport = 453
        PrintProductionOrderReport = 454
        ShowProductionReceiveReport = 455
        PrintProductionReceiveReport = 456
        ShowProductionItemReport = 457
        PrintProductionItemReport = 458
        ShowProductionMoverReport = 459
        PrintProductionMoverReport = 460
        ShowProductionPlanReport = 461
        PrintProductionPlanReport = 462

        RecordAllTran = 477
        MantCostItem = 478

        MovementItemCustomer = 479
        ShowMovementItemCustomer = 481
        PrintMovementItemCustomer = 482

        MovementItemProvider = 480
        ShowMovementItemProvider = 483
        PrintMovementItemProvider = 484

        FrmCarsDeriver = 489
        NewCarsDeriver = 490
        EditCarsDeriver = 491
        DeleteCarsDeriver = 492
        PrintCarsDeriver = 493
        FrmOrderScreen = 494
        DebitOthers = 495

        ShowDebitOthers = 89
        PrintDebitOthers = 90

        CreditSalesInvoice = 497
        MainEditQuanity = 498
        SalesmanNoSales = 499

        ReportProdctionLost = 500
        ReportProdctionVariances = 501
        ShowReportProdctionLost = 502
        PrintReportProdctionLost = 503
        ShowReportProdctionVariances = 504
        PrintReportProdctionVariances = 505

        ''' <summary>
        ''' EditVirualBalanceOpen sits at 48, far below VirualBalanceOpen at 540 and its report at
        ''' 541.
        ''' </summary>
        EditVirualBalanceOpen = 48


        SynthesisOrder = 506
        NewSynthesisOrder = 510
        EditSynthesisOrder = 511
        DeletSynthesisOrder = 512
        PrintSynthesisOrder = 513
        EditDocNoSynthesisOrder = 735
        EditDocDateSynthesisOrder = 736
        UnSynthesisOrder = 507
        NewUnSynthesisOrder = 514
        EditUnSynthesisOrder = 515
        DeletUnSynthesisOrder = 516
        PrintUNSynthesisOrder = 517
        EditDocNoUnSynthesisOrder = 737
        EditDocDateUnSynthesisOrder = 738
        ''' <summary>
        ''' NewSortSynthesisOrder through PrintSortSynthesisOrder use 518 to 521. These are the same
        ''' values as NewProductionOrderSort through PrintProductionOrderSort below, so each action
        ''' in one set is granted or denied with its partner in the other.
        ''' </summary>
        NewSortSynthesisOrder = 518
        EditSortSynthesisOrder = 519
        DeletSortSynthesisOrder = 520
        PrintSortSynthesisOrder = 521

        ShowReportVirualBalance = 85
        ReportSynthesisOrder = 509
        SynthesisOrderPlan = 522
        NewSynthesisOrderPlan = 523
        EditSynthesisOrderPlan = 524
        DeletSynthesisOrderPlan = 525
        PrintSynthesisOrderPaln = 526
        EditDocNoSynthesisOrderPlan = 741
        ReportSynthesisOrderPlan = 527

        ProductionOrderSort = 508
        NewProductionOrderSort = 518
        EditProductionOrderSort = 519
        DeletProductionOrderSort = 520
        PrintProductionOrderSort = 521
        EditDocNoProductionOrderSort = 739
        EditDocDateProductionOrderSort = 740
        ReportProductionOrderSort = 533

        ExpensesProduction = 534
        NewExpensesProduction = 535
        EditExpensesProduction = 536
        DeleteExpensesProduction = 537
        PrintExpensesProduction = 538
        ''' <summary>
        ''' EditDocNoExpensesProduction and EditDocDateExpensesProduction are 696 and 697, the same
        ''' characters as EditDocNoDiscount and EditDocDateDiscount.
        ''' </summary>
        EditDocNoExpensesProduction = 696
        EditDocDateExpensesProduction = 697
        ReportExpensesProduction = 539
        VirualBalanceOpen = 540
        PrintVirualBalanceOpen = 542
        ReportVirualBalance = 541
        PrintReportVirualBalance = 543
        ChangeReplaceReturn = 544
        PurchasePriceZero = 545

        MoveDocment = 546
        BookingInvoice = 555
        NewBookingInvoice = 556
        EditBookingInvoice = 557
        DeleteBookingInvoice = 558
        PrintBookingInvoice = 559
        EditDocNoBookingInvoice = 758
        EditDocDateBookingInvoice = 759
        ''' <summary>
        ''' MinPriceBookingInvoice is 577, the same value as StatmentStock.
        ''' </summary>
        MinPriceBookingInvoice = 577
        ReportBookingInvoice = 560
        ShowReportBookingInvoice = 561
        PrintReportBookingInvoice = 562
        LocalInvoicePos = 563
        NewLocalInvoicePos = 564
        ReportAram = 565
        DesginCheck = 567
        NewDesginCheck = 568
        EditDesginCheck = 569
        DeleteDesginCheck = 570
        PrintDesginCheck = 571
        RotatOfAccount = 572
        ArchiveFile = 573
        StatemntRecordSystem = 574
        CurrentUsers = 575
        SyncRecord = 576
        StatmentStock = 577
        ExporWeigh = 578
        ApprovaVat = 580
        OperationPIN = 581

        CompanyData = 582
        NewCompanyData = 583
        EditCompanyData = 584
        DeleteCompanyData = 585
        PrintCompanyData = 586
        AnalyticalChart = 587

        InvoiceChshier = 588
        SaveInvoiceChshier = 589
        PrintInvoiceChshier = 590
        ''' <summary>
        ''' The cashier minimum-price right is 343, outside the 588 to 593 cashier block around it.
        ''' </summary>
        MinPriceInVoiceCashier = 343
        InvoiceReturnChshier = 591
        SaveInvoiceReturnChshier = 592
        PrintInvoiceReturnChshier = 593

        MaintainsCurrentFile = 594
        EditTaxInSales = 595
        EditTaxInPurchase = 596
        ProductionCostAdd = 597
        ReportMovementTax = 598
        ReportProdctionInsTock = 599

        ReturnBookingInvoice = 600
        NewReturnBookingInvoice = 601
        EditReturnBookingInvoice = 602
        DeleteReturnBookingInvoice = 603
        PrintReturnBookingInvoice = 604
        EditDocNoReturnBookingInvoice = 760
        EditDocDateReturnBookingInvoice = 761
        ReportReturnBookingInvoice = 605
        ShowReportReturnBookingInvoice = 606
        PrintReportReturnBookingInvoice = 607
        EditTotalItemsInvoice = 608

        ReportLedgerDetails = 485
        ShowReportLedgerDetails = 486
        PrintReportLedgerDetails = 487

        ''' <summary>
        ''' The size, colour and model parent screens take 640, 641 and 642 in a row. Their New,
        ''' Edit, Delete and Print actions follow in blocks from 643 to 654.
        ''' </summary>
        SizeItems = 640
        NewSizeItems = 643
        EditSizeItems = 644
        DeleteSizeItems = 645
        PrintSizeItems = 646

        ColorItems = 641
        NewColorItems = 647
        EditColorItems = 648
        DeleteColorItems = 649
        PrintColorItems = 650

        ModelsItems = 642
        NewModelsItems = 651
        EditModelsItems = 652
        DeleteModelsItems = 653
        PrintModelsItems = 654

        CalendarEvent = 655
        NewCalendarEvent = 656
        EditCalendarEvent = 657
        DeleteCalendarEvent = 658

        CarrieresData = 831
        NewCarrieresData = 832
        EditCarrieresData = 833
        DeleteCarrieresData = 834
        PrintCarrieresData = 835

        CustomerCoupones = 836
        NewCustomerCoupones = 837
        EditCustomerCoupones = 838
        DeleteCustomerCoupones = 839
        PrintCustomerCoupones = 840

        ActivateBonusInSales = 659
        ActivateBonusInPurchase = 660

        ProviderGroup = 661
        NewProviderGroup = 662
        EditProviderGroup = 663
        DeleteProviderGroup = 664
        PrintProviderGroup = 665

        DueDatePurchaseInvoice = 666
        UpdateSalesmanQty = 667
        QuantitiesSalesBookings = 668
        ShowQuantitiesSalesBookings = 669
        PrintQuantitiesSalesBookings = 670

        ''' <summary>
        ''' The branch-shortage order uses 671 to 678 for its actions and reports, plus 712 and 713
        ''' for the document number and date and 823 for approval.
        ''' </summary>
        OrderShortagesBranches = 671
        NewOrderShortagesBranches = 672
        EditOrderShortagesBranches = 673
        DeleteOrderShortagesBranches = 674
        PrintOrderShortagesBranches = 675
        EditDocNorShortagesBranches = 712
        EditDocDaterShortagesBranches = 713
        ApprovalOrderShortagesBranches = 823
        ReportOrderShortagesBranches = 676
        ShowReportOrderShortagesBranches = 677
        PrintReportOrderShortagesBranches = 678


        VouchersPromissory = 679
        NewVouchersPromissory = 680
        EditVouchersPromissory = 681
        DeleteVouchersPromissory = 682
        PrintVouchersPromissory = 683
        ArchiveVouchersPromissory = 704
        EditDocNoVouchersPromissory = 705
        EditDocDateVouchersPromissory = 706
        ReportVouchersPromissory = 684
        ShowReportVouchersPromissory = 685
        PrintReportVouchersPromissory = 686

        PostGaidEntry = 687

        ReportInventorCash = 616
        ShowReportInventorCash = 869
        PrintReportInventorCash = 870

        ''' <summary>
        ''' ClassItems is 382, but its New, Edit, Delete and Print members are 291 to 294. Those
        ''' values are shared with ReportEditItems, ReportEditItemsEdit, BranchesWarehouse and
        ''' BalanceCustomer.
        ''' </summary>
        ClassItems = 382
        NewClassItems = 291
        EditClassItems = 292
        DeleteClassItems = 293
        PrintClassItems = 294

        BankDeposits = 769
        NewBankDeposits = 770
        EditBankDeposits = 77
        DeleteBankDeposits = 772
        PrintBankDeposits = 773
        ArchiveBankDeposits = 774
        EditDocNoBankDeposits = 775
        EditDocDateBankDeposits = 776
        ReportBankDeposits = 777
        ShowReportBankDeposits = 778
        PrintReportBankDeposits = 779
        ''' <summary>
        ''' The cash-flow statement report is 323, while its Show and Print members are 531 and 532.
        ''' </summary>
        ReportStatemnetFlowCash = 323
        ShowReportStatemnetFlowCash = 531
        PrintReportStatemnetFlowCash = 532

        ''' <summary>
        ''' Payment editing on sales invoices uses 634, and its two view modes are at 862 and 871.
        ''' </summary>
        EditPaymentSalesInvoice = 634
        ShowEditPaymentSalesInvoice = 862
        ShowOnlyPaymentSalesInvoice = 871

        ''' <summary>
        ''' From here on, many values repeat numbers already used above. For example,
        ''' TransferAttendance shares 55 with ReplicationData, ReportTransferAttendance shares 69
        ''' with ReportOrderPurchase, and EmpData shares 39 with PurchaseInvoice. Read against the
        ''' same string, each pair gives the same answer.
        ''' </summary>
        TransferAttendance = 55
        ReportTransferAttendance = 69
        DeleteTransferAttendance = 70
        PrintTransferAttendance = 71
        WizerdTransferAttendance = 72

        ''' <summary>
        ''' The employee actions are numbered New 332, Delete 330, Edit 329 and Print 331. These are
        ''' the values of InventroCash, ChangeDataBase, ReportDebitOrCheck and ReportExp.
        ''' </summary>
        EmpData = 39
        NewEmpData = 332
        DeleteEmpData = 330
        EditEmpData = 329
        PrintEmpData = 331

        FrmDepartment = 26
        NewDepartment = 136
        DeleteDepartment = 137
        EditDepartment = 138

        FrmJobsNo = 29
        NewJobsNo = 145
        DeleteJobsNo = 146
        EditJobsNo = 327

        FrmQualfaction = 34
        NewQualfaction = 159
        DeleteQualfaction = 160
        EditQualfaction = 161

        FrmStatus = 28
        NewStatus = 142
        DeleteStatus = 143
        EditStatus = 144

        ReportAllEmp = 95
        SearchReportAllEmp = 306
        PrintReportAllEmp = 305

        PlanEmployess = 77

        ReportAttendaMonthly = 98
        DeleteReportAttendaMonthly = 213
        PrintReportAttendaMonthly = 218
        EditReportAttendaMonthly = 211

        FrmBounsData = 60
        NewBounsData = 236
        DeleteBounsData = 237
        EditBounsData = 238
        PrintBounsData = 239

        FrmDiscountData = 61
        NewDiscountData = 240
        DeleteDiscountData = 241
        EditDiscountData = 242
        PrintDiscountData = 243


        FrmTypeLeave = 35
        NewTypeLeave = 162
        DeleteTypeLeave = 163
        EditTypeLeave = 164

        FrmOverTimeData = 57
        NewOverTimeData = 224
        DeleteOverTimeData = 225
        EditOverTimeData = 226
        PrintOverTimeData = 227

        FrmAbsentData = 58
        NewAbsentData = 228
        DeleteAbsentData = 229
        EditAbsentData = 230
        PrintAbsentData = 231

        ''' <summary>
        ''' Permission_Exit shares 342 with EditDocAfterPost. Its actions at 351 to 354 are the same
        ''' characters as FrmCurrencyEdit, FrmCurrencyDelete, FrmReportTrnasferQty and
        ''' DeliveySaleInvocie.
        ''' </summary>
        Permission_Exit = 342

        NewPermission_Exit = 351
        EditPermission_Exit = 352
        DeletePermission_Exit = 353
        PrintPermission_Exit = 354
        ApprovalOrderPermission_Exit = 365

        LeaveYearData = 359
        NewLeaveYearData = 361
        DeleteLeaveYearData = 362
        EditLeaveYearData = 363
        PrintLeaveYearData = 364

        FrmLeaveData = 56
        NewLeaveData = 219
        DeleteLeaveData = 220
        EditLeaveData = 221
        PrintLeaveData = 223
        ApprovalOrderLeaveData = 256

        ReportLeave = 100
        ShowReportLeave = 312
        PrintReportLeave = 313

        FrmSettSalaryData = 66

        ReportSalaryMonthly = 99
        ''' <summary>
        ''' The Show and Print members of the monthly salary report are 23 and 24, the values of
        ''' BanksCash and PagesInventory.
        ''' </summary>
        ShowReportSalaryMonthly = 23
        PrintReportSalaryMonthly = 24

        ReportMapLeave = 97

        Forms_Letters = 355
        NewForms_Letters = 356
        EditForms_Letters = 357
        DeleteForms_Letters = 358

        FormLeaveRequest = 92
        FormLonsRequest = 93
        FormExitPermit = 94

        EmpBalance = 212
        ShowReportEmpBalance = 214
        PrintReportEmpBalance = 215


        SalesmanNoReceipt = 528


        ''' <summary>
        ''' New and Delete for sales-invoice expenses are 304 and 305, while Edit is at 872. The
        ''' purchase-invoice set below follows the same split, with 307 and 308 plus 873.
        ''' </summary>
        ExpensesSalesInvoice = 303
        NewExpensesSalesInvoice = 304
        DeleteExpensesSalesInvoice = 305
        EditExpensesSalesInvoice = 872

        ExpensesPurchasesInvoice = 306

        NewExpensesPurchasesInvoice = 307
        DeleteExpensesPurchasesInvoice = 308
        EditExpensesPurchasesInvoice = 873

        FrmalaryData = 67
        DeletealaryData = 259
        EditalaryData = 260
        PrintalaryData = 261

        ' Permissions For PrintDocment
        'Warehouesno,intDocnoi,tans
        PrintDocOnesTransfer = 781
        'branchno,intdocnoi ,cust_cashyesno,vtype
        PrintDocOnesRecipit = 782
        'branchno,intdocnoi ,cust_cashyesno,vtype
        PrintDocOnesSales = 783
        'branchno,intdocnoi ,cust_cashyesno,vtype
        PrintDocOnesReturnSales = 784
        'branchno,intdocnoi ,cust_cashyesno,vtype
        PrintDocOnesPurchaes = 785
        'branchno,intdocnoi ,cust_cashyesno,vtype
        PrintDocOnesReturnPurchases = 786
        'branchno,IntDocno
        PrintDocOnesJobOrder = 787
        'branchno,IntDocno
        PrintDocOnesReturnJobOrder = 788
        'branchno,intdocnoi
        PrintDocOnesPaymentVou = 789
        'branchno,intdocnoi
        PrintDocOnesReciveVou = 790
        'branchno,intdocnoi
        PrintDocOnesDiscVou = 791
        ' BranchNo,intDocno

        PrintDocOnesProssVou = 792


        ''' <summary>
        ''' ReturnAmountCashuer is 793, following straight on from the single-document print rights
        ''' that end at 792.
        ''' </summary>
        ReturnAmountCashuer = 793


        ''' <summary>
        ''' The profit-of-sales report and its Show and Print members are the consecutive values 794
        ''' to 796.
        ''' </summary>
        ReportOfProfitSales = 794
        ShowReportOfProfitSales = 795
        PrintReportOfProfitSales = 796


        '  Permission Report All Branch Last 
        AllBranchCust = 464
        ''' <summary>
        ''' The all-branch report rights continue one by one from AllBranchCust at 464 up to
        ''' AllBranchLedg at 476.
        ''' </summary>
        AllBranchProv = 465
        AllBranchFund = 466
        AllBranchStock = 467
        AllBranchTra = 468
        AllBranchLoes = 469
        AllBranchInco = 470
        AllBranchReviw = 471
        AllBranchGanr = 472
        AllBranchStat = 473
        AllBranchRecord = 474
        AllBranchChart = 475
        AllBranchLedg = 476

        ''' <summary>
        ''' This second all-branch run is scattered between 372 and 579. AllBranchQtyStock (403) and
        ''' AllBranchCostCenter (404) share characters with ReportAccBalanceShow and
        ''' ReportAccBalancePrint.
        ''' </summary>
        AllBranchLedgDe = 375
        AllBranchQtyStock = 403
        AllBranchItemsOnly = 402
        AllBranchCostCenter = 404
        AllBranchMoveTax = 372
        AllBranchFormTax = 373
        AllBranchFlowCash = 374
        AllBranchVirualBalance = 579
        AllBranchOpenBalance = 376
        AllBranchOpenEstimated = 377
        AllBranchDebtLimit = 378
        AllBranchDebitBalance = 379
        AllBranchCreditBalance = 380
        AllBranchDebitCreditBalance = 381
        AllBranchProfitItems = 463

        AllBranchFinancialPosition = 529
        AllBranchCashier = 814

        ''' <summary>
        ''' The financial-position report takes 797 to 799. The electronic invoice setting sits
        ''' apart at 815, right after AllBranchCashier at 814.
        ''' </summary>
        AdjestSendingElectronicInvoices = 815
        ReportOfFinancialPosition = 797
        ShowReportOfFinancialPosition = 798
        PrintReportOfFinancialPosition = 799


        ''' <summary>
        ''' The join-items screen and its Edit, Delete and report rights take 635 to 638 in order.
        ''' The alternative-items block below uses 746 to 748.
        ''' </summary>
        JoinItems = 635
        EditJoinItems = 636
        DeleteJoinItems = 637
        ReportJoinItems = 638


        ItemsAlternative = 746
        EditItemsAlternative = 747
        DeleteItemsAlternative = 748


        ''' <summary>
        ''' The device and document settings screens take the unbroken run 749 to 754.
        ''' </summary>
        DocumentSettings = 749
        ElectronicScale = 750
        BarcodeLabel = 751
        CustomerDisplay = 752
        CashierDisplay = 753
        DiscountCards = 754

        ''' <summary>
        ''' The price-edit rights for each document type are spread over unrelated numbers, and
        ''' several are shared. EditPriceInventorStock uses 284 like SalesPrice, and
        ''' EditPriceTransferBranch uses 221 like SaveOptions.
        ''' </summary>
        EditPriceInventorStock = 284
        EditPriceTransferBranch = 221
        EditPriceReceiveBranch = 240
        EditPriceOutcomeGoods = 690
        EditPriceIncomeGoods = 755
        EditPriceCashier = 553
        EditPriceReturnCashier = 241
        EditPriceSales = 800
        EditPriceRetunSales = 639

        ''' <summary>
        ''' The loans screen and its actions are 59 and 232 to 235. The approval right is 251, the
        ''' same value as PrintReportOrderPurchase.
        ''' </summary>
        FrmLoansData = 59
        NewLoansData = 232
        DeleteLoansData = 233
        EditLoansData = 234
        PrintLoansData = 235
        ApprovalOrderLoansData = 251

        ReportLoans = 101
        ShowReportLoans = 314
        PrintReportLoans = 315


        ''' <summary>
        ''' FrmProfession and its actions use 33 and 156 to 158. These are the same characters as
        ''' Quotations and the NewOutGoing to PrintOutGoing group.
        ''' </summary>
        FrmProfession = 33
        NewProfession = 156
        DeleteProfession = 157
        EditProfession = 158


        ''' <summary>
        ''' ReturnReplacementInvagain is 812, next to ChangeItemsReceiveBranch at 813.
        ''' </summary>
        ReturnReplacementInvagain = 812
    End Enum

End Class
