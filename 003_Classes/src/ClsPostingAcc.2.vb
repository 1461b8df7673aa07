' Posts one document as an accounting entry: a MoveGaid header written by the Insert_MoveGaid
' procedure, plus debit and credit lines written by Insert_MoveGaidDetail, all in one
' SqlTransaction. SaveRecord first chooses column names for the current language and runs scalar
' queries through MaxAccount for cost, bonus and loss totals. It then uses ClsGaid to find any
' entry already tied to DocNo and Frm, and either deletes it, deletes only this document's lines,
' or allocates new IDs. A single If chain keyed on Frm writes the legs from Tb and from shared
' state that must be filled before the call: TbW, Tb1, Tb2, TableItemsAcc, objSettAcc,
' objSettAccHR and the GaidPostNo pair. After the commit it calls UPDATERECORDGAIDDEBITORCREDIT
' and SaveAllTransfer, and an exception before the commit rolls back every statement that ran
' through CMD.
Imports System.Data.SqlClient
Partial Public Class ClsPostingAcc
    Public Sub SaveRecord(ByVal MoveDate As String, ByVal MoveTime As String, ByVal MoveType As String, ByVal Tb As DataTable, ByVal Net As String, ByVal AccIDFr As String, ByVal AccIDTo As String, ByVal Frm As String, ByVal DocNo As String)
        Dim MoveID As String = 0
        Dim MoveCode As String = 0
        ' CountGaid changes from "0" only when an existing entry is found and GetCountGaid returns
        ' something else. Because "0" is what later triggers Insert_MoveGaid, a document with no
        ' existing entry always receives a new header in the PostGaidOnly "0" path.
        Dim CountGaid As String = 0
        ' CostVTotal, Amount and NetB are computed before the connection opens, and each stays "0"
        ' unless its Frm and setting match below. As a result, later expressions such as
        ' CostVTotal - NetB fall back to the other term.
        Dim CostVTotal As String = 0
        Dim Amount As String = 0
        Dim NetB As String = 0
        Dim NameBranchTo = ""
        Dim NameManufacturingTypeFrom = ""
        Dim AccNameFromTo = ""
        Dim AccNameToFrom = ""
        Dim AccFund = ""
        Dim AccExpName = ""
        Dim AccName As String = ""
        ' Picks the Tb column names that hold localized text for line details. Any value other
        ' than these two leaves every name except AccName empty. A branch that then reads
        ' Tb.Rows(0)(NameBranchTo) or a similar name throws, because DataRow has no column named
        ' "", and the catch rolls the entry back.
        If currentLanguage = "ar-Sa" Then
            NameBranchTo = "BranchTo"
            NameManufacturingTypeFrom = "MDDName"
            AccNameFromTo = "FromAccount"
            AccNameToFrom = "ToAccount"
            AccFund = "AccFund"
            AccExpName = "AccExpName"
            AccName = "AccName"

        ElseIf currentLanguage = "en-Us" Then
            NameBranchTo = "BranchToEng"
            NameManufacturingTypeFrom = "MDDNameEng"
            AccNameFromTo = "FromAccountEng"
            AccNameToFrom = "ToAccountEng"
            AccFund = "AccFundEng"
            AccExpName = "AccExpNameEng"
            ' AccName is the same column in both languages, so the details for Frm 21 and 22 do
            ' not change with currentLanguage.
            AccName = "AccName"

        End If
        ' Frm is a String compared to numbers, so VB converts it to a number for each test, and
        ' "09" matches 9. A non-numeric Frm throws here, before the connection opens and outside
        ' the Try, so the exception reaches the caller unhandled.
        If Frm = 9 Or Frm = 10 Then
            If objSettAcc(37) <> "0" Then
                ' NetB is the cost value of bonus quantities on this invoice. For example,
                ' QuantityBouns 3 at CostPrice 12.5 gives 37.5. InvoiceID is embedded as a quoted
                ' literal, and doubling any apostrophe keeps the literal closed. This line and the
                ' other pre-queries read Tb.Rows(0), so an empty Tb throws before the Try is
                ' entered.
                NetB = Val(MaxAccount("Select Round(Sum(QuantityBouns*CostPrice),4) as Net from ViewProfitItems where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and InvoiceID='" & Tb.Rows(0)("InvoiceID").ToString.Replace("'", "''") & "' and FrmValue=" & Frm & ""))
            End If
        End If
        ' For Frm 12 and 13, NetB comes from a different view and formula. NetB is only ever set
        ' when its own setting (37 or 38) is not "0", and the later NetB legs rely on that.
        If Frm = 12 Or Frm = 13 Then
            If objSettAcc(38) <> "0" Then
                ' This spreads the tax-free line net over all units and prices only the bonus
                ' units. For example, NetDetails 115, TaxDetails 15, Quantity 8 and QuantityBouns
                ' 2 give (100/10)*2 = 20. SQL rounds to 4 places, then Math.Round trims the result
                ' to 3.
                NetB = Math.Round(Val(MaxAccount("Select Round(Sum(((NetDetails-TaxDetails)/(Quantity+QuantityBouns))*(QuantityBouns)),4) from ViewAllInvoice_InvoiceDetails where BranchID=" & BranchID & " and InvoiceCode=" & Val(Tb.Rows(0)("InvoiceCode").ToString) & " and FrmValue=" & Frm & "")), 3)
            End If
        End If
        ' CostVTotal is only filled when objSettAcc(24) is not "0". That is the same test that
        ' later enables the cost legs in Frm 5, 9 and 10, so a "0" setting leaves CostVTotal at
        ' "0" and those legs are skipped.
        If Frm = 9 Or Frm = 10 Or Frm = 5 Then
            If objSettAcc(24) <> "0" Then
                If Frm = 9 Or Frm = 5 Then
                    CostVTotal = Val(MaxAccount("Select Round(sum(NetCostPriceTotal),4) as Net from ViewProfitItems where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and InvoiceID='" & Tb.Rows(0)("InvoiceID").ToString.Replace("'", "''") & "' and FrmValue=" & Frm & ""))
                ElseIf Frm = 10 Then
                    ' For Frm 10 the query negates the sum, so a stored NetCostPriceTotal sum of
                    ' 250 yields "-250". This sign flows into the AccIDFr line of the Frm 10
                    ' branch.
                    CostVTotal = Val(MaxAccount("Select Round(sum(NetCostPriceTotal),4)*(-1) as Net from ViewProfitItems where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and InvoiceID='" & Tb.Rows(0)("InvoiceID").ToString.Replace("'", "''") & "' and FrmValue=" & Frm & ""))
                End If
            End If
        ElseIf Frm = 24 Then
            ' Frm 24 and 28 share setting 31, and Amount stays "0" when it is "0". The later loss
            ' legs test both the setting and Val(Amount) <> 0.
            If objSettAcc(31) <> "0" Then
                ' The result is the sum of OtherPrice*Price over the invoice lines, rounded to 3
                ' places. For example, rows (2, 10) and (1, 5.5) give 25.5. Only the Frm 24 branch
                ' reads it.
                Amount = Math.Round(Val(MaxAccount("Select Sum(OtherPrice*Price) from ViewAllInvoice_InvoiceDetails where BranchID=" & BranchID & " and InvoiceCode=" & Val(Tb.Rows(0)("InvoiceCode").ToString) & " and FrmValue=24")), 3)
            End If
        ElseIf Frm = 28 Then
            If objSettAcc(31) <> "0" Then
                ' For Frm 28, Amount sums OtherPrice alone, and only over rows whose ProductItem
                ' is '0'. This differs from the Frm 24 formula.
                Amount = Math.Round(Val(MaxAccount("Select Sum(OtherPrice) from ViewAllInvoice_InvoiceDetails where BranchID=" & BranchID & " and InvoiceCode=" & Val(Tb.Rows(0)("InvoiceCode").ToString) & " and FrmValue=28  and ProductItem='0'")), 3)
            End If
            ' Unlike the values above, this total is computed for every Frm 28 call whatever the
            ' settings are. It becomes the debit on AccIDTo in the Frm 28 branch. For example,
            ' rows with (Quantity+QuantityBouns, Price) of (4, 2.5) and (2, 10) give 30.
            CostVTotal = Math.Round(Val(MaxAccount("Select Sum((Quantity+QuantityBouns)*(Price)) from ViewAllInvoice_InvoiceDetails where BranchID=" & BranchID & " and InvoiceCode=" & Val(Tb.Rows(0)("InvoiceCode").ToString) & " and FrmValue=28 and ProductItem='0'")), 3)
        End If

        ' NoRepit is overwritten by every ExecuteNonQuery, so after the chain it holds only the
        ' row count of the last statement run. That single count decides whether the post-commit
        ' calls run.
        Dim NoRepit As Integer
        Dim Trans As SqlTransaction
        ' Each call opens its own connection and closes it at the end. The Delete_*,
        ' Insert_MoveGaid and Insert_MoveGaidDetail calls all go through CMD on this connection.
        ' Helpers such as MaxAccount, GetEnter8 and GetEnter4, called inside the Try, are not
        ' given ACon or Trans.
        Dim ACon As New SqlConnection
        ACon.ConnectionString = SqlConstring
        If ACon.State = ConnectionState.Closed Then
            ACon.Open()
        End If

        Dim CMD As New SqlCommand
        CMD.Connection = ACon
        ' The transaction starts before the Try, so the catch can always reach Trans. Only
        ' statements run through CMD are covered by it.
        Trans = ACon.BeginTransaction
        CMD.Transaction = Trans
        ' CommandType is set once for the whole method. Every CommandText assigned below names a
        ' stored procedure, never an SQL statement.
        CMD.CommandType = CommandType.StoredProcedure
        Try
            ' GetMoveGaid reports its result through ClsGaid.MoveID and ClsGaid.MoveCode, so these
            ' values must be read right after the call and before anything else uses ClsGaid. An
            ' empty MoveID is how the code below detects that no entry exists yet.
            Call ClsGaid.GetMoveGaid(DocNo, BranchID, Frm)
            MoveID = ClsGaid.MoveID
            MoveCode = ClsGaid.MoveCode
            ' Mode "0" keeps one entry per document: the existing entry is cleared and refilled.
            ' Mode "1" lets several documents share one entry through GaidPostNo. Any other value
            ' skips both blocks, and the lines go under whatever MoveID ClsGaid returned.
            If PostGaidOnly = "0" Then
                If MoveID <> "" Then
                    ' When the count is "0", the entry holds nothing worth keeping, so the whole
                    ' header is deleted and later re-inserted under the same MoveID and MoveCode.
                    ' Any other count deletes only the lines carrying this DocNo and Frm, and the
                    ' header is kept, so no new header is inserted.
                    CountGaid = GetCountGaid(MoveID, DocNo, Frm)
                    If CountGaid = "0" Then
                        CMD.CommandText = "Delete_MoveGaid"
                        CMD.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                        CMD.Parameters(0).Value = CInt(MoveID)
                        NoRepit = CMD.ExecuteNonQuery
                    Else
                        ' The three parameters identify the lines to remove: the entry, the
                        ' document number and the form code. Their values are converted to Int
                        ' when the procedure runs, so a non-numeric DocNo fails here and the catch
                        ' rolls back.
                        CMD.CommandText = "Delete_MoveGaidDetail"
                        CMD.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                        CMD.Parameters.Add("@DocNo ", SqlDbType.Int).Direction = ParameterDirection.Input
                        CMD.Parameters.Add("@GT ", SqlDbType.Int).Direction = ParameterDirection.Input
                        CMD.Parameters(0).Value = CInt(MoveID)
                        CMD.Parameters(1).Value = DocNo
                        CMD.Parameters(2).Value = Frm
                        NoRepit = CMD.ExecuteNonQuery

                    End If
                Else
                    ' New IDs are read through MaxRecord2 and MaxRecord6, outside CMD and its
                    ' transaction. MoveCode is scoped by BranchID and FinancialID, while MoveID is
                    ' not.
                    MoveID = MaxRecord2("MoveGaid", "MoveID")
                    MoveCode = MaxRecord6("MoveGaid", "MoveCode", "BranchID", BranchID, "FinancialID", FinancialID)
                End If
                ' This is reached both after a full delete and for a brand-new entry, because
                ' CountGaid is still "0" in both cases. Header insert and deletion therefore stay
                ' paired.
                If CountGaid = "0" Then
                    ' Clear is needed because the preceding Delete_MoveGaid left @MoveID in the
                    ' collection. Insert_MoveGaid addresses its parameters by index 0 to 11, and a
                    ' leftover parameter would shift every index.
                    CMD.Parameters.Clear()
                    CMD.CommandText = "Insert_MoveGaid"
                    CMD.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters.Add("@MoveCode", SqlDbType.Int).Direction = ParameterDirection.Input
                    CMD.Parameters(1).Value = MoveCode
                    CMD.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
                    CMD.Parameters(2).Value = BranchID
                    CMD.Parameters.Add("@TimeGa", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                    CMD.Parameters(3).Value = MoveTime
                    CMD.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                    CMD.Parameters(4).Value = MoveDate
                    CMD.Parameters.Add("@MoveGaidType", SqlDbType.Int).Direction = ParameterDirection.Input
                    CMD.Parameters(5).Value = MoveType
                    CMD.Parameters.Add("@Done ", SqlDbType.Bit).Direction = ParameterDirection.Input
                    CMD.Parameters(6).Value = True
                    CMD.Parameters.Add("@UserID ", SqlDbType.Int).Direction = ParameterDirection.Input
                    CMD.Parameters(7).Value = UserLoginID
                    CMD.Parameters.Add("@DebitGaid", SqlDbType.Money).Direction = ParameterDirection.Input
                    ' The header's debit and credit totals are both Net rounded to 3 places. For
                    ' example, "1234.5678" becomes 1234.568. Math.Round rounds a midpoint to even,
                    ' so 0.125 at 2 places would give 0.12.
                    CMD.Parameters(8).Value = Math.Round(Val(Net), 3)
                    CMD.Parameters.Add("@CreditGaid", SqlDbType.Money).Direction = ParameterDirection.Input
                    CMD.Parameters(9).Value = Math.Round(Val(Net), 3)
                    CMD.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
                    CMD.Parameters(10).Value = FinancialID
                    CMD.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                    ' @DateHi is derived from the value already stored in parameter 4, which is
                    ' MoveDate. The order matters: parameter 4 must be set before this conversion.
                    ' TypeCalendarNo 0 selects ConvertDateCalendarH, and any other value selects
                    ' ConvertDateCalendarG.
                    If TypeCalendarNo = 0 Then
                        CMD.Parameters(11).Value = ConvertDateCalendarH(CMD.Parameters(4).Value)
                    Else
                        CMD.Parameters(11).Value = ConvertDateCalendarG(CMD.Parameters(4).Value)
                    End If
                    NoRepit = CMD.ExecuteNonQuery
                End If
            ElseIf PostGaidOnly = "1" Then
                If MoveID <> "" Then
                    CountGaid = GetCountGaid(MoveID, DocNo, Frm)
                    If CountGaid = "0" Then
                        CMD.CommandText = "Delete_MoveGaid"
                        CMD.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                        CMD.Parameters(0).Value = CInt(MoveID)
                        NoRepit = CMD.ExecuteNonQuery
                    Else
                        CMD.CommandText = "Delete_MoveGaidDetail"
                        CMD.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                        CMD.Parameters.Add("@DocNo ", SqlDbType.Int).Direction = ParameterDirection.Input
                        CMD.Parameters.Add("@GT ", SqlDbType.Int).Direction = ParameterDirection.Input
                        CMD.Parameters(0).Value = CInt(MoveID)
                        CMD.Parameters(1).Value = DocNo
                        CMD.Parameters(2).Value = Frm
                        NoRepit = CMD.ExecuteNonQuery
                    End If
                End If
                Dim Resault As Short = 0

                ' Resault 0 means a header must be inserted, and 1 means an existing header is
                ' reused. For an entry already found, the choice mirrors the CountGaid test in
                ' mode "0".
                If MoveID <> "" Then
                    If CountGaid = "0" Then
                        Resault = 0
                    Else
                        Resault = 1
                    End If
                ElseIf MoveID = "" Then
                    ' GaidPostNo and GaidPostMNo persist across calls. The first call with an
                    ' empty GaidPostNo allocates IDs, stores them there and inserts the header.
                    ' While GaidPostNo stays non-empty, later calls reuse those IDs and add only
                    ' detail lines. For example, three calls in a row with allocated ID 501 put
                    ' all their lines under entry 501 with one header.
                    If GaidPostNo = "" Then
                        Resault = 0
                        MoveID = MaxRecord2("MoveGaid", "MoveID")
                        MoveCode = MaxRecord6("MoveGaid", "MoveCode", "BranchID", BranchID, "FinancialID", FinancialID)
                        GaidPostNo = MoveID
                        GaidPostMNo = MoveCode
                    Else
                        Resault = 1
                        MoveID = GaidPostNo
                        MoveCode = GaidPostMNo
                    End If
                End If
                ' The header's debit and credit come from this call's Net. Calls that reuse a
                ' shared header do not change its totals here.
                If Resault = 0 Then
                    CMD.Parameters.Clear()
                    CMD.CommandText = "Insert_MoveGaid"
                    CMD.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters.Add("@MoveCode", SqlDbType.Int).Direction = ParameterDirection.Input
                    CMD.Parameters(1).Value = MoveCode
                    CMD.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
                    CMD.Parameters(2).Value = BranchID
                    CMD.Parameters.Add("@TimeGa", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                    CMD.Parameters(3).Value = MoveTime
                    CMD.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                    CMD.Parameters(4).Value = MoveDate
                    CMD.Parameters.Add("@MoveGaidType", SqlDbType.Int).Direction = ParameterDirection.Input
                    CMD.Parameters(5).Value = MoveType
                    CMD.Parameters.Add("@Done ", SqlDbType.Bit).Direction = ParameterDirection.Input
                    CMD.Parameters(6).Value = True
                    CMD.Parameters.Add("@UserID ", SqlDbType.Int).Direction = ParameterDirection.Input
                    CMD.Parameters(7).Value = UserLoginID
                    CMD.Parameters.Add("@DebitGaid", SqlDbType.Money).Direction = ParameterDirection.Input
                    CMD.Parameters(8).Value = Math.Round(Val(Net), 3)
                    CMD.Parameters.Add("@CreditGaid", SqlDbType.Money).Direction = ParameterDirection.Input
                    CMD.Parameters(9).Value = Math.Round(Val(Net), 3)
                    CMD.Parameters.Add("@FinancialID", SqlDbType.Int).Direction = ParameterDirection.Input
                    CMD.Parameters(10).Value = FinancialID
                    CMD.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                    If TypeCalendarNo = 0 Then
                        CMD.Parameters(11).Value = ConvertDateCalendarH(CMD.Parameters(4).Value)
                    Else
                        CMD.Parameters(11).Value = ConvertDateCalendarG(CMD.Parameters(4).Value)
                    End If
                    NoRepit = CMD.ExecuteNonQuery
                End If
            End If


            ' Clear removes whatever the delete or header steps left behind; after a
            ' Delete_MoveGaidDetail with no header insert, three parameters would remain. The ten
            ' detail parameters are then added once and addressed by index: 0 MovementID, 1 AccID,
            ' 2 DocNo, 3 DateGr, 4 Details, 5 DebitLocal, 6 CreditLocal, 7 GaneralType, 8 DateHi,
            ' 9 CostCenterID. Reordering these Add calls changes every branch.
            CMD.Parameters.Clear()
            CMD.CommandText = "Insert_MoveGaidDetail"
            CMD.Parameters.Add("@MovementID", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@DocNo", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@Details", SqlDbType.NText).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@DebitLocal", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@CreditLocal", SqlDbType.Money).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@GaneralType", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            ' From here on, each ExecuteNonQuery sends whatever values the ten parameters
            ' currently hold. Branches set only what changes between legs, so a leg inherits
            ' DocNo, dates, details, form code and cost center from the previous one. Any new leg
            ' must set both 5 and 6, or it carries over the other side's amount.
            CMD.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            ' Frm 1 debits each TbW line account by its Net and then credits AccIDTo by the full
            ' Net. The entry balances only when the caller's TbW Net values add up to Net.
            If Frm = 1 Then
                Dim i As Integer
                For i = 0 To TbW.Rows.Count - 1
                    CMD.Parameters(0).Value = MoveID
                    ' A BWAccID of "0" means the line has no account of its own, so setting 11 is
                    ' used instead. Every branch that reads TbW applies the same fallback.
                    If TbW.Rows(i)("BWAccID").ToString = "0" Then
                        CMD.Parameters(1).Value = objSettAcc(11)
                    Else
                        CMD.Parameters(1).Value = TbW.Rows(i)("BWAccID").ToString
                    End If
                    CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                    ' With SerialInvoNo on and ProvInvNo filled, the provider invoice number is
                    ' appended after " # " with the ProviderInvoiceNo message text. Otherwise the
                    ' details are "CustomerName // Note" in both the other cases.
                    If SerialInvoNo = True Then
                        If Tb.Rows(0)("ProvInvNo").ToString = "" Then
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString & " # " & GetMsg("ProviderInvoiceNo") & Tb.Rows(0)("ProvInvNo").ToString
                        End If
                    Else
                        CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                    End If
                    CMD.Parameters(5).Value = Val(TbW.Rows(i)("Net"))
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                Next
                ' This balancing credit runs after the loop and inherits DocNo, DateGr, the
                ' details of the last TbW row, the form code and the cost center. Only the account
                ' and the two amounts are replaced.
                CMD.Parameters(1).Value = AccIDTo
                CMD.Parameters(5).Value = 0
                CMD.Parameters(6).Value = Val(Net)
                NoRepit = CMD.ExecuteNonQuery
            ElseIf Frm = 2 Then
                CMD.Parameters(0).Value = MoveID
                CMD.Parameters(1).Value = AccIDTo
                CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                CMD.Parameters(4).Value = Tb.Rows(0)("Note").ToString
                CMD.Parameters(5).Value = Val(Net)
                CMD.Parameters(6).Value = 0
                CMD.Parameters(7).Value = Val(Frm)
                CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                NoRepit = CMD.ExecuteNonQuery
                ' These credits reuse the MovementID, DocNo and dates set for the debit above. For
                ' example, Net 100 with TbW nets 60 and 40 gives one debit of 100 and credits of
                ' 60 and 40.
                For i = 0 To TbW.Rows.Count - 1
                    If TbW.Rows(i)("BWAccID").ToString = "0" Then
                        CMD.Parameters(1).Value = objSettAcc(11)
                    Else
                        CMD.Parameters(1).Value = TbW.Rows(i)("BWAccID").ToString
                    End If
                    CMD.Parameters(5).Value = 0
                    CMD.Parameters(6).Value = Val(TbW.Rows(i)("Net"))
                    NoRepit = CMD.ExecuteNonQuery
                Next
            ElseIf Frm = 3 Then
                Dim i As Integer
                For i = 0 To TbW.Rows.Count - 1
                    CMD.Parameters(0).Value = MoveID
                    If TbW.Rows(i)("BWAccID").ToString = "0" Then
                        CMD.Parameters(1).Value = objSettAcc(11)
                    Else
                        CMD.Parameters(1).Value = TbW.Rows(i)("BWAccID").ToString
                    End If
                    CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                    If SerialInvoNo = True Then
                        ' PayType is text compared to 0 numerically. A value of 0 prefixes the
                        ' OutComSalesman message and any other value prefixes OutComOperation.
                        ' Without SerialInvoNo, only the Note is used.
                        If Tb.Rows(0)("PayType").ToString = 0 Then
                            CMD.Parameters(4).Value = GetMsg("OutComSalesman") & " // " & Tb.Rows(0)("Note").ToString
                        Else
                            CMD.Parameters(4).Value = GetMsg("OutComOperation") & " // " & Tb.Rows(0)("Note").ToString
                        End If
                    Else
                        CMD.Parameters(4).Value = Tb.Rows(0)("Note").ToString
                    End If

                    CMD.Parameters(5).Value = Val(TbW.Rows(i)("Net"))
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                Next
                CMD.Parameters(1).Value = AccIDTo
                CMD.Parameters(5).Value = 0
                CMD.Parameters(6).Value = Val(Net)
                NoRepit = CMD.ExecuteNonQuery
            ElseIf Frm = 4 Then
                CMD.Parameters(0).Value = MoveID
                CMD.Parameters(1).Value = AccIDTo
                CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                If SerialInvoNo = True Then
                    If Tb.Rows(0)("PayType").ToString = 0 Then
                        CMD.Parameters(4).Value = GetMsg("OutComSalesman") & " // " & Tb.Rows(0)("Note").ToString
                    Else
                        CMD.Parameters(4).Value = GetMsg("OutComOperation") & " // " & Tb.Rows(0)("Note").ToString
                    End If
                Else
                    CMD.Parameters(4).Value = Tb.Rows(0)("Note").ToString
                End If
                CMD.Parameters(5).Value = Val(Net)
                CMD.Parameters(6).Value = 0
                CMD.Parameters(7).Value = Val(Frm)
                CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                NoRepit = CMD.ExecuteNonQuery
                For i = 0 To TbW.Rows.Count - 1
                    If TbW.Rows(i)("BWAccID").ToString = "0" Then
                        CMD.Parameters(1).Value = objSettAcc(11)
                    Else
                        CMD.Parameters(1).Value = TbW.Rows(i)("BWAccID").ToString
                    End If
                    CMD.Parameters(5).Value = 0
                    CMD.Parameters(6).Value = Val(TbW.Rows(i)("Net"))
                    NoRepit = CMD.ExecuteNonQuery
                Next
            ElseIf Frm = 5 Then
                CMD.Parameters(0).Value = MoveID
                CMD.Parameters(1).Value = AccIDTo
                CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                CMD.Parameters(4).Value = Tb.Rows(0)("Note").ToString
                CMD.Parameters(5).Value = Val(Net)
                CMD.Parameters(6).Value = 0
                CMD.Parameters(7).Value = Val(Frm)
                CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                NoRepit = CMD.ExecuteNonQuery
                ' With setting 24 at "0", the entry is a simple pair: AccIDTo is debited and
                ' AccIDFr credited, both by Net. The details use the NameBranchTo column when
                ' SerialInvoNo is on.
                If objSettAcc(24) = "0" Then
                    CMD.Parameters(1).Value = AccIDFr
                    If SerialInvoNo = True Then
                        CMD.Parameters(4).Value = Tb.Rows(0)(NameBranchTo).ToString & " // " & Tb.Rows(0)("Note").ToString
                    Else
                        CMD.Parameters(4).Value = Tb.Rows(0)("Note").ToString
                    End If
                    CMD.Parameters(5).Value = 0
                    CMD.Parameters(6).Value = Val(Net)
                    NoRepit = CMD.ExecuteNonQuery
                Else
                    ' Net and CostVTotal are compared after rounding each to 2 places. For
                    ' example, Net 100.004 and CostVTotal 100.001 both become 100.00 and go to the
                    ' Else path. Net 120 against CostVTotal 100 takes this path: credit AccIDFr
                    ' 120, debit setting 24 by 100, then credit TbW NetCost lines totalling 100.
                    If Math.Round(Val(Net), 2) - Math.Round(Val(CostVTotal), 2) <> 0 Then
                        CMD.Parameters(1).Value = AccIDFr
                        If SerialInvoNo = True Then
                            CMD.Parameters(4).Value = Tb.Rows(0)(NameBranchTo).ToString & " // " & Tb.Rows(0)("Note").ToString
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(0)("Note").ToString
                        End If
                        CMD.Parameters(5).Value = 0
                        CMD.Parameters(6).Value = Val(Net)
                        NoRepit = CMD.ExecuteNonQuery ' Here Left Branch Acc
                        ' Reassigning the ByVal AccIDFr and AccIDTo changes only local copies. The
                        ' next leg posts the cost debit to setting 24.
                        AccIDFr = objSettAcc(24)
                        AccIDTo = objSettAcc(11)
                        CMD.Parameters(0).Value = MoveID
                        CMD.Parameters(1).Value = AccIDFr
                        CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                        CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                        If SerialInvoNo = True Then
                            CMD.Parameters(4).Value = Tb.Rows(0)(NameBranchTo).ToString & " // " & Tb.Rows(0)("Note").ToString
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(0)("Note").ToString
                        End If
                        ' The cost amounts here are rounded to 4 places, while the TbW NetCost
                        ' credits in the Else path below are rounded to 2.
                        CMD.Parameters(5).Value = Math.Round(Val(CostVTotal), 4)
                        CMD.Parameters(6).Value = 0
                        CMD.Parameters(7).Value = Val(Frm)
                        CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                        CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                        NoRepit = CMD.ExecuteNonQuery
                        Dim i As Integer
                        For i = 0 To TbW.Rows.Count - 1
                            If TbW.Rows(i)("BWAccID").ToString = "0" Then
                                CMD.Parameters(1).Value = objSettAcc(11)
                            Else
                                CMD.Parameters(1).Value = TbW.Rows(i)("BWAccID").ToString
                            End If
                            CMD.Parameters(5).Value = 0
                            CMD.Parameters(6).Value = Math.Round(Val(TbW.Rows(i)("NetCost")), 4)
                            NoRepit = CMD.ExecuteNonQuery
                        Next
                    Else
                        ' When Net and CostVTotal agree at 2 places, AccIDFr and setting 24 get no
                        ' lines. AccIDTo's debit of Net is balanced directly by the TbW NetCost
                        ' credits, which inherit the Note details of that debit.
                        For i = 0 To TbW.Rows.Count - 1
                            If TbW.Rows(i)("BWAccID").ToString = "0" Then
                                CMD.Parameters(1).Value = objSettAcc(11)
                            Else
                                CMD.Parameters(1).Value = TbW.Rows(i)("BWAccID").ToString
                            End If
                            CMD.Parameters(5).Value = 0
                            CMD.Parameters(6).Value = Math.Round(Val(TbW.Rows(i)("NetCost")), 2)
                            NoRepit = CMD.ExecuteNonQuery
                        Next
                    End If
                End If
            ElseIf Frm = 6 Then
                ' When setting 24 is not "0", each TbW line is debited by its Net rounded to 2
                ' places. A TbW sum that differs from Net in the third decimal leaves the pair off
                ' by that amount.
                If objSettAcc(24) <> "0" Then
                    For i = 0 To TbW.Rows.Count - 1
                        CMD.Parameters(0).Value = MoveID
                        If TbW.Rows(i)("BWAccID").ToString = "0" Then
                            CMD.Parameters(1).Value = objSettAcc(11)
                        Else
                            CMD.Parameters(1).Value = TbW.Rows(i)("BWAccID").ToString
                        End If
                        CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                        CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                        If SerialInvoNo = True Then
                            CMD.Parameters(4).Value = Tb.Rows(0)(NameBranchTo).ToString & " // " & Tb.Rows(0)("Note").ToString
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(0)("Note").ToString
                        End If
                        CMD.Parameters(5).Value = Math.Round(Val(TbW.Rows(i)("Net")), 2)
                        CMD.Parameters(6).Value = 0
                        CMD.Parameters(7).Value = Val(Frm)
                        CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                        CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                        NoRepit = CMD.ExecuteNonQuery
                    Next
                Else
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = AccIDFr
                    CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                    If SerialInvoNo = True Then
                        CMD.Parameters(4).Value = Tb.Rows(0)(NameBranchTo).ToString & " // " & Tb.Rows(0)("Note").ToString
                    Else
                        CMD.Parameters(4).Value = Tb.Rows(0)("Note").ToString
                    End If
                    CMD.Parameters(5).Value = Val(Net)
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                End If

                ' This credit inherits the details and dates of whichever debit ran last, either
                ' the final TbW line or the AccIDFr line.
                CMD.Parameters(1).Value = AccIDTo
                CMD.Parameters(5).Value = 0
                CMD.Parameters(6).Value = Val(Net)
                NoRepit = CMD.ExecuteNonQuery
            ElseIf Frm = 7 Then
                If Val(Net) >= 0 Then
                    Dim i As Integer
                    For i = 0 To TbW.Rows.Count - 1
                        CMD.Parameters(0).Value = MoveID
                        If TbW.Rows(i)("BWAccID").ToString = "0" Then
                            CMD.Parameters(1).Value = objSettAcc(11)
                        Else
                            CMD.Parameters(1).Value = TbW.Rows(i)("BWAccID").ToString
                        End If
                        CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                        CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                        If SerialInvoNo = True Then
                            CMD.Parameters(4).Value = Tb.Rows(0)(NameBranchTo).ToString & " // " & Tb.Rows(0)("Note").ToString
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(0)("Note").ToString
                        End If
                        ' A negative line Net is turned into a credit of its absolute value, so
                        ' parameters 5 and 6 never receive a negative number from TbW.
                        If Val(TbW.Rows(i)("Net")) >= 0 Then
                            CMD.Parameters(5).Value = Val(TbW.Rows(i)("Net"))
                            CMD.Parameters(6).Value = 0
                        ElseIf Val(TbW.Rows(i)("Net")) < 0 Then
                            CMD.Parameters(5).Value = 0
                            CMD.Parameters(6).Value = -1 * Val(TbW.Rows(i)("Net"))
                        End If
                        CMD.Parameters(7).Value = Val(Frm)
                        CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                        CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                        NoRepit = CMD.ExecuteNonQuery
                    Next
                    CMD.Parameters(1).Value = AccIDTo
                    CMD.Parameters(5).Value = 0
                    CMD.Parameters(6).Value = Val(Net)
                    NoRepit = CMD.ExecuteNonQuery
                Else
                    ' For a negative Net, AccIDTo is debited by -Net, and the TbW lines then
                    ' inherit the plain Note details set here.
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = AccIDTo
                    CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(4).Value = Tb.Rows(0)("Note").ToString
                    CMD.Parameters(5).Value = (-1) * Val(Net)
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                    For i = 0 To TbW.Rows.Count - 1
                        If TbW.Rows(i)("BWAccID").ToString = "0" Then
                            CMD.Parameters(1).Value = objSettAcc(11)
                        Else
                            CMD.Parameters(1).Value = TbW.Rows(i)("BWAccID").ToString
                        End If
                        If Val(TbW.Rows(i)("Net")) >= 0 Then
                            CMD.Parameters(5).Value = Val(TbW.Rows(i)("Net"))
                            CMD.Parameters(6).Value = 0
                        ElseIf Val(TbW.Rows(i)("Net")) < 0 Then
                            CMD.Parameters(5).Value = 0
                            CMD.Parameters(6).Value = -1 * Val(TbW.Rows(i)("Net"))
                        End If
                        NoRepit = CMD.ExecuteNonQuery
                    Next
                End If
            ElseIf Frm = 9 Then
                ' The branch name is written into the caller's own DataRow, so the combined
                ' "CustomerName | CustomersBranch" text stays visible after the call.
                If Tb.Rows(0)("CustomersBranch").ToString <> "" Then
                    Tb.Rows(0)("CustomerName") = Tb.Rows(0)("CustomerName").ToString & " | " & Tb.Rows(0)("CustomersBranch").ToString
                End If
                ' Both tests convert text to numbers. PayType 0 with UpdatePrice 3 splits the
                ' receipt into cash, change, card, remaining, points and booking debits. Any other
                ' combination debits AccIDTo by the whole Net in the Else branch.
                If Tb.Rows(0)("PayType").ToString = 0 And Tb.Rows(0)("UpdatePrice").ToString = 3 Then
                    ' The cash debit includes RoundAmount. For example, AmountCash 50 with
                    ' RoundAmount -0.25 gives 49.75. A negative total becomes a credit of its
                    ' absolute value, and a zero total writes nothing.
                    If Val(Tb.Rows(0)("AmountCash").ToString) + Val(Tb.Rows(0)("RoundAmount").ToString) <> 0 Then
                        CMD.Parameters(0).Value = MoveID
                        CMD.Parameters(1).Value = Tb.Rows(0)("MAccID").ToString
                        CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                        CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                        If SerialInvoNo = True Then
                            If Tb.Rows(0)("ProvInvNo").ToString = "" Then
                                CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                            Else
                                CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString & " # " & GetMsg("SalesmanInvoiceNo") & Tb.Rows(0)("ProvInvNo").ToString
                            End If
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                        End If
                        ' The sign is tested again, so the cash account receives a credit when
                        ' AmountCash plus RoundAmount is negative. For example, -20 plus 0 gives a
                        ' credit of 20.
                        If Val(Tb.Rows(0)("AmountCash").ToString) + Val(Tb.Rows(0)("RoundAmount").ToString) < 0 Then
                            CMD.Parameters(5).Value = 0
                            CMD.Parameters(6).Value = -1 * (Val(Tb.Rows(0)("AmountCash").ToString) + Val(Tb.Rows(0)("RoundAmount").ToString))
                        Else
                            CMD.Parameters(5).Value = Val(Tb.Rows(0)("AmountCash").ToString) + Val(Tb.Rows(0)("RoundAmount").ToString)
                            CMD.Parameters(6).Value = 0
                        End If
                        CMD.Parameters(7).Value = Val(Frm)
                        CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                        CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                        NoRepit = CMD.ExecuteNonQuery
                    End If
                    ' ChangeAmount is posted as a debit, with the ReplacementInvoiceNo message and
                    ' RetunChangeID appended to the details.
                    If Tb.Rows(0)("ChangeAmount").ToString <> 0 Then
                        CMD.Parameters(0).Value = MoveID
                        ' The account is resolved through GetEnter8 from MainData, using Tb1's
                        ' AccChangeID as the MDCode key with MFrmValue 0 and the current branch.
                        ' Tb1 must therefore hold a row before the call.
                        CMD.Parameters(1).Value = GetEnter8("MainData", "MAccID", "MDCode", Tb1.Rows(0)("AccChangeID"), "MFrmValue", 0, "MBranchID", BranchID)
                        CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                        CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                        CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString & " // " & GetMsg("ReplacementInvoiceNo") & Tb.Rows(0)("RetunChangeID").ToString
                        CMD.Parameters(5).Value = Val(Tb.Rows(0)("ChangeAmount").ToString)
                        CMD.Parameters(6).Value = 0
                        CMD.Parameters(7).Value = Val(Frm)
                        CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                        CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                        NoRepit = CMD.ExecuteNonQuery
                    End If
                    ' Card payments: when setting 21 (ComiscardOption) is not "0", the bank debit
                    ' is reduced by the card commission and its tax, which are then debited
                    ' separately. For example, AmountVBank 100, ComissCard 2 and ComissTax 0.3
                    ' give debits of 97.7, 2 and 0.3, totalling 100.
                    If Tb.Rows(0)("AmountVBank").ToString <> 0 Then
                        Dim ComiscardOption As String = objSettAcc(21)
                        CMD.Parameters(0).Value = MoveID
                        CMD.Parameters(1).Value = GetEnter8("MainData", "MAccID", "MDCode", Tb1.Rows(0)("AccCheckID"), "MFrmValue", 0, "MBranchID", BranchID)
                        CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                        CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                        If SerialInvoNo = True Then
                            If Tb.Rows(0)("ProvInvNo").ToString = "" Then
                                CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                            Else
                                CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString & " # " & GetMsg("SalesmanInvoiceNo") & Tb.Rows(0)("ProvInvNo").ToString
                            End If
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                        End If
                        ' ComissTax is rounded to 2 places both here and where it is posted, so
                        ' the three card debits add back to AmountVBank.
                        If ComiscardOption <> "0" Then
                            CMD.Parameters(5).Value = Val(Tb.Rows(0)("AmountVBank").ToString) - Val(Tb.Rows(0)("ComissCard").ToString) - Math.Round(Val(Tb.Rows(0)("ComissTax").ToString), 2)
                        Else
                            CMD.Parameters(5).Value = Val(Tb.Rows(0)("AmountVBank").ToString)
                        End If
                        CMD.Parameters(6).Value = 0
                        CMD.Parameters(7).Value = Val(Frm)
                        CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                        CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                        NoRepit = CMD.ExecuteNonQuery
                        ' The commission and tax legs keep the credit value 0 set above and change
                        ' only the account, details and debit. Each leg is skipped when its amount
                        ' is zero.
                        If ComiscardOption <> "0" Then
                            If Val(Tb.Rows(0)("ComissCard").ToString) <> 0 Then
                                CMD.Parameters(1).Value = ComiscardOption
                                If SerialInvoNo = True Then
                                    If Tb.Rows(0)("ProvInvNo").ToString = "" Then
                                        CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                                    Else
                                        CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString & " # " & GetMsg("SalesmanInvoiceNo") & Tb.Rows(0)("ProvInvNo").ToString
                                    End If
                                Else
                                    CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                                End If
                                CMD.Parameters(5).Value = Val(Tb.Rows(0)("ComissCard").ToString)
                                NoRepit = CMD.ExecuteNonQuery
                            End If
                            If Math.Round(Val(Tb.Rows(0)("ComissTax").ToString), 2) <> 0 Then
                                CMD.Parameters(1).Value = objSettAcc(33)
                                If SerialInvoNo = True Then
                                    If Tb.Rows(0)("ProvInvNo").ToString = "" Then
                                        CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                                    Else
                                        CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString & " # " & GetMsg("SalesmanInvoiceNo") & Tb.Rows(0)("ProvInvNo").ToString
                                    End If
                                Else
                                    CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                                End If
                                CMD.Parameters(5).Value = Math.Round(Val(Tb.Rows(0)("ComissTax").ToString), 2)
                                NoRepit = CMD.ExecuteNonQuery
                            End If
                        End If
                    End If
                    ' RemainInv is debited to setting 19, as a separate debit next to the cash and
                    ' card legs.
                    If Tb.Rows(0)("RemainInv").ToString <> 0 Then
                        CMD.Parameters(0).Value = MoveID
                        CMD.Parameters(1).Value = objSettAcc(19)
                        CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                        CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                        If SerialInvoNo = True Then
                            If Tb.Rows(0)("ProvInvNo").ToString = "" Then
                                CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                            Else
                                CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString & " # " & GetMsg("SalesmanInvoiceNo") & Tb.Rows(0)("ProvInvNo").ToString
                            End If
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                        End If
                        CMD.Parameters(5).Value = Val(Tb.Rows(0)("RemainInv").ToString)
                        CMD.Parameters(6).Value = 0
                        CMD.Parameters(7).Value = Val(Frm)
                        CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                        CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                        NoRepit = CMD.ExecuteNonQuery
                    End If
                    ' PointAmount is debited to setting 39. Its details never carry the provider
                    ' invoice suffix, unlike the neighbouring legs.
                    If Tb.Rows(0)("PointAmount").ToString <> 0 Then
                        CMD.Parameters(0).Value = MoveID
                        CMD.Parameters(1).Value = objSettAcc(39)
                        CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                        CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                        CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                        CMD.Parameters(5).Value = Val(Tb.Rows(0)("PointAmount").ToString)
                        CMD.Parameters(6).Value = 0
                        CMD.Parameters(7).Value = Val(Frm)
                        CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                        CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                        NoRepit = CMD.ExecuteNonQuery
                    End If
                Else
                    ' When the receipt is not split, AccIDTo carries the whole Net as a single
                    ' debit.
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = AccIDTo
                    CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                    If SerialInvoNo = True Then
                        If Tb.Rows(0)("ProvInvNo").ToString = "" Then
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString & " # " & GetMsg("SalesmanInvoiceNo") & Tb.Rows(0)("ProvInvNo").ToString
                        End If
                    Else
                        CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                    End If
                    CMD.Parameters(5).Value = Val(Net)
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                End If
                ' A negative RoundAmount is also debited to setting 17 by its absolute value,
                ' rounded to 3 places. With AmountCash 50 and RoundAmount -0.25, the cash debit of
                ' 49.75 plus this 0.25 restores 50.
                If Val(Tb.Rows(0)("RoundAmount").ToString) < 0 Then
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = objSettAcc(17)
                    CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                    If SerialInvoNo = True Then
                        If Tb.Rows(0)("ProvInvNo").ToString = "" Then
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString & " # " & GetMsg("SalesmanInvoiceNo") & Tb.Rows(0)("ProvInvNo").ToString
                        End If
                    Else
                        CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                    End If
                    CMD.Parameters(5).Value = Math.Round(-1 * Val(Tb.Rows(0)("RoundAmount").ToString), 3)
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                End If
                ' The test reads BookingAmount from Tb, but the posted amount at the assignment
                ' below comes from Tb1's BookingAmount.
                If Val(Tb.Rows(0)("BookingAmount").ToString) > 0 Then
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = objSettAcc(8)
                    CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                    If SerialInvoNo = True Then
                        If Tb.Rows(0)("ProvInvNo").ToString = "" Then
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString & " # " & GetMsg("SalesmanInvoiceNo") & Tb.Rows(0)("ProvInvNo").ToString
                        End If
                    Else
                        CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                    End If
                    CMD.Parameters(5).Value = Val(Tb1.Rows(0)("BookingAmount"))
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                End If
                ' Each TableItemsAcc row is credited by its Net, with the document and date fields
                ' inherited from the last leg written. The last row also absorbs the gap between
                ' the revenue part of Net and the rounded row totals.
                For i = 0 To TableItemsAcc.Rows.Count - 1
                    CMD.Parameters(1).Value = TableItemsAcc.Rows(i).Item("AccID").ToString
                    CMD.Parameters(5).Value = 0
                    If i = TableItemsAcc.Rows.Count - 1 Then
                        ' NetDIffAcc = Net - Tb1 TaxAmount - sum of TableItemsAcc Net. For
                        ' example, Net 230, tax 30 and rows 120.004 and 79.99 give a difference of
                        ' 0.006. The last row is then posted as 80.00, so the item credits total
                        ' 200 and the tax credit makes 230.
                        Dim NetDIffAcc As String = Val(Net) - Val(Tb1.Rows(0)("TaxAmount")) - Val(TableItemsAcc.Compute("Sum(Net)", String.Empty).ToString)
                        CMD.Parameters(6).Value = Math.Round(Val(TableItemsAcc.Rows(i).Item("Net")) + Val(NetDIffAcc), 2)
                    Else
                        CMD.Parameters(6).Value = Math.Round(Val(TableItemsAcc.Rows(i).Item("Net").ToString), 2)
                    End If
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                Next
                ' Tax is credited to setting 32 only when Tb1 TaxAmount is positive and the
                ' setting is not "0". Otherwise no tax leg is written, although the tax is still
                ' subtracted in NetDIffAcc above.
                If Val(Tb1.Rows(0)("TaxAmount")) > 0 Then
                    If objSettAcc(32) <> "0" Then
                        CMD.Parameters(1).Value = objSettAcc(32)
                        CMD.Parameters(5).Value = 0
                        CMD.Parameters(6).Value = Val(Tb1.Rows(0)("TaxAmount"))
                        CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                        NoRepit = CMD.ExecuteNonQuery
                    End If
                End If
                ' A positive RoundAmount, already included in the cash debit, is credited to
                ' setting 35 or, when that is "0", to setting 18. For example, AmountCash 50 and
                ' RoundAmount 0.25 give a cash debit of 50.25 and a credit of 0.25 here.
                If Val(Tb.Rows(0)("RoundAmount").ToString) > 0 Then
                    If objSettAcc(35) = "0" Then
                        CMD.Parameters(1).Value = objSettAcc(18)
                    Else
                        CMD.Parameters(1).Value = objSettAcc(35)
                    End If
                    CMD.Parameters(5).Value = 0
                    CMD.Parameters(6).Value = Math.Round(Val(Tb.Rows(0)("RoundAmount").ToString), 3)
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                End If
                ' Cost legs: setting 24 is debited by CostVTotal less NetB, setting 37 by NetB,
                ' and the TbW lines are credited by NetCost. For example, CostVTotal 300 and NetB
                ' 20 give debits of 280 and 20 against credits totalling 300.
                If objSettAcc(24) <> "0" Then
                    AccIDFr = objSettAcc(24)
                    AccIDTo = objSettAcc(11)
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = AccIDFr
                    CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                    If SerialInvoNo = True Then
                        If Tb.Rows(0)("ProvInvNo").ToString = "" Then
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString & " # " & GetMsg("SalesmanInvoiceNo") & Tb.Rows(0)("ProvInvNo").ToString
                        End If
                    Else
                        CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                    End If
                    ' The subtraction is rounded to 4 places. With NetB at "0" this is simply
                    ' CostVTotal.
                    CMD.Parameters(5).Value = Math.Round(Val(CostVTotal) - Val(NetB), 4)
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery ' Here Left Branch Acc
                    ' For Frm 9, NetB can only be non-zero when setting 37 was not "0" at the
                    ' pre-query, so the inner test passes whenever this one does.
                    If Val(NetB) <> 0 Then
                        If objSettAcc(37) <> "0" Then
                            CMD.Parameters(1).Value = objSettAcc(37)
                            CMD.Parameters(5).Value = Math.Round(Val(NetB), 4)
                            CMD.Parameters(6).Value = 0
                            CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                            NoRepit = CMD.ExecuteNonQuery
                        End If
                    End If
                    Dim j As Integer
                    ' The loop uses j, and each credit keeps the details and date of the preceding
                    ' cost debit.
                    For j = 0 To TbW.Rows.Count - 1
                        If TbW.Rows(j)("BWAccID").ToString = "0" Then
                            CMD.Parameters(1).Value = objSettAcc(11)
                        Else
                            CMD.Parameters(1).Value = TbW.Rows(j)("BWAccID").ToString
                        End If
                        CMD.Parameters(5).Value = 0
                        CMD.Parameters(6).Value = Math.Round(Val(TbW.Rows(j)("NetCost")), 4)
                        CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                        CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                        NoRepit = CMD.ExecuteNonQuery
                    Next
                End If
            ElseIf Frm = 10 Then
                If Tb.Rows(0)("CustomersBranch").ToString <> "" Then
                    Tb.Rows(0)("CustomerName") = Tb.Rows(0)("CustomerName").ToString & " | " & Tb.Rows(0)("CustomersBranch").ToString
                End If
                ' Each TableItemsAcc row is debited by its Net rounded to 2 places. The last row
                ' absorbs Net - TaxAmount - sum of row Net, as in Frm 9.
                For j = 0 To TableItemsAcc.Rows.Count - 1
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = TableItemsAcc.Rows(j).Item("AccID").ToString
                    CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                    If SerialInvoNo = True Then
                        If Tb.Rows(0)("ProvInvNo").ToString = "" Then
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString & " # " & GetMsg("SalesmanInvoiceNo") & Tb.Rows(0)("ProvInvNo").ToString
                        End If
                    Else
                        CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                    End If
                    If j = TableItemsAcc.Rows.Count - 1 Then
                        Dim NetDIffAcc As String = Val(Net) - Val(Tb1.Rows(0)("TaxAmount")) - Val(TableItemsAcc.Compute("Sum(Net)", String.Empty).ToString)

                        CMD.Parameters(5).Value = Math.Round(Val(TableItemsAcc.Rows(j).Item("Net")) + Val(NetDIffAcc), 2)
                    Else
                        CMD.Parameters(5).Value = Math.Round(Val(TableItemsAcc.Rows(j).Item("Net").ToString), 2)
                    End If
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                Next
                ' The tax debit on setting 32 inherits the details of the last item line. It is
                ' written only for a positive Tb1 TaxAmount.
                If Val(Tb1.Rows(0)("TaxAmount")) > 0 Then
                    If objSettAcc(32) <> "0" Then
                        CMD.Parameters(1).Value = objSettAcc(32)
                        CMD.Parameters(5).Value = Val(Tb1.Rows(0)("TaxAmount"))
                        CMD.Parameters(6).Value = 0
                        CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                        NoRepit = CMD.ExecuteNonQuery
                    End If
                End If
                ' AccIDTo balances the item and tax debits. Balance holds when TableItemsAcc Net
                ' plus the absorbed difference plus tax equals Net.
                CMD.Parameters(1).Value = AccIDTo
                CMD.Parameters(5).Value = 0
                CMD.Parameters(6).Value = Val(Net)
                CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                NoRepit = CMD.ExecuteNonQuery
                ' TbW lines are debited by NetCost, and AccIDFr, now setting 24, is credited by
                ' CostVTotal less NetB. Because the pre-query negated the sum, a stored cost of
                ' 250 is credited here as -250.
                If objSettAcc(24) <> "0" Then
                    AccIDFr = objSettAcc(24)
                    AccIDTo = objSettAcc(11)
                    Dim i As Integer
                    For i = 0 To TbW.Rows.Count - 1
                        CMD.Parameters(0).Value = MoveID
                        If TbW.Rows(i)("BWAccID").ToString = "0" Then
                            CMD.Parameters(1).Value = objSettAcc(11)
                        Else
                            CMD.Parameters(1).Value = TbW.Rows(i)("BWAccID").ToString
                        End If
                        CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                        CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                        If SerialInvoNo = True Then
                            If Tb.Rows(0)("ProvInvNo").ToString = "" Then
                                CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                            Else
                                CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString & " # " & GetMsg("SalesmanInvoiceNo") & Tb.Rows(0)("ProvInvNo").ToString
                            End If
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                        End If
                        CMD.Parameters(5).Value = Math.Round(Val(TbW.Rows(i)("NetCost")), 4)
                        CMD.Parameters(6).Value = 0
                        CMD.Parameters(7).Value = Val(Frm)
                        CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                        CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                        NoRepit = CMD.ExecuteNonQuery
                    Next
                    CMD.Parameters(1).Value = AccIDFr
                    CMD.Parameters(5).Value = 0
                    ' NetB is subtracted here and posted separately to setting 37 just below, so
                    ' the two credits together equal CostVTotal.
                    CMD.Parameters(6).Value = Math.Round(Val(CostVTotal) - Val(NetB), 4)
                    NoRepit = CMD.ExecuteNonQuery ' Here Left Branch Acc
                    If Val(NetB) <> 0 Then
                        If objSettAcc(37) <> "0" Then
                            CMD.Parameters(1).Value = objSettAcc(37)
                            CMD.Parameters(5).Value = 0
                            CMD.Parameters(6).Value = Math.Round(Val(NetB), 4)
                            NoRepit = CMD.ExecuteNonQuery
                        End If
                    End If
                End If
            ElseIf Frm = 12 Then
                For i = 0 To TableItemsAcc.Rows.Count - 1
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = TableItemsAcc.Rows(i).Item("AccID").ToString
                    CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                    If SerialInvoNo = True Then
                        If Tb.Rows(0)("ProvInvNo").ToString = "" Then
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString & " # " & GetMsg("ProviderInvoiceNo") & Tb.Rows(0)("ProvInvNo").ToString
                        End If
                    Else
                        CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                    End If
                    If i = TableItemsAcc.Rows.Count - 1 Then
                        Dim NetDIffAcc As String = Val(Net) - Val(Tb1.Rows(0)("TaxAmount")) - Val(TableItemsAcc.Compute("Sum(Net)", String.Empty).ToString)
                        CMD.Parameters(5).Value = Math.Round(Val(TableItemsAcc.Rows(i).Item("Net")) + Val(NetDIffAcc), 2)
                    Else
                        CMD.Parameters(5).Value = Math.Round(Val(TableItemsAcc.Rows(i).Item("Net").ToString), 2)
                    End If
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString

                    NoRepit = CMD.ExecuteNonQuery
                Next
                ' Tax for Frm 12 is debited to setting 33, while Frm 9 and 10 use setting 32.
                If Val(Tb1.Rows(0)("TaxAmount")) > 0 Then
                    If objSettAcc(33) <> "0" Then
                        CMD.Parameters(1).Value = objSettAcc(33)
                        CMD.Parameters(5).Value = Val(Tb1.Rows(0)("TaxAmount"))
                        CMD.Parameters(6).Value = 0
                        NoRepit = CMD.ExecuteNonQuery
                    End If
                End If
                ' The AccIDTo credit is reduced by the tax when PCType is 1, TaxAmount is positive
                ' and settings 36 and 33 are both not "0". The tax then goes to setting 36. For
                ' example, Net 115 with tax 15 gives credits of 100 and 15.
                CMD.Parameters(1).Value = AccIDTo
                CMD.Parameters(5).Value = 0
                ' VB's And evaluates every operand, so all four values are read each time. The
                ' same four-part test is repeated two statements below and must stay identical, or
                ' the split credit would lose its matching tax credit.
                If Val(Tb1.Rows(0)("PCType")) = 1 And Val(Tb1.Rows(0)("TaxAmount")) > 0 And objSettAcc(36) <> "0" And objSettAcc(33) <> "0" Then
                    CMD.Parameters(6).Value = Val(Net) - Val(Tb1.Rows(0)("TaxAmount"))
                Else
                    CMD.Parameters(6).Value = Val(Net)
                End If
                NoRepit = CMD.ExecuteNonQuery
                If Val(Tb1.Rows(0)("PCType")) = 1 And Val(Tb1.Rows(0)("TaxAmount")) > 0 And objSettAcc(36) <> "0" And objSettAcc(33) <> "0" Then
                    CMD.Parameters(1).Value = objSettAcc(36)
                    CMD.Parameters(5).Value = 0
                    CMD.Parameters(6).Value = Val(Tb1.Rows(0)("TaxAmount"))
                    NoRepit = CMD.ExecuteNonQuery
                End If
                ' With setting 24 not "0", each TbW line is debited by its Net. The revenue side
                ' is then credited either in one sum to setting 20 or spread back across the item
                ' accounts, and NetB goes to setting 38.
                If objSettAcc(24) <> "0" Then
                    Dim j As Integer
                    For j = 0 To TbW.Rows.Count - 1
                        CMD.Parameters(0).Value = MoveID
                        If TbW.Rows(j)("BWAccID").ToString = "0" Then
                            CMD.Parameters(1).Value = objSettAcc(11)
                        Else
                            CMD.Parameters(1).Value = TbW.Rows(j)("BWAccID").ToString
                        End If
                        CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                        CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                        If SerialInvoNo = True Then
                            If Tb.Rows(0)("ProvInvNo").ToString = "" Then
                                CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                            Else
                                CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString & " # " & GetMsg("ProviderInvoiceNo") & Tb.Rows(0)("ProvInvNo").ToString
                            End If
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                        End If
                        ' The last TbW line absorbs Net - TaxAmount - sum of TbW Net, so the
                        ' debits reach exactly the revenue part of Net after each line is rounded
                        ' to 2 places.
                        If j = TbW.Rows.Count - 1 Then
                            Dim NetDIffAcc As String = Val(Net) - Val(Tb1.Rows(0)("TaxAmount")) - Val(TbW.Compute("Sum(Net)", String.Empty).ToString)
                            CMD.Parameters(5).Value = Math.Round(Val(TbW.Rows(j)("Net")) + Val(NetDIffAcc), 2)
                        Else
                            CMD.Parameters(5).Value = Math.Round(Val(TbW.Rows(j)("Net")), 2)
                        End If
                        CMD.Parameters(6).Value = 0
                        CMD.Parameters(7).Value = Val(Frm)
                        CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                        CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                        NoRepit = CMD.ExecuteNonQuery
                    Next
                    ' When setting 20 is not "0", one credit of Net - TaxAmount - NetB is posted
                    ' there. For example, Net 115, tax 15 and NetB 20 give 80, and the setting 38
                    ' credit below adds 20, matching TbW debits of 100.
                    If objSettAcc(20) <> "0" Then
                        CMD.Parameters(1).Value = objSettAcc(20)
                        CMD.Parameters(5).Value = 0
                        CMD.Parameters(6).Value = Math.Round(Val(Net) - Val(Tb1.Rows(0)("TaxAmount")) - Val(NetB), 2)
                        CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                        NoRepit = CMD.ExecuteNonQuery
                    Else
                        For i = 0 To TableItemsAcc.Rows.Count - 1
                            CMD.Parameters(1).Value = TableItemsAcc.Rows(i).Item("AccID").ToString
                            CMD.Parameters(5).Value = 0
                            If i = TableItemsAcc.Rows.Count - 1 Then
                                Dim NetDIffAcc As String = Val(Net) - Val(Tb1.Rows(0)("TaxAmount")) - Val(TableItemsAcc.Compute("Sum(Net)", String.Empty).ToString)
                                ' In the per-item fallback, NetB is taken from the last item line
                                ' together with the rounding difference, so the item credits add
                                ' up to Net - TaxAmount - NetB.
                                CMD.Parameters(6).Value = Math.Round((Val(TableItemsAcc.Rows(i).Item("Net")) - Val(NetB)) + Val(NetDIffAcc), 2)
                            Else
                                CMD.Parameters(6).Value = Math.Round(Val(TableItemsAcc.Rows(i).Item("Net").ToString), 2)
                            End If
                            CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                            NoRepit = CMD.ExecuteNonQuery
                        Next
                    End If
                    ' For Frm 12, NetB is only non-zero when setting 38 was not "0" at the
                    ' pre-query, so the inner test holds whenever this one does.
                    If Val(NetB) <> 0 Then
                        If objSettAcc(38) <> "0" Then
                            CMD.Parameters(1).Value = objSettAcc(38)
                            CMD.Parameters(5).Value = 0
                            CMD.Parameters(6).Value = Math.Round(Val(NetB), 2)
                            NoRepit = CMD.ExecuteNonQuery
                        End If
                    End If
                End If
            ElseIf Frm = 13 Then
                CMD.Parameters(0).Value = MoveID
                CMD.Parameters(1).Value = AccIDTo
                CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                If SerialInvoNo = True Then
                    If Tb.Rows(0)("ProvInvNo").ToString = "" Then
                        CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                    Else
                        CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString & " # " & GetMsg("ProviderInvoiceNo") & Tb.Rows(0)("ProvInvNo").ToString
                    End If
                Else
                    CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                End If

                CMD.Parameters(5).Value = Val(Net)
                CMD.Parameters(6).Value = 0
                CMD.Parameters(7).Value = Val(Frm)
                CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                NoRepit = CMD.ExecuteNonQuery

                ' These credits keep the MovementID, DocNo, details, dates and cost center of the
                ' AccIDTo debit. The last item row absorbs the rounding difference as in the other
                ' invoice forms.
                For i = 0 To TableItemsAcc.Rows.Count - 1
                    CMD.Parameters(1).Value = TableItemsAcc.Rows(i).Item("AccID").ToString
                    CMD.Parameters(5).Value = 0
                    If i = TableItemsAcc.Rows.Count - 1 Then
                        Dim NetDIffAcc As String = Val(Net) - Val(Tb1.Rows(0)("TaxAmount")) - Val(TableItemsAcc.Compute("Sum(Net)", String.Empty).ToString)
                        CMD.Parameters(6).Value = Math.Round(Val(TableItemsAcc.Rows(i).Item("Net")) + Val(NetDIffAcc), 2)
                    Else
                        CMD.Parameters(6).Value = Math.Round(Val(TableItemsAcc.Rows(i).Item("Net").ToString), 2)
                    End If

                    NoRepit = CMD.ExecuteNonQuery
                Next
                ' Tax is credited to setting 33, the same account Frm 12 debits.
                If Val(Tb1.Rows(0)("TaxAmount")) > 0 Then
                    If objSettAcc(33) <> "0" Then
                        CMD.Parameters(1).Value = objSettAcc(33)
                        CMD.Parameters(5).Value = 0
                        CMD.Parameters(6).Value = Val(Tb1.Rows(0)("TaxAmount"))
                        NoRepit = CMD.ExecuteNonQuery
                    End If
                End If
                ' Under setting 24, the revenue side is debited, either to setting 20 or back to
                ' each item account, together with NetB to setting 38. The TbW lines are then
                ' credited by their Net.
                If objSettAcc(24) <> "0" Then
                    If objSettAcc(20) <> "0" Then
                        CMD.Parameters(0).Value = MoveID
                        CMD.Parameters(1).Value = objSettAcc(20)
                        CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                        CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                        If SerialInvoNo = True Then
                            If Tb.Rows(0)("ProvInvNo").ToString = "" Then
                                CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                            Else
                                CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString & " # " & GetMsg("ProviderInvoiceNo") & Tb.Rows(0)("ProvInvNo").ToString
                            End If
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                        End If
                        ' The single setting 20 debit is Net - TaxAmount - NetB, rounded to 2
                        ' places, matching the credit Frm 12 posts for the same values.
                        CMD.Parameters(5).Value = Math.Round(Val(Net) - Val(Tb1.Rows(0)("TaxAmount")) - Val(NetB), 2)
                        CMD.Parameters(6).Value = 0
                        CMD.Parameters(7).Value = Val(Frm)
                        CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                        CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                        NoRepit = CMD.ExecuteNonQuery
                    Else
                        ' The per-item fallback resets every detail field because it can be the
                        ' first leg written under setting 24.
                        For i = 0 To TableItemsAcc.Rows.Count - 1
                            CMD.Parameters(0).Value = MoveID
                            CMD.Parameters(1).Value = TableItemsAcc.Rows(i).Item("AccID").ToString
                            CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                            CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                            If SerialInvoNo = True Then
                                If Tb.Rows(0)("ProvInvNo").ToString = "" Then
                                    CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                                Else
                                    CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString & " # " & GetMsg("ProviderInvoiceNo") & Tb.Rows(0)("ProvInvNo").ToString
                                End If
                            Else
                                CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                            End If
                            If i = TableItemsAcc.Rows.Count - 1 Then
                                Dim NetDIffAcc As String = Val(Net) - Val(Tb1.Rows(0)("TaxAmount")) - Val(TableItemsAcc.Compute("Sum(Net)", String.Empty).ToString)
                                CMD.Parameters(5).Value = Math.Round((Val(TableItemsAcc.Rows(i).Item("Net")) - Val(NetB)) + Val(NetDIffAcc), 2)
                            Else
                                CMD.Parameters(5).Value = Math.Round(Val(TableItemsAcc.Rows(i).Item("Net").ToString), 2)
                            End If
                            CMD.Parameters(6).Value = 0
                            CMD.Parameters(7).Value = Val(Frm)
                            CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                            CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                            NoRepit = CMD.ExecuteNonQuery
                        Next
                    End If
                    ' NetB is debited to setting 38 only when non-zero. This offsets the NetB
                    ' already removed from the setting 20 or item debits.
                    If Val(NetB) <> 0 Then
                        If objSettAcc(38) <> "0" Then
                            CMD.Parameters(1).Value = objSettAcc(38)
                            CMD.Parameters(5).Value = Math.Round(Val(NetB), 2)
                            CMD.Parameters(6).Value = 0
                            NoRepit = CMD.ExecuteNonQuery
                        End If
                    End If
                    ' The TbW credits keep the details of the previous leg. The last line absorbs
                    ' Net - TaxAmount - sum of TbW Net, so the credits match the revenue debits.
                    For i = 0 To TbW.Rows.Count - 1
                        If TbW.Rows(i)("BWAccID").ToString = "0" Then
                            CMD.Parameters(1).Value = objSettAcc(11)
                        Else
                            CMD.Parameters(1).Value = TbW.Rows(i)("BWAccID").ToString
                        End If
                        CMD.Parameters(5).Value = 0
                        If i = TbW.Rows.Count - 1 Then
                            Dim NetDIffAcc As String = Val(Net) - Val(Tb1.Rows(0)("TaxAmount")) - Val(TbW.Compute("Sum(Net)", String.Empty).ToString)
                            CMD.Parameters(6).Value = Math.Round(Val(TbW.Rows(i)("Net")) + Val(NetDIffAcc), 2)
                        Else
                            CMD.Parameters(6).Value = Math.Round(Val(TbW.Rows(i)("Net")), 2)
                        End If
                        NoRepit = CMD.ExecuteNonQuery
                    Next
                End If
            ElseIf Frm = 14 Then
                ' Unlike the invoice forms, DocNo, dates and cost center are read from each row i,
                ' so rows may carry different values.
                For i = 0 To Tb.Rows.Count - 1
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = Tb.Rows(i)("ToAccID").ToString
                    CMD.Parameters(2).Value = Tb.Rows(i)("VoucherCode").ToString
                    CMD.Parameters(3).Value = Tb.Rows(i)("DateGr").ToString

                    ' PostVouchersSummary is compared as the text "True". It chooses
                    ' VoucherDetails over the per-row VoucherDescriptions after the type and
                    ' account names.
                    If PostVouchersSummary = "True" Then
                        CMD.Parameters(4).Value = Tb.Rows(i)(NameManufacturingTypeFrom).ToString & " # " & Tb.Rows(i)(AccNameFromTo).ToString & " // " & Tb.Rows(i)("VoucherDetails").ToString
                    Else
                        CMD.Parameters(4).Value = Tb.Rows(i)(NameManufacturingTypeFrom).ToString & " # " & Tb.Rows(i)(AccNameFromTo).ToString & " // " & Tb.Rows(i)("VoucherDescriptions").ToString
                    End If

                    ' When setting 33 is not "0", the row's tax is split out of VoucherAmount. For
                    ' example, VoucherAmount 115 with TaxAmountExp 15 gives a 100 debit here and a
                    ' 15 debit to setting 33.
                    If objSettAcc(33) <> "0" Then
                        CMD.Parameters(5).Value = Math.Round(Val(Tb.Rows(i)("VoucherAmount").ToString) - Val(Tb.Rows(i)("TaxAmountExp").ToString), 2)
                    Else
                        CMD.Parameters(5).Value = Val(Tb.Rows(i)("VoucherAmount").ToString)
                    End If
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(i)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(i)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                    ' The tax debit keeps credit 0 from the row's main leg and changes only the
                    ' account and amount.
                    If Val(Tb.Rows(i)("TaxAmountExp").ToString) > 0 Then
                        If objSettAcc(33) <> "0" Then
                            CMD.Parameters(1).Value = objSettAcc(33)
                            CMD.Parameters(5).Value = Val(Tb.Rows(i)("TaxAmountExp").ToString)
                            NoRepit = CMD.ExecuteNonQuery
                        End If

                    End If
                Next

                ' One credit closes all the rows. For example, rows of 115 (tax 15) and 50 with
                ' VoucherTotal 165 give debits of 100, 15 and 50 against 165. Balance depends on
                ' VoucherTotal matching the rows' VoucherAmount sum.
                CMD.Parameters(0).Value = MoveID
                CMD.Parameters(1).Value = Tb.Rows(0)("FromAccID").ToString
                CMD.Parameters(2).Value = Tb.Rows(0)("VoucherCode").ToString
                CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                ' Several rows are summarised as the MultiAccounts message plus VoucherDetails. A
                ' single row names its type and account instead.
                If Tb.Rows.Count > 1 Then
                    CMD.Parameters(4).Value = GetMsg("MultiAccounts") & " // " & Tb.Rows(0)("VoucherDetails").ToString
                Else
                    CMD.Parameters(4).Value = Tb.Rows(0)(NameManufacturingTypeFrom).ToString & " # " & Tb.Rows(0)(AccNameToFrom).ToString & " // " & Tb.Rows(0)("VoucherDetails").ToString
                End If
                CMD.Parameters(5).Value = 0
                CMD.Parameters(6).Value = Val(Tb.Rows(0)("VoucherTotal").ToString)
                CMD.Parameters(7).Value = Val(Frm)
                CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                NoRepit = CMD.ExecuteNonQuery
            ElseIf Frm = 15 Then
                CMD.Parameters(0).Value = MoveID
                CMD.Parameters(1).Value = Tb.Rows(0)("FromAccID").ToString
                CMD.Parameters(2).Value = Tb.Rows(0)("VoucherCode").ToString
                CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                ' When SerialInvoNo is on, the debit details ignore the row count and name row 0's
                ' type and account, appending RefDocNo when it is present. Only with SerialInvoNo
                ' off does a multi-row voucher use the MultiAccounts text.
                If Tb.Rows.Count > 1 Then
                    If SerialInvoNo = True Then
                        If Tb.Rows(0)("RefDocNo").ToString = "" Then
                            CMD.Parameters(4).Value = Tb.Rows(0)(NameManufacturingTypeFrom).ToString & " # " & Tb.Rows(0)(AccNameToFrom).ToString & " // " & Tb.Rows(0)("VoucherDetails").ToString
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(0)(NameManufacturingTypeFrom).ToString & " # " & Tb.Rows(0)(AccNameToFrom).ToString & " // " & Tb.Rows(0)("VoucherDetails").ToString & " # " & GetMsg("SalesmanInvoiceNo") & Tb.Rows(0)("RefDocNo").ToString
                        End If
                    Else
                        CMD.Parameters(4).Value = GetMsg("MultiAccounts") & " // " & Tb.Rows(0)("VoucherDetails").ToString
                    End If
                Else
                    If SerialInvoNo = True Then
                        If Tb.Rows(0)("RefDocNo").ToString = "" Then
                            CMD.Parameters(4).Value = Tb.Rows(0)(NameManufacturingTypeFrom).ToString & " # " & Tb.Rows(0)(AccNameToFrom).ToString & " // " & Tb.Rows(0)("VoucherDetails").ToString
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(0)(NameManufacturingTypeFrom).ToString & " # " & Tb.Rows(0)(AccNameToFrom).ToString & " // " & Tb.Rows(0)("VoucherDetails").ToString & " # " & GetMsg("SalesmanInvoiceNo") & Tb.Rows(0)("RefDocNo").ToString
                        End If
                    Else
                        CMD.Parameters(4).Value = Tb.Rows(0)(NameManufacturingTypeFrom).ToString & " # " & Tb.Rows(0)(AccNameToFrom).ToString & " // " & Tb.Rows(0)("VoucherDetails").ToString
                    End If

                End If
                ' When setting 21 is not "0", the FromAccID debit is reduced by
                ' SumTotal("ComissCard") and SumTotal("ComissTax"), which are debited later. For
                ' example, VoucherTotal 200, commission 4 and tax 0.6 give debits of 195.4, 4 and
                ' 0.6.
                If objSettAcc(21) <> "0" Then
                    CMD.Parameters(5).Value = Math.Round(Val(Tb.Rows(0)("VoucherTotal").ToString) - Val(SumTotal("ComissCard")) - Val(SumTotal("ComissTax")), 2)
                Else
                    CMD.Parameters(5).Value = Math.Round(Val(Tb.Rows(0)("VoucherTotal").ToString), 2)
                End If
                CMD.Parameters(6).Value = 0
                CMD.Parameters(7).Value = Val(Frm)
                CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                NoRepit = CMD.ExecuteNonQuery
                ' Each row is credited by VoucherAmount, less its TaxAmountExp when setting 32 is
                ' not "0". That tax is then credited separately to setting 32.
                For i = 0 To Tb.Rows.Count - 1
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = Tb.Rows(i)("ToAccID").ToString
                    CMD.Parameters(2).Value = Tb.Rows(i)("VoucherCode").ToString
                    CMD.Parameters(3).Value = Tb.Rows(i)("DateGr").ToString
                    ' The RefDocNo test always reads row 0, so one reference decides the details
                    ' for every row. With a reference, VoucherDescriptions is used instead of
                    ' VoucherDetails.
                    If SerialInvoNo = True Then
                        If Tb.Rows(0)("RefDocNo").ToString = "" Then
                            CMD.Parameters(4).Value = Tb.Rows(i)(NameManufacturingTypeFrom).ToString & " # " & Tb.Rows(i)(AccNameFromTo).ToString & " // " & Tb.Rows(i)("VoucherDetails").ToString
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(i)(NameManufacturingTypeFrom).ToString & " # " & Tb.Rows(i)(AccNameFromTo).ToString & " // " & Tb.Rows(i)("VoucherDescriptions").ToString & " # " & GetMsg("SalesmanInvoiceNo") & Tb.Rows(0)("RefDocNo").ToString
                        End If
                    Else
                        If PostVouchersSummary = "True" Then
                            CMD.Parameters(4).Value = Tb.Rows(i)(NameManufacturingTypeFrom).ToString & " # " & Tb.Rows(i)(AccNameFromTo).ToString & " // " & Tb.Rows(i)("VoucherDetails").ToString
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(i)(NameManufacturingTypeFrom).ToString & " # " & Tb.Rows(i)(AccNameFromTo).ToString & " // " & Tb.Rows(i)("VoucherDescriptions").ToString
                        End If
                    End If

                    CMD.Parameters(5).Value = 0
                    If objSettAcc(32) <> "0" Then
                        CMD.Parameters(6).Value = Math.Round(Val(Tb.Rows(i)("VoucherAmount").ToString) - Val(Tb.Rows(i)("TaxAmountExp").ToString), 2)
                    Else
                        CMD.Parameters(6).Value = Val(Tb.Rows(i)("VoucherAmount").ToString)
                    End If
                    CMD.Parameters(7).Value = Val(Frm)
                    ' DateHi is taken from row 0 for every row here, while DateGr and the cost
                    ' center come from row i.
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(i)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                    If Val(Tb.Rows(i)("TaxAmountExp").ToString) > 0 Then
                        If objSettAcc(32) <> "0" Then
                            CMD.Parameters(1).Value = objSettAcc(32)
                            CMD.Parameters(6).Value = Val(Tb.Rows(i)("TaxAmountExp").ToString)
                            NoRepit = CMD.ExecuteNonQuery
                        End If
                    End If
                Next
                ' The commission tax is nested inside the commission test, so it is posted only
                ' when SumTotal("ComissCard") is positive. Both legs reuse credit 0 set just
                ' before.
                If objSettAcc(21) <> "0" Then
                    If Val(SumTotal("ComissCard")) > 0 Then
                        CMD.Parameters(1).Value = objSettAcc(21)
                        CMD.Parameters(5).Value = Math.Round(Val(SumTotal("ComissCard")), 2)
                        CMD.Parameters(6).Value = 0
                        NoRepit = CMD.ExecuteNonQuery
                        If Math.Round(Val(SumTotal("ComissTax")), 2) <> 0 Then
                            CMD.Parameters(1).Value = objSettAcc(33)
                            CMD.Parameters(5).Value = Math.Round(Val(SumTotal("ComissTax")), 2)
                            NoRepit = CMD.ExecuteNonQuery
                        End If
                    End If
                End If
            ElseIf Frm = 37 Then
                For i = 0 To Tb.Rows.Count - 1
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = Tb.Rows(i)("FromAccID").ToString
                    CMD.Parameters(2).Value = Tb.Rows(i)("VoucherCode").ToString
                    CMD.Parameters(3).Value = Tb.Rows(i)("DateGr").ToString
                    If Val(Tb.Rows(i)("StatsPay").ToString) = 2 Then
                        CMD.Parameters(4).Value = GetMsg("BankDepositCollected") & " # " & Tb.Rows(i)(AccNameToFrom).ToString & " // " & Tb.Rows(i)("VoucherDescriptions").ToString
                    Else
                        CMD.Parameters(4).Value = GetMsg("BankDepositInCollected") & " # " & Tb.Rows(i)(AccNameToFrom).ToString & " // " & Tb.Rows(i)("VoucherDescriptions").ToString
                    End If
                    CMD.Parameters(5).Value = Val(Tb.Rows(i)("VoucherAmount").ToString)
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(i)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(i)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                    ' The credit leg resets every field instead of inheriting them. The two legs
                    ' differ in which account name (AccNameFromTo or AccNameToFrom) goes into the
                    ' details.
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = Tb.Rows(i)("ToAccID").ToString
                    CMD.Parameters(2).Value = Tb.Rows(i)("VoucherCode").ToString
                    CMD.Parameters(3).Value = Tb.Rows(i)("DateGr").ToString
                    If Val(Tb.Rows(i)("StatsPay").ToString) = 2 Then
                        CMD.Parameters(4).Value = GetMsg("BankDepositCollected") & " # " & Tb.Rows(i)(AccNameFromTo).ToString & " // " & Tb.Rows(i)("VoucherDescriptions").ToString
                    Else
                        CMD.Parameters(4).Value = GetMsg("BankDepositInCollected") & " # " & Tb.Rows(i)(AccNameFromTo).ToString & " // " & Tb.Rows(i)("VoucherDescriptions").ToString
                    End If
                    CMD.Parameters(5).Value = 0
                    CMD.Parameters(6).Value = Val(Tb.Rows(i)("VoucherAmount").ToString)
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(i)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(i)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                    ' StatsPay 3 adds a reversing pair under the BankDepositDeclined message. For
                    ' example, an amount of 500 gives debit FromAccID 500, credit ToAccID 500,
                    ' debit ToAccID 500 and credit FromAccID 500, so both accounts end unchanged.
                    If Val(Tb.Rows(i)("StatsPay").ToString) = 3 Then
                        CMD.Parameters(0).Value = MoveID
                        CMD.Parameters(1).Value = Tb.Rows(i)("ToAccID").ToString
                        CMD.Parameters(2).Value = Tb.Rows(i)("VoucherCode").ToString
                        CMD.Parameters(3).Value = Tb.Rows(i)("DateGr").ToString
                        CMD.Parameters(4).Value = GetMsg("BankDepositDeclined") & " # " & Tb.Rows(i)(AccNameFromTo).ToString & " // " & Tb.Rows(i)("VoucherDescriptions").ToString
                        CMD.Parameters(5).Value = Val(Tb.Rows(i)("VoucherAmount").ToString)
                        CMD.Parameters(6).Value = 0
                        CMD.Parameters(7).Value = Val(Frm)
                        CMD.Parameters(8).Value = Tb.Rows(i)("DateGr").ToString
                        CMD.Parameters(9).Value = Tb.Rows(i)("CostCenterID").ToString
                        NoRepit = CMD.ExecuteNonQuery
                        CMD.Parameters(0).Value = MoveID
                        CMD.Parameters(1).Value = Tb.Rows(i)("FromAccID").ToString
                        CMD.Parameters(2).Value = Tb.Rows(i)("VoucherCode").ToString
                        CMD.Parameters(3).Value = Tb.Rows(i)("DateGr").ToString
                        CMD.Parameters(4).Value = GetMsg("BankDepositDeclined") & " # " & Tb.Rows(i)(AccNameToFrom).ToString & " // " & Tb.Rows(i)("VoucherDescriptions").ToString
                        CMD.Parameters(5).Value = 0
                        CMD.Parameters(6).Value = Val(Tb.Rows(i)("VoucherAmount").ToString)
                        CMD.Parameters(7).Value = Val(Frm)
                        CMD.Parameters(8).Value = Tb.Rows(i)("DateGr").ToString
                        CMD.Parameters(9).Value = Tb.Rows(i)("CostCenterID").ToString
                        NoRepit = CMD.ExecuteNonQuery
                    End If
                Next
            ElseIf Frm = 17 Then
                ' With TypeDoc 2, ToAccID is debited by VoucherAmount and FromAccID credited by
                ' VoucherTotal, less tax when setting 33 is not "0". That tax is credited to
                ' setting 33. For example, VoucherTotal 115 and tax 15 give credits of 100 and 15.
                If Tb.Rows(0)("TypeDoc").ToString = 2 Then
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = Tb.Rows(0)("ToAccID").ToString
                    CMD.Parameters(2).Value = Tb.Rows(0)("VoucherCode").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(4).Value = Tb.Rows(0)(AccNameFromTo).ToString & " // " & Tb.Rows(0)("VoucherDetails").ToString
                    CMD.Parameters(5).Value = Val(Tb.Rows(0)("VoucherAmount").ToString)
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = Tb.Rows(0)("FromAccID").ToString
                    CMD.Parameters(2).Value = Tb.Rows(0)("VoucherCode").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(4).Value = Tb.Rows(0)(AccNameToFrom).ToString & " // " & Tb.Rows(0)("VoucherDetails").ToString
                    CMD.Parameters(5).Value = 0
                    ' The tax split here uses setting 33, while the other TypeDoc path below uses
                    ' setting 32.
                    If objSettAcc(33) <> "0" Then
                        CMD.Parameters(6).Value = Math.Round(Val(Tb.Rows(0)("VoucherTotal").ToString) - Val(Tb.Rows(0)("TaxAmountExp").ToString), 2)
                    Else
                        CMD.Parameters(6).Value = Val(Tb.Rows(0)("VoucherTotal").ToString)
                    End If
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                    ' The tax leg keeps debit 0 from the FromAccID leg and replaces only the
                    ' account and the credit.
                    If Val(Tb.Rows(0)("TaxAmountExp").ToString) > 0 Then
                        If objSettAcc(33) <> "0" Then
                            CMD.Parameters(1).Value = objSettAcc(33)
                            CMD.Parameters(6).Value = Val(Tb.Rows(0)("TaxAmountExp").ToString)
                            NoRepit = CMD.ExecuteNonQuery
                        End If
                    End If
                Else
                    ' For any other TypeDoc, FromAccID is debited by VoucherTotal, less tax when
                    ' setting 32 is not "0". The tax is debited to setting 32, and ToAccID is
                    ' credited by VoucherAmount.
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = Tb.Rows(0)("FromAccID").ToString
                    CMD.Parameters(2).Value = Tb.Rows(0)("VoucherCode").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                    If SerialInvoNo = False Then
                        CMD.Parameters(4).Value = Tb.Rows(0)(AccNameToFrom).ToString & " // " & Tb.Rows(0)("VoucherDetails").ToString
                    Else
                        ' InvoiceNo "0" means no sales invoice is appended. Any other value adds
                        ' the SalesInvoiceNo message and the number.
                        If Tb.Rows(0)("InvoiceNo").ToString = "0" Then
                            CMD.Parameters(4).Value = Tb.Rows(0)(AccNameToFrom).ToString & " // " & Tb.Rows(0)("VoucherDetails").ToString
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(0)(AccNameToFrom).ToString & " // " & Tb.Rows(0)("VoucherDetails").ToString & " # " & GetMsg("SalesInvoiceNo") & Tb.Rows(0)("InvoiceNo").ToString
                        End If

                    End If
                    ' The tax amount subtracted here is posted on its own two statements later, so
                    ' the debits still sum to VoucherTotal.
                    If objSettAcc(32) <> "0" Then
                        CMD.Parameters(5).Value = Math.Round(Val(Tb.Rows(0)("VoucherTotal").ToString) - Val(Tb.Rows(0)("TaxAmountExp").ToString), 2)
                    Else
                        CMD.Parameters(5).Value = Val(Tb.Rows(0)("VoucherTotal").ToString)
                    End If
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                    If Val(Tb.Rows(0)("TaxAmountExp").ToString) > 0 Then
                        If objSettAcc(32) <> "0" Then
                            CMD.Parameters(1).Value = objSettAcc(32)
                            CMD.Parameters(5).Value = Val(Tb.Rows(0)("TaxAmountExp").ToString)
                            NoRepit = CMD.ExecuteNonQuery
                        End If
                    End If
                    ' The closing credit resets the entry, document and date fields because the
                    ' tax leg above may not have run.
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = Tb.Rows(0)("ToAccID").ToString
                    CMD.Parameters(2).Value = Tb.Rows(0)("VoucherCode").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                    If SerialInvoNo = False Then
                        CMD.Parameters(4).Value = Tb.Rows(0)(AccNameFromTo).ToString & " // " & Tb.Rows(0)("VoucherDetails").ToString
                    Else
                        If Tb.Rows(0)("InvoiceNo").ToString = "0" Then
                            CMD.Parameters(4).Value = Tb.Rows(0)(AccNameFromTo).ToString & " // " & Tb.Rows(0)("VoucherDetails").ToString
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(0)(AccNameFromTo).ToString & " // " & Tb.Rows(0)("VoucherDetails").ToString & " # " & GetMsg("SalesInvoiceNo") & Tb.Rows(0)("InvoiceNo").ToString
                        End If
                    End If
                    CMD.Parameters(5).Value = 0
                    CMD.Parameters(6).Value = Val(Tb.Rows(0)("VoucherAmount").ToString)
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString

                    NoRepit = CMD.ExecuteNonQuery
                End If
            ElseIf Frm = 18 Then
                For i = 0 To Tb.Rows.Count - 1
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = Tb.Rows(i)("AccIDExp").ToString
                    ' Every row uses row 0's InvoiceID as its document number, so all rows are
                    ' filed under one document.
                    CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                    CMD.Parameters(3).Value = Tb.Rows(i)("DateGr").ToString
                    If SerialInvoNo = False Then
                        CMD.Parameters(4).Value = Tb.Rows(i)(AccFund).ToString & " // " & Tb.Rows(i)("Notes").ToString
                    Else
                        CMD.Parameters(4).Value = Tb.Rows(i)(AccFund).ToString & " // " & Tb.Rows(i)("Notes").ToString & " # " & GetMsg("PurchaseInvoiceNo") & Tb.Rows(0)("InvoiceID").ToString
                    End If
                    CMD.Parameters(5).Value = Val(Tb.Rows(i)("Amount").ToString)
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    ' DateHi for Frm 18 and 19 comes from the row's own DateHi column, not from
                    ' DateGr as in the invoice forms.
                    CMD.Parameters(8).Value = Tb.Rows(i)("DateHi").ToString
                    CMD.Parameters(9).Value = Tb.Rows(i)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                    ' With setting 33 at "0", no tax leg is written and the credit below falls
                    ' back to Amount alone, so the pair still matches.
                    If Val(Tb.Rows(i)("TaxAmountExp").ToString) > 0 Then
                        If objSettAcc(33) <> "0" Then
                            CMD.Parameters(1).Value = objSettAcc(33)
                            CMD.Parameters(5).Value = Val(Tb.Rows(i)("TaxAmountExp").ToString)
                            NoRepit = CMD.ExecuteNonQuery
                        End If
                    End If
                    ' The credit leg resets the entry and document fields because the tax leg may
                    ' have changed only the account and amount.
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = Tb.Rows(i)("AccID").ToString
                    CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                    CMD.Parameters(3).Value = Tb.Rows(i)("DateGr").ToString
                    If SerialInvoNo = False Then
                        CMD.Parameters(4).Value = Tb.Rows(i)(AccExpName).ToString & " // " & Tb.Rows(i)("Notes").ToString
                    Else
                        CMD.Parameters(4).Value = Tb.Rows(i)(AccExpName).ToString & " // " & Tb.Rows(i)("Notes").ToString & " # " & GetMsg("PurchaseInvoiceNo") & Tb.Rows(0)("InvoiceID").ToString
                    End If
                    CMD.Parameters(5).Value = 0
                    ' The tax is added back to the credit to AccID, rounded to 2 places, so this
                    ' single credit covers both debits above it.
                    If objSettAcc(33) <> "0" Then
                        CMD.Parameters(6).Value = Math.Round(Val(Tb.Rows(i)("Amount").ToString) + Val(Tb.Rows(i)("TaxAmountExp").ToString), 2)
                    Else
                        CMD.Parameters(6).Value = Val(Tb.Rows(i)("Amount").ToString)
                    End If

                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(i)("DateHi").ToString
                    ' The credit's cost center comes from row 0, while the debit uses the row's
                    ' own CostCenterID.
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString

                    NoRepit = CMD.ExecuteNonQuery
                Next
            ElseIf Frm = 19 Then
                For i = 0 To Tb.Rows.Count - 1
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = Tb.Rows(i)("AccIDExp").ToString
                    CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                    CMD.Parameters(3).Value = Tb.Rows(i)("DateGr").ToString
                    If SerialInvoNo = False Then
                        CMD.Parameters(4).Value = Tb.Rows(i)(AccFund).ToString & " // " & Tb.Rows(i)("Notes").ToString
                    Else
                        CMD.Parameters(4).Value = Tb.Rows(i)(AccFund).ToString & " // " & Tb.Rows(i)("Notes").ToString & " # " & GetMsg("SalesInvoiceNo") & Tb.Rows(0)("InvoiceID").ToString
                    End If
                    CMD.Parameters(5).Value = Val(Tb.Rows(i)("Amount").ToString)
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(i)("DateHi").ToString
                    CMD.Parameters(9).Value = Tb.Rows(i)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                    If Val(Tb.Rows(i)("TaxAmountExp").ToString) > 0 Then
                        If objSettAcc(33) <> "0" Then
                            CMD.Parameters(1).Value = objSettAcc(33)
                            CMD.Parameters(5).Value = Val(Tb.Rows(i)("TaxAmountExp").ToString)
                            NoRepit = CMD.ExecuteNonQuery
                        End If
                    End If
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = Tb.Rows(i)("AccID").ToString
                    CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                    CMD.Parameters(3).Value = Tb.Rows(i)("DateGr").ToString
                    If SerialInvoNo = False Then
                        CMD.Parameters(4).Value = Tb.Rows(i)(AccExpName).ToString & " // " & Tb.Rows(i)("Notes").ToString
                    Else
                        CMD.Parameters(4).Value = Tb.Rows(i)(AccExpName).ToString & " // " & Tb.Rows(i)("Notes").ToString & " # " & GetMsg("SalesInvoiceNo") & Tb.Rows(0)("InvoiceID").ToString
                    End If
                    CMD.Parameters(5).Value = 0
                    If objSettAcc(33) <> "0" Then
                        CMD.Parameters(6).Value = Math.Round(Val(Tb.Rows(i)("Amount").ToString) + Val(Tb.Rows(i)("TaxAmountExp").ToString), 2)
                    Else
                        CMD.Parameters(6).Value = Val(Tb.Rows(i)("Amount").ToString)
                    End If
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(i)("DateHi").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString

                    NoRepit = CMD.ExecuteNonQuery
                Next
            ElseIf Frm = 21 Then
                Dim i As Integer
                For i = 0 To Tb.Rows.Count - 1
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = AccIDFr
                    CMD.Parameters(2).Value = Tb.Rows(i)("AssetNos").ToString
                    CMD.Parameters(3).Value = Tb.Rows(i)("ToDate").ToString
                    CMD.Parameters(4).Value = Tb.Rows(i)(AccName).ToString & " // " & Tb.Rows(i)("Notes").ToString
                    CMD.Parameters(5).Value = Val(Tb.Rows(i)("AccAmount").ToString)
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(i)("ToDateHi").ToString
                    CMD.Parameters(9).Value = Tb.Rows(i)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery

                    ' The credit inherits the row's DocNo, dates, details and cost center from the
                    ' debit just written.
                    CMD.Parameters(1).Value = AccIDTo
                    CMD.Parameters(5).Value = 0
                    CMD.Parameters(6).Value = Val(Tb.Rows(i)("AccAmount").ToString)
                    NoRepit = CMD.ExecuteNonQuery
                Next
            ElseIf Frm = 22 Then

                ' AmountCur is the credit-minus-debit balance, including opening values, of the
                ' account recorded as AccDeID for this AssetCode in FxiedAssets, limited to the
                ' branch and financial year. The query runs while the transaction is open, but
                ' through MaxAccount, not CMD.
                Dim AmountCur As String = Val(MaxAccount("Select Sum(StartCredit-StartDebit+BalanceCredit-BalanceDebit) as D from AccountBalance where AccID=" & "(Select AccDeID from FxiedAssets where AssetCode=" & Val(Tb.Rows(0)("AssetCode").ToString) & " and BranchID=" & BranchID & ")" & " and BranchID=" & BranchID & " and FinancialID=" & FinancialID & ""))
                ' AmountRemove adds the amount received (the AmountRemove column) to that balance.
                ' NetProfit is PurchasePrice minus the sum. For example, PurchasePrice 1000,
                ' AmountCur 600 and a received amount of 300 give 900 and NetProfit 100.
                Dim AmountRemove As String = Val(AmountCur) + Val(Tb.Rows(0)("AmountRemove").ToString)
                Dim NetProfit As String = Val(Tb.Rows(0)("PurchasePrice").ToString) - Val(AmountRemove)
                ' A non-positive balance writes no AccDeID line, but AmountCur still lowers
                ' NetProfit above.
                If Val(AmountCur) > 0 Then
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = Tb.Rows(0)("AccDeID").ToString
                    CMD.Parameters(2).Value = Tb.Rows(0)("AssetCode").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateRemove").ToString
                    CMD.Parameters(4).Value = Tb.Rows(0)(AccName).ToString & " // " & Tb.Rows(0)("NotesRemove").ToString
                    CMD.Parameters(5).Value = Val(AmountCur)
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateRemoveHi").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                End If
                ' The received amount is debited to AccCashID only when positive. It is the column
                ' value, not the local AmountRemove sum.
                If Val(Tb.Rows(0)("AmountRemove").ToString) > 0 Then
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = Tb.Rows(0)("AccCashID").ToString
                    CMD.Parameters(2).Value = Tb.Rows(0)("AssetCode").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateRemove").ToString
                    CMD.Parameters(4).Value = Tb.Rows(0)(AccName).ToString & " // " & Tb.Rows(0)("NotesRemove").ToString
                    CMD.Parameters(5).Value = Val(Tb.Rows(0)("AmountRemove").ToString)
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateRemoveHi").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                End If


                ' A positive NetProfit is debited to AccProfitID. With the figures above, the
                ' debits are 600 + 300 + 100 = 1000, matching the PurchasePrice credit.
                If Val(NetProfit) > 0 Then
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = Tb.Rows(0)("AccProfitID").ToString
                    CMD.Parameters(2).Value = Tb.Rows(0)("AssetCode").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateRemove").ToString
                    CMD.Parameters(4).Value = Tb.Rows(0)(AccName).ToString & " // " & Tb.Rows(0)("NotesRemove").ToString
                    CMD.Parameters(5).Value = Val(NetProfit)
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateRemoveHi").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                End If
                ' A negative NetProfit is credited. For example, a received amount of 500 gives
                ' AmountRemove 1100 and NetProfit -100, so debits of 600 and 500 balance credits
                ' of 100 and 1000.
                If Val(NetProfit) < 0 Then
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = Tb.Rows(0)("AccProfitID").ToString
                    CMD.Parameters(2).Value = Tb.Rows(0)("AssetCode").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateRemove").ToString
                    CMD.Parameters(4).Value = Tb.Rows(0)(AccName).ToString & " // " & Tb.Rows(0)("NotesRemove").ToString
                    CMD.Parameters(5).Value = 0
                    CMD.Parameters(6).Value = Math.Abs(Val(NetProfit))
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateRemoveHi").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                End If

                ' The asset account is always credited by the full PurchasePrice. This leg is
                ' unconditional, so an asset with every amount zero still gets a zero credit line.
                CMD.Parameters(0).Value = MoveID
                CMD.Parameters(1).Value = Tb.Rows(0)("AccID").ToString
                CMD.Parameters(2).Value = Tb.Rows(0)("AssetCode").ToString
                CMD.Parameters(3).Value = Tb.Rows(0)("DateRemove").ToString
                CMD.Parameters(4).Value = Tb.Rows(0)(AccName).ToString & " // " & Tb.Rows(0)("NotesRemove").ToString
                CMD.Parameters(5).Value = 0
                CMD.Parameters(6).Value = Val(Tb.Rows(0)("PurchasePrice").ToString)
                CMD.Parameters(7).Value = Val(Frm)
                CMD.Parameters(8).Value = Tb.Rows(0)("DateRemoveHi").ToString
                CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                NoRepit = CMD.ExecuteNonQuery
            ElseIf Frm = 23 Then
                If Val(Net) <> 0 Then
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = AccIDFr
                    CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(4).Value = Tb.Rows(0)("Note").ToString
                    CMD.Parameters(5).Value = Val(Net)
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                    Dim i As Integer
                    ' The TbW credits keep the Note details and document fields of the AccIDFr
                    ' debit.
                    For i = 0 To TbW.Rows.Count - 1
                        If TbW.Rows(i)("BWAccID").ToString = "0" Then
                            CMD.Parameters(1).Value = objSettAcc(11)
                        Else
                            CMD.Parameters(1).Value = TbW.Rows(i)("BWAccID").ToString
                        End If
                        CMD.Parameters(5).Value = 0
                        CMD.Parameters(6).Value = Val(TbW.Rows(i)("Net"))
                        NoRepit = CMD.ExecuteNonQuery
                    Next
                End If
                ' CostS sums the order's CostAmount for cost numbers with CostStats 0, and Costn
                ' for CostStats 1, each rounded to 2 places. Both queries run outside CMD while
                ' the transaction is open.
                Dim CostS As String = Math.Round(Val(MaxAccount("Select Sum(CostAmount) from ExpensesProduction where BranchID=" & BranchID & " and InvoiceCode=" & Val(Tb.Rows(0)("InvoiceCode").ToString) & " and CostNo in (select CostNo from  CostProduction where CostStats=0)")), 2)
                Dim Costn As String = Math.Round(Val(MaxAccount("Select Sum(CostAmount) from ExpensesProduction where BranchID=" & BranchID & " and InvoiceCode=" & Val(Tb.Rows(0)("InvoiceCode").ToString) & " and CostNo in (select CostNo from  CostProduction where CostStats=1)")), 2)
                ' AccIDFr is debited by CostS + Costn. The credits come either from settings 29
                ' and 30 or, row by row, from Tb2. For example, CostS 40 and Costn 10 give a debit
                ' of 50 and credits of 40 and 10.
                If Val(CostS) + Val(Costn) > 0 Then
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = AccIDFr
                    CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(4).Value = GetMsg("EstimatedCostsProductionOrder") & Tb.Rows(0)("InvoiceID").ToString
                    CMD.Parameters(5).Value = Val(CostS) + Val(Costn)
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                    ' With setting 29 at "0", each Tb2 row with CostStats 0 is credited to its own
                    ' AccID. These per-row amounts balance the debit only when Tb2 matches the
                    ' totals queried above.
                    If Val(CostS) <> 0 Then
                        If objSettAcc(29) <> "0" Then
                            CMD.Parameters(1).Value = objSettAcc(29)
                            CMD.Parameters(4).Value = GetMsg("EstimatedDirectCostsProductionOrder") & Tb.Rows(0)("InvoiceID").ToString
                            CMD.Parameters(5).Value = 0
                            CMD.Parameters(6).Value = Val(CostS)
                            NoRepit = CMD.ExecuteNonQuery
                        Else
                            Dim i As Integer
                            For i = 0 To Tb2.Rows.Count - 1
                                If Val(Tb2.Rows(i)("CostStats").ToString) = 0 Then
                                    ' A row is posted only when GetEnter4 returns "1" for the
                                    ' account's MainOrSub value in TreeAccount. The first other
                                    ' result stops the loop.
                                    If GetEnter4("TreeAccount", "MainOrSub", "AccID", Tb2.Rows(i)("AccID").ToString) = "1" Then
                                        CMD.Parameters(1).Value = Tb2.Rows(i)("AccID").ToString
                                        CMD.Parameters(4).Value = Tb2.Rows(i)("CostName").ToString & " | " & Tb2.Rows(i)("CostNotes").ToString & " ,  أمر أنتاج رقم " & Tb2.Rows(i)("InvoiceID").ToString
                                        CMD.Parameters(5).Value = 0
                                        CMD.Parameters(6).Value = Val(Tb2.Rows(i)("CostAmount").ToString)
                                        NoRepit = CMD.ExecuteNonQuery
                                    Else
                                        ' After this message, the remaining Tb2 rows of that group
                                        ' are left out, and the method still goes on to the Costn
                                        ' legs and the commit.
                                        MessageBox.Show(GetMsg("DirectCosts"), GetMsg("HeaderRepN"))
                                        Exit For
                                    End If

                                End If
                            Next
                        End If
                    End If
                    ' The indirect group repeats the same rules with setting 30, CostStats 1 and
                    ' the IndirectCosts message.
                    If Val(Costn) <> 0 Then
                        If objSettAcc(30) <> "0" Then
                            CMD.Parameters(1).Value = objSettAcc(30)
                            CMD.Parameters(4).Value = GetMsg("EstimatedNotDirectCostsProductionOrder") & Tb.Rows(0)("InvoiceID").ToString
                            CMD.Parameters(5).Value = 0
                            CMD.Parameters(6).Value = Val(Costn)
                            NoRepit = CMD.ExecuteNonQuery
                        Else
                            Dim i As Integer
                            For i = 0 To Tb2.Rows.Count - 1
                                If Val(Tb2.Rows(i)("CostStats").ToString) = 1 Then
                                    If GetEnter4("TreeAccount", "MainOrSub", "AccID", Tb2.Rows(i)("AccID").ToString) = "1" Then
                                        CMD.Parameters(1).Value = Tb2.Rows(i)("AccID").ToString
                                        CMD.Parameters(4).Value = Tb2.Rows(i)("CostName").ToString & " | " & Tb2.Rows(i)("CostNotes").ToString & " ,  أمر أنتاج رقم " & Tb2.Rows(i)("InvoiceID").ToString
                                        CMD.Parameters(5).Value = 0
                                        CMD.Parameters(6).Value = Val(Tb2.Rows(i)("CostAmount").ToString)
                                        NoRepit = CMD.ExecuteNonQuery

                                    Else
                                        MessageBox.Show(GetMsg("IndirectCosts"), GetMsg("HeaderRepN"))
                                        Exit For
                                    End If
                                End If
                            Next

                        End If
                    End If
                End If
            ElseIf Frm = 24 Then
                Dim i As Integer
                For i = 0 To TbW.Rows.Count - 1
                    CMD.Parameters(0).Value = MoveID
                    If TbW.Rows(i)("BWAccID").ToString = "0" Then
                        CMD.Parameters(1).Value = objSettAcc(11)
                    Else
                        CMD.Parameters(1).Value = TbW.Rows(i)("BWAccID").ToString
                    End If
                    CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(4).Value = Tb.Rows(0)("Note").ToString
                    CMD.Parameters(5).Value = Val(TbW.Rows(i)("Net"))
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                Next
                ' The AccIDTo credit inherits the Note details of the last TbW line.
                CMD.Parameters(1).Value = AccIDTo
                CMD.Parameters(5).Value = 0
                CMD.Parameters(6).Value = Val(Net)
                NoRepit = CMD.ExecuteNonQuery
                ' The loss pair debits setting 31 and credits AccIDTo by the same Amount, so it
                ' never changes the entry's balance. Its details are the
                ' AmountQuantityProdctionLoss message plus the InvoiceID.
                If objSettAcc(31) <> "0" Then
                    If Val(Amount) <> 0 Then
                        CMD.Parameters(0).Value = MoveID
                        CMD.Parameters(1).Value = objSettAcc(31)
                        CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                        CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                        CMD.Parameters(4).Value = GetMsg("AmountQuantityProdctionLoss") & Tb.Rows(0)("InvoiceID").ToString
                        CMD.Parameters(5).Value = Val(Amount)
                        CMD.Parameters(6).Value = 0
                        CMD.Parameters(7).Value = Val(Frm)
                        CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                        CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                        NoRepit = CMD.ExecuteNonQuery
                        CMD.Parameters(1).Value = AccIDTo
                        CMD.Parameters(5).Value = 0
                        CMD.Parameters(6).Value = Val(Amount)
                        NoRepit = CMD.ExecuteNonQuery
                    End If
                End If

            ElseIf Frm = 28 Then

                ' Frm 28 debits AccIDTo by CostVTotal, the quantity-times-price total of
                ' ProductItem '0' rows. The TbW lines with ProductItem "0" are then credited by
                ' their Net.
                CMD.Parameters(0).Value = MoveID
                CMD.Parameters(1).Value = AccIDTo
                CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                CMD.Parameters(4).Value = Tb.Rows(0)("Note").ToString
                CMD.Parameters(5).Value = Val(CostVTotal)
                CMD.Parameters(6).Value = 0
                CMD.Parameters(7).Value = Val(Frm)
                CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                NoRepit = CMD.ExecuteNonQuery
                Dim i As Integer
                For i = 0 To TbW.Rows.Count - 1
                    ' ProductItem splits TbW into two groups. "0" rows are credited here, and all
                    ' other rows are debited in the later loop.
                    If TbW.Rows(i)("ProductItem").ToString = "0" Then
                        If TbW.Rows(i)("BWAccID").ToString = "0" Then
                            CMD.Parameters(1).Value = objSettAcc(11)
                        Else
                            CMD.Parameters(1).Value = TbW.Rows(i)("BWAccID").ToString
                        End If
                        CMD.Parameters(5).Value = 0
                        CMD.Parameters(6).Value = Val(TbW.Rows(i)("Net"))
                        NoRepit = CMD.ExecuteNonQuery
                    End If
                Next
                ' These are the same CostS and Costn queries as Frm 23, and AccIDFr is debited by
                ' their sum. They differ only in the SortOrder message keys and the fixed Arabic
                ' label text.
                Dim CostS As String = Math.Round(Val(MaxAccount("Select Sum(CostAmount) from ExpensesProduction where BranchID=" & BranchID & " And InvoiceCode=" & Val(Tb.Rows(0)("InvoiceCode").ToString) & " And CostNo In (Select CostNo from  CostProduction where CostStats=0)")), 2)
                Dim Costn As String = Math.Round(Val(MaxAccount("Select Sum(CostAmount) from ExpensesProduction where BranchID=" & BranchID & " And InvoiceCode=" & Val(Tb.Rows(0)("InvoiceCode").ToString) & " And CostNo In (Select CostNo from  CostProduction where CostStats=1)")), 2)
                If Val(CostS) + Val(Costn) > 0 Then
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = AccIDFr
                    CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(4).Value = GetMsg("EstimatedCostsSortOrder") & Tb.Rows(0)("InvoiceID").ToString
                    CMD.Parameters(5).Value = Val(CostS) + Val(Costn)
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                    ' The fallback through Tb2 follows the same GetEnter4 check and
                    ' stop-on-first-failure rule as Frm 23.
                    If Val(CostS) <> 0 Then
                        If objSettAcc(29) <> "0" Then
                            CMD.Parameters(1).Value = objSettAcc(29)
                            CMD.Parameters(4).Value = GetMsg("EstimatedDirectCostsSortOrder") & Tb.Rows(0)("InvoiceID").ToString
                            CMD.Parameters(5).Value = 0
                            CMD.Parameters(6).Value = Val(CostS)
                            NoRepit = CMD.ExecuteNonQuery
                        Else
                            ' The loop variable i is the one declared for the TbW loop earlier in
                            ' this branch, so reusing it here is only about scope, not about
                            ' carrying a value over.
                            For i = 0 To Tb2.Rows.Count - 1
                                If Val(Tb2.Rows(i)("CostStats").ToString) = 0 Then
                                    If GetEnter4("TreeAccount", "MainOrSub", "AccID", Tb2.Rows(i)("AccID").ToString) = "1" Then
                                        CMD.Parameters(1).Value = Tb2.Rows(i)("AccID").ToString
                                        CMD.Parameters(4).Value = Tb2.Rows(i)("CostName").ToString & " | " & Tb2.Rows(i)("CostNotes").ToString & " ,  أمر فرز رقم " & Tb2.Rows(i)("InvoiceID").ToString
                                        CMD.Parameters(5).Value = 0
                                        CMD.Parameters(6).Value = Val(Tb2.Rows(i)("CostAmount").ToString)
                                        NoRepit = CMD.ExecuteNonQuery
                                    Else
                                        MessageBox.Show(GetMsg("DirectCosts"), GetMsg("HeaderRepN"))
                                        Exit For
                                    End If
                                End If
                            Next
                        End If
                    End If
                    If Val(Costn) <> 0 Then
                        If objSettAcc(30) <> "0" Then
                            CMD.Parameters(1).Value = objSettAcc(30)
                            CMD.Parameters(4).Value = GetMsg("EstimatedNotDirectCostsSortOrder") & Tb.Rows(0)("InvoiceID").ToString
                            CMD.Parameters(5).Value = 0
                            CMD.Parameters(6).Value = Val(Costn)
                            NoRepit = CMD.ExecuteNonQuery
                        Else
                            For i = 0 To Tb2.Rows.Count - 1
                                If Val(Tb2.Rows(i)("CostStats").ToString) = 1 Then
                                    If GetEnter4("TreeAccount", "MainOrSub", "AccID", Tb2.Rows(i)("AccID").ToString) = "1" Then
                                        CMD.Parameters(1).Value = Tb2.Rows(i)("AccID").ToString
                                        CMD.Parameters(4).Value = Tb2.Rows(i)("CostName").ToString & " | " & Tb2.Rows(i)("CostNotes").ToString & " ,  أمر فرز رقم " & Tb2.Rows(i)("InvoiceID").ToString
                                        CMD.Parameters(5).Value = 0
                                        CMD.Parameters(6).Value = Val(Tb2.Rows(i)("CostAmount").ToString)
                                        NoRepit = CMD.ExecuteNonQuery
                                    Else
                                        MessageBox.Show(GetMsg("IndirectCosts"), GetMsg("HeaderRepN"))
                                        Exit For
                                    End If
                                End If
                            Next
                        End If
                    End If
                End If
                ' Non-"0" TbW rows are debited by NetCost rounded to 4 places. When setting 31 is
                ' not "0", the row's NetLoss is deducted first, since the loss is posted once to
                ' setting 31 below.
                For i = 0 To TbW.Rows.Count - 1
                    If TbW.Rows(i)("ProductItem").ToString <> "0" Then
                        CMD.Parameters(0).Value = MoveID
                        If TbW.Rows(i)("BWAccID").ToString = "0" Then
                            CMD.Parameters(1).Value = objSettAcc(11)
                        Else
                            CMD.Parameters(1).Value = TbW.Rows(i)("BWAccID").ToString
                        End If
                        CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                        CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                        CMD.Parameters(4).Value = Tb.Rows(0)("Note").ToString
                        ' For example, NetCost 50 and NetLoss 5 give a debit of 45 when setting 31
                        ' is not "0", and 50 when it is "0".
                        If objSettAcc(31) <> "0" Then
                            CMD.Parameters(5).Value = Math.Round(Val(TbW.Rows(i)("NetCost")) - Val(TbW.Rows(i)("NetLoss")), 4)
                        Else
                            CMD.Parameters(5).Value = Math.Round(Val(TbW.Rows(i)("NetCost")), 4)
                        End If
                        CMD.Parameters(6).Value = 0
                        CMD.Parameters(7).Value = Val(Frm)
                        CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                        CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                        NoRepit = CMD.ExecuteNonQuery
                    End If

                Next
                ' The loss debit to setting 31 uses the Amount computed before the transaction,
                ' which sums OtherPrice over ProductItem '0' rows.
                If objSettAcc(31) <> "0" Then
                    If Val(Amount) <> 0 Then
                        CMD.Parameters(1).Value = objSettAcc(31)
                        CMD.Parameters(4).Value = GetMsg("AmountQuantitySortLoss") & Tb.Rows(0)("InvoiceID").ToString
                        CMD.Parameters(5).Value = Val(Amount)
                        CMD.Parameters(6).Value = 0
                        CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                        NoRepit = CMD.ExecuteNonQuery
                    End If
                End If
                ' The closing credit of Net to AccIDTo is skipped for a zero Net. Its details are
                ' reset to the plain Note, replacing the loss message.
                If Val(Net) <> 0 Then
                    CMD.Parameters(1).Value = AccIDTo
                    CMD.Parameters(4).Value = Tb.Rows(0)("Note").ToString
                    CMD.Parameters(5).Value = 0
                    CMD.Parameters(6).Value = Val(Net)
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                End If
            ElseIf Frm = 30 Then
                ' Frm 30 with PayType 0 debits cash and card receipts and credits AccIDTo by Net.
                ' Any other PayType writes two zero-value lines so that the document still has
                ' lines in the entry.
                If Tb.Rows(0)("PayType").ToString = 0 Then
                    ' The cash line is also written when cash and card are both zero. For example,
                    ' AmountCash 0 and AmountVBank 0 post a zero debit to MAccID, so the AccIDTo
                    ' credit has a leg before it.
                    If Val(Tb.Rows(0)("AmountCash").ToString) > 0 Or Val(Tb.Rows(0)("AmountCash").ToString) + Val(Tb.Rows(0)("AmountVBank").ToString) = 0 Then
                        CMD.Parameters(0).Value = MoveID
                        CMD.Parameters(1).Value = Tb.Rows(0)("MAccID").ToString
                        CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                        CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                        If Tb.Rows(0)("Note").ToString = "" Then
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " # " & GetMsg("JobOrderNo") & Tb.Rows(0)("InvoiceID").ToString
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                        End If
                        CMD.Parameters(5).Value = Val(Tb.Rows(0)("AmountCash").ToString)
                        CMD.Parameters(6).Value = 0
                        CMD.Parameters(7).Value = Val(Frm)
                        CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                        CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                        NoRepit = CMD.ExecuteNonQuery
                    End If
                    ' Card receipts are tested with a positive comparison here, while Frm 9 tests
                    ' for non-zero.
                    If Tb.Rows(0)("AmountVBank").ToString > 0 Then
                        Dim ComiscardOption As String = objSettAcc(21)
                        CMD.Parameters(0).Value = MoveID
                        ' The card account key is read from Tb's AccCheckID, not from Tb1 as in
                        ' Frm 9.
                        CMD.Parameters(1).Value = GetEnter8("MainData", "MAccID", "MDCode", Tb.Rows(0)("AccCheckID"), "MFrmValue", 0, "MBranchID", BranchID)
                        CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                        CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                        If Tb.Rows(0)("Note").ToString = "" Then
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " # " & GetMsg("JobOrderNo") & Tb.Rows(0)("InvoiceID").ToString
                        Else
                            CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                        End If

                        ' As in Frm 9, the card debit is reduced by ComissCard and the rounded
                        ' ComissTax when setting 21 is not "0".
                        If ComiscardOption <> "0" Then
                            CMD.Parameters(5).Value = Val(Tb.Rows(0)("AmountVBank").ToString) - Val(Tb.Rows(0)("ComissCard").ToString) - Math.Round(Val(Tb.Rows(0)("ComissTax").ToString), 2)
                        Else
                            CMD.Parameters(5).Value = Val(Tb.Rows(0)("AmountVBank").ToString)
                        End If
                        CMD.Parameters(6).Value = 0
                        CMD.Parameters(7).Value = Val(Frm)
                        CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                        CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                        NoRepit = CMD.ExecuteNonQuery
                        ' The commission debit is written whenever setting 21 is not "0", even for
                        ' a zero ComissCard. The tax leg alone checks for a non-zero amount.
                        If ComiscardOption <> "0" Then
                            CMD.Parameters(0).Value = MoveID
                            CMD.Parameters(1).Value = ComiscardOption
                            CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                            CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                            If Tb.Rows(0)("Note").ToString = "" Then
                                CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " # " & GetMsg("JobOrderNo") & Tb.Rows(0)("InvoiceID").ToString
                            Else
                                CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                            End If
                            CMD.Parameters(5).Value = Val(Tb.Rows(0)("ComissCard").ToString)
                            CMD.Parameters(6).Value = 0
                            CMD.Parameters(7).Value = Val(Frm)
                            CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                            CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                            NoRepit = CMD.ExecuteNonQuery
                            If Math.Round(Val(Tb.Rows(0)("ComissTax").ToString), 2) <> 0 Then
                                CMD.Parameters(1).Value = objSettAcc(33)
                                CMD.Parameters(5).Value = Math.Round(Val(Tb.Rows(0)("ComissTax").ToString), 2)
                                NoRepit = CMD.ExecuteNonQuery
                            End If
                        End If
                    End If
                    ' The AccIDTo credit of Net keeps the details and dates of the last receipt
                    ' leg.
                    CMD.Parameters(1).Value = AccIDTo
                    CMD.Parameters(5).Value = 0
                    CMD.Parameters(6).Value = Val(Net)
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                Else
                    ' For a PayType other than 0, both AccIDFr and AccIDTo receive lines with zero
                    ' debit and zero credit.
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = AccIDFr
                    CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                    If Tb.Rows(0)("Note").ToString = "" Then
                        CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " # " & GetMsg("JobOrderNo") & Tb.Rows(0)("InvoiceID").ToString
                    Else
                        CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                    End If
                    CMD.Parameters(5).Value = 0
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                    ' Only the account changes, so this second line repeats the zero amounts and
                    ' every other field of the first.
                    CMD.Parameters(1).Value = AccIDTo
                    NoRepit = CMD.ExecuteNonQuery
                End If
            ElseIf Frm = 31 Then
                ' Frm 31 with PayType 0 debits AccIDTo and credits AccIDFr by Net. Details default
                ' to the JobOrderReturnNo message with the InvoiceID when Note is empty.
                If Tb.Rows(0)("PayType").ToString = 0 Then
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = AccIDTo
                    CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                    If Tb.Rows(0)("Note").ToString = "" Then
                        CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " # " & GetMsg("JobOrderReturnNo") & Tb.Rows(0)("InvoiceID").ToString
                    Else
                        CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                    End If
                    CMD.Parameters(5).Value = Val(Net)
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                    CMD.Parameters(1).Value = AccIDFr
                    CMD.Parameters(5).Value = 0
                    CMD.Parameters(6).Value = Val(Net)
                    NoRepit = CMD.ExecuteNonQuery
                Else
                    ' For any other PayType, AccIDTo gets a zero line and AccIDFr is still
                    ' credited by Net.
                    CMD.Parameters(0).Value = MoveID
                    CMD.Parameters(1).Value = AccIDTo
                    CMD.Parameters(2).Value = Tb.Rows(0)("InvoiceID").ToString
                    CMD.Parameters(3).Value = Tb.Rows(0)("DateGr").ToString
                    If Tb.Rows(0)("Note").ToString = "" Then
                        CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " # " & GetMsg("JobOrderReturnNo") & Tb.Rows(0)("InvoiceID").ToString
                    Else
                        CMD.Parameters(4).Value = Tb.Rows(0)("CustomerName").ToString & " // " & Tb.Rows(0)("Note").ToString
                    End If
                    CMD.Parameters(5).Value = 0
                    CMD.Parameters(6).Value = 0
                    CMD.Parameters(7).Value = Val(Frm)
                    CMD.Parameters(8).Value = Tb.Rows(0)("DateGr").ToString
                    CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                    NoRepit = CMD.ExecuteNonQuery
                    ' The credit inherits the document, date and cost center fields from the zero
                    ' line above.
                    CMD.Parameters(1).Value = AccIDFr
                    CMD.Parameters(5).Value = 0
                    CMD.Parameters(6).Value = Val(Net)
                    NoRepit = CMD.ExecuteNonQuery
                End If
            ElseIf Frm = 101 Then
                ' Frm 101 is a two-leg pair of Net: debit AccIDFr and credit AccIDTo. Its document
                ' number and date come from the LoanOrderNo and LoanOrderDate columns.
                CMD.Parameters(0).Value = MoveID
                CMD.Parameters(1).Value = AccIDFr
                CMD.Parameters(2).Value = Tb.Rows(0)("LoanOrderNo").ToString
                CMD.Parameters(3).Value = Tb.Rows(0)("LoanOrderDate").ToString
                CMD.Parameters(4).Value = Tb.Rows(0)("Note").ToString
                CMD.Parameters(5).Value = Val(Net)
                CMD.Parameters(6).Value = 0
                CMD.Parameters(7).Value = Val(Frm)
                ' DateHi is LoanOrderDate parsed by CDate and rewritten as "yyyy/MM/dd". A value
                ' CDate cannot parse throws, and the catch rolls the entry back.
                CMD.Parameters(8).Value = Format(CDate(Tb.Rows(0)("LoanOrderDate").ToString), "yyyy/MM/dd")
                CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                NoRepit = CMD.ExecuteNonQuery

                ' Only the credit leg appends EmployeeNameA to the note.
                CMD.Parameters(1).Value = AccIDTo
                CMD.Parameters(4).Value = Tb.Rows(0)("Note").ToString & " | " & Tb.Rows(0)("EmployeeNameA").ToString
                CMD.Parameters(5).Value = 0
                CMD.Parameters(6).Value = Val(Net)
                NoRepit = CMD.ExecuteNonQuery
            ElseIf Frm = 105 Then
                ' Frm 105 follows the Frm 101 pattern, with the OhdaOrderNo and OhdaOrderDate
                ' columns and the Notes column as details.
                CMD.Parameters(0).Value = MoveID
                CMD.Parameters(1).Value = AccIDFr
                CMD.Parameters(2).Value = Tb.Rows(0)("OhdaOrderNo").ToString
                CMD.Parameters(3).Value = Tb.Rows(0)("OhdaOrderDate").ToString
                CMD.Parameters(4).Value = Tb.Rows(0)("Notes").ToString
                CMD.Parameters(5).Value = Val(Net)
                CMD.Parameters(6).Value = 0
                CMD.Parameters(7).Value = Val(Frm)
                CMD.Parameters(8).Value = Format(CDate(Tb.Rows(0)("OhdaOrderDate").ToString), "yyyy/MM/dd")
                CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                NoRepit = CMD.ExecuteNonQuery

                CMD.Parameters(1).Value = AccIDTo
                CMD.Parameters(4).Value = Tb.Rows(0)("Notes").ToString & " | " & Tb.Rows(0)("EmployeeNameA").ToString
                CMD.Parameters(5).Value = 0
                CMD.Parameters(6).Value = Val(Net)
                NoRepit = CMD.ExecuteNonQuery
            ElseIf Frm = 106 Then
                ' Frm 106 puts the employee name on the debit leg rather than the credit. It
                ' converts CostCenterID with Val, so an empty value posts 0.
                CMD.Parameters(0).Value = MoveID
                CMD.Parameters(1).Value = AccIDFr
                CMD.Parameters(2).Value = Tb.Rows(0)("BonusOrderNo").ToString
                CMD.Parameters(3).Value = Tb.Rows(0)("BonusOrderDate").ToString
                CMD.Parameters(4).Value = Tb.Rows(0)("Note").ToString & " | " & Tb.Rows(0)("EmployeeNameA").ToString
                CMD.Parameters(5).Value = Val(Net)
                CMD.Parameters(6).Value = 0
                CMD.Parameters(7).Value = Val(Frm)
                CMD.Parameters(8).Value = Format(CDate(Tb.Rows(0)("BonusOrderDate").ToString), "yyyy/MM/dd")
                ' Val turns an empty or non-numeric CostCenterID into 0 here, while most branches
                ' pass the text unchanged.
                CMD.Parameters(9).Value = Val(Tb.Rows(0)("CostCenterID").ToString)
                NoRepit = CMD.ExecuteNonQuery

                CMD.Parameters(1).Value = AccIDTo
                CMD.Parameters(4).Value = Tb.Rows(0)("Note").ToString
                CMD.Parameters(5).Value = 0
                CMD.Parameters(6).Value = Val(Net)
                NoRepit = CMD.ExecuteNonQuery
            ElseIf Frm = 107 Then
                ' Frm 107 follows the Frm 106 pattern, with the TicOrderNo and TicOrderDate
                ' columns.
                CMD.Parameters(0).Value = MoveID
                CMD.Parameters(1).Value = AccIDFr
                CMD.Parameters(2).Value = Tb.Rows(0)("TicOrderNo").ToString
                CMD.Parameters(3).Value = Tb.Rows(0)("TicOrderDate").ToString
                CMD.Parameters(4).Value = Tb.Rows(0)("Note").ToString & " | " & Tb.Rows(0)("EmployeeNameA").ToString
                CMD.Parameters(5).Value = Val(Net)
                CMD.Parameters(6).Value = 0
                CMD.Parameters(7).Value = Val(Frm)
                CMD.Parameters(8).Value = Format(CDate(Tb.Rows(0)("TicOrderDate").ToString), "yyyy/MM/dd")
                CMD.Parameters(9).Value = Val(Tb.Rows(0)("CostCenterID").ToString)
                NoRepit = CMD.ExecuteNonQuery

                CMD.Parameters(1).Value = AccIDTo
                CMD.Parameters(4).Value = Tb.Rows(0)("Note").ToString
                CMD.Parameters(5).Value = 0
                CMD.Parameters(6).Value = Val(Net)
                NoRepit = CMD.ExecuteNonQuery
            ElseIf Frm = 103 Or Frm = 102 Then
                ' Frm 102 and 103 post one payroll row: gross pay, bonus and leave allowance as
                ' debits, and net pay, deductions and loan repayment as credits.
                CMD.Parameters(0).Value = MoveID
                CMD.Parameters(1).Value = AccIDFr
                CMD.Parameters(2).Value = Tb.Rows(0)("PayRollID").ToString
                CMD.Parameters(3).Value = Tb.Rows(0)("PayRollDate").ToString
                CMD.Parameters(4).Value = Tb.Rows(0)("Notes").ToString
                ' Gross = BasicSalary + HousingAllow + TransAllow + OtherAllow + HealthInsurance -
                ' Socialinsurance. For example, 5000 + 1250 + 500 + 0 + 300 - 450 = 6600.
                CMD.Parameters(5).Value = Val(Tb.Rows(0)("BasicSalary")) + Val(Tb.Rows(0)("HousingAllow")) + Val(Tb.Rows(0)("TransAllow")) + Val(Tb.Rows(0)("OtherAllow")) + Val(Tb.Rows(0)("HealthInsurance")) - Val(Tb.Rows(0)("Socialinsurance"))
                CMD.Parameters(6).Value = 0
                CMD.Parameters(7).Value = Val(Frm)
                CMD.Parameters(8).Value = Format(CDate(Tb.Rows(0)("PayRollDate").ToString), "yyyy/MM/dd")
                CMD.Parameters(9).Value = Val(Tb.Rows(0)("CostCenterID").ToString)
                NoRepit = CMD.ExecuteNonQuery
                ' Bonus and overtime are debited together to HR setting 25, with a fixed Arabic
                ' label followed by the employee name. The leg is written only when their sum is
                ' positive.
                If Val(Tb.Rows(0)("BonusAmount")) + Val(Tb.Rows(0)("TotalOverTime")) > 0 Then
                    CMD.Parameters(1).Value = objSettAccHR(25)
                    CMD.Parameters(4).Value = " عمولات وإضافي للموظف  | " & Tb.Rows(0)("EmployeeNameA").ToString
                    CMD.Parameters(5).Value = Val(Tb.Rows(0)("BonusAmount")) + Val(Tb.Rows(0)("TotalOverTime"))
                    CMD.Parameters(6).Value = 0
                    NoRepit = CMD.ExecuteNonQuery
                End If
                ' A positive AllowanceLeave is debited to HR setting 29, reusing the document and
                ' date fields from the gross leg.
                If Val(Tb.Rows(0)("AllowanceLeave")) > 0 Then
                    CMD.Parameters(1).Value = objSettAccHR(29)
                    CMD.Parameters(4).Value = " مصاريف بدل إجازه  | " & Tb.Rows(0)("EmployeeNameA").ToString
                    CMD.Parameters(5).Value = Val(Tb.Rows(0)("AllowanceLeave"))
                    CMD.Parameters(6).Value = 0
                    NoRepit = CMD.ExecuteNonQuery
                End If

                ' Net pay is credited to AccIDTo. The cost center is reset to the raw text here
                ' after the Val conversion on the first leg.
                CMD.Parameters(1).Value = AccIDTo
                CMD.Parameters(4).Value = Tb.Rows(0)("Notes").ToString
                CMD.Parameters(5).Value = 0
                CMD.Parameters(6).Value = Val(Net)
                CMD.Parameters(9).Value = Tb.Rows(0)("CostCenterID").ToString
                NoRepit = CMD.ExecuteNonQuery
                ' Deductions include OpenBalance for these forms and are credited to HR setting
                ' 22. For example, gross 6600, bonus 400, deductions 200 and loan 300 balance only
                ' when Net is 6500.
                If Val(Tb.Rows(0)("TotalDeduction")) + Val(Tb.Rows(0)("AbesnAmount")) + Val(Tb.Rows(0)("OpenBalance")) > 0 Then
                    CMD.Parameters(1).Value = objSettAccHR(22)
                    CMD.Parameters(4).Value = "إستقطاعات غياب أو خصم على الموظف" & " | " & Tb.Rows(0)("EmployeeNameA").ToString
                    CMD.Parameters(5).Value = 0
                    CMD.Parameters(6).Value = Val(Tb.Rows(0)("TotalDeduction")) + Val(Tb.Rows(0)("AbesnAmount")) + Val(Tb.Rows(0)("OpenBalance"))
                    NoRepit = CMD.ExecuteNonQuery
                End If

                ' Loan repayment is credited to the employee's own AccIDL account. The details put
                ' PayRollDate before a fixed Arabic label.
                If Val(Tb.Rows(0)("Loan")) > 0 Then
                    CMD.Parameters(1).Value = Tb.Rows(0)("AccIDL").ToString
                    CMD.Parameters(4).Value = Tb.Rows(0)("PayRollDate").ToString & " " & "سداد قسط سلفيه لشهر  "
                    CMD.Parameters(5).Value = 0
                    CMD.Parameters(6).Value = Val(Tb.Rows(0)("Loan"))
                    NoRepit = CMD.ExecuteNonQuery
                End If

            ElseIf Frm = 104 Then
                ' Frm 104 settles an employee. Leave, service and other dues, bonus and ticket
                ' amounts are debited to HR settings, and AccIDTo takes Net on whichever side its
                ' sign requires.
                CMD.Parameters(0).Value = MoveID
                CMD.Parameters(1).Value = objSettAccHR(29)
                CMD.Parameters(2).Value = Tb.Rows(0)("SettNo").ToString
                CMD.Parameters(3).Value = Tb.Rows(0)("SettDate").ToString
                CMD.Parameters(4).Value = " بدل إجازه  | " & Tb.Rows(0)("EmployeeNameA").ToString

                CMD.Parameters(5).Value = Val(Tb.Rows(0)("SetLeveAmount"))
                CMD.Parameters(6).Value = 0
                CMD.Parameters(7).Value = Val(Frm)
                CMD.Parameters(8).Value = Format(CDate(Tb.Rows(0)("SettDate").ToString), "yyyy/MM/dd")
                CMD.Parameters(9).Value = Val(Tb.Rows(0)("CostCenterID").ToString)
                NoRepit = CMD.ExecuteNonQuery

                ' The service amount leg changes only the account, details and debit, and inherits
                ' the remaining fields from the leave leg above.
                CMD.Parameters(1).Value = objSettAccHR(26)
                CMD.Parameters(4).Value = " نهايه خدمه " & " | " & Tb.Rows(0)("EmployeeNameA").ToString
                CMD.Parameters(5).Value = Val(Tb.Rows(0)("SetAmount"))
                CMD.Parameters(6).Value = 0
                NoRepit = CMD.ExecuteNonQuery
                ' AmountN = BasicSalary + HousingAllow + TransAllow + OtherAllow + HealthInsurance
                ' + OpenBalance - Socialinsurance. Unlike Frm 102 and 103, OpenBalance is a due
                ' here rather than a deduction. For example, 4000 + 1000 + 0 + 0 + 0 + 200 - 300 =
                ' 4900.
                Dim AmountN As String = Val(Tb.Rows(0)("BasicSalary")) + Val(Tb.Rows(0)("HousingAllow")) + Val(Tb.Rows(0)("TransAllow")) + Val(Tb.Rows(0)("OtherAllow")) + Val(Tb.Rows(0)("HealthInsurance")) + Val(Tb.Rows(0)("OpenBalance")) - Val(Tb.Rows(0)("Socialinsurance"))
                If Val(AmountN) > 0 Then
                    CMD.Parameters(1).Value = objSettAccHR(20)
                    CMD.Parameters(4).Value = " مستحقات أخرى    | " & Tb.Rows(0)("EmployeeNameA").ToString
                    CMD.Parameters(5).Value = Val(AmountN)
                    CMD.Parameters(6).Value = 0
                    NoRepit = CMD.ExecuteNonQuery
                End If

                ' Bonus and overtime use HR setting 25, the same account as the payroll forms.
                If Val(Tb.Rows(0)("BonusAmount")) + Val(Tb.Rows(0)("TotalOverTime")) > 0 Then
                    CMD.Parameters(1).Value = objSettAccHR(25)
                    CMD.Parameters(4).Value = "  عمولات وإضافي للموظف " & Tb.Rows(0)("EmployeeNameA").ToString
                    CMD.Parameters(5).Value = Val(Tb.Rows(0)("BonusAmount")) + Val(Tb.Rows(0)("TotalOverTime"))
                    CMD.Parameters(6).Value = 0
                    NoRepit = CMD.ExecuteNonQuery
                End If
                ' A positive TickAmount is debited to HR setting 28.
                If Val(Tb.Rows(0)("TickAmount")) > 0 Then
                    CMD.Parameters(1).Value = objSettAccHR(28)
                    CMD.Parameters(4).Value = " تذاكر سفر " & Tb.Rows(0)("EmployeeNameA").ToString
                    CMD.Parameters(5).Value = Val(Tb.Rows(0)("TickAmount"))
                    CMD.Parameters(6).Value = 0
                    NoRepit = CMD.ExecuteNonQuery
                End If


                ' AccIDTo closes the settlement with the details reset to Notes.
                CMD.Parameters(1).Value = AccIDTo
                CMD.Parameters(4).Value = Tb.Rows(0)("Notes").ToString
                ' A non-negative Net is credited. A negative Net is debited by its absolute value,
                ' so -150 posts a debit of 150.
                If Val(Net) >= 0 Then
                    CMD.Parameters(5).Value = 0
                    CMD.Parameters(6).Value = Val(Net)
                Else
                    CMD.Parameters(5).Value = Val(Net * (-1))
                    CMD.Parameters(6).Value = 0
                End If

                NoRepit = CMD.ExecuteNonQuery

                ' The deduction sum leaves out OpenBalance because AmountN already counted it
                ' above. The cost center goes back to the Val form.
                If Val(Tb.Rows(0)("TotalDeduction")) + Val(Tb.Rows(0)("AbesnAmount")) > 0 Then
                    CMD.Parameters(1).Value = objSettAccHR(22)
                    CMD.Parameters(4).Value = "إستقطاعات غياب أو خصم على الموظف" & Tb.Rows(0)("EmployeeNameA").ToString
                    CMD.Parameters(5).Value = 0
                    CMD.Parameters(6).Value = Val(Tb.Rows(0)("TotalDeduction")) + Val(Tb.Rows(0)("AbesnAmount"))
                    CMD.Parameters(9).Value = Val(Tb.Rows(0)("CostCenterID").ToString)
                    NoRepit = CMD.ExecuteNonQuery
                End If

                ' The remaining loan balance is credited to AccIDL under a fixed Arabic label with
                ' no employee name.
                If Val(Tb.Rows(0)("Loan")) > 0 Then
                    CMD.Parameters(1).Value = Tb.Rows(0)("AccIDL").ToString
                    CMD.Parameters(4).Value = "سداد باقي سلفيات الموظف  "
                    CMD.Parameters(5).Value = 0
                    CMD.Parameters(6).Value = Val(Tb.Rows(0)("Loan"))
                    NoRepit = CMD.ExecuteNonQuery
                End If

            End If
            ' Commit comes after the last branch, so every leg of the document is saved together,
            ' whatever Frm was handled.
            Trans.Commit()
            ' NoRepit is the row count of the final ExecuteNonQuery only. An unmatched Frm leaves
            ' the header statement's count here, and a count of zero or less skips both follow-up
            ' calls.
            If NoRepit > 0 Then
                ' These calls run after the commit and are not part of the transaction, so their
                ' work is not undone with the entry.
                UPDATERECORDGAIDDEBITORCREDIT(MoveID)
                ' SaveAllTransfer receives a fixed Arabic label, 35, 0, the entry's MoveCode and
                ' the branch.
                SaveAllTransfer("ترحيل سند قيد", 35, 0, MoveCode, BranchID)
            End If

        Catch ex As Exception
            ' The catch rolls back and does not rethrow or report, so a caller cannot tell a
            ' failed posting from a successful one by the return.
            Trans.Rollback()
        End Try

        ' Disposal and closing run after both the success and the caught-failure paths. An
        ' exception thrown before the Try skips them, but the connection is not open at that
        ' point.
        CMD.Dispose()
        ACon.Close()
    End Sub

End Class
