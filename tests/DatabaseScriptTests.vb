' Builds one database from each setup script beside the test build and checks it against the names
' the program's SQL uses. The one-time setup reads the server's port and login from a settings
' file. MakeDatabase then drops, recreates and fills each database batch by batch, keeping the
' failed batches in FailedNew and FailedOpen for the tests to assert. MissingNames probes each
' table or view in Objects with a select of its listed columns. The tests also call each procedure
' in Procedures, write and delete a journal entry, read a view and three SQL functions, and read
' the seeded login data through Classes.
Imports NUnit.Framework
Imports System.Data.SqlClient
Imports System.IO

' The setup scripts shipped beside the program (ScriptBraterixAccounting.sql for a new database,
' ScriptBraterixAccountingOpen.sql for a new financial year) run through the SQL Server stand-in
' batch by batch, as FilesManager.FrmProgressBackup reads them, and the database they make holds
' each table, view and procedure that the code's SQL names, with the columns named there.
<TestFixture>
Public Class DatabaseScriptTests
    ''' <summary>
    ''' Server settings filled in MakeDatabases and keyed without regard to case, so "port" in the
    ''' file fills the same entry that ConnString reads as "Port". Every test needs the Port, Login
    ''' and Password keys, because a missing key makes the dictionary indexer throw.
    ''' </summary>
    Private Shared Settings As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' Failed batches of the new-database and year-opening scripts. They are filled once in the
    ''' one-time setup and asserted later by NewDatabaseHoldsEveryNameTheCodeUses and
    ''' YearOpeningScriptMakesTheSchemaWithoutRows. Collecting them instead of stopping at the first
    ''' lets one run report every broken batch.
    ''' </summary>
    Private Shared FailedNew, FailedOpen As List(Of String)

    ' Each line: a table or view, then the columns that the code's SQL and its row reads name.
    Private Shared ReadOnly Objects As String() = {
        "AbsenceOrder AbsenceAmount AbsenceID AbsenceOrderEndDate AbsenceOrderStartDate CountAbsentNo EmployeeCode Note ReDate TypeID",
        "AccountBalance ID AccID BalanceCredit BalanceDebit BranchID FinancialID MainAccountNo NoteAccStat StartCredit StartDebit VirualBalance",
        "AdministrativeDecisions DecisionsAll DecisionsDate DecisionsIss EmployeeCode",
        "AllInvoices ID AccID AddressCustomer ApprovalsID ApprovalsNotes BonusPercent BookingID Bookmark BranchID CardNoCustomer CarID CarrierGoodID CashierID CategoryVatID CheckDate CheckNo ClearanceDate ClearanceStatus ContractDetails ContractNo CopyNo CostCenterID CouponNo CurrencyID CustomerBranchID CustomerName CustPoint DateDelivery DateEnd DateGr DateHi DeliveryID DiscountInv Done DueDate EmailCustomer EmployeeID FinancialID FrmValue IdentNoCustomer InvCountType InvHashXml InvoiceCode InvoiceID InvoiceOptionReturnID InvoiceTypeTax Invoicexml InvQrCode MobileCustomer NetInv Note NotesGAZT OrderPosNo OrderPurchase PaidTaxProvider PaymentPolicyID PayType PCTaxNo PerTaxAmount PofitInvoice PointActive PostionID PrCuID PreparationID PriceID ProvInvDate ProvInvNo QrCode QutationID ReferenceNo ReturnInvoiceID SalesManCode SupplyInDate TablePosNo TaxAmount TaxBounsQty TaxExempReasonID TimeDelivery TimeIN TotalInv Transfer TypeErrorWarinig TypeOrderPos TypeReturn UpdatePrice UploadGAZT UserID UUID WaybillNo",
        "AllInvoicesDetails ID BatchNo BranchReInvoiceID ComisEmp CostPrice DiscountDetails EmployeeID GroupVatID InvoiceCode InvoiceItemID ItemID ItemReInvoiceID ItemSpID NetDetails NotesItem OfferItem OtherPrice Price ProductItem Quantity QuantityBouns QuantityFull QuantitySpFull SerialNo SpecialNo SpeciaPrice SpeciaQty SpeciaState SupplyItemDate TaxCode TaxDetails TaxPerItem TotalDetails UnitID UnitSpID WarehouseID",
        "AllInvoicesDetailsPayment AccCashID AccChangeID AccCheckID AddressCustomer AddressSales AmountCash AmountCashNote AmountPointNote AmountVBank AmountVBankNote BankCardTypeID BookingAmount BookNoID BranchID CardNoCustomer ChangeAmount ChangeAmountNote CheckDate CheckNo ComissCard ComissPerTax ComissTax CurrencyID FinancialID FrmValue InvoiceCode InvoiceID MobileCustomer MobileSales NameSales NetInvFc PaymentAmount PaymentInv PointAmount RemainAmount RemainInv RetunChangeID RoundAmount Transfer",
        "AllTransUser ID AfterAmountDoc AfterCountReDoc AfterDateDoc AllBranch BeforAmountDoc BeforCountReDoc BeforDateDoc BranchID DateCreate DisForm InitializationDate NameButton No PcName Status TimeCreate TypeForm UserID",
        "AllVouchers BranchID ClearanceDate ClearanceStatus DateGr DateHi DateVoucher Done FinancialID FrmValueVoucher FromAccID InvCountType InvHashXml InvoiceTypeTax Invoicexml InvQrCode NotesGAZT PrintCopyNo QrCode RefDocDate RefDocNo SalesManCode TypeErrorWarinig UploadGAZT UserID UUID VoucherCode VoucherDetails VoucherID VoucherTotal",
        "AllVouchersDetails ID BankCardTypeID BankID CheckDate CheckNo ComissCard ComissPerTax ComissTax CostCenterID DocPromissoryID InvoiceNo PerTaxExp PromissoryID PromissoryStats StatsPay TaxAmountExp TaxNo ToAccID TypeDoc VoucherAmount VoucherDescriptions VoucherID",
        "AttendanceEmployessAutomated DateInsert DayID Done EmployeeCode Timeinsert Type",
        "AttendanceEmployessPeriod AveLeat DateInsert DepartmentID EmployeeCode FromTime Hourse MuLeat Notes PeriodNo TimeInsert ToTime TypeAtten TypePeriod",
        "BankData BankID BankName BankNameEng",
        "BaracnhAndWarehouseReleted BranchID WarehouseID",
        "BonusOrder ID AccFundID AddBounsDate BonusAmount BonusOrderDate BonusOrderNo BonusType ChekAdd Done EmployeeCode Note",
        "BonusTypes BonusTypeID BonusTypeNameA BonusTypeNameE",
        "BranchsAndWarehouse BWAccID BWAddress BWAddressEng BWBrWaName BWBrWaNameEng BWBulidNo BWCode BwCodeID BWExtraNo BWFax BWIDistrict BWIdnitityNo BWImage BWImageStamp BWMobile BWPerson BWPhone BWStatus BWType BWVatNo BWZip CityID CountryID NotIm",
        "CarrierGood ID CaAddress CaFax CaFrmValue CaMobile CaNameArb CaNameEng CaNo CaPerson CaPhone",
        "CarsData CarWeight ColorCar EmployeeCode EndFDate EndFDateG EndIDate EndIDateG InsAmount InsCompany LicenseDate ModelCar NoID Owner PlantNo StratFDate StratFDateG StratIDate StratIDateG SturchNo TypeCar",
        "CategoriesVat VatCode VatID VatNameArb VatNameEng VatRate VatRate1 VatRate2",
        "Cities CityID CityKey CityNameArb CityNameEng CountryID",
        "ComissionBank AccID BranchID Comiss FundID PerTax ToAmount TypeCash",
        "CompanyInformation CIAddressArb CIAddressEng CIBulidNo CIDistrict CIExtraNo CIGroupVATNo CIImage CINameArb CINameEng CityID CIVATNo CompanyCode CountryID Emails Fax NotIm PBox Phone TypeDefiID TypeDefiNo",
        "ContractDetails ConName TypeID",
        "Contracts BasicSalary ContractEnd ContractID ContractStart ContractStatusID ContractType EmployeeCode HealthInsurance HousingAllow Net NoOfTicket NoOfVacationDay OtherAllow PayType SocialnsuranceAmount TicketAmount TransAllow WorkingDays WorkingHours",
        "ContractStatus ContractStatusID ContractStatusNameA ContractStatusNameE",
        "ContractType ContractTypeID ContractTypeNameA ContractTypeNameE",
        "CostProduction ID AccID CostName CostNameEng CostNo CostPercent CostStats CostType CostValue",
        "Country CConNameArb CConNameEng CKey CountryID",
        "Currency CurrencyCode CurrencyCodeEng CurrencyID CurrencyName CurrencyNameEng CurrencyPart CurrencyPartEng LocalOrForiegn TransferRateGeneral",
        "CustomerCoupon BranchID CouponCode CouponCountNo CouponQR DateFromGr DateToGr Done FromTime InvoiceID Note ToTime TypeCoupon UserID",
        "CustomerCouponDetails CouponAmount CouponNotes CouponUser InvoiceAmount InvoiceID",
        "CustomerGiftPoint DateGr Done InvoiceID NameGif PointCount PointDis TypeGift UserID",
        "CustomersBranch ID AccID BranchID CityID CountryID CustomerID EMail Fax FrmValueCust Mobile PBox PCAddress PCName PCPerson Phone ProviderCustomerCode SalemanID TaxNo Zip",
        "CustomersPoints ID CurrentPoint FingerPrint GroupNo NationalIDNo PoBranchNo PoCurrentBalance PoCustomerAddress PoCustomerCardNo PoCustomerEmail PoCustomerMobile PoCustomerName PoCustomerNo PoCustomerNotes PoCustomerType PoDateBirth PoDateCreate PoMoveBalance PoOpenBalance PoRateCash PoRateCashBack TaxNo",
        "Deduction ChPaymentSalar DeductionType DisOrderDate DisOrderNo Done EmployeeCode FromMonth InstallmentAmount InstallmentIn Note",
        "DeductionDetails EmployeeCode FromMonth IDDis InstallmentAmount PaymentAm RemainAm",
        "DeductionOrder DeductionAmount DeductionForDate DeductionOrderDate DeductionOrderNo DeductionType EmployeeCode Note",
        "DeductionType DeductionTypeID DeductionTypeNameA DeductionTypeNameE",
        "Departments DepartmentID DepartmentNameA DepartmentNameE ManagerCode",
        "DistributionExpenses ID CostAmount CostID CostNotes DateGr DisType FromDate InvoiceCode Note TimeIN ToDate",
        "DocumentArchive ID BankID BranchID DateInsert DocNo FinancialID FrmValue ImageDoc Notes PathDoc SizeH SizeW TimeInsert TitelDoc UserID",
        "Documents DocumenLoaction DocumentDate DocumentImages DocumentName DocumentPath EmployeeCode Remarks",
        "EmailSettings ClientCredentials ClientId ClientSecret Password SenderName TypeSender UserName",
        "EmpLang EmployeeCode LangLastUsed LangSkillLevelID LanguageID LangYearsOfExperience",
        "EmployeeCategory CategoryID CategoryNameA CategoryNameE Description",
        "EmployeeCosting AmountMonth AmountMonthDay ContractID DateType DateYear EmployeeCode TypeDocument",
        "EmployeesDetails AccID AccIDDe AccIDE AccIDL AccIDO AddressA AddressE BankAccountNo BankName BankNameA BloodType BloodTypeName BranchID CategoryID ChType CostCenterID DepartmentID Dependents DOBGR DOBHI DrivingLicExpires DrivingLicNo Email EmpImage EmployeeCode EmployeeID EmployeeNameA EmployeeNameE GenderID HireDate JObID Major Manager MaritalStatus MedicalInsExpires MedicalInsurance Mobile NationalExpires Nationality NationalNo PassportExpires PassportNo Passwords PermissionString Phone ProfessionsID Qualification ReligionID ReligionNameA ReligionNameE ResidenceExpires ResidenceNo SalaryNet SocialInsurance SponsorAddress SponsorName SponsorNameID SponsorPhone Status TypeEm",
        "EmployeesDetailsFamily BloodType BranchID Dependents DOBGR DOBHI Email EmployeeCode EmployeeNameA EmployeeNameE FamilyEmp GenderID IdntityExpires IdntityNo IdntityPlace IdntityStart MaritalStatus Mobile Nationality PassportExpires PassportNo PassportPlace PassportStart Passwords Qualification ReligionID Status",
        "EmployessPeriod AveAbsen AveBouns AveLeat DayID EmployeeCode FromTime FromTime24 Hourse HourseAll minutes MuLeat PeriodID PeriodNo ToTime ToTime24",
        "EmpStatus Active StTypeID StTypeNameA StTypeNameE",
        "Evaluation EvaluationID EvDegree EvNameArb EvNameEng",
        "EvaluationEmployees EmpDegree EmployeeCode EvaluationID InstallType ManagerCode NotesDep NotesManager PerDate PerID",
        "EventsCalander ID BranchID CostCenterID EmployeeCode EventDate EventNotes EventTime EventTitel EventType ProviderCustomerBranchID ProviderCustomerID",
        "ExpensesProduction BranchID CostAmount CostNo CostNotes InvoiceCode",
        "ExpensesPurchase_Sales AccID AccIDExp Amount BranchID CostCenterID DateGr DateHi FinancialID InvoiceID Notes PerTaxExp TaxAmountExp TaxNo TypeExp TypeFrm UserID",
        "Experience BasicSalary CityID CompanyName CountryID DepartmentID EmployeeCode EndDate ExitCompany JobDiscription StartDate WorkInCompany",
        "FinancialYear Archive BeginingFYGr BeginingFYHi ClearnanceZacat CreateFile DateEditSales EndingFYGr EndingFYHi FinancialID FinancialName Notes Status",
        "FxiedAssets AccCashID AccDeID AccExID AccID AccProfitID AmountRemove AssetCode AssetID AssetNo AssetStats BranchID CostCenterID DateRemove DateRemoveHi DatestrartDep DatestrartDepHi DepType DepTypeGaid Done GroupNo Location Notes NotesRemove PerDep PrintCopyNo ProviderName PurchaseDate PurchasePrice UserID",
        "FxiedAssetsAdded AssetID BranchID DateAddGr DateAddHr Notes PriceAdded",
        "FxiedAssetsDetails ID AccAmount AddAmount Amount AmountCurr AmountPer AssetID AssetNo Assets BookAmount BookingAss BranchID Done FexidAmount FinancialID FromDate FromDateHi NewAmount PerAmount RateDep RateM SubAmount SubAmountValue ToDate ToDateHi",
        "Gender GenderA GenderE GenderID",
        "GroupOrder Active BranchID GroupIndex MDCodeGroup",
        "Holidays EndDate LeName LeNotes NoOfDays StartDate",
        "InstallmentMonthly EmployeeCode InstallAmount MonthDate OrderID PaymentAmount Posted RemainPa",
        "InvoiceCreditDue DayNo PeriodID PeriodNameArb PeriodNameEng",
        "InvoiceIndentifyType ID IndNameArb IndNameEng IndType",
        "InvoiceSubType TypeInvoiceCode TypeInvoiceVatArb TypeInvoiceVatEng",
        "InvoiceTaxExemption ID ReasonCode ReasonNameArb ReasonNameEng TaxCode",
        "InvoiceVatOption InvOpNameArb InvOpNameEng InvOpType InvOpTypeCode",
        "IPAddressDevice IPAddress NameDeveic PassNo Status TerminalNo UserNo",
        "Items ID AmountVan Barcode BarcodeValue BatchNo CostCenterID EX FactoryNo FavoritesItems Images ItemID ItemName ItemNameEng IteWeight Location LP MDCodeGroup MDCodeGroup1 MDCodeGroup2 MDCodeGroup3 MDCodeGroup4 MDCodeGroup5 MDCodeUnit NINS NotIm NP NRB NRP OC OQ OtherData PriceAverage PriceCost PriceSales ProfitSales ProviderID QINS QP QRB QRP ReasonCode RequestPoint RequestQuantity RNP RQP ShowItemNameBar ShowItemNoBar StatsItems StatsTax StatusSerialNo TaxCode TypeItems",
        "ItemsAlternative ID AlterItem AlterNotes ItemID",
        "ItemsJoin ID BatchNo HidePriceJoin HidePriceMain ItemID JoinItem JoinUnitID Notes Price QtyFixed Quantity UnitID",
        "ItemsProduction BatchNo ItemID Notes Price ProductItem Quantity UnitID",
        "Job JobDescription JobID JobNameA JobNameE",
        "LeaveDays DayID DayValue FromTime NameDayArb NameDayEng Status ToTime",
        "LeaveOrder Amount ChPayment CountDayLeave CountDayLeaveWork DateAddPayment EmployeeCode LAddress LeaveDone LeaveEnd LeaveOrderDate LeaveOrderNo LeaveStart LeaveTypeID Mobile Note ReDate RetLeaveDone TypeLeaveID TypePaymentID",
        "LeaveType ChLeavePayroall ChLeaveYear LeaveTypeID LeaveTypeNameAr LeaveTypeNameEn",
        "Loans ID AccFundID Active ChPaymentSalar Done EmployeeCode FromMonth InstallmentAmount InstallmentIn LeaveOrderNo LoanOrderDate LoanOrderNo LoansDone Note ToMonth",
        "LoansDetails EmployeeCode FromMonth IDLoan InstallmentAmount LoanOrderNo MonthDate PaymentAm RemainAm",
        "LoansForms Done EmployeeCode FromMonth InstallmentAmount InstallmentIn LoanOrderDate LoanOrderNo Note",
        "LogoHR ComID ImageHo",
        "MainAccCompany AccounExtID AccounSerID AccountID AccountIDI AccountValue NameValue NameValueEng",
        "MainAccCompanyHR AccountID AccountIDH AccountValue NameValue NameValueEng TypeIn",
        "MainAccPurExp AccPurchasesID",
        "MainData BgColor ChAddQty CreditLocal CurrencyID DebitLocal LimitOrder Lox Loy MAccID MBranchID MDCode MDCodeID MFrmValue MName MNameEng MNotes OprType PerNo PrintName PrintName1 TimeSite WeightAdd",
        "MainDataDefault AddEmailAuto AddSMSAuto ConN DocNo FromGaid GaneralType HeaderRepN MDDCode MDDFrmValue MDDName MDDNameEng MDDValueNo PostAuto ToGaid TypeSMSAuto UpdateEmailAuto UpdateSMSAuto",
        "MaritalStatus MaritalStatusID MaritalStatusNameA MaritalStatusNameE",
        "MoveGaid BranchID CreditGaid DateGr DateHi DebitGaid Done FinancialID MoveCode MoveGaidType MoveID TimeGa UserID",
        "MoveGaidDetails ID AccID CostCenterID CreditLocal DateGr DateHi DebitLocal Details DocNo GaneralType MovementID",
        "OhdaOrder AccFundID Done EmployeeCode Notes OhdaAmount OhdaNo OhdaOrderDate OhdaOrderNo ReDate RetOhdaDone TypeOhdaID",
        "OpenBalanceLeave EmployeeCode Notes OpenLeave",
        "OthersForms ID Address BranchID DateIn Notes PathFile UserID",
        "OverTimeOrder AccFundID AddOverDate ChekAdd Done EmployeeCode Note OverTimeAmount OverTimeOrderDate OverTimeOrderNo TotalOverHourse",
        "PagesNo BatchNo BranchID CostPrice DateGr InventoryID InventoryQuantity ItemID MDCode PageNoID QuantityFull WarehouseID",
        "PassportData AmountRenwal AmountVist EmployeeCode EndNewDate EndNewDateG IssuCountry IssuPassportDate Notes PassportNo Period StratNewDate StratNewDateG TypeID",
        "PassportType ID PassportA PassportE",
        "PaymentPolicy PolicyFrmValue PolicyNameArb PolicyNameEng PolicyNo PolicyPayCountNo PolicyType",
        "PaymentPolicyDetails DetailsPayment PaymentNo PerOrDay PolicyNo",
        "PayRoll AbesnAmount AllowanceLeave AllowanceLeaveNo BankID BasicSalary BonusAmount CheckDate CheckNo Done EmployeeCode HealthInsurance HousingAllow Loan Notes OpenBalance OtherAllow PaymentType PayRollDate PayRollID PaySales Socialinsurance TotalDeduction TotalDeductionDay TotalOverTime TotalOverTimeHours TotalPay TransAllow WorkDayNo",
        "PeriodsAttan AveLeat ChPeriod FromTime Hourse minutes MuLeat ToTime",
        "PermissionExit EmployeeCode FromTime NoMinutes Note PermissionDone PermissionOrderDate PermissionOrderNo PermissionType ToTime",
        "PrintContract ContrectText Type",
        "Professions IDProfessions NameProfessionsA NameProfessionsE",
        "PromotionJob CategoryID DepartmentID EmployeeCode IDJobOld JobID Manager OrderDate OrderNo",
        "PromotionSalary BasicSalary ContractNo EmployeeCode HealthInsurance HousingAllow Net NoOfTicket NoOfVacationDay OrderDate OrderNo OtherAllow PayType SocialnsuranceAmount TicketAmount TransAllow WorkingDays WorkingHours",
        "ProviderCustomers AccID BarcodeNo BranchID CityID CountryID DiscountPriceType DiscountPriceValue EMail Fax FrmValueCust GroupNo IdnitityNo Mobile Notes1 Notes2 PBox PCAddress PCBulidNo PCExtraNo PCGroupVATNo PCID PCIDistrict PCName PCNameEng PCPerson PcStatus PCType PeriodID Phone ProviderCustomerCode ProviderCustomerID SalemanID SpecialOffersID Taxable TaxNo TypeIdnitityNo Zip",
        "Qualifications QualificationID QualificationNameA QualificationNameE",
        "Quantity BatchNo BranchID ColorID ExpireDate ExpireDayNo I ItemID ItemNameEng Note O QuantityAv QuantityIn RequestPoint RequestQuantity S SizeID StatusItem WareHouseID",
        "QuantityStocks BranchID BranchName BranchNameEng ItemID QtyAv QtyIn",
        "QuantityStocks1 BranchID ItemID WareHouseID",
        "RecordsCompany EndNewDate EndNewDateG Notes PlaceRecord RecordNo StratNewDate StratNewDateG TypeRecord",
        "Regions CityKey CountryID RegionsID RegionsKey RegionsNameArb RegionsNameEng",
        "SalesmanCommItems Amount BranchID ItemID SalesmanID TypeCom",
        "SalesManInfo AccID BranchID CommissionOthers CommissionOthersValue CommissionType CommissionValue Fax HisWarhouse Mobile Note Phone SalesManCode SalName SalNameEng SalType TargetIncomeRequired TargetSalesMonthly",
        "SalesmanQuantity BranchID ItemID Quantity SalesmanID",
        "SettingBarcode Alignment BarPosX BarPosY ExpirPosX ExpirPosY FPosX FPosY HPosX HPosY ItemIDPosX ItemIDPosY LabLocation OtherData OtherPosX OtherPosY PricePosX PricePosY RotItems ShowCurrency ShowExpireDate ShowItemName ShowItemsNo ShowOtherData ShowPrice ShowText ShowWeight SizeH SizeH1 SizeW SizeW1 WeiPosX WeiPosY",
        "SettingColor ID NameColor NameValue NameValueEng",
        "SettingEmailInvoice ID BGImage DetailArb DetailEng",
        "SettingSystem ActiveBatchNo ActiveExpired AddItemWare AddWarehouseAuto afterDays BackupPath BarcodeInvoice BarcodeStock BookingDay CashierUnder CeateBackupExitP ChangeUserDoc ChCostCenter ChPriceTaxAdd ChRequsetQty ChRoundSales ChSelectPrint ChShowDetailsItem ChShowSalesman ChTaxBounsPurch ChTaxBounsSales CreateBackupFDay CurrencyCode CurrencyName CurrencyPart CustomerMobileCards DayNoEditInvoice DayNoInstallement DisPercent DisPercentCashBack DisPoint EnterIndentifyCustomer ExpireDate ExpressInvoicePrint GaidCostTransfer GaidNoSerial GaidOnly InvoiceReturn InvoiceReturnCh ItemSerail ItemSerialGroup LetterPoint MinAmount MobieCustCahsier NamePrintInvoice NamePrintVouchars PassWordUser PathArchiveDoc PerSalesTax PostType PostVouchersSummary PriceDeci PriceTransferQty PrintHeaderBranch PrintNameC PrintOptionDoc PrintSalesInvoice QtyDeci RepDescGaid RerturnInvoiceMobile SalesmanPrice SelectDepPos SendSMSCusto SerialBatchNo SerialInvoiceNo ShowBalanceCustomer ShowDeleiveryPrice ShowDetailsForm ShowFormSalesman ShowIcons ShowNameBatch ShowPaymentPos ShowSetup StatsCardNo TableInvoice TimeOrder TybeLangeugeNo TypeCalendarNo TypeCardNo TypeIn TypeInvoicePayCash TypeInvoiceTax TypePayPoint UpdatePirce UpdateWarehouseAuto WarningDays WarningDaysCh WarningDue ZacatApproved ZacatTypeApproved",
        "SettingSystemHR ID AramConCh AramConDay AramDocumentCh AramDocumentDay AramDocumentOhda AramLeaveCh AramLeaveDay AramOhdCh AramPossPortCh AramPossPortDay Att1 Att2 BackupPath BackupPathDoc BounsDays BounsFiveYear BounsYears BranchID CeateBackupExitP ChAbsent ChkBouns ChOverTime ChTypeAtt ClosePeriodOne ClosePeriodTwo CreateBackupFDay CurrencyCode CurrencyName CurrencyPart DayMoType EndTime Exit1 Exit2 LeaveDays LeaveFiveYear LeaveYears OpenPeriodOne OpenPeriodTwo PerCom1 PerCom2 PerEmp1 PerEmp2 PrintNameC ShowIcons ShowSetup StatTime TybeLangeugeNo TypeCalendarNo",
        "SettingZacat BranchID CertificateExpiredDate CertificateStartedDate ComplianceSecret ComplianceToken CsrCertificate DeviceName DeviceSerailNo PrivateKey ProdOnboardSecret ProdOnboardToken ZacatType",
        "SettlementEmp AbesnAmount AmountOther BankID BasicSalary BonusAmount CheckDate CheckNo DateStartLeave DateStartSett DayNoLe DayNoRemain DayS DaysLeave DaysSett Done EmployeeCode HealthInsurance HospAmount HousingAllow Loan Notes OpenBalance OtherAllow PaymentType PeriodNote SetAmount SetLeveAmount SettDate SettNo Socialinsurance TickAmount TotalDeduction TotalDeductionDay TotalOverTime TotalOverTimeHours TotalPay TransAllow TypeSett",
        "Skills EmployeeCode LastUsed Skill SkillLevelID YearsOfExperience",
        "SMSSettings Password SenderName TypeID UserName",
        "SocialnsuranceAmount ID BasicSalary ContractEnd ContractStart ContractStatusID ContractType EmployeeCode HealthInsurance HousingAllow Net NoOfTicket NoOfVacationDay OtherAllow PayType SocialnsuranceAmount TicketAmount TransAllow WorkingDays WorkingHours",
        "Sponsors DateExpired DateExpired1 DateIuss DateIuss1 IussR IussR1 Notes RNo RNo1 SAddress SFax SName SNo SPhone SType",
        "Synchronization ID AltSnapshotFolder_Password AltSnapshotFolder_Path AltSnapshotFolder_User BranchID LoginNameM LoginNamePc Manual NameServerM NameServerPc Notes PasswordSeM PasswordSePc PC_Name RepEvrey SyncKind SynGaidEntry WebSyncUrl WebSyncUrl_Login WebSyncUrl_Password",
        "SynchronizationConflicts BranchID DateSyn InvoiceDis InvoiceNo",
        "SynchronizationCount BranchID LastID",
        "SynchronizationUpdate ID",
        "TasksMessages ID ReadTask ResponseTask Task TimeInsert Title UserID",
        "Tickets Done EmployeeCode LAddress Note TicAmount TicNo TicOrderDate TicOrderNo",
        "Training CityID CountryID EmployeeCode EndDate StartDate TrainDiscription TrainName WorkInCompany",
        "TreeAccount ID Acc AccID AccName AccNameEng AccPeriod Am BBC BBD BC BD BDC C CB CPB D Da DB DPB JoinCostCenter LevelAccount MainAccountNo MainFinalAccount MainOrSub MaxBalance No P S SC SCB SD SDB SDC TaxNo TypeCash V",
        "TreeAccountDefualt AccNameEng AccPeriod JoinCostCenter MainAccountNo MainFinalAccount MainOrSub MaxBalance TypeCash",
        "TrialBal AccID BranchID CostCenterID Credit DateGr Debit FinancialID",
        "TypeOhda OhdaTypeID OhdaTypeNameA OhdaTypeNameE",
        "UnitsItems ID BraID BranchID BWCode CostPrice CostPriceNew ItemID LastPrice MDCodeUnit MinPrice PriceAverage PriceCost PriceSales Qty UnitBarcode UnitDefaut UnitID UnitMinSalesPrice UnitPriceAverage UnitPriceCost UnitPriceCostOpen UnitPriceMarket UnitPriceSalesman UnitSalesPrice UnitWholePrice WholePrice",
        "UserDataPermission BranchFromID BranchID CashierID CostCenterID PermssisonString PermssisonStringAcc SalesmanID UserGroupID UserID WarehouseFromID WareHouseID",
        "UserDataPermissionHR BranchID PermssisonString UserID",
        "UsersData DiscountCash DiscountCredit FingerPrint MinuteWait NoActive Notes TypeUser UserDocPassword UserID UserMobileNo UserName UserPassword",
        "UsersGroups FrmValue GroupUserName GroupUserNameEng GroupUserNo PermssisonString PermssisonStringHr",
        "UsersLogin BranchID DateLogin ServerName StatsUser TimeLogin UserID",
        "View_BranchData BWAddress BWAddressEng BWBrWaName BWBrWaNameEng BWBulidNo BWCode BWExtraNo BWFax BWIDistrict BWIdnitityNo BWImage BWMobile BWPerson BWType BWVatNo BWZip CConNameArb CConNameEng CityID CityNameArb CityNameEng CountryID",
        "View_CarsData CarWeight ColorCar EmployeeCode EndFDate EndFDateG EndIDate EndIDateG InsAmount InsCompany LicenseDate ModelCar NoID Owner PlantNo StratFDate StratFDateG StratIDate StratIDateG SturchNo TypeCar",
        "View_CollectingItems BranchID CostCenterID DateGr FrmValue ItemID ItemName ItemNameEng QtyAv Quantity TimeIN UnitID UnitPriceAverage",
        "View_CostProduction AccName CostName CostNo CostPercent CostType",
        "View_CustomersProviders AccID BranchID FrmValueCust ProviderCustomerID",
        "View_ExpensesInvoiceProduction BranchID FrmValue InvoiceCode",
        "View_ExpenssInvoice AccExpName AccExpNameEng AccFund AccFundEng AccID AccIDExp Amount BranchCode BranchID CostCenterID Customer DateGr DateHi FinancialID FrmValue InvNo InvoiceCode InvoiceID Notes PayType PCName PCNameEng PerTaxExp SalesManCode TaxAmountExp TaxNo TypeExp TypeFrm UserID",
        "View_FexidAssetsDepration AccAmount AssetCode AssetID AssetNos BranchID SubAmountValue ToDate",
        "View_FexidAsstes AccCashID AccDeID AccExID AccID AccName AccNameEng AccPeriod AccProfitID AmountAdded AmountRemove AssetCode AssetCode1 AssetID AssetNo AssetStats BranchCode BranchID BWBrWaName BWBrWaNameEng CostCenter CostCenterID DateRemove DateRemoveHi DatestrartDep DatestrartDepHi DepType Done FxiNo GroupNo ID JoinCostCenter LevelAccount Location MainAccountNo MainFinalAccount MainOrSub MaxBalance MName Notes NotesRemove PerDep ProviderName PurchaseDate PurchasePrice UserID",
        "View_ItemsJoin BranchID Groups GroupsEng ItemID ItemName ItemNameEng JoinItem JoinUnitID Quantity Unit UnitEng UnitPriceAverage",
        "View_PageNo BatchNo BranchID CostPrice DateGr I InventoryID InventoryQuantity ItemID ItemName ItemNameEng MDCode MDCodeUnit O P PageNoID QuantityFull S UnitName UnitNameEng UnitPriceCostOpen WareHouseID",
        "View_PermissionExit EmployeeCode EmployeeNameA EmployeeNameE FromTime NoMinutes Note PermissionDone PermissionOrderDate PermissionOrderNo PermissionType ToTime",
        "View_PolicyPayment PerOrDay PolicyNo PolicyType",
        "View_SalesmanCommItems Amount BranchID ID ItemID ItemName ItemNameEng SalesmanID TypeCom",
        "ViewAbsence AbsenceAmount AbsenceID AbsenceOrderEndDate AbsenceOrderStartDate CountAbsentNo EmployeeCode Note ReDate TypeID",
        "ViewAllInvoice AccCashID AccChangeID AccCheckID AccID AddressCustomer AddressSales Amount AmountCash AmountVBank ApprovalsID BonusPercent BookMark BranchCode BranchID BranchTo BranchToEng BwbrWaName BwbrWaNameEng CardNoCustomer CashierID ChangeAmount CheckDate CheckNo CityID ComissCard CopyNo CostCenterID CountryID Customer CustomerBranchID CustomerName DateEnd DateGr DateHi DeliveryID DiscountInv Done DueDate FinancialID FrmValue InID InvNo InvoiceCode InvoiceID MAccID MDCode MName MNameEng Mobile MobileCustomer NetInv Note OrderPurchase PaymentAmount PaymentInv PayType PCName PCNameEng PCType PofitInvoice PointAmount PrCuID PriceID ProviderCustomerCode ProvInvDate ProvInvNo Quantity QutationID ReferenceNo RemainAmount RemainInv ReturnAmountCash ReturnInvoiceID RInvNo RoundAmount SalesManCode SalName SalNameEng TaxAmount TaxNo TimeIN TotalInv Type TypeReturn UpdatePrice UserID UserName",
        "ViewAllInvoice_InvoiceDetails AccCashID AccChangeID AccCheckID AccID AccNameStock AccNameStockEng Active AddressCustomer AddressSales Amount AmountCash AmountVan AmountVBank BankCardTypeID BatchNo BonusPercent BookingAmount BookingID BookMark BranchAddress BranchCode BranchCustomer BranchID BranchMobile BranchName BranchNameTo BranchNameToEng BranchPhone BranchTax BWAccID BWBrWaNameEng BWCode BWImageStamp CaAddress CaMobile CaNameArb CaNameEng CardNoCustomer CarID CarrierGoodID cashierName cashierNameEng CConNameArb CConNameEng ChangeAmount CheckDate CheckNo CityNameArb CityNameEng ColorCar ComisEmp ComissCard ContractDetails ContractNo CopyNo CostCenter CostCenterEng CostCenterID CostPrice CurrencyCode CurrencyCodeEng CurrencyID CurrencyName CurrencyNameEng CurrencyPart CurrencyPartEng CustomerBranchID CustomerID CustPoint DateDelivery DateEnd DateGr DateHi DeliveryID DepartmentID DiscountDetails DiscountInv DueDate EmailCustomer EmployeeCode EmployeeID EmployeeNameA EmployeeNameE EndFDate EndIDate FinancialID FrmValue HisWarhouse ID IdentNoCustomer IdnitityNo InsAmount InsCompany InvNo InvoiceCode InvoiceID InvoiceID1 InvoiceTypeTax ItemID ItemName ItemNameEng ItemNameSp ItemNameSpEng ItemSpID ItemTaxCode LicenseDate LocalOrForiegn MDCodeGroup MDCodeGroup1 MDCodeGroup2 MDCodeGroup3 MDCodeGroup4 MDCodeGroup5 MobileCu MobileCustomer MobileSa MobileSales ModelCar NameSales NetDetails NetInv NetInvFc Note NotesItem OfferItem OrderPosNo OrderPurchase OtherData OtherPrice Owner PaymentAmount PaymentInv PayType PBox PCAddress PCBulidNo PCExtraNo PCGroupVATNo PCIDistrict PCName PCNameEng PcStatus PCTaxNo PCType PeriodID PerTaxAmount PhoneCu PhoneSa PlantNo PointActive PointAmount PostionID PrCuID PreparationID Price PriceID PrintName PrintName1 ProductItem ProviderCustomerCode ProvInvDate ProvInvNo QrCode Quantity QuantityAv QuantityBouns QuantityFull QuantitySpFull QutationID ReferenceNo RemainAmount RemainInv ReturnInvoiceID ReturnInvoiceID1 RInvNo RoundAmount SalesmanAccID SalesManCode SalName SalNameEng SerialNo SpecialNo SpeciaPrice SpeciaQty SpeciaState StatsTax Status StratFDate StratIDate StTypeNameA StTypeNameE SturchNo SupplyInDate SupplyItemDate TablePosNo TaxAmount TaxCode TaxDetails TaxExempReasonID TaxNo TaxPerItem TimeDelivery TimeIN TotalDetails TotalInv Transfer Type TypeCar TypeIdnitityNo TypeItems TypeOrderPos TypeProduction TypeReturn Unit UnitEng UnitID UnitSpID UpdatePrice UserID UserName Warehouse WarehouseEng WarehouseID WarehouseTo WarehouseToEng WaybillNo Zip",
        "ViewAllTranUser AfterAmountDoc AfterCountReDoc AfterDateDoc BeforAmountDoc BeforCountReDoc BeforDateDoc BranchID DateCreate DisForm ID NameButton No PcName TimeCreate TypeForm UserID UserName",
        "ViewAllVouchers AccName AccNameEng BranchCode BranchID ClearanceDate ClearanceStatus DateGr DateHi DateVoucher Done FinancialID FrmValueVoucher FromAccID InvCountType InvHashXml InvoiceTypeTax Invoicexml InvQrCode NotesGAZT PrintCopyNo QrCode RefDocDate RefDocNo SalesManCode TypeErrorWarinig UploadGAZT UserID UUID VoucherCode VoucherDetails VoucherID VoucherTotal VouNo",
        "ViewAllVouchers_VouchersDetails BankID BranchID CheckDate CheckNo ComissCard ComissTax CostCenterID DateGr DateHi DateVoucher DocPromissoryID Done FinancialID FrmValueVoucher FromAccID FromAccount FromAccountEng InvoiceNo MDDName MDDNameEng PerTaxExp PromissoryID PromissoryStats RefDocDate RefDocNo SalesManCode StatsPay TaxAmountExp TaxNo ToAccID ToAccount ToAccountEng TypeDoc VoucherAmount VoucherCode VoucherDescriptions VoucherDetails VoucherID VoucherTotal VouNo",
        "ViewBouns AccFundID AddBounsDate BonusAmount BonusOrderDate BonusOrderNo BonusType BonusTypeNameA BonusTypeNameE ChekAdd Done EmployeeCode ID Note",
        "ViewChartOfAccount AccID AccName AccNameEng AccPeriod Balance BalanceCredit BalanceDebit BranchID FinancialID LevelAccount MainAccountNo MainFinalAccount MainOrSub MaxBalance StartCredit StartDebit TaxNo VirualBalance",
        "ViewCompanyData CConNameArb CConNameEng CIAddressArb CIAddressEng CIBulidNo CIDistrict CIExtraNo CIImage CINameArb CINameEng CityID CityNameArb CityNameEng CIVATNo CompanyCode CountryID Emails Fax PBox Phone TypeDefiNo",
        "ViewDeducation DeductionAmount DeductionForDate DeductionOrderDate DeductionOrderNo DeductionType DeductionTypeNameA DeductionTypeNameE EmployeeCode Note",
        "ViewDueDate AccID BranchID CostCenterID DateGr DueDate FinancialID FrmValue GroupNo InvNo InvoiceID NetTotal PaymentPolicyID PCName PCNameEng PrCuID TaxNo",
        "ViewEmployees AccID AccIDDe AccIDE AccIDL AccIDO Active AddressA AddressE BankAccountNo BankName BankNameA BloodType BloodTypeName BranchID BWBrWaName BWCode CategoryID CConNameArb CConNameEng ChType CostCenterID DepartmentID DepartmentNameA DepartmentNameE Dependents DOBGR DOBHI DrivingLicExpires DrivingLicNo Email EmpImage EmployeeCode EmployeeID EmployeeNameA EmployeeNameE GenderA GenderE GenderID HireDate JobDescription JobID JobNameA JobNameE Major Manager MaritalStatus MaritalStatusNameA MaritalStatusNameE MedicalInsExpires MedicalInsurance Mobile NameProfessionsA NameProfessionsE NationalExpires Nationality NationalNo PassportExpires PassportNo Passwords PermissionString Phone ProfessionsID Qualification QualificationNameA QualificationNameE ReligionID ReligionNameA ReligionNameE ResidenceExpires ResidenceNo SAddress SalaryNet SFax SName SocialInsurance SPhone SponsorAddress SponsorNameID SponsorPhone Status StTypeNameA StTypeNameE SType TypeEm",
        "ViewEmployessStatus Active BranchID CategoryID DepartmentID EmployeeCode EmployeeNameA EmployeeNameE GenderID Nationality Status",
        "ViewGaidEntry BranchID CreditGaid DateGr DateHi DebitGaid Done EntNo FinancialID MDDName MDDNameEng MoveCode MoveGaidType MoveID UserName",
        "ViewIndexOfItems AmountVan BatchNo BranchID ColorID CompName ExpireDate Groups GroupsEng ItemID ItemName ItemNameEng Location MDCodeGroup MDCodeGroup1 MDCodeGroup2 MDCodeGroup5 MinPrice OtherData PriceAverage PriceCost PriceSales Qty QuantityAv QuantityIn SizeID StatsItems TaxCode TypeItems UnitBarcode UnitDefaut UnitID UnitPriceCostOpen Units UnitsEng WarehouseID WholePrice",
        "ViewItems AmountVan Barcode BarcodeValue BatchNo BranchID BWCode ColorID ColorName CompName Day ExpireDate ExpireDayNo FactoryNo Groups GroupsEng Images ItemID ItemName ItemNameEng IteWeight Location MDCodeGroup MDCodeGroup1 MDCodeGroup2 MDCodeGroup3 MDCodeGroup4 MDCodeGroup5 MDCodeUnit MinPrice ModelName Note OtherData PriceAverage PriceCost PriceSales ProfitSales ProviderID Qty QuantityAv QuantityIn RequestPoint RequestQuantity ShowItemNameBar ShowItemNoBar SizeID SizeName StatsItems StatsTax StatusItem StatusSerialNo TaxCode TypeItems UnitBarcode UnitDefaut UnitID UnitPriceCostOpen UnitPriceMarket UnitPriceSalesman Units UnitsEng WareHouseID WarehouseName WarehouseNameEng WholePrice",
        "ViewItemsData AmountVan Barcode BarcodeValue BatchNo ClassNameArb ClassNameEng CompanyNameArb CompanyNameEng CostCenterID EX FactoryNo FavoritesItems GroupNameArb GroupNameEng ID Images ItemID ItemName ItemNameEng IteWeight Location LP MDCodeGroup MDCodeGroup1 MDCodeGroup2 MDCodeGroup3 MDCodeGroup4 MDCodeGroup5 MDCodeUnit ModelNameArb ModelNameEng NINS NotIm NP NRB NRP OC OQ OtherData PriceAverage PriceCost PriceSales ProfitSales ProviderID QINS QP QRB QRP ReasonCode RequestPoint RequestQuantity RNP RQP ShowItemNameBar ShowItemNoBar StatsItems StatsTax StatusSerialNo TaxCode TypeItems UnitNameArb UnitNameEng",
        "ViewLeave Amount ChPayment CountDayLeave CountDayLeaveWork DateAddPayment EmployeeCode EmployeeNameA EmployeeNameE LAddress LeaveDone LeaveEnd LeaveOrderDate LeaveOrderNo LeaveStart LeaveTypeID Mobile Note ReDate RetLeaveDone TypeLeaveID TypePaymentID",
        "ViewLoanDetials EmployeeCode EmployeeNameA EmployeeNameE FromMonth FromMonthD InstallmentAmount InstallmentAmountD LoanOrderDate LoanOrderNo",
        "ViewLoans AccFundID Active ChPaymentSalar Done EmployeeCode EmployeeNameA EmployeeNameE FromMonth ID InstallmentAmount InstallmentIn LeaveOrderNo LoanOrderDate LoanOrderNo LoansDone Note ToMonth",
        "ViewLoansInstallment Active BranchID CategoryID DepartmentID EmployeeCode EmployeeNameA EmployeeNameE FromMonth InstallmentAmount InstallmentIn InstallmentNo LoanOrderDate LoanOrderNo Status ToMonth",
        "ViewMainData BgColor ChAddQty CreditLocal CurrencyID DebitLocal LimitOrder Lox Loy MAccID MBranchID MDCode MDCodeID MFrmValue MName MNameEng MNotes OprType PerNo PrintName PrintName1 TimeSite WeightAdd",
        "ViewMovementsEntry AccID AccName AccNameEng Amount Bra BranchCode BranchID BranchName CostCenter CostCenterID CreditLocal DateGr DateGrD DebitLocal Details DocNo Done EntDocNo EntNo FinancialID GaneralType ID MoveCode MoveGaidType MoveID TimeGa TypeNameGaid TypeNameGaidEng",
        "ViewMovementsItems BranchID CASIN CRRSIN CRSIN CSRSIN FromDate NCACIN NCRCIN Quantity ToDate",
        "ViewOhda AccFundID Done EmployeeCode ID Notes OhdaAmount OhdaNo OhdaOrderDate OhdaOrderNo ReDate RetOhdaDone TypeOhdaID",
        "ViewOverTime AccFundID AddOverDate ChekAdd Done EmployeeCode Note OverTimeAmount OverTimeOrderDate OverTimeOrderNo TotalOverHourse",
        "ViewPayroll AbesnAmount AccID AccIDDe AccIDE AccIDO AllowanceLeave AllowanceLeaveNo BankAccountNo BankID BankName BankNameEng BasicSalary BonusAmount BranchID CategoryID CheckDate CheckNo DepartmentID DepartmentNameA DepartmentNameE Done EmployeeCode EmployeeNameA EmployeeNameE HealthInsurance HousingAllow JobDescription JobNameA JobNameE Loan MDDName MDDNameEng Nationality Notes OpenBalance OtherAllow PaymentType PayRollDate PayRollID PaySales Socialinsurance Status TotalDeduction TotalDeductionDay TotalOverTime TotalOverTimeHours TotalPay TransAllow WorkDayNo",
        "ViewPrintCustomerProvider AccID BarcodeNo BranchID CityID CountryID DiscountPriceType DiscountPriceValue EMail Fax FrmValueCust GroupNo IdnitityNo Mobile Notes1 Notes2 PBox PCAddress PCBulidNo PCExtraNo PCGroupVATNo PCID PCIDistrict PCName PCNameEng PCPerson PcStatus PCType PeriodID Phone ProviderCustomerCode ProviderCustomerID SalemanID SpecialOffersID Taxable TaxNo TypeIdnitityNo Zip",
        "ViewProfitItems BatchNo BranchID CostPrice DateGr EmployeeID FinancialID FrmValue InvNo InvoiceID ItemID ItemName ItemNameEng MDCodeGroup MDCodeGroup1 MDCodeGroup2 NetCostPriceTotal NetQuantity NetTotal PayType PCName PCNameEng PrCuID Profit QuantityBouns QuantityFull SalesManCode TimeIN WarehouseID",
        "ViewSalesPriceItems BranchID CostCenterID DateGr DiscountDetails FinancialID FrmValue InvNo ItemID ItemName ItemNameEng MDCodeGroup MDCodeGroup1 MDCodeGroup2 NetDetails PayType PCName PCNameEng PrCuID Quantity QuantityBouns TaxDetails TimeIN UnitID Units UnitsEng",
        "ViewSettlement AbesnAmount AmountOther BankID BasicSalary BonusAmount CheckDate CheckNo DateStartLeave DateStartSett DayNoLe DayNoRemain DayS DaysLeave DaysSett Done EmployeeCode HealthInsurance HospAmount HousingAllow Loan Notes OpenBalance OtherAllow PaymentType PeriodNote SetAmount SetLeveAmount SettDate SettID SettNo Socialinsurance TickAmount TotalDeduction TotalDeductionDay TotalOverTime TotalOverTimeHours TotalPay TransAllow TypeSett",
        "ViewTickets AbesnAmount AccCashID AccDeID AccExID AccFundID AccIDDe AccIDL AccIDO AccProfitID AllowanceLeave AssetNos BonusOrderDate BonusOrderNo CustomerAccID DateRemove DateVoucher Done EmployeeCode ID LAddress Loan LoanOrderDate LoanOrderNo MAccID Note OhdaOrderDate OhdaOrderNo PayRollDate PayRollID PointAmount QutationID SalesmanAccID SettDate SettNo TicAmount TickAmount TicNo TicOrderDate TicOrderNo TimeIN TotalDeduction",
        "ViewTrialBalance BranchID CostCenterID credit DateGr Debit FinancialID LevelAccount MainFinalAccount",
        "ViewUnitItems MDCode MName MNameEng",
        "ViewUnits AmountVan BranchID Groups GroupsEng ItemID ItemName ItemNameEng Location MDCodeGroup MDCodeGroup1 MDCodeGroup2 MDCodeGroup5 MName MNameEng OtherData Qty ReasonCode StatsItems StatusSerialNo TypeItems UnitBarcode UnitDefaut UnitID UnitMinSalesPrice UnitPriceAverage UnitPriceCost UnitPriceCostOpen UnitSalesPrice UnitWholePrice",
        "ViewUsersBranch BranchID NoActive UserID UserName",
        "ViewWarehouseItems BranchID BWBrWaName BWBrWaNameEng ItemID QuantityAv QuantityIn WareHouseID",
        "ViewWarwHouseRelted BranchID BWBrWaName BWBrWaNameEng BWType WarehouseID",
        "WhatsAppBusiness ID CompanyType TemplatesType WhatsAppBusinessAccountID WhatsAppBusinessId WhatsAppBusinessPhoneNumberId WhatsAppBusinessRecipientPhoneNumber WhatsBusinessAccessToken WhatsBusinessTemplateName"
    }

    ' The stored procedures that the code calls by name, with the parameters it passes.
    Private Shared ReadOnly Procedures As String() = {
        "AttendensEmpl Mont DayMon EmployeeCode DateS DateSH L PerN",
        "Delete_AllInvioces InvoiceCode",
        "Delete_CardAcc AccID FinancialID",
        "Delete_MoveGaid MoveID",
        "Delete_MoveGaidDetail MoveID DocNo GT",
        "Delete_Vouchaers VoucherID",
        "Insert_AccountBalance AccID FinancialID BranchID StartDebit StartCredit BalanceDebit BalanceCredit MainAccountNo VirualBalance",
        "Insert_AllInvoices InvoiceCode InvoiceID CashierID BranchID PrCuID UserID FinancialID DueDate ProvInvNo ProvInvDate DateGr DateHi TotalInv DiscountInv NetInv Note Done UpdatePrice PayType OrderPurchase FrmValue CustomerName PriceID QutationID ReturnInvoiceID DateEnd SalesManCode Bookmark PofitInvoice BonusPercent CopyNo TimeIN CostCenterID AccID CarID EmployeeID PostionID DeliveryID PointActive OrderPosNo TablePosNo TypeOrderPos TypeReturn DateDelivery TimeDelivery BookingID TaxAmount PerTaxAmount PCTaxNo CustPoint PreparationID WaybillNo QrCode SupplyInDate CheckNo CheckDate CurrencyID Transfer CustomerBranchID MobileCustomer AddressCustomer IdentNoCustomer CardNoCustomer CouponNo CarrierGoodID TaxExempReasonID ApprovalsID ReferenceNo ContractNo InvoiceTypeTax PaymentPolicyID UUID ContractDetails TaxBounsQty InvoiceOptionReturnID EmailCustomer CategoryVatID PaidTaxProvider InvCountType InvHashXml Invoicexml InvQrCode UploadGAZT NotesGAZT ClearanceStatus",
        "Insert_AllInvoicesDetails InvoiceCode ItemID UnitID WarehouseID Quantity QuantityBouns QuantityFull Price TotalDetails DiscountDetails NetDetails CostPrice OtherPrice OfferItem ProductItem SerialNo NotesItem TaxDetails TaxPerItem ItemSpID UnitSpID QuantitySpFull EmployeeID ComisEmp BatchNo SpecialNo SpeciaQty SpeciaPrice SpeciaState ItemReInvoiceID BranchReInvoiceID TaxCode SupplyItemDate InvoiceItemID",
        "Insert_AllVouchers VoucherID VoucherCode BranchID UserID FrmValueVoucher DateGr DateHi DateVoucher FromAccID VoucherDetails Done VoucherTotal RefDocNo RefDocDate FinancialID SalesManCode InvoiceTypeTax QrCode UUID InvCountType InvHashXml Invoicexml InvQrCode UploadGAZT NotesGAZT ClearanceStatus",
        "Insert_Branches BWCode BwCodeID BWAccID BWBrWaName BWPerson BWPhone BWFax BWAddress BWType BWMobile NotIm BWImage BWVatNo BWBrWaNameEng BWIdnitityNo BWStatus BWAddressEng BWZip BWIDistrict BWBulidNo BWExtraNo CountryID CityID",
        "Insert_CompanyInformation CompanyCode CINameArb CountryID CityID CIAddressArb Phone Fax Emails PBox CIImage CINameEng CIAddressEng NotIm CIVATNo CIBulidNo TypeDefiID TypeDefiNo CIExtraNo CIGroupVATNo CIDistrict",
        "Insert_Customers ProviderCustomerID ProviderCustomerCode BranchID PCName PCPerson Phone Fax Mobile PCAddress CityID PBox Zip EMail AccID DiscountPriceType DiscountPriceValue FrmValueCust CountryID SalemanID GroupNo Notes1 Notes2 BarcodeNo TaxNo PCType Taxable PCNameEng IdnitityNo TypeIdnitityNo PcStatus PeriodID PCBulidNo PCExtraNo PCGroupVATNo PCIDistrict SpecialOffersID",
        "Insert_CustomersBranch CustomerID BranchID PCName PCPerson Phone Fax Mobile PCAddress CityID PBox Zip EMail AccID CountryID SalemanID TaxNo",
        "Insert_Items ItemID MDCodeGroup MDCodeUnit ItemName FactoryNo OtherData Barcode Images BarcodeValue Location RequestQuantity RequestPoint ProfitSales ShowItemNoBar ShowItemNameBar NotIm MDCodeGroup1 MDCodeGroup2 MDCodeGroup3 MDCodeGroup4 TypeItems StatsItems AmountVan StatsTax ItemNameEng MDCodeGroup5 IteWeight ProviderID StatusSerialNo FavoritesItems TaxCode ReasonCode",
        "Insert_MainDataBasic MDCode MDCodeID MBranchID MName MNotes MFrmValue MAccID MNameEng",
        "Insert_MoveGaid MoveID MoveCode BranchID TimeGa DateGr MoveGaidType Done DebitGaid CreditGaid FinancialID DateHi UserID",
        "Insert_MoveGaidDetail MovementID AccID DocNo DateGr Details DebitLocal CreditLocal GaneralType DateHi CostCenterID",
        "Insert_TreeAccount AccID AccName MainFinalAccount MaxBalance MainAccountNo AccPeriod MainOrSub LevelAccount JoinCostCenter AccNameEng TaxNo TypeCash",
        "Insert_VouchersDetails VoucherID ToAccID VoucherDescriptions VoucherAmount TypeDoc InvoiceNo CostCenterID BankID CheckNo CheckDate PerTaxExp TaxAmountExp TaxNo PromissoryID DocPromissoryID PromissoryStats BankCardTypeID ComissCard StatsPay ComissPerTax ComissTax",
        "InventoryOfChecks DateFrom BranchID FileYearID",
        "LeaveMonthly BranchID DateRes DNo DepID",
        "Update_Branches BWCode BwCodeID BWAccID BWBrWaName BWPerson BWPhone BWFax BWAddress BWType BWMobile NotIm BWImage BWVatNo BWBrWaNameEng BWIdnitityNo BWStatus BWAddressEng BWZip BWIDistrict BWBulidNo BWExtraNo CountryID CityID",
        "Update_Customers ProviderCustomerID ProviderCustomerCode BranchID PCName PCPerson Phone Fax Mobile PCAddress CityID PBox Zip EMail AccID DiscountPriceType DiscountPriceValue FrmValueCust CountryID SalemanID GroupNo Notes1 Notes2 BarcodeNo TaxNo PCType Taxable PCNameEng IdnitityNo TypeIdnitityNo PcStatus PeriodID PCBulidNo PCExtraNo PCGroupVATNo PCIDistrict SpecialOffersID",
        "Update_CustomersBranch ID CustomerID BranchID PCName PCPerson Phone Fax Mobile PCAddress CityID PBox Zip EMail AccID CountryID SalemanID TaxNo",
        "Update_Items ItemID MDCodeGroup MDCodeUnit ItemName FactoryNo OtherData Barcode Images BarcodeValue Location RequestQuantity RequestPoint ProfitSales ShowItemNoBar ShowItemNameBar NotIm MDCodeGroup1 MDCodeGroup2 MDCodeGroup3 MDCodeGroup4 TypeItems StatsItems AmountVan StatsTax ItemNameEng MDCodeGroup5 IteWeight ProviderID StatusSerialNo FavoritesItems TaxCode ReasonCode",
        "Update_MainDataBasic MDCode MDCodeID MBranchID MName MNotes MFrmValue MAccID MNameEng",
        "Update_TreeAccount AccID AccName MainFinalAccount MaxBalance MainAccountNo AccPeriod MainOrSub LevelAccount JoinCostCenter AccNameEng TaxNo TypeCash"
    }

    ''' <summary>
    ''' The folder the test assembly runs from; both .sql scripts are read from here, so they must
    ''' be copied beside the build output.
    ''' </summary>
    Private Shared Function BinDir() As String
        Return TestContext.CurrentContext.TestDirectory
    End Function

    ''' <summary>
    ''' Combine adds a parent step and GetFullPath resolves it, so for an output folder X/bin the
    ''' result is X/sqlserver, the folder whose SqlServer.settings the setup reads.
    ''' </summary>
    Private Shared Function StandInDir() As String
        Return Path.GetFullPath(Path.Combine(BinDir(), "..", "sqlserver"))
    End Function

    ''' <summary>
    ''' Connection string for one database on the local server over TCP at the configured port,
    ''' signed in with the configured SQL login and password rather than Windows authentication.
    ''' Passing "master" gives the connection MakeDatabase uses to drop and create databases.
    ''' </summary>
    Private Shared Function ConnString(database As String) As String
        ' The 30-second connect timeout bounds each Open, so with no server listening the setup
        ' fails after that wait instead of hanging.
        Return "Data Source=127.0.0.1," & Settings("Port") & ";Initial Catalog=" & database & ";User ID=" & Settings("Login") &
            ";Password=" & Settings("Password") & ";connect Timeout=30;"
    End Function

    ' The stand-in runs before the tests (stubs/SqlServer/service.sh start); its settings file lies
    ' beside this build's bin folder.
    <OneTimeSetUp>
    Public Sub MakeDatabases()
        ' The settings file must exist, because ReadAllLines throws otherwise and every test of
        ' the fixture then fails in setup.
        For Each line In File.ReadAllLines(Path.Combine(StandInDir(), "SqlServer.settings"))
            Dim p = line.IndexOf("="c)
            ' Only the first equals sign splits, so a value may itself contain one. p > 0 drops
            ' lines without '=' (IndexOf gives -1) and lines that start with it, and lines whose
            ' first non-blank character is # are skipped as comments. Key and value are trimmed,
            ' and a key given twice keeps its last value. For example, "Port = 1433" stores "1433"
            ' under Port.
            If p > 0 AndAlso Not line.TrimStart().StartsWith("#") Then Settings(line.Substring(0, p).Trim()) = line.Substring(p + 1).Trim()
        Next
        ' The new-database script goes into dbscripttest first, then the year-opening script into
        ' its own database, so the two never share tables. Both are built before any test runs,
        ' and a database left by an earlier run is replaced.
        FailedNew = MakeDatabase("ScriptBraterixAccounting.sql", "dbscripttest")
        ' Its failures go to FailedOpen, which only YearOpeningScriptMakesTheSchemaWithoutRows
        ' reads; every other test uses dbscripttest.
        FailedOpen = MakeDatabase("ScriptBraterixAccountingOpen.sql", "dbscriptopen")
    End Sub

    ''' <summary>Makes the database as FrmProgressBackup does (CreateDatabase, then Execute_SqlScript) and
    ''' returns each batch that failed, with the server's message.</summary>
    Private Shared Function MakeDatabase(script As String, database As String) As List(Of String)
        ' The first connection goes to master, because a database cannot be dropped while a
        ' connection is using it; the Using closes this connection before the new database is
        ' opened.
        Using c As New SqlConnection(ConnString("master"))
            c.Open()
            ' One batch checks sysdatabases for the name, drops any existing database and creates
            ' a fresh one, so each run starts empty whatever an earlier run left. The name is a
            ' parameter in the existence check but is joined into the text, in brackets, for DROP
            ' and CREATE, which take no parameter for a database name. The names passed here are
            ' fixed literals.
            Dim cmd As New SqlCommand("IF EXISTS (SELECT * FROM master..sysdatabases WHERE Name = @Name)" & vbNewLine &
                                      "DROP DATABASE [" & database & "]" & vbNewLine & "CREATE DATABASE [" & database & "]", c)
            ' AddWithValue sends the name as an nvarchar parameter, which is compared as text with
            ' the Name column of sysdatabases.
            cmd.Parameters.AddWithValue("@Name", database)
            cmd.ExecuteNonQuery()
        End Using
        ' Holds one entry per failed batch; an empty list means every batch ran.
        Dim failed As New List(Of String)
        ' The second connection opens the new database itself, so objects the script creates
        ' without a database prefix are made there. The connection and the script reader are both
        ' disposed when reading ends.
        Using c As New SqlConnection(ConnString(database)), reader As New StreamReader(Path.Combine(BinDir(), script))
            c.Open()
            ' Text of the batch being gathered, from just after one GO line up to the next.
            Dim batch As New Text.StringBuilder
            ' The script is read one line at a time, so each line loses its line end here and gets
            ' a vbNewLine back when it is appended.
            Dim line = reader.ReadLine()
            While line IsNot Nothing
                ' Only a line that is exactly GO ends a batch. The match is case-sensitive and
                ' allows no spaces or trailing comment, so a line such as "go" or " GO" is
                ' appended as text and sent to the server inside the batch.
                If line = "GO" Then
                    Try
                        ' Each batch runs on its own, so one failure does not stop the batches
                        ' after it. Objects that depend on something a failed batch should have
                        ' made then fail in turn and appear as further entries.
                        Call New SqlCommand(batch.ToString(), c).ExecuteNonQuery()
                    Catch ex As SqlException
                        ' Only the failing batch's first line is kept, to name it in the report.
                        ' Trim removes the leading line break every batch starts with, and the
                        ' text up to the first line feed is then its first non-blank line. A
                        ' failed "CREATE VIEW V AS ..." batch is reported as "CREATE VIEW V AS
                        ' ...: " followed by the server's message. Exceptions other than
                        ' SqlException are not caught and end the setup.
                        failed.Add(batch.ToString().Trim().Split(ChrW(10))(0) & ": " & ex.Message)
                    End Try
                    ' Cleared after a success and after a caught failure alike, so no text from
                    ' one batch carries into the next.
                    batch.Clear()
                Else
                    ' A line break before each line keeps the script's lines apart in the batch;
                    ' the resulting empty first line is ignored by the server.
                    batch.Append(vbNewLine & line)
                End If
                ' Reading the next line at the end of the loop lets the While test see Nothing at
                ' end of file before a null line is compared with GO.
                line = reader.ReadLine()
            End While
            ' Text after the last line is only sent when a GO line follows it, so what remains
            ' must be blank once trimmed. A script whose final statements lack a closing GO fails
            ' this assertion, and since it runs in the one-time setup, every test of the fixture
            ' fails with it.
            Assert.AreEqual("", batch.ToString().Trim(), "text after the last GO line is never run")
        End Using
        Return failed
    End Function

    ''' <summary>Every table and view the code names, with each of its columns, answers a select.</summary>
    Private Shared Function MissingNames(database As String) As List(Of String)
        ' Holds one entry per table or view whose select fails, so a single run lists every
        ' missing object or column.
        Dim missing As New List(Of String)
        Using c As New SqlConnection(ConnString(database))
            ' One connection serves every probe, so the objects are checked one after another in
            ' the order of Objects.
            c.Open()
            ' Each entry of Objects is an object name followed by its columns, separated by single
            ' spaces. Two spaces in a row would give an empty bracketed name, and an entry needs
            ' at least one column so the select list is not empty.
            For Each o In Objects
                Dim parts = o.Split(" "c)
                Try
                    ' TOP 0 returns no rows, but the server still resolves the object and every
                    ' listed column, so a missing one raises an error without reading any data.
                    ' Brackets keep each name as one identifier as written. For "BankData BankID
                    ' BankName BankNameEng" the text is SELECT TOP 0 [BankID], [BankName],
                    ' [BankNameEng] FROM [BankData].
                    Using r = New SqlCommand("SELECT TOP 0 [" & String.Join("], [", parts.Skip(1)) & "] FROM [" & parts(0) & "]", c).ExecuteReader()
                    End Using
                Catch ex As SqlException
                    ' The entry starts with the object's name, so the report shows which line of
                    ' Objects failed, followed by the server's reason.
                    missing.Add(parts(0) & ": " & ex.Message)
                End Try
            Next
        End Using
        ' The tests that assert on this list pass only when it is empty.
        Return missing
    End Function

    ''' <summary>
    ''' Checks the new-database script in three steps: no batch failed, every listed table and view
    ''' answers with its columns, and every listed procedure accepts its parameters. Each IsEmpty
    ''' ends the test when it fails, so a failed batch is reported before the missing names it may
    ''' cause.
    ''' </summary>
    <Test>
    Public Sub NewDatabaseHoldsEveryNameTheCodeUses()
        Assert.IsEmpty(FailedNew, "batches that failed")
        Assert.IsEmpty(MissingNames("dbscripttest"), "tables and views the code names")
        ' Each procedure runs with the parameters the code passes (all null here), inside a
        ' transaction that is rolled back.
        Dim failed As New List(Of String)
        Using c As New SqlConnection(ConnString("dbscripttest"))
            c.Open()
            ' Each entry of Procedures is a procedure name followed by the parameter names the
            ' code passes, without the @ added here. "Delete_MoveGaid MoveID" becomes a call to
            ' Delete_MoveGaid with @MoveID set to NULL.
            For Each p In Procedures
                Dim parts = p.Split(" "c)
                ' Each procedure gets its own transaction. Whatever one procedure writes is undone
                ' before the next runs, and dbscripttest keeps no rows from this loop for the
                ' other tests that use it.
                Using tr = c.BeginTransaction()
                    ' The command must be given the transaction, because a command on a connection
                    ' with an open local transaction is refused without it.
                    Dim cmd As New SqlCommand(parts(0), c, tr) With {.CommandType = CommandType.StoredProcedure}
                    For Each prm In parts.Skip(1)
                        ' NULL for every parameter tests names and count only. A parameter the
                        ' procedure does not declare is an error, and so is a declared parameter
                        ' without a default that is left out of the list.
                        cmd.Parameters.AddWithValue("@" & prm, DBNull.Value)
                    Next
                    Try
                        ' ExecuteReader serves procedures that return rows and those that only
                        ' write. The reader is closed at once because only success or failure
                        ' counts. A procedure that raises its own error on NULL input is reported
                        ' the same way as a wrong parameter.
                        Using r = cmd.ExecuteReader()
                        End Using
                    Catch ex As SqlException
                        ' The failure is recorded and the loop goes on, so every procedure is
                        ' tried in one run.
                        failed.Add(parts(0) & ": " & ex.Message)
                    End Try
                    ' Rolled back after a success and after a caught error alike, before the next
                    ' procedure opens its own transaction.
                    tr.Rollback()
                End Using
            Next
        End Using
        ' Asserted only after the loop, so one failing procedure does not hide the others.
        Assert.IsEmpty(failed, "procedures the code calls")
    End Sub

    ''' <summary>
    ''' Follows the login screen's reads on the freshly scripted database, each keyed on a value the
    ''' previous read returned. The main branch's code selects its active user, and that user with
    ''' the branch selects the permission string. The AreNotEqual checks end the test as soon as a
    ''' link comes back empty, before that value is used as a key.
    ''' </summary>
    <Test>
    Public Sub SeededUserLogsInToTheMainBranch()
        Dim Clsmain As New Classes.ClsClasses
        ' Points Classes at dbscripttest before any of its reads; the other arguments are the
        ' session values the other fixtures also pass.
        Clsmain.Setvalues(ConnString("dbscripttest"), "1", "1", "1", "False", "ar-Sa", "", "")
        ' The login screen's reads (FrmLogin.LoadLogin, GetFilename, GetUserOthers).
        Assert.AreEqual("0", Clsmain.GetEnter2("SettingSystem", "ShowSetup").ToString(), "first start opens the setup screen")
        ' BWType 0 selects the main branch; its code, as text, becomes the key of the user and
        ' permission lookups below.
        Dim branch = Clsmain.GetEnter4("BranchsAndWarehouse", "BWCode", "BWType", "0").ToString()
        Assert.AreNotEqual("", branch, "a main branch")
        ' The NoActive value carries its own single quotes inside the string, while the branch
        ' code is passed bare.
        Dim user = Clsmain.GetEnter6("ViewUsersBranch", "UserID", "BranchID", branch, "NoActive", "'False'").ToString()
        Assert.AreNotEqual("", user, "an active user of the main branch")
        ' The seed must hold at least one financial year with Status True.
        Assert.AreNotEqual("", Clsmain.GetEnter4("FinancialYear", "FinancialID", "Status", "True").ToString(), "an open financial year")
        Dim rights = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", user, "BranchID", branch).ToString()
        ' Only right 879 is checked, read from the permission string of that user at that branch.
        Assert.IsTrue(New Classes.ClsPermissions().HasPermission(rights, 879), "the first user holds every right")
        ' The account number 27 is passed as an integer, unlike the text keys above.
        Assert.AreNotEqual("", Clsmain.GetEnter4("MainAccCompany", "AccountID", "AccountValue", 27).ToString(), "main accounts read by number")
        ' FrmLogin.BtnLogin compares the typed password with ClsUsers.UserPassword (kept encrypted),
        ' and FrmSettingSetup refuses an empty one; a user with a mobile number is sent an SMS code.
        Dim login As New Classes.ClsUsers
        ' GetDataUser fills UserPassword and UserMobile for the user found above, so both are read
        ' only after this call.
        login.GetDataUser(user)
        Assert.AreEqual("123", login.UserPassword, "the first user's password (README: first run)")
        Assert.AreEqual("", login.UserMobile, "no SMS code at the first login")
    End Sub

    ''' <summary>
    ''' Writes one supplier, item, unit, invoice and invoice line inside a transaction, then reads
    ''' the line back through ViewSalesPriceItems with a filter every inserted row must match. The
    ''' rows are tied by shared keys. 900 is the party's ProviderCustomerID and the invoice's
    ''' PrCuID, the unit's MDCode and the line's UnitID, and the InvoiceCode of both invoice and
    ''' line. I900 is the item in Items and in the line.
    ''' </summary>
    <Test>
    Public Sub PriceListsNameThePartyItemAndUnit()
        ' FrmPricePurchaseItems and FrmPriceSalesItems list the prices of an item's invoice lines
        ' from ViewSalesPriceItems, with the names of the party, the item and the unit.
        Using c As New SqlConnection(ConnString("dbscripttest"))
            c.Open()
            ' The transaction keeps the inserted rows from every other test. It is rolled back
            ' after the check, and if the test fails before that, disposing the uncommitted
            ' transaction rolls it back too.
            Using tr = c.BeginTransaction()
                ' Only the columns the view and its filter read are filled; the rest take whatever
                ' the tables give a column left out of an insert.
                For Each s In {"INSERT INTO ProviderCustomers (ProviderCustomerID, PCName, PCNameEng) VALUES (900, N'P', N'Supplier')",
                               "INSERT INTO Items (ItemID, ItemName, ItemNameEng, MDCodeGroup2) VALUES (N'I900', N'I', N'Pen', 3)",
                               "INSERT INTO MainData (MDCode, MName, MNameEng) VALUES (900, N'U', N'Box')",
                               "INSERT INTO AllInvoices (InvoiceCode, InvoiceID, BranchID, FinancialID, FrmValue, PrCuID, DateGr, TimeIN, PayType, CostCenterID) VALUES (900, 5, 1, 1, 12, 900, N'2026/03/01', N'10:00', 0, 0)",
                               "INSERT INTO AllInvoicesDetails (InvoiceCode, ItemID, UnitID, Quantity, QuantityBouns, NetDetails, DiscountDetails, TaxDetails) VALUES (900, N'I900', 900, 4, 0, 105, 5, 15)"}
                    Call New SqlCommand(s, c, tr).ExecuteNonQuery()
                Next
                ' Every filter term matches the inserted rows: branch 1, MDCodeGroup2 3, PayType
                ' 0, cost centre 0 and FrmValue 12. DateGr and TimeIN are joined and compared as
                ' text. That orders correctly because dates are written year first with two-digit
                ' month and day, and times as two-digit hours and minutes, so the 10:00 line falls
                ' between the day's 00:00 and 23:59.
                Using r = New SqlCommand("SELECT InvNo, PCNameEng, ItemNameEng, UnitsEng, Round(((NetDetails-DiscountDetails)/Quantity),2) FROM ViewSalesPriceItems " &
                                         "WHERE BranchID=1 And DateGr +' '+ TimeIN BETWEEN '2026/03/01 00:00' AND '2026/03/01 23:59' And MDCodeGroup2=3 And PayType=0 And CostCenterID in (0) and FrmValue=12", c, tr).ExecuteReader()
                    ' Read is true only if the view returns the line; false means one of the
                    ' view's joins or a filter term dropped it.
                    Assert.IsTrue(r.Read(), "the invoice line")
                    ' The unit price is (NetDetails - DiscountDetails) / Quantity rounded to two
                    ' places: (105 - 5) / 4 = 25, and the format 0.## prints it as 25 without
                    ' trailing zeros. InvNo is expected to be 5, the invoice's InvoiceID, not its
                    ' InvoiceCode 900, and the party, item and unit come back by their English
                    ' names.
                    Assert.AreEqual({"5", "Supplier", "Pen", "Box", "25"}, {r(0).ToString(), r(1).ToString(), r(2).ToString(), r(3).ToString(), CDec(r(4)).ToString("0.##")})
                End Using
                tr.Rollback()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Writes a balanced journal entry with the procedures the program calls, checks it through
    ''' ViewMovementsEntry, then deletes it. No transaction is used, so a failure part-way leaves
    ''' entry 7 in dbscripttest until the next run's setup recreates the database.
    ''' </summary>
    <Test>
    Public Sub JournalProceduresWriteWhatTheViewShowsAndDeleteIt()
        ' Id 7 is used throughout, and no other test in this fixture writes a journal entry, so
        ' the checks below see only these rows.
        Using c As New SqlConnection(ConnString("dbscripttest"))
            c.Open()
            ' Unlike the NULL probe, the procedure gets explicitly typed values here, so the call
            ' writes a real header row.
            Dim cmd As New SqlCommand("Insert_MoveGaid", c) With {.CommandType = CommandType.StoredProcedure}
            ' The header's id, code, branch, type, year and user are all 7, so the view filter
            ' MoveID=7 AND BranchID=7 below selects this entry.
            For Each p In {"MoveID", "MoveCode", "BranchID", "MoveGaidType", "FinancialID", "UserID"}
                cmd.Parameters.Add("@" & p, SqlDbType.Int).Value = 7
            Next
            cmd.Parameters.Add("@TimeGa", SqlDbType.NVarChar, 50).Value = "10:00"
            cmd.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Value = "2026/03/01"
            cmd.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Value = ""
            cmd.Parameters.Add("@Done", SqlDbType.Bit).Value = False
            ' The header's debit and credit totals are equal, 150 each, matching the two lines
            ' written next.
            cmd.Parameters.Add("@DebitGaid", SqlDbType.Money).Value = 150D
            cmd.Parameters.Add("@CreditGaid", SqlDbType.Money).Value = 150D
            ' A result of 1 means the procedure reported exactly one row written, the header; a
            ' procedure that suppressed row counts would return -1 and fail here.
            Assert.AreEqual(1, cmd.ExecuteNonQuery())
            ' Each line is account, debit, credit: 1101 is debited 150 and 2101 is credited 150,
            ' so the entry balances.
            For Each line In {New Object() {"1101", 150D, 0D}, New Object() {"2101", 0D, 150D}}
                cmd = New SqlCommand("Insert_MoveGaidDetail", c) With {.CommandType = CommandType.StoredProcedure}
                ' MovementID 7 ties both lines to the header written above.
                cmd.Parameters.Add("@MovementID", SqlDbType.Int).Value = 7
                cmd.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Value = line(0)
                ' DocNo, date and details are the same on both lines; only the account and amounts
                ' differ.
                cmd.Parameters.Add("@DocNo", SqlDbType.NVarChar, 50).Value = "5"
                cmd.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Value = "2026/03/01"
                cmd.Parameters.Add("@Details", SqlDbType.NText).Value = "rent"
                cmd.Parameters.Add("@DebitLocal", SqlDbType.Money).Value = line(1)
                cmd.Parameters.Add("@CreditLocal", SqlDbType.Money).Value = line(2)
                cmd.Parameters.Add("@GaneralType", SqlDbType.Int).Value = 1
                cmd.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Value = ""
                cmd.Parameters.Add("@CostCenterID", SqlDbType.Int).Value = 0
                cmd.ExecuteNonQuery()
            Next
            ' Only the debit line carries a debit, so a sum of 150 needs the view to show that
            ' line under the header's MoveID and BranchID with its amount unchanged.
            Dim sum = New SqlCommand("SELECT SUM(DebitLocal) FROM ViewMovementsEntry WHERE MoveID=7 AND BranchID=7", c).ExecuteScalar()
            Assert.AreEqual(150D, CDec(sum))
            cmd = New SqlCommand("Delete_MoveGaid", c) With {.CommandType = CommandType.StoredProcedure}
            cmd.Parameters.Add("@MoveID", SqlDbType.Int).Value = 7
            ' Delete_MoveGaid is given only the header id; a positive count means it removed rows,
            ' and the check below requires the lines under MovementID 7 to be gone as well.
            Assert.Greater(cmd.ExecuteNonQuery(), 0)
            ' The lines are counted in MoveGaidDetails directly, not through the view, so the rows
            ' are shown gone from the table itself.
            Assert.AreEqual(0, CInt(New SqlCommand("SELECT COUNT(*) FROM MoveGaidDetails WHERE MovementID=7", c).ExecuteScalar()))
        End Using
    End Sub

    ''' <summary>
    ''' Calls three SQL functions of the scripted database directly: the splitter of journal line
    ''' details, the in/out split of stock quantities, and the reader of contract amounts. For
    ''' document type 12 and quantity 5, the in part asked with 0 and the out part asked with 1 must
    ''' add up to the quantity, 5, so each line is counted once.
    ''' </summary>
    <Test>
    Public Sub FunctionsSplitJournalDetailsAndReadPayrollParts()
        ' The two read-only function calls need no transaction; only the contract insert below
        ' gets one.
        Using c As New SqlConnection(ConnString("dbscripttest"))
            c.Open()
            ' Posting writes "party // note" into a journal line's Details (ClsPostingAcc).
            Dim cmd As New SqlCommand("SELECT dbo.GetSplit(@D,'0'), dbo.GetSplit(@D,'1')", c)
            cmd.Parameters.AddWithValue("@D", "Cash customer // rent")
            Using r = cmd.ExecuteReader()
                Assert.IsTrue(r.Read())
                Assert.AreEqual("Cash customer", r(0).ToString())
                Assert.AreEqual("rent", r(1).ToString())
            End Using
            ' Stock movement lists split a line's quantity into in and out by the document type.
            Assert.AreEqual(5.0, CDbl(New SqlCommand("SELECT dbo.QuantityIn0rOut(12, 5, 0) + dbo.QuantityIn0rOut(12, 5, 1)", c).ExecuteScalar()))
            ' The payroll screens read the employee's salary parts from the latest contract.
            Using tr = c.BeginTransaction()
                ' The contract is written inside a transaction and rolled back, so dbscripttest
                ' keeps no contract for E1; only its id, employee and two salary amounts are
                ' filled.
                Call New SqlCommand("INSERT INTO Contracts (ContractID, EmployeeCode, BasicSalary, HousingAllow) VALUES (1, N'E1', 5000, 1250)", c, tr).ExecuteNonQuery()
                ' The select reads one row per contract of E1, here exactly one, so the scalar is
                ' that row's sum of parts 1 and 2. The command must also be given the open
                ' transaction. The asserted total, 6250, is the contract's BasicSalary 5000 plus
                ' HousingAllow 1250.
                Dim pay As New SqlCommand("SELECT dbo.PayrollDes(EmployeeCode,@DateEnd,'',1) + dbo.PayrollDes(EmployeeCode,@DateEnd,'',2) FROM Contracts WHERE EmployeeCode=@E", c, tr)
                pay.Parameters.AddWithValue("@DateEnd", "2026/03/31")
                pay.Parameters.AddWithValue("@E", "E1")
                Assert.AreEqual(6250D, CDec(pay.ExecuteScalar()))
                tr.Rollback()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Checks the year-opening database made in setup: no failed batch, the same tables, views and
    ''' columns as the new database, and no rows in UsersData.
    ''' </summary>
    <Test>
    Public Sub YearOpeningScriptMakesTheSchemaWithoutRows()
        Assert.IsEmpty(FailedOpen, "batches that failed")
        ' The year-opening database is held to the same Objects list, so a table or column added
        ' there must exist in both scripts.
        Assert.IsEmpty(MissingNames("dbscriptopen"), "tables and views the code names")
        Using c As New SqlConnection(ConnString("dbscriptopen"))
            c.Open()
            ' TransferData copies the rows from the old year, so the new one starts empty.
            Assert.AreEqual(0, CInt(New SqlCommand("SELECT COUNT(*) FROM UsersData", c).ExecuteScalar()))
        End Using
    End Sub
End Class
