' Saves a discount voucher from the form's fields inside one SQL transaction, then runs posting,
' audit logging and notifications, while two click handlers open related forms and SendEmails
' mails an HTML summary. SaveRecord either deletes the existing voucher row and re-inserts it
' under the same ID (X True) or allocates new IDs and codes (X False). It then runs
' Insert_AllVouchers and Insert_VouchersDetails on one command and transaction. For document type
' index 0, with clearance on and a production token set, the voucher is first signed through
' ClsXml, and an empty resulting hash aborts the save. After commit, posting, transfer logging,
' list refresh, SendMobile and SendEmails run in that order, and SendEmails reads X and the same
' form fields.
Imports System.Data.SqlClient
Imports Accounting.Tables.Cls_Tables
Imports System.Math
Imports Accounting.ClsTables


Partial Public Class FrmDiscountVouchers
    Inherits System.Windows.Forms.Form

#Region "حفظ سند خصم"
#End Region

    ''' <summary>
    ''' Callers must set X and, when X is True, have TxtID, TxtEntryNo and LblUUID filled from the
    ''' stored voucher, because the delete and re-insert reuse those values.
    ''' </summary>
    Public Sub SaveRecord()

#Region "حفظ سند خصم"
        ' Holds the voucher's Guid, which is used both as the signed document's UUID and as the
        ' @UUID column value.
        Dim _currentHash As Guid
        Dim hash As String = ""
        Dim Result As Integer
        Dim SqlCon = New SqlConnection
        SqlCon.ConnectionString = SqlConstring

        ' A newly created connection is Closed, so this opens it before BeginTransaction, which
        ' needs an open connection.
        If SqlCon.State = ConnectionState.Closed Then
            SqlCon.Open()
        End If
        Dim SqlTrans As SqlClient.SqlTransaction
        Dim SqlCommand As New SqlClient.SqlCommand
        SqlCommand.Connection = SqlCon
        ' The delete and both inserts share this transaction, so they commit or roll back
        ' together.
        SqlTrans = SqlCon.BeginTransaction
        SqlCommand.Transaction = SqlTrans
        SqlCommand.CommandType = CommandType.StoredProcedure



        Try

            ' An empty label gives a new voucher a fresh UUID; otherwise the stored one is parsed,
            ' so an edited voucher keeps its identity. Malformed text makes New Guid throw, and
            ' the Catch rolls back.
            If LblUUID.Text = "" Then
                _currentHash = Clsmain.CreateUUID()
            Else
                _currentHash = New Guid(LblUUID.Text)
            End If


            ' With X True the value later passed as PrInvoiceHash is taken first, and then the row
            ' with TxtID is deleted so Insert_AllVouchers can recreate it with the same ID.
            If X = True Then
                hash = Clsmain.GetHashVouchers(BranchID, 2, TxtEntryNo.Text, TxtTypeTax.Text)


                SqlCommand.Parameters.Clear()
                SqlCommand.CommandText = "Delete_Vouchaers"
                SqlCommand.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
                ' CInt throws on non-numeric text; the Catch then rolls back.
                SqlCommand.Parameters(0).Value = CInt(TxtID.Text)

                Result = SqlCommand.ExecuteNonQuery()
            ElseIf X = False Then


' Jump target for a new auto-numbered voucher whose Insert_AllVouchers affected no rows, so that
' ID, code and count are read again and the insert retried.
FlagFound:
                TxtID.Text = Clsmain.MaxRecord2("AllVouchers", "VoucherID")


                ' Only a read-only (auto-numbered) entry number is regenerated; a code typed by
                ' the user is kept as entered.
                If TxtEntryNo.ReadOnly = True Then
                    TxtEntryNo.Text = Clsmain.MaxRecord8("AllVouchers", "VoucherCode", "BranchID", BranchID, "FinancialID", FinancialID, "FrmValueVoucher", 2)
                End If

                ' Per-type counter: the highest InvCountType among this branch's discount vouchers
                ' (FrmValueVoucher 2) whose details have TypeDoc = combo index + 1, plus one.
                ' Example: index 0 means TypeDoc 1; if its highest count is 7, TxtCountNo becomes
                ' 8.
                Me.TxtCountNo.Text = Clsmain.MaxAccount("Select Max(InvCountType) from AllVouchers Where BranchID=" & BranchID & " and FrmValueVoucher=" & 2 & " and VoucherID in (Select VoucherID from AllVouchersDetails Where TypeDoc=" & CmbTypeDoc.SelectedIndex + 1 & ")") + 1
                hash = Clsmain.GetHashVouchers(BranchID, 2, TxtEntryNo.Text, TxtTypeTax.Text)
            End If


            ' Only index 0 can be signed. Every other case blanks ClsXml's outputs, so values left
            ' from an earlier save are not written to @Invoicexml or used as the hash.
            If CmbTypeDoc.SelectedIndex = 0 Then
                ' The clearance flag is compared as the string "True", and both conditions must
                ' hold.
                If CLsYear.ClearnanceZacat = "True" And ClsZCsr.ProdOnboardToken <> "" Then
                    ClsXml.SupIdentityId = ClsCom.CompCRNNo
                    ClsXml.SupIdentityType = "CRN"
                    ClsXml.SupVAT = ClsCom.CompVatNo
                    ClsXml.SupRegistrationName = ClsCom.CompanyName
                    ClsXml.SupStreetName = ClsCom.CompStreet
                    ClsXml.SupBuildingNumber = ClsCom.CompBuildingNo
                    ClsXml.SupPlotIdentification = ClsCom.CompPlotIdNo
                    ClsXml.SupCitySubdivisionName = ClsCom.CompCitySubName
                    ClsXml.SupPostalZone = ClsCom.CompPostalZone
                    ClsXml.SupCityName = ClsCom.CompCityName

                    ' A CustomerID of 0 means no customer record. The buyer then gets identity
                    ' type "OTH", the VAT number from TxtTaxNo and a fixed cash-customer name.
                    If ClsCust.CustomerID <> 0 Then
                        ClsXml.CusIdentityId = ClsCust.CustomerIdnNo
                        ClsXml.CusIdentityType = ClsCust.CustomerTyIdNo
                        ClsXml.CusVAT = ClsCust.CustomerTaxNo
                        ClsXml.CusRegistrationName = ClsCust.CustomerName
                        ClsXml.CusStreetName = ClsCust.CustomerAddress
                        ClsXml.CusBuildingNumber = ClsCust.CustomerBulidNo
                        ClsXml.CusPlotIdentification = ClsCust.CustomerExtraNo
                        ClsXml.CusCitySubdivisionName = ClsCust.CustomerDistrict
                        ClsXml.CusCityName = ClsCust.CustomerCity
                        ClsXml.CusPostalZone = ClsCust.CustomerPBox
                        ClsXml.CusCountry = "SA"
                    Else
                        ClsXml.CusIdentityId = ""
                        ClsXml.CusIdentityType = "OTH"
                        ClsXml.CusVAT = TxtTaxNo.Text
                        ClsXml.CusRegistrationName = "عميل نقدي متبقيات"
                        ClsXml.CusStreetName = ""
                        ClsXml.CusBuildingNumber = ""
                        ClsXml.CusPlotIdentification = ""
                        ClsXml.CusCitySubdivisionName = ""
                        ClsXml.CusCityName = ""
                        ClsXml.CusPostalZone = ""
                        ClsXml.CusCountry = "SA"
                    End If

                    ' Document IDs combine branch code and number with a dash. Example: LblBrCode
                    ' "01" and TxtEntryNo "15" give "01-15"; the original invoice number uses the
                    ' same prefix.
                    ClsXml.InvoiceID = LblBrCode.Text & "-" & TxtEntryNo.Text
                    ' Convert.ToDateTime throws on unparseable date or time text, which ends in
                    ' the Catch rollback.
                    ClsXml.InDate = Format(Convert.ToDateTime(DTInvoice.Text), "yyyy-MM-dd")
                    ClsXml.InTime = Format(Convert.ToDateTime(TxtTime.Text), "HH:mm:ssZ")
                    ClsXml.InDateDelivery = Format(Convert.ToDateTime(DTInvoice.Text), "yyyy-MM-dd")
                    ClsXml.GuidUUID = _currentHash
                    ' Fixed codes for this voucher type, not taken from the form.
                    ClsXml.InvoiceTypeCode = "381"
                    ClsXml.CategoryID = 2
                    ClsXml.PaymentMeanID = 30
                    ClsXml.OptionReturnID = "2"
                    ClsXml.ReasonTypasID = "0"
                    ClsXml.InvoiceOrginailNo = LblBrCode.Text & "-" & TxtInvoiceNo.Text
                    ClsXml.PrInvoiceHash = hash
                    ClsXml.BiSecurityToken = ClsZCsr.ProdOnboardToken
                    ClsXml.BiSecuritySecret = ClsZCsr.ProdOnboardSecret
                    ClsXml.PrivateKey = ClsZCsr.PrivateKey

                    ' Signs and submits the data built by AddData(). Success is judged afterwards
                    ' only by ClsXml._currentHash being non-empty.
                    ClsXml.ReportInvoiceTax(AddData(), "0100000", BranchID, "11")

                    ' On failure the error text is shown and the transaction rolled back; with X
                    ' True this also restores the row deleted above.
                    If ClsXml._currentHash = "" Then
                        MessageBox.Show(Clsmain.GetMsg("NotSaveInvoiceErrorXml") & vbCrLf & ClsXml._ErrorSigned, Clsmain.GetMsg("HeaderRepN"))
                        SqlTrans.Rollback()
                        Exit Sub
                    End If
                Else
                    ClsXml._currentHash = ""
                    ClsXml._qrCodeString = ""
                    ClsXml._SignedInvoice64 = ""
                End If
            Else
                ClsXml._currentHash = ""
                ClsXml._qrCodeString = ""
                ClsXml._SignedInvoice64 = ""
            End If

            ' Parameters are set by position, so index n must match the nth Add; inserting a
            ' parameter in the middle shifts every later index.
            SqlCommand.Parameters.Clear()
            SqlCommand.CommandText = "Insert_AllVouchers"
            SqlCommand.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(0).Value = TxtID.Text

            SqlCommand.Parameters.Add("@VoucherCode", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(1).Value = TxtEntryNo.Text

            SqlCommand.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(2).Value = BranchID


            SqlCommand.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input

            ' A new voucher records the logged-in user. An edit keeps UserOldNo when ChangeUserNo
            ' is "True", otherwise the current user.
            If X = False Then
                SqlCommand.Parameters(3).Value = UserLoginID
            ElseIf X = True Then


                If ChangeUserNo = "True" Then
                    SqlCommand.Parameters(3).Value = UserOldNo
                Else
                    SqlCommand.Parameters(3).Value = UserLoginID
                End If
            End If


            SqlCommand.Parameters.Add("@FrmValueVoucher", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(4).Value = 2

            SqlCommand.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(5).Value = DTInvoice.Text

            SqlCommand.Parameters.Add("@DateHi ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            ' The second date column holds DTInvoice converted to the other calendar:
            ' ConvertDateCalendarH when CalnderID is 0, ConvertDateCalendarG otherwise.
            If CalnderID = 0 Then
                SqlCommand.Parameters(6).Value = Clsmain.ConvertDateCalendarH(DTInvoice.Text)
            Else
                SqlCommand.Parameters(6).Value = Clsmain.ConvertDateCalendarG(DTInvoice.Text)
            End If


            SqlCommand.Parameters.Add("@DateVoucher ", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(7).Value = TxtTime.Text

            SqlCommand.Parameters.Add("@FromAccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' The source account is the posting account keyed "17" for index 0 and "18" for other
            ' types.
            If CmbTypeDoc.SelectedIndex = 0 Then
                SqlCommand.Parameters(8).Value = Clsmain.GetAccountPost("17")
            Else
                SqlCommand.Parameters(8).Value = Clsmain.GetAccountPost("18")
            End If
            SqlCommand.Parameters.Add("@VoucherDetails", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCommand.Parameters(9).Value = TxtNote.Text

            SqlCommand.Parameters.Add("@Done", SqlDbType.Bit).Direction = ParameterDirection.Input
            SqlCommand.Parameters(10).Value = False

            SqlCommand.Parameters.Add("@VoucherTotal", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCommand.Parameters(11).Value = Clsmain.GetDisNo(TxtNet.Text)

            SqlCommand.Parameters.Add("@RefDocNo", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            SqlCommand.Parameters(12).Value = TxtSalesmanNo.Text

            SqlCommand.Parameters.Add("@RefDocDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(13).Value = DTSalesman.Text

            SqlCommand.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(14).Value = FinancialID


            SqlCommand.Parameters.Add("@SalesManCode", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(15).Value = CmbNameSalesman.SelectedValue


            SqlCommand.Parameters.Add("@InvoiceTypeTax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters(16).Value = TxtTypeTax.Text

            SqlCommand.Parameters.Add("@QrCode", SqlDbType.Image).Direction = ParameterDirection.Input
            ' The signing path stores ClsXml's QR image. Unsigned index-0 vouchers get a TLV QR
            ' built from company name, VAT number, a timestamp of DateGr and DateVoucher joined as
            ' date "T" time "Z", net and tax. Other types store DBNull.
            If CmbTypeDoc.SelectedIndex = 0 Then
                If CLsYear.ClearnanceZacat = "True" And ClsZCsr.ProdOnboardToken <> "" Then
                    SqlCommand.Parameters(17).Value = ClsXml._qrCodeImgae
                Else
                    ' Val turns non-numeric net or tax text into 0 rather than throwing.
                    SqlCommand.Parameters(17).Value = ClsTlv.toQrCode(ClsCom.CompanyName, ClsCom.CompVatNo, Format(Convert.ToDateTime(SqlCommand.Parameters(5).Value), "yyyy-MM-dd") & "T" & Format(Convert.ToDateTime(SqlCommand.Parameters(7).Value), "HH:mm:ss") & "Z", Val(TxtNet.Text), Val(TxtNetTax.Text))
                End If
            Else
                SqlCommand.Parameters(17).Value = DBNull.Value
            End If

            SqlCommand.Parameters.Add("@UUID", SqlDbType.UniqueIdentifier).Direction = ParameterDirection.Input
            SqlCommand.Parameters(18).Value = _currentHash

            SqlCommand.Parameters.Add("@InvCountType", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters(19).Value = Val(TxtCountNo.Text)

            ' The XML hash and QR text columns are always written empty here; only the signed
            ' document is stored in @Invoicexml.
            SqlCommand.Parameters.Add("@InvHashXml", SqlDbType.NVarChar, 255).Direction = ParameterDirection.Input
            SqlCommand.Parameters(20).Value = ""

            SqlCommand.Parameters.Add("@Invoicexml", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCommand.Parameters(21).Value = ClsXml._SignedInvoice64

            SqlCommand.Parameters.Add("@InvQrCode", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCommand.Parameters(22).Value = ""
            SqlCommand.Parameters.Add("@UploadGAZT", SqlDbType.Bit).Direction = ParameterDirection.Input
            SqlCommand.Parameters(23).Value = False

            SqlCommand.Parameters.Add("@NotesGAZT", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCommand.Parameters(24).Value = ""

            SqlCommand.Parameters.Add("@ClearanceStatus", SqlDbType.Bit).Direction = ParameterDirection.Input
            ' ClearanceStatus is False only when the signing path ran; every other case stores
            ' True.
            If CmbTypeDoc.SelectedIndex = 0 Then
                If CLsYear.ClearnanceZacat = "True" And ClsZCsr.ProdOnboardToken <> "" Then
                    SqlCommand.Parameters(25).Value = False
                Else
                    SqlCommand.Parameters(25).Value = True
                End If
            Else
                SqlCommand.Parameters(25).Value = True
            End If

            ' If nothing was inserted for a new voucher, an auto-numbered one loops back to
            ' FlagFound for fresh numbers, and one with a manual code just leaves the method. With
            ' X True the code goes on to the details insert.
            Result = SqlCommand.ExecuteNonQuery
            If Result <= 0 Then
                If X = False Then
                    If TxtEntryNo.ReadOnly = True Then
                        GoTo FlagFound
                    End If
                    Exit Sub
                End If
            End If

            ' All detail parameters are added first and filled by index 0 to 20 afterwards, so the
            ' two lists must stay in the same order.
            SqlCommand.Parameters.Clear()
            SqlCommand.CommandText = "Insert_VouchersDetails"
            SqlCommand.Parameters.Add("@VoucherID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@ToAccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@VoucherDescriptions", SqlDbType.NText).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@VoucherAmount", SqlDbType.Money).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@TypeDoc", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@InvoiceNo", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@BankID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@CheckNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@CheckDate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@PerTaxExp", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@TaxAmountExp", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@PromissoryID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@DocPromissoryID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@PromissoryStats", SqlDbType.Bit).Direction = ParameterDirection.Input

            SqlCommand.Parameters.Add("@BankCardTypeID", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@ComissCard", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@StatsPay", SqlDbType.Int).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@ComissPerTax", SqlDbType.Float).Direction = ParameterDirection.Input
            SqlCommand.Parameters.Add("@ComissTax", SqlDbType.Money).Direction = ParameterDirection.Input

            SqlCommand.Parameters(0).Value = TxtID.Text
            SqlCommand.Parameters(1).Value = TxtAccountNo.Text
            SqlCommand.Parameters(2).Value = TxtNote.Text
            SqlCommand.Parameters(3).Value = Clsmain.GetDisNo(TxtNet.Text)
            ' TypeDoc is combo index + 1, the same mapping the count query above filters on.
            SqlCommand.Parameters(4).Value = CmbTypeDoc.SelectedIndex + 1
            SqlCommand.Parameters(5).Value = Val(TxtInvoiceNo.Text)


            ' A hidden cost-center combo stores 0 instead of its selection.
            If CmbCostCenter.Visible = False Then
                SqlCommand.Parameters(6).Value = 0
            Else
                SqlCommand.Parameters(6).Value = CmbCostCenter.SelectedValue
            End If


            ' Bank, cheque, promissory and card fields are fixed to 0 or empty; this form collects
            ' none of them.
            SqlCommand.Parameters(7).Value = 0
            SqlCommand.Parameters(8).Value = ""
            SqlCommand.Parameters(9).Value = ""
            SqlCommand.Parameters(10).Value = Val(TxtPerTax.Text)
            SqlCommand.Parameters(11).Value = Val(TxtNetTax.Text)
            SqlCommand.Parameters(12).Value = TxtTaxNo.Text
            SqlCommand.Parameters(13).Value = 0
            SqlCommand.Parameters(14).Value = 0
            SqlCommand.Parameters(15).Value = "False"

            SqlCommand.Parameters(16).Value = 0
            SqlCommand.Parameters(17).Value = 0
            SqlCommand.Parameters(18).Value = 0
            SqlCommand.Parameters(19).Value = 0
            SqlCommand.Parameters(20).Value = 0
            Result = SqlCommand.ExecuteNonQuery

            ' Commit happens whatever the details insert returned; its Result only decides whether
            ' the after-save steps run.
            SqlTrans.Commit()

            If Result > 0 Then


                ' When posting key "17" is enabled the voucher is always posted. Otherwise it is
                ' posted only if a movement entry already exists for this number, branch,
                ' financial year and general type 17, so an existing entry is kept in step.
                If Clsmain.GetPostDoc("17") = True Then
                    ClsPoAcc.ValdationPostDoc(17, TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))

                Else
                    If Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtEntryNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 17).ToString() <> "" Then
                        ClsPoAcc.ValdationPostDoc(17, TxtID.Text, Clsmain.GetDisNo(TxtNet.Text))
                    End If

                End If
                ' Locks the entry number once saved, so the number-regeneration branch above
                ' applies to it from now on.
                TxtEntryNo.ReadOnly = True

                BTNENABLEDTRUE()

                ' A new voucher logs transfer type 34 with flag 0, refills LisNo and moves to the
                ' last record. An edit logs the before and after amount and date and redisplays
                ' the same number.
                If X = False Then

                    Clsmain.SaveAllTransfer("إضافة سند خصم", 34, 0, TxtEntryNo.Text, BranchID)
                    Call Clsmain.FILLCOMBOBOXUSER8("AllVouchers", "VoucherCode", "VoucherID", "BranchID", BranchID, "FrmValueVoucher", "2", LisNo, TxtEntryNo.Text, PermissionString)

                    BTNLASTRECORD()


                Else
                    Clsmain.SaveAllTransferDoc("تعديل سند خصم", 34, 1, TxtEntryNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtNet.Text), 2, 2, DateBefer, DTInvoice.Text)

                    LisNo.Text = TxtEntryNo.Text
                    Call ListNoShow()

                End If

                ' Notifications run after the commit, so a failure in them cannot undo the saved
                ' voucher.
                SendMobile("28", CmbTypeDoc.SelectedIndex + 1)
                SendEmails("22")
                BtnNew.Focus()

                ' Refreshes the displayed account balance, which SendEmails has just read from
                ' TxtBalanceFrom.
                GetBalanceAcc()
            End If


        Catch ex As Exception

            ' Any exception before the commit rolls back everything, including the delete when X
            ' is True; no message is shown.
            SqlTrans.Rollback()
        End Try


        ' The command is disposed and the connection closed on every path that reaches the end of
        ' the Try.
        SqlCommand.Dispose()
        SqlCon.Close()


#End Region

    End Sub

    ''' <summary>
    ''' "0" means no linked journal entry. With permission 44, FrmMovementsEntry opens in the same
    ''' MDI parent with DocNoR set to that entry number.
    ''' </summary>
    Private Sub LblGaidNo_Click(sender As Object, e As EventArgs) Handles LblGaidNo.Click
        If LblGaidNo.Text = "0" Then
            Exit Sub
        Else
            If (ClsPer.HasPermission(PermissionString, 44) = True) Then
                Dim J As New FrmMovementsEntry
                J.DocNoR = LblGaidNo.Text
                J.MdiParent = Me.MdiParent
                J.Show()
            End If

        End If
    End Sub

    ''' <summary>
    ''' "0" means nothing to show. With permission 477, the user-transactions report opens filtered
    ''' to form type 34 and this entry number.
    ''' </summary>
    Private Sub LblUserNo_Click(sender As Object, e As EventArgs) Handles LblUserNo.Click
        If LblUserNo.Text = "0" Then
            Exit Sub
        Else
            If (ClsPer.HasPermission(PermissionString, 477) = True) Then
                Dim MyChild As New BasicData.FrmReportOfAllTransUser

                MyChild.FrmTypeID = 34
                MyChild.FrmInINo = TxtEntryNo.Text

                MyChild.MdiParent = Me.MdiParent
                MyChild.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sends nothing unless the MainDataDefault row for code Frm enables auto mail for the current
    ''' mode: AddEmailAuto when X is False, UpdateEmailAuto when X is True. Only the string "False"
    ''' disables it.
    ''' </summary>
    Public Function SendEmails(Frm As String)

        ' Any failure while building or sending the mail is ignored, so saving never fails because
        ' of email.
        Try
            If X = False Then

                If Clsmain.GetEnter4("MainDataDefault", "AddEmailAuto", "MDDCode", Frm) = "False" Then
                    Exit Function
                End If
            Else

                If X = True Then
                    If Clsmain.GetEnter4("MainDataDefault", "UpdateEmailAuto", "MDDCode", Frm) = "False" Then
                        Exit Function
                    End If

                End If
            End If


            Dim content As String = ""
            Dim mmsg As New System.Net.Mail.MailMessage
            ' The subject reads "add" or "edit" discount voucher according to X.
            If X = False Then
                mmsg.Subject = "إضافة سند خصم"
            Else
                mmsg.Subject = "تعديل سند خصم"
            End If
            ' The body is an HTML table built row by row from the form's current values, so it
            ' must run before fields are cleared or changed.
            content = content & "<table border=1 bgcolor=oldlace   ><tr> <th align=Center  > نوع المستند </th><th align=Center > سند خصم </th></tr>"
            content = content & "<tr><td align=Center> اسم الفرع </td><td align=Center>" & Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID) & "</td>"
            content = content & "<tr><td align=Center > رقم السند </td><td align=Center>" & TxtEntryNo.Text & "</td>"
            content = content & "<tr><td align=Center> تاريخ السند </td><td align=Center>" & DTInvoice.Text & "  " & TxtTime.Text & "</td>"
            ' Frm "1" labels the voucher a supplier discount and leaves out the salesman row; any
            ' other code, such as the "22" passed by SaveRecord, gives the customer wording with
            ' the salesman name.
            If Frm = "1" Then
                content = content & "<tr><td align=Center> نوع السند </td><td align=Center>خصم مورد</td>"
            Else
                content = content & "<tr><td align=Center> نوع السند </td><td align=Center>خصم عميل</td>"
            End If

            content = content & "<tr><td align=Center> اسم الحساب </td><td align=Center>" & Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", TxtAccountNo.Text) & "</td>"

            If Frm = "1" Then
            Else
                content = content & "<tr><td align=Center> اسم المندوب </td><td align=Center>" & CmbNameSalesman.Text & "</td>"

            End If
            content = content & "<tr><td align=Center> التفاصيل </td><td align=Center>" & TxtNote.Text & "</td>"
            content = content & "<tr><td align=Center> مبلغ الضريبة </td><td align=Center>" & Clsmain.GetDis(Val(TxtNetTax.Text)) & "</td>"
            content = content & "<tr><td align=Center> مبلغ السند </td><td align=Center>" & Clsmain.GetDis(Val(TxtNet.Text)) & "</td>"
            content = content & "<tr><td align=Center> رصيد الحساب </td><td align=Center>" & TxtBalanceFrom.Text & "</td>"

            content = content & "<tr><td align=Center> أسم المستخدم </td><td align=Center>" & UserNameEnter & "</td>"
            content = content & "<tr><td align=Center> رقم القيد </td><td align=Center>" & LblGaidNo.Text & "</td>"

            content = content & "</table>"
            ' The HTML becomes an alternate view with a text/html media type, is sent through
            ' Clsmain's mail helper and is disposed only after sending.
            Dim contentView As System.Net.Mail.AlternateView = System.Net.Mail.AlternateView.CreateAlternateViewFromString(content, Nothing, System.Net.Mime.MediaTypeNames.Text.Html)


            mmsg.AlternateViews.Add(contentView)
            Clsmain.SendGoogleEmail(mmsg, "")
            contentView.Dispose()

        Catch ex As Exception

        End Try
    End Function


End Class
