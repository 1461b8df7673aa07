' Checks and posts one accounting document. Frm selects the kind of document and InvoiceCode
' identifies it. The work runs in two phases that branch on the same Frm values. First the
' document's rows are loaded into the shared Tb1 table, and for some codes also into TbW, TbI,
' TableItemsAcc or Tb2. Then the accounts each kind needs are checked against objSettAcc,
' objSettAccHR or the loaded header row, and the data goes to SaveRecord, or to UpdateTrail and
' UpdateGaidPosting. The posting phase reads Tb1.Rows(0), so it depends on the load phase having
' filled Tb1 earlier in the same call. A missing account shows a message and makes the function
' return False.
Imports System.Data.SqlClient
Imports Classes.ClsMain

Partial Public Class ClsPostingAcc

    ''' <summary>
    ''' Frm arrives as a string, and every comparison with a numeric literal converts it to a
    ''' number. InvoiceCode is the only value bound as a SQL parameter. BranchID, FinancialID, Frm
    ''' and PayType are concatenated into the query text. Net is never inspected here; it is passed
    ''' unchanged to SaveRecord.
    ''' </summary>
    Public Function ValdationPostDoc(Frm As String, InvoiceCode As String, Net As String) As Boolean

        ' Any exception in the body is caught and discarded by the outer Catch. The caller then
        ' gets whatever ValdationPostDoc held at that moment: False (the default) if the failure
        ' comes before the assignment to True below, otherwise True unless a check had already set
        ' False.
        Try
            ' System settings are refreshed first because TypeLoadSett, PostVouchersSummary and
            ' the account arrays consulted below are read from the shared settings state.
            ClsSys.GetSettingSystem()
            ' When TypeLoadSett is "0", account settings are reloaded on every call. Codes 1 to 49
            ' load the general set and codes 101 to 149 load the HR set, and both ranges exclude
            ' their limits, so Frm "50" or "150" reloads neither. Any other TypeLoadSett value
            ' skips the reload and uses the settings already in memory.
            If TypeLoadSett = "0" Then
                If Frm > 0 And Frm < 50 Then
                    GetAllSetting()
                ElseIf Frm > 100 And Frm < 150 Then

                    GetAllSettingHR()

                End If
            Else

            End If

            ' These two account ids become the pair of account arguments to SaveRecord. The checks
            ' below treat the text "0" as an account that was never configured.
            Dim AccIDCash As String = "0"
            ' Starts at "0" so that a branch which never assigns it still fails the "0" checks
            ' instead of carrying a stale value.
            Dim AccInvItem As String = "0"
            ' Result defaults to True here. Only an explicit failed check below sets False, so a
            ' document that loads no rows and exits early still reports True.
            ValdationPostDoc = True
            ' Codes 1 to 13 are invoice-type documents. All of them read the invoice header from
            ' ViewAllInvoice for the current branch.
            If Frm >= 1 And Frm <= 13 Then
                ' The correlated subquery adds a CustomersBranch column holding the customer
                ' branch's PCName. isnull turns a missing branch row into an empty string instead
                ' of NULL.
                Ad1 = New SqlDataAdapter("Select *,isnull((Select PCName from CustomersBranch where ID=ViewAllInvoice.CustomerBranchID),'') as CustomersBranch from ViewAllInvoice where  InvoiceCode=@InvoiceCode and BranchID=" & BranchID & "  ", SqlConstring)
                Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
                ' The command builder generates insert, update and delete commands for this
                ' adapter from its select, so later Update calls on Ad1 can write changes back.
                cmd1 = New SqlCommandBuilder(Ad1)
                ' Tb1 is a shared field reused across calls. Clearing it keeps rows from a
                ' previous document out of this fill, since the posting phase reads Rows(0) as
                ' this document's header.
                Tb1.Clear()
                Ad1.Fill(Tb1)
                ' No header row means nothing to post. The function returns with ValdationPostDoc
                ' still True.
                If Tb1.Rows.Count = 0 Then
                    Exit Function
                End If
                ' For codes 9 and 10 each group's account is SalesmanAccID when HisWarhouse is 1,
                ' otherwise BWAccID. Both columns are added to Group By so each account choice
                ' stays in its own group.
                If Frm = 9 Or Frm = 10 Then
                    ' Net sums NetDetails minus TaxDetails and NetCost sums CostPrice times
                    ' (Quantity + QuantityBouns), both rounded to 4 places. Example: lines of 115
                    ' with tax 15 and 57.5 with tax 7.5 in one warehouse give Net 150; one line
                    ' with cost 10, quantity 3 and bonus 1 gives NetCost 40.
                    AdW = New SqlDataAdapter("Select Case When HisWarhouse=1 then SalesmanAccID else BWAccID End As BWAccID,Round(Sum(NetDetails-TaxDetails),4) as Net,Round(Sum(CostPrice * (Quantity + QuantityBouns)),4) as NetCost from ViewAllInvoice_InvoiceDetails where  InvoiceCode=@InvoiceCode and BranchID=" & BranchID & " Group By BWAccID,BranchID,FrmValue,SalesmanAccID,HisWarhouse", SqlConstring)
                Else
                    ' Other invoice codes always use the warehouse account BWAccID and group by
                    ' warehouse, branch and form value.
                    AdW = New SqlDataAdapter("Select BWAccID,Round(Sum(NetDetails-TaxDetails),4) as Net,Round(Sum(CostPrice * (Quantity + QuantityBouns)),4) as NetCost from ViewAllInvoice_InvoiceDetails where  InvoiceCode=@InvoiceCode and BranchID=" & BranchID & " Group By BWAccID,BranchID,FrmValue", SqlConstring)
                End If
                AdW.SelectCommand.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)

                cmdW = New SqlCommandBuilder(AdW)
                TbW.Clear()
                AdW.Fill(TbW)

                ' PayType becomes the AccountValue key for the MainAccCompany lookup below. Each
                ' of codes 9, 12, 10 and 13 maps a header PayType of 0 to an even value and
                ' anything else to the next odd one: 0/1, 2/3, 4/5 and 6/7 in that order. Example:
                ' Frm 12 with header PayType 1 gives 3. Codes not listed keep "0".
                Dim PayType As String = 0
                If Frm = 9 Then
                    ' Val returns 0 for non-numeric or empty text, so a NULL PayType, which
                    ' becomes "" through ToString, is treated as 0.
                    If Val(Tb1.Rows(0).Item("PayType").ToString) = 0 Then
                        PayType = 0
                    Else
                        PayType = 1
                    End If
                ElseIf Frm = 12 Then 'Purchase
                    If Val(Tb1.Rows(0).Item("PayType").ToString) = 0 Then
                        PayType = 2
                    Else
                        PayType = 3
                    End If
                ElseIf Frm = 10 Then
                    If Val(Tb1.Rows(0).Item("PayType").ToString) = 0 Then
                        PayType = 4
                    Else
                        PayType = 5
                    End If
                ElseIf Frm = 13 Then
                    If Val(Tb1.Rows(0).Item("PayType").ToString) = 0 Then
                        PayType = 6
                    Else
                        PayType = 7
                    End If
                End If

                ' Only these four codes build the per-item account table. Any other code leaves
                ' TableItemsAcc holding whatever an earlier call put there.
                If Frm = 9 Or Frm = 10 Or Frm = 12 Or Frm = 13 Then
                    ' Rows are grouped per item and item type, filtered to this form value, and
                    ' Net per item is summed net of tax. The account comes from the MainAccCompany
                    ' row whose AccountValue equals PayType. TypeItems 1 uses AccounSerID and
                    ' TypeItems 6 uses AccounExtID, each falling back to AccountID when its value
                    ' is '0'. All other types use AccountID.
                    AdI = New SqlDataAdapter("Select    (Select (Case When ViewAllInvoice_InvoiceDetails.TypeItems=1 then  (Case When AccounSerID='0' then AccountID else AccounSerID End) When ViewAllInvoice_InvoiceDetails.TypeItems=6 then (Case When AccounExtID='0' then AccountID else AccounExtID End) else AccountID End) from MainAccCompany Where AccountValue=" & PayType & ") as AccID,Round(Sum(NetDetails-TaxDetails),4) as Net from ViewAllInvoice_InvoiceDetails Where FrmValue=" & Frm & " and InvoiceCode=@InvoiceCode and BranchID=" & BranchID & " Group By BranchID,ItemID,TypeItems", SqlConstring)
                    AdI.SelectCommand.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
                    cmdI = New SqlCommandBuilder(AdI)
                    TbI.Clear()
                    AdI.Fill(TbI)
                    ' This inner Try swallows its own failures, such as a Net value Decimal.Parse
                    ' cannot read. TableItemsAcc then keeps only the rows added before the
                    ' failure, and validation carries on.
                    Try

                        Dim people As DataRow() = TbI.Select()

                        ' Rows are grouped by the resolved account so items that share an account
                        ' collapse into one posting line.
                        Dim petsByOwner As IEnumerable(Of IGrouping(Of Object, DataRow)) = people.GroupBy(Function(row) row("AccID"))
                        ' Clone copies only the schema of TbI, whose columns are AccID then Net.
                        ' That is why Rows.Add can pass the key and the sum positionally. Example:
                        ' item rows (A,100), (B,40), (A,25) become (A,125) and (B,40).
                        TableItemsAcc = TbI.Clone
                        For Each pet In petsByOwner
                            TableItemsAcc.Rows.Add(
                           pet.Key,
                           pet.Sum(Function(row) Decimal.Parse(row("Net")))
                       )
                        Next
                    Catch ex As Exception

                    End Try
                End If
            ElseIf Frm = 14 Or Frm = 15 Then    ''''''' Voucher Pay
                ' The setting is compared as the text "True". When it matches, voucher detail
                ' lines are summed per voucher and account combination, so each pair of accounts
                ' posts one amount, with tax and card commissions summed alongside.
                If ClsSys.PostVouchersSummary = "True" Then
                    ' VoucherDetails is converted to nvarchar(max) in both the select list and
                    ' Group By. SQL Server requires every non-aggregated selected expression to
                    ' appear in Group By.
                    Ad1 = New SqlDataAdapter("Select RefDocNo,CostCenterID,VoucherID,VoucherCode,ToAccID,ToAccount,ToAccountEng,FromAccID,FromAccount,FromAccountEng,DateGr,DateHi,DateVoucher,MDDName,MDDNameEng,sum(VoucherAmount) as VoucherAmount,sum(TaxAmountExp) as TaxAmountExp,sum(ComissCard) as ComissCard,sum(ComissTax) as ComissTax ,convert(nvarchar(max),VoucherDetails) as VoucherDetails,VoucherTotal from ViewAllVouchers_VouchersDetails where VoucherID =@InvoiceCode and BranchID=" & BranchID & " Group By VoucherID,ToAccID,CostCenterID,VoucherCode,FromAccID,DateGr,DateHi,MDDName,MDDNameEng,DateVoucher,FromAccount,FromAccountEng,VoucherTotal,ToAccount,ToAccountEng,RefDocNo,convert(nvarchar(max),VoucherDetails)", SqlConstring)
                Else
                    ' Without the summary setting every detail line of the voucher is loaded as
                    ' its own row.
                    Ad1 = New SqlDataAdapter("Select * from ViewAllVouchers_VouchersDetails where VoucherID =@InvoiceCode and BranchID=" & BranchID & "", SqlConstring)
                End If
                Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)

                cmd1 = New SqlCommandBuilder(Ad1)
                Tb1.Clear()
                Ad1.Fill(Tb1)
                If Tb1.Rows.Count = 0 Then
                    Exit Function
                End If
            ElseIf Frm = 17 Or Frm = 37 Then ''VoucherTransferMoney
                ' Codes 17 and 37 always load unsummarized voucher detail rows, whatever the
                ' summary setting says.
                Ad1 = New SqlDataAdapter("Select * from ViewAllVouchers_VouchersDetails where VoucherID =@InvoiceCode and BranchID=" & BranchID & " ", SqlConstring)
                Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
                cmd1 = New SqlCommandBuilder(Ad1)
                Tb1.Clear()
                Ad1.Fill(Tb1)
                If Tb1.Rows.Count = 0 Then
                    Exit Function
                End If
            ElseIf Frm = 16 Then ''''''' Voucher Adjustment
                ' For code 16 the InvoiceCode is matched against MoveId, and only movement rows
                ' not yet marked Done within the current financial period and branch are read.
                ' Local debit and credit are summed per account, date and cost center.
                Ad1 = New SqlDataAdapter("Select AccID,DateGrD as DateGr,Sum(DebitLocal) as Debit,Sum(CreditLocal) as Credit,CostCenterID from dbo.ViewMovementsEntry where  FinancialID= " & FinancialID & " And BranchID  =" & BranchID & " and MoveId=@InvoiceCode and Done='False' Group By AccID,DateGrD,CostCenterID,BranchID", SqlConstring)
                Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
                cmd1 = New SqlCommandBuilder(Ad1)
                Tb1.Clear()
                Ad1.Fill(Tb1)
                If Tb1.Rows.Count = 0 Then
                    Exit Function
                End If
            ElseIf Frm = 18 Or Frm = 19 Then ''''''' Expense
                ' Codes 18 and 19 read their rows from the expense invoice view by InvoiceCode.
                Ad1 = New SqlDataAdapter("Select * from View_ExpenssInvoice where InvoiceCode =@InvoiceCode and BranchID=" & BranchID & "", SqlConstring)
                Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
                cmd1 = New SqlCommandBuilder(Ad1)
                Tb1.Clear()
                Ad1.Fill(Tb1)
                If Tb1.Rows.Count = 0 Then
                    Exit Function
                End If
            ElseIf Frm = 21 Then ''''''Depat Fixed
                ' For code 21 the code is matched against AssetNos in the depreciation view.
                Ad1 = New SqlDataAdapter("Select * from View_FexidAssetsDepration where AssetNos =@InvoiceCode and BranchID=" & BranchID & "", SqlConstring)
                Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
                cmd1 = New SqlCommandBuilder(Ad1)
                Tb1.Clear()
                Ad1.Fill(Tb1)
                If Tb1.Rows.Count = 0 Then
                    Exit Function
                End If
            ElseIf Frm = 22 Then ''''''Remove Fixed
                ' For code 22 it is matched against AssetCode in the asset view.
                Ad1 = New SqlDataAdapter("Select * from View_FexidAsstes where AssetCode =@InvoiceCode and BranchID=" & BranchID & "", SqlConstring)
                Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
                cmd1 = New SqlCommandBuilder(Ad1)
                Tb1.Clear()
                Ad1.Fill(Tb1)
                If Tb1.Rows.Count = 0 Then
                    Exit Function
                End If


            ElseIf Frm >= 23 And Frm <= 28 Then
                ' Codes 23 to 28 share the invoice header query. Only 23, 24 and 28 assign a
                ' detail adapter below.
                Ad1 = New SqlDataAdapter("Select  * from ViewAllInvoice where  InvoiceCode=@InvoiceCode and BranchID=" & BranchID & " ", SqlConstring)
                Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
                cmd1 = New SqlCommandBuilder(Ad1)
                Tb1.Clear()
                Ad1.Fill(Tb1)
                If Tb1.Rows.Count = 0 Then
                    Exit Function
                End If
                If Frm = 23 Then ' Production 
                    ' Code 23 sums only detail rows whose ProductItem is not '0'. Net comes from
                    ' TotalDetails, NetLoss from OtherPrice and NetCost from NetDetails.
                    AdW = New SqlDataAdapter("Select BWAccID,Round(Sum(TotalDetails),4) as Net,Round(Sum(OtherPrice),4) as NetLoss,Round(Sum(NetDetails),4) as NetCost from ViewAllInvoice_InvoiceDetails where  InvoiceCode=@InvoiceCode and BranchID=" & BranchID & " and ProductItem<>'0' Group By BWAccID,BranchID", SqlConstring)
                    AdW.SelectCommand.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
                ElseIf Frm = 24 Then
                    ' Code 24 sums the complementary rows, those whose ProductItem is '0', with
                    ' the same three totals.
                    AdW = New SqlDataAdapter("Select BWAccID,Round(Sum(TotalDetails),4) as Net,Round(Sum(OtherPrice),4) as NetLoss,Round(Sum(NetDetails),4) as NetCost from ViewAllInvoice_InvoiceDetails where  InvoiceCode=@InvoiceCode and BranchID=" & BranchID & " and ProductItem='0' Group By BWAccID,BranchID", SqlConstring)
                    AdW.SelectCommand.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
                ElseIf Frm = 28 Then
                    ' Code 28 computes Net as (Quantity + QuantityBouns) times Price and groups by
                    ' ProductItem as well. Example: quantity 4, bonus 1 and price 20 gives Net
                    ' 100.
                    AdW = New SqlDataAdapter("Select BWAccID,Round(Sum((Quantity+QuantityBouns)*(Price)),4) as Net,Round(Sum(OtherPrice),4) as NetLoss,Round(Sum(NetDetails),4) as NetCost,ProductItem from ViewAllInvoice_InvoiceDetails where  InvoiceCode=@InvoiceCode and BranchID=" & BranchID & "  Group By BWAccID,BranchID,ProductItem", SqlConstring)
                    AdW.SelectCommand.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
                End If

                cmdW = New SqlCommandBuilder(AdW)
                TbW.Clear()
                AdW.Fill(TbW)

                ' Codes 23 and 28 also load their production expense rows into Tb2, filtered by
                ' the same form value.
                If Frm = 23 Or Frm = 28 Then
                    Ad2 = New SqlDataAdapter("Select * from View_ExpensesInvoiceProduction where BranchID=" & BranchID & " and InvoiceCode=@InvoiceCode and FrmValue=" & Frm & "", SqlConstring)
                    Ad2.SelectCommand.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
                    cmd2 = New SqlCommandBuilder(Ad2)
                    Tb2.Clear()
                    Ad2.Fill(Tb2)
                End If

            ElseIf Frm = 30 Or Frm = 31 Then
                ' Codes 30 and 31 need only the invoice header row.
                Ad1 = New SqlDataAdapter("Select * from ViewAllInvoice where  InvoiceCode=@InvoiceCode and BranchID=" & BranchID & " ", SqlConstring)
                Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
                cmd1 = New SqlCommandBuilder(Ad1)
                Tb1.Clear()
                Ad1.Fill(Tb1)
                If Tb1.Rows.Count = 0 Then
                    Exit Function
                End If
            ElseIf Frm = 101 Then 'Loans
                ' The HR codes 101 to 107 look documents up by their own key column without a
                ' branch filter, and none of them checks for an empty result here.
                Ad1 = New SqlDataAdapter("Select * from ViewLoans where ID =@InvoiceCode", SqlConstring)
                Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
                cmd1 = New SqlCommandBuilder(Ad1)
                Tb1.Clear()
                Ad1.Fill(Tb1)
            ElseIf Frm = 102 Or Frm = 103 Then 'Payrolls
                ' Codes 102 and 103 both read the payroll view by PayRollID.
                Ad1 = New SqlDataAdapter("Select * from ViewPayroll where PayRollID =@InvoiceCode", SqlConstring)
                Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
                cmd1 = New SqlCommandBuilder(Ad1)
                Tb1.Clear()
                Ad1.Fill(Tb1)
            ElseIf Frm = 104 Then 'Settlement
                Ad1 = New SqlDataAdapter("Select * from ViewSettlement where SettID =@InvoiceCode", SqlConstring)
                Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
                cmd1 = New SqlCommandBuilder(Ad1)
                Tb1.Clear()
                Ad1.Fill(Tb1)
            ElseIf Frm = 105 Then 'Ohda
                Ad1 = New SqlDataAdapter("Select * from ViewOhda where ID =@InvoiceCode", SqlConstring)
                Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
                cmd1 = New SqlCommandBuilder(Ad1)
                Tb1.Clear()
                Ad1.Fill(Tb1)
            ElseIf Frm = 106 Then 'Bouns
                Ad1 = New SqlDataAdapter("Select * from ViewBouns where ID =@InvoiceCode", SqlConstring)
                Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
                cmd1 = New SqlCommandBuilder(Ad1)
                Tb1.Clear()
                Ad1.Fill(Tb1)
            ElseIf Frm = 107 Then 'Travel Tickets
                Ad1 = New SqlDataAdapter("Select * from ViewTickets where ID =@InvoiceCode", SqlConstring)
                Ad1.SelectCommand.Parameters.AddWithValue("@InvoiceCode", InvoiceCode)
                cmd1 = New SqlCommandBuilder(Ad1)
                Tb1.Clear()
                Ad1.Fill(Tb1)
            End If
            '''' Save Document
            If Frm = 1 Or Frm = 2 Then ' Sales
                AccIDCash = objSettAcc(11) 'AccSales CashID
                AccInvItem = objSettAcc(12) 'AccSales CreditID 
                If AccIDCash = "0" Or AccInvItem = "0" Then
                    ValdationPostDoc = False
                    MessageBox.Show(GetMsg("FormEditAddSubAccN"), GetMsg("HeaderRepN"))
                    Exit Function
                Else
                    ' The arguments to SaveRecord are the document date, its time, a numeric mode,
                    ' the loaded table, the caller's Net, the two accounts, the form code and the
                    ' document number. Invoice-type codes pass mode 2.
                    Call SaveRecord(Tb1.Rows(0).Item("DateGr").ToString, Tb1.Rows(0).Item("TimeIN").ToString, 2, Tb1, Net, AccIDCash, AccInvItem, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                End If

            ElseIf Frm = 3 Or Frm = 4 Then ' SalesReturn
                AccIDCash = objSettAcc(11) 'AccSales CashID

                ' Code 3 or 4 with PayType 0 takes the second account from the header's
                ' SalesmanAccID and requires both accounts to be set.
                If Tb1.Rows(0).Item("PayType") = 0 Then
                    AccInvItem = Tb1.Rows(0).Item("SalesmanAccID").ToString

                    If AccIDCash = "0" Or AccInvItem = "0" Then
                        ValdationPostDoc = False
                        MessageBox.Show(GetMsg("SelectAccInventoryN"), GetMsg("HeaderRepN"))
                        Exit Function
                    Else
                        Call SaveRecord(Tb1.Rows(0).Item("DateGr").ToString, Tb1.Rows(0).Item("TimeIN").ToString, 2, Tb1, Net, AccIDCash, AccInvItem, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                    End If
                Else
                    ' For other pay types the header's AccID is used and only the settings account
                    ' is checked against "0".
                    AccInvItem = Tb1.Rows(0).Item("AccID")
                    If AccIDCash = "0" Then
                        ValdationPostDoc = False
                        MessageBox.Show(GetMsg("SelectAccInventoryOperN"), GetMsg("HeaderRepN"))
                        Exit Function
                    Else
                        Call SaveRecord(Tb1.Rows(0).Item("DateGr").ToString, Tb1.Rows(0).Item("TimeIN").ToString, 2, Tb1, Net, AccIDCash, AccInvItem, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                    End If
                End If

            ElseIf Frm = 5 Then 'Sales Quo
                AccIDCash = objSettAcc(9) 'AccInv

                ' GetEnter6 is called with the BranchsAndWarehouse table, the BWAccID column,
                ' BWCode matched to the header's QutationID and BWType 0. A result of "0" fails
                ' the check.
                AccInvItem = GetEnter6("BranchsAndWarehouse", "BWAccID", "BWCode", Tb1.Rows(0).Item("QutationID"), "BWType", 0) 'accStok

                If AccIDCash = "0" Or AccInvItem = "0" Then
                    ValdationPostDoc = False
                    MessageBox.Show(GetMsg("InventoryAccInOutN"), GetMsg("HeaderRepN"))
                    Exit Function
                Else
                    Call SaveRecord(Tb1.Rows(0).Item("DateGr").ToString, Tb1.Rows(0).Item("TimeIN").ToString, 2, Tb1, Net, AccIDCash, AccInvItem, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                End If
            ElseIf Frm = 6 Then 'EnterOut P
                ' Code 6 uses the same warehouse lookup as code 5 but a different settings account
                ' as its first account.
                AccIDCash = objSettAcc(10) 'AccStock
                AccInvItem = GetEnter6("BranchsAndWarehouse", "BWAccID", "BWCode", Tb1.Rows(0).Item("QutationID"), "BWType", 0)
                If AccIDCash = "0" Or AccInvItem = "0" Then
                    ValdationPostDoc = False
                    MessageBox.Show(GetMsg("InventoryAccInOutN"), GetMsg("HeaderRepN"))
                    Exit Function
                Else
                    Call SaveRecord(Tb1.Rows(0).Item("DateGr").ToString, Tb1.Rows(0).Item("TimeIN").ToString, 2, Tb1, Net, AccIDCash, AccInvItem, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                End If
            ElseIf Frm = 7 Then ' ConvItem
                ' Code 7 takes both of its accounts from settings.
                AccIDCash = objSettAcc(11) 'AccSales CashID
                AccInvItem = objSettAcc(15)
                If AccIDCash = "0" Or AccInvItem = "0" Then
                    ValdationPostDoc = False
                    MessageBox.Show(GetMsg("InveStockAccN"), GetMsg("HeaderRepN"))
                    Exit Function
                Else
                    Call SaveRecord(Tb1.Rows(0).Item("DateGr").ToString, Tb1.Rows(0).Item("TimeIN").ToString, 2, Tb1, Net, AccIDCash, AccInvItem, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                End If

            ElseIf Frm = 12 Then 'Purchase
                ' Code 12 with PayType 0 pairs a settings account with the header's MAccID. Any
                ' other pay type pairs a different settings account with CustomerAccID.
                If Tb1.Rows(0).Item("PayType") = 0 Then
                    AccIDCash = objSettAcc(2) 'AccCash 
                    AccInvItem = Tb1.Rows(0).Item("MAccID").ToString
                    If AccIDCash = "0" Or AccInvItem = "0" Then
                        ValdationPostDoc = False
                        MessageBox.Show(GetMsg("PurchasesCashN"), GetMsg("HeaderRepN"))
                        Exit Function
                    Else
                        ' The tax account is required only when TaxAmount is nonzero. A NULL
                        ' amount reads as 0 through Val and skips the check.
                        If Val(Tb1.Rows(0).Item("TaxAmount")) <> 0 Then
                            If objSettAcc(33) = "0" Then
                                ValdationPostDoc = False
                                MessageBox.Show(GetMsg("TaxPurchase"), GetMsg("HeaderRepN"))
                                Exit Function
                            End If
                        End If
                        Call SaveRecord(Tb1.Rows(0).Item("DateGr").ToString, Tb1.Rows(0).Item("TimeIN").ToString, 2, Tb1, Net, AccIDCash, AccInvItem, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                    End If
                Else
                    ' Credit-type purchase path, which also needs the tax account whenever there
                    ' is a tax amount.
                    AccIDCash = objSettAcc(3) 'AccPlan 
                    AccInvItem = Tb1.Rows(0).Item("CustomerAccID").ToString
                    If AccIDCash = "0" Or AccInvItem = "0" Then
                        ValdationPostDoc = False
                        MessageBox.Show(GetMsg("PurchasesCreditN"), GetMsg("HeaderRepN"))
                        Exit Function
                    Else
                        If Val(Tb1.Rows(0).Item("TaxAmount")) <> 0 Then
                            If objSettAcc(33) = "0" Then
                                ValdationPostDoc = False
                                MessageBox.Show(GetMsg("TaxPurchase"), GetMsg("HeaderRepN"))
                                Exit Function
                            End If
                        End If
                        Call SaveRecord(Tb1.Rows(0).Item("DateGr").ToString, Tb1.Rows(0).Item("TimeIN").ToString, 2, Tb1, Net, AccIDCash, AccInvItem, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                    End If
                End If
            ElseIf Frm = 13 Then 'PurchaseR
                ' Code 13 follows the same cash and credit split as code 12, with its own settings
                ' accounts and the same tax account at index 33.
                If Tb1.Rows(0).Item("PayType") = 0 Then
                    AccIDCash = objSettAcc(6) 'RpurchasesCash
                    AccInvItem = Tb1.Rows(0).Item("MAccID").ToString

                    If AccIDCash = "0" Or AccInvItem = "0" Then
                        ValdationPostDoc = False
                        MessageBox.Show(GetMsg("RePurchasesCashN"), GetMsg("HeaderRepN"))
                        Exit Function
                    Else
                        If Val(Tb1.Rows(0).Item("TaxAmount")) <> 0 Then
                            If objSettAcc(33) = "0" Then
                                ValdationPostDoc = False
                                MessageBox.Show(GetMsg("TaxPurchase"), GetMsg("HeaderRepN"))
                                Exit Function
                            End If
                        End If
                        Call SaveRecord(Tb1.Rows(0).Item("DateGr").ToString, Tb1.Rows(0).Item("TimeIN").ToString, 2, Tb1, Net, AccIDCash, AccInvItem, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                    End If
                Else
                    AccIDCash = objSettAcc(7) 'rPurchases Credit 
                    AccInvItem = Tb1.Rows(0).Item("CustomerAccID").ToString

                    If AccIDCash = "0" Or AccInvItem = "0" Then
                        ValdationPostDoc = False
                        MessageBox.Show(GetMsg("RPurchasesCreditN"), GetMsg("HeaderRepN"))
                        Exit Function
                    Else
                        If Val(Tb1.Rows(0).Item("TaxAmount")) <> 0 Then
                            If objSettAcc(33) = "0" Then
                                ValdationPostDoc = False
                                MessageBox.Show(GetMsg("TaxPurchase"), GetMsg("HeaderRepN"))
                                Exit Function
                            End If
                        End If
                        Call SaveRecord(Tb1.Rows(0).Item("DateGr").ToString, Tb1.Rows(0).Item("TimeIN").ToString, 2, Tb1, Net, AccIDCash, AccInvItem, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                    End If
                End If
            ElseIf Frm = 9 Then ' Sales
                ' Code 9 follows the cash and credit split. Sales-side codes 9 and 10 check the
                ' tax account at index 32 instead of 33.
                If Tb1.Rows(0).Item("PayType") = 0 Then
                    AccIDCash = objSettAcc(0) ' Name=AccCashSales Location=1

                    AccInvItem = Tb1.Rows(0).Item("MAccID").ToString
                    If AccIDCash = "0" Or AccInvItem = "0" Then
                        ValdationPostDoc = False
                        MessageBox.Show(GetMsg("AccCashSalesN"), GetMsg("HeaderRepN"))
                        Exit Function
                    Else
                        If Val(Tb1.Rows(0).Item("TaxAmount")) <> 0 Then
                            If objSettAcc(32) = "0" Then
                                ValdationPostDoc = False
                                MessageBox.Show(GetMsg("TaxSales"), GetMsg("HeaderRepN"))
                                Exit Function
                            End If
                        End If
                        ' Only the cash branch of code 9 checks PointAmount. A nonzero value
                        ' requires the account at index 39, which the credit branch never checks.
                        If Val(Tb1.Rows(0).Item("PointAmount").ToString) <> 0 Then
                            If objSettAcc(39) = "0" Then
                                ValdationPostDoc = False
                                MessageBox.Show(GetMsg("AccountPoint"), GetMsg("HeaderRepN"))
                                Exit Function
                            End If
                        End If
                        Call SaveRecord(Tb1.Rows(0).Item("DateGr").ToString, Tb1.Rows(0).Item("TimeIN").ToString, 2, Tb1, Net, AccIDCash, AccInvItem, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                    End If
                Else
                    ' The credit branch uses the header's CustomerAccID as its second account.
                    AccIDCash = objSettAcc(1) ' AccSalesCash Location=2
                    AccInvItem = Tb1.Rows(0).Item("CustomerAccID").ToString
                    If AccIDCash = "0" Or AccInvItem = "0" Then
                        ValdationPostDoc = False
                        MessageBox.Show(GetMsg("AccCreditSalesN"), GetMsg("HeaderRepN"))
                        Exit Function
                    Else
                        If Val(Tb1.Rows(0).Item("TaxAmount")) <> 0 Then
                            If objSettAcc(32) = "0" Then
                                ValdationPostDoc = False
                                MessageBox.Show(GetMsg("TaxSales"), GetMsg("HeaderRepN"))
                                Exit Function
                            End If
                        End If
                        Call SaveRecord(Tb1.Rows(0).Item("DateGr").ToString, Tb1.Rows(0).Item("TimeIN").ToString, 2, Tb1, Net, AccIDCash, AccInvItem, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                    End If
                End If

            ElseIf Frm = 10 Then 'SalesR
                ' Code 10 mirrors code 9 with its own settings accounts. It has no points check.
                If Tb1.Rows(0).Item("PayType") = 0 Then
                    AccIDCash = objSettAcc(4) ' ACCRetSales Location=1
                    AccInvItem = Tb1.Rows(0).Item("MAccID").ToString
                    If AccIDCash = "0" Or AccInvItem = "0" Then
                        ValdationPostDoc = False
                        MessageBox.Show(GetMsg("AccRetCashN"), GetMsg("HeaderRepN"))
                        Exit Function
                    Else
                        If Val(Tb1.Rows(0).Item("TaxAmount")) <> 0 Then
                            If objSettAcc(32) = "0" Then
                                ValdationPostDoc = False
                                MessageBox.Show(GetMsg("TaxSales"), GetMsg("HeaderRepN"))
                                Exit Function
                            End If
                        End If
                        Call SaveRecord(Tb1.Rows(0).Item("DateGr").ToString, Tb1.Rows(0).Item("TimeIN").ToString, 2, Tb1, Net, AccIDCash, AccInvItem, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                    End If
                Else
                    AccIDCash = objSettAcc(5) ' Location =2
                    AccInvItem = Tb1.Rows(0).Item("CustomerAccID").ToString
                    If AccIDCash = "0" Or AccInvItem = "0" Then
                        ValdationPostDoc = False
                        MessageBox.Show(GetMsg("AccRetCreditN"), GetMsg("HeaderRepN"))
                        Exit Function
                    Else
                        If Val(Tb1.Rows(0).Item("TaxAmount")) <> 0 Then
                            If objSettAcc(32) = "0" Then
                                ValdationPostDoc = False
                                MessageBox.Show(GetMsg("TaxSales"), GetMsg("HeaderRepN"))
                                Exit Function
                            End If
                        End If
                        Call SaveRecord(Tb1.Rows(0).Item("DateGr").ToString, Tb1.Rows(0).Item("TimeIN").ToString, 2, Tb1, Net, AccIDCash, AccInvItem, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                    End If
                End If
            ElseIf Frm = 14 Or Frm = 15 Or Frm = 17 Or Frm = 37 Then 'Vouchers
                ' Voucher codes skip every account check. DateVoucher goes in the time position,
                ' the mode is 1, both account arguments are 1, and VoucherCode is the document
                ' number.
                Call SaveRecord(Tb1.Rows(0).Item("DateGr").ToString, Tb1.Rows(0).Item("DateVoucher").ToString, 1, Tb1, Net, 1, 1, Frm, Tb1.Rows(0).Item("VoucherCode").ToString)
            ElseIf Frm = 16 Then ' Adjustment
                ' Code 16 posts row by row through UpdateTrail instead of SaveRecord.
                Dim I1 As Integer
                For I1 = 0 To Tb1.Rows.Count - 1
                    ' Rows with a NULL date are skipped and never reach UpdateTrail.
                    If IsDBNull(Tb1.Rows(I1).Item("DateGr")) Then
                        Continue For
                    End If

                    ' Debit and credit pass through Val, so NULL or non-numeric amounts post as 0.
                    Call UpdateTrail(Tb1.Rows(I1).Item("AccID").ToString, Tb1.Rows(I1).Item("DateGr").ToString, Val(Tb1.Rows(I1).Item("Debit").ToString), Val(Tb1.Rows(I1).Item("Credit").ToString), Tb1.Rows(I1).Item("CostCenterID").ToString)
                    ' This runs once for each row not skipped, always with the same InvoiceCode. A
                    ' movement with three accounts calls it three times.
                    Call UpdateGaidPosting(InvoiceCode)
                Next
            ElseIf Frm = 18 Or Frm = 19 Then 'ExpensSub Cred
                ' Expense codes 18 and 19 stamp the current clock time as HH:mm, use mode 1 and
                ' pass "0" for both accounts.
                Call SaveRecord(Tb1.Rows(0).Item("DateGr").ToString, Format(Now, "HH:mm"), 1, Tb1, Net, 0, 0, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
            ElseIf Frm = 21 Then ' Fixed Assets Depration
                ' For asset codes an unset account shows up as an empty string, because a NULL
                ' column becomes "" through ToString, so the checks compare with "" rather than
                ' "0".
                If Tb1.Rows(0).Item("AccExID").ToString = "" Then
                    ValdationPostDoc = False
                    MessageBox.Show(GetMsg("SelectAssertAccEx"), GetMsg("HeaderRepN"))
                    Exit Function
                End If
                If Tb1.Rows(0).Item("AccDeID").ToString = "" Then
                    ValdationPostDoc = False
                    MessageBox.Show(GetMsg("SelectAssertAccDe"), GetMsg("HeaderRepN"))
                    Exit Function
                End If
                ' Depreciation posts with mode 3, dated by ToDate, with the two asset accounts and
                ' AssetNos as the document number.
                Call SaveRecord(Tb1.Rows(0).Item("ToDate").ToString, Format(Now, "HH:mm"), 3, Tb1, Net, Tb1.Rows(0).Item("AccExID").ToString, Tb1.Rows(0).Item("AccDeID").ToString, Frm, Tb1.Rows(0).Item("AssetNos").ToString)

            ElseIf Frm = 22 Then 'Fixed Assets Remove
                If Tb1.Rows(0).Item("AccExID").ToString = "" Then
                    ValdationPostDoc = False
                    MessageBox.Show(GetMsg("SelectAssertAccEx"), GetMsg("HeaderRepN"))
                    Exit Function
                End If
                If Tb1.Rows(0).Item("AccDeID").ToString = "" Then
                    ValdationPostDoc = False
                    MessageBox.Show(GetMsg("SelectAssertAccDe"), GetMsg("HeaderRepN"))
                    Exit Function
                End If

                ' Removal also requires the asset, cash and profit accounts. They are not passed
                ' separately; they reach SaveRecord only as columns of Tb1.
                If Tb1.Rows(0).Item("AccID").ToString = "" Then
                    ValdationPostDoc = False
                    MessageBox.Show(GetMsg("SelectAssAcc"), GetMsg("HeaderRepN"))
                    Exit Function
                End If
                If Tb1.Rows(0).Item("AccCashID").ToString = "" Then
                    ValdationPostDoc = False
                    MessageBox.Show(GetMsg("SelectAssertAccCash"), GetMsg("HeaderRepN"))
                    Exit Function
                End If
                If Tb1.Rows(0).Item("AccProfitID").ToString = "" Then
                    ValdationPostDoc = False
                    MessageBox.Show(GetMsg("SelectAssertAccProfit"), GetMsg("HeaderRepN"))
                    Exit Function
                End If
                ' Removal is dated by DateRemove and uses AssetCode as its document number.
                Call SaveRecord(Tb1.Rows(0).Item("DateRemove").ToString, Format(Now, "HH:mm"), 3, Tb1, Net, Tb1.Rows(0).Item("AccExID").ToString, Tb1.Rows(0).Item("AccDeID").ToString, Frm, Tb1.Rows(0).Item("AssetCode").ToString)

            ElseIf Frm = 23 Then
                ' Code 23 posts from the settings account at index 28 to the one at index 11.
                ' Codes 24 and 28 use the same two accounts in reverse order.
                AccIDCash = objSettAcc(28) 'WarhouseProduction
                AccInvItem = objSettAcc(11) 'StoreSales

                If AccIDCash = "0" Or AccInvItem = "0" Then
                    ValdationPostDoc = False
                    MessageBox.Show(GetMsg("InveStockProduction"), GetMsg("HeaderRepN"))
                    Exit Function
                Else
                    Call SaveRecord(Tb1.Rows(0).Item("DateGr").ToString, Tb1.Rows(0).Item("TimeIN").ToString, 2, Tb1, Net, AccIDCash, AccInvItem, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                End If
            ElseIf Frm = 24 Then ' Un Production 
                ' Code 24 reverses the account order of code 23.
                AccIDCash = objSettAcc(11) ' StoreSales
                AccInvItem = objSettAcc(28) ' WarhouseProduction

                If AccIDCash = "0" Or AccInvItem = "0" Then
                    ValdationPostDoc = False
                    MessageBox.Show(GetMsg("InveStockProduction"), GetMsg("HeaderRepN"))
                    Exit Function
                Else
                    Call SaveRecord(Tb1.Rows(0).Item("DateGr").ToString, Tb1.Rows(0).Item("TimeIN").ToString, 2, Tb1, Net, AccIDCash, AccInvItem, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                End If

            ElseIf Frm = 28 Then ' Diserd
                ' Code 28 uses the same account order as code 24.
                AccIDCash = objSettAcc(11) ' StoreSales
                AccInvItem = objSettAcc(28) ' WarhouseProduction

                If AccIDCash = "0" Or AccInvItem = "0" Then
                    ValdationPostDoc = False
                    MessageBox.Show(GetMsg("InveStockProduction"), GetMsg("HeaderRepN"))
                    Exit Function
                Else
                    Call SaveRecord(Tb1.Rows(0).Item("DateGr").ToString, Tb1.Rows(0).Item("TimeIN").ToString, 2, Tb1, Net, AccIDCash, AccInvItem, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)
                End If
            ElseIf Frm = 30 Or Frm = 31 Then
                ' For codes 30 and 31 the first account comes from the header (MAccID for PayType
                ' 0, otherwise CustomerAccID) and the second from settings index 8.
                If Tb1.Rows(0).Item("PayType") = 0 Then
                    AccIDCash = Tb1.Rows(0).Item("MAccID").ToString
                    AccInvItem = objSettAcc(8) ' AccPurchases CreditID Location=2
                    If AccIDCash = "0" Or AccInvItem = "0" Then
                        ValdationPostDoc = False
                        MessageBox.Show(GetMsg("AccCashBooking"), GetMsg("HeaderRepN"))
                        Exit Function
                    End If
                Else
                    AccIDCash = Tb1.Rows(0).Item("CustomerAccID").ToString
                    AccInvItem = objSettAcc(8)  ' AccPurchases CreditID Location=2
                    If AccIDCash = "0" Or AccInvItem = "0" Then
                        ValdationPostDoc = False
                        MessageBox.Show(GetMsg("AccCreditBooking"), GetMsg("HeaderRepN"))
                        Exit Function
                    End If
                End If
                ' This call is shared by both pay-type branches and is reached only when neither
                ' check exited first.
                Call SaveRecord(Tb1.Rows(0).Item("DateGr").ToString, Tb1.Rows(0).Item("TimeIN").ToString, 2, Tb1, Net, AccIDCash, AccInvItem, Frm, Tb1.Rows(0).Item("InvoiceID").ToString)

            ElseIf Frm = 101 Then 'Loans
                ' A loan posts between the AccIDL and AccFundID accounts on its own row, dated by
                ' LoanOrderDate with the current time.
                AccIDCash = Tb1.Rows(0).Item("AccIDL").ToString
                AccInvItem = Tb1.Rows(0).Item("AccFundID").ToString
                If AccIDCash = "0" Or AccInvItem = "0" Then
                    ValdationPostDoc = False
                    MessageBox.Show(GetMsg("ExpeeFundEmpAcc"), GetMsg("HeaderRepN"))
                    Exit Function
                Else
                    Call SaveRecord(Tb1.Rows(0).Item("LoanOrderDate").ToString, Format(Now, "HH:mm"), 1, Tb1, Net, AccIDCash, AccInvItem, Frm, Tb1.Rows(0).Item("LoanOrderNo").ToString)
                End If
            ElseIf Frm = 103 Or Frm = 102 Then 'PayRolls And TempPayRolls
                ' Both payroll codes need HR settings index 20. Code 103 also needs a BankID on
                ' the payroll row, while code 102 needs AccIDDe.
                If Frm = 103 Then
                    If objSettAccHR(20) = "0" Or Tb1.Rows(0).Item("BankID").ToString = "" Then
                        ValdationPostDoc = False
                        MessageBox.Show(GetMsg("ExFundSalaEmpAcc"), GetMsg("HeaderRepN"))
                        Exit Function
                    End If
                Else
                    If objSettAccHR(20) = "0" Or Tb1.Rows(0).Item("AccIDDe").ToString = "" Then
                        ValdationPostDoc = False
                        MessageBox.Show(GetMsg("ExpeeSalarEmpAcc"), GetMsg("HeaderRepN"))
                        Exit Function
                    End If
                End If

                ' An account for loans is required only when the payroll includes a positive Loan
                ' amount.
                If Val(Tb1.Rows(0).Item("Loan").ToString) > 0 Then
                    If Tb1.Rows(0).Item("AccIDL").ToString = "0" Then
                        ValdationPostDoc = False
                        MessageBox.Show(GetMsg("ExpeeFundEmpAcc"), GetMsg("HeaderRepN"))
                        Exit Function
                    End If
                End If
                ' Absence and other deductions are added before comparing. Example: AbesnAmount 50
                ' with TotalDeduction 0 gives 50, so HR index 22 must be set.
                If Val(Tb1.Rows(0).Item("AbesnAmount").ToString) + Val(Tb1.Rows(0).Item("TotalDeduction").ToString) > 0 Then
                    If objSettAccHR(22) = "0" Then
                        ValdationPostDoc = False
                        MessageBox.Show(GetMsg("AbsenEmpAcc"), GetMsg("HeaderRepN"))
                        Exit Function
                    End If
                End If
                ' HR index 25 is required for every payroll, whatever its amounts.
                If objSettAccHR(25) = "0" Then
                    ValdationPostDoc = False
                    MessageBox.Show(GetMsg("BounsEmpAcc"), GetMsg("HeaderRepN"))
                    Exit Function
                End If
                ' The account at HR index 29 is needed only when AllowanceLeave is positive.
                If Val(Tb1.Rows(0).Item("AllowanceLeave").ToString) > 0 Then
                    If objSettAccHR(29) = "0" Then
                        ValdationPostDoc = False
                        MessageBox.Show(GetMsg("AllowanceLeave"), GetMsg("HeaderRepN"))
                        Exit Function
                    End If
                End If

                If Frm = 103 Then
                    ' Mode 6 is used for payrolls. The second account is the row's BankID for 103
                    ' or AccIDDe for 102, passed as the raw column value rather than text.
                    Call SaveRecord(Tb1.Rows(0).Item("PayRollDate").ToString, Format(Now, "HH:mm"), 6, Tb1, Net, objSettAccHR(20), Tb1.Rows(0).Item("BankID"), Frm, Tb1.Rows(0).Item("PayRollID").ToString)
                Else
                    Call SaveRecord(Tb1.Rows(0).Item("PayRollDate").ToString, Format(Now, "HH:mm"), 6, Tb1, Net, objSettAccHR(20), Tb1.Rows(0).Item("AccIDDe"), Frm, Tb1.Rows(0).Item("PayRollID").ToString)
                End If


            ElseIf Frm = 104 Then 'Settlement
                ' A settlement needs AccIDE and BankID on its row, then the same loan and
                ' deduction checks as payroll.
                If Tb1.Rows(0).Item("AccIDE").ToString = "0" Or Tb1.Rows(0).Item("BankID").ToString = "" Then
                    ValdationPostDoc = False
                    MessageBox.Show(GetMsg("ExFundSalaEmpAcc"), GetMsg("HeaderRepN"))
                    Exit Function
                End If
                If Val(Tb1.Rows(0).Item("Loan").ToString) > 0 Then
                    If Tb1.Rows(0).Item("AccIDL").ToString = "0" Then
                        ValdationPostDoc = False
                        MessageBox.Show(GetMsg("ExpeeFundEmpAcc"), GetMsg("HeaderRepN"))
                        Exit Function
                    End If
                End If
                If Val(Tb1.Rows(0).Item("AbesnAmount").ToString) + Val(Tb1.Rows(0).Item("TotalDeduction").ToString) > 0 Then
                    If objSettAccHR(22) = "0" Then
                        ValdationPostDoc = False
                        MessageBox.Show(GetMsg("AbsenEmpAcc"), GetMsg("HeaderRepN"))
                        Exit Function
                    End If
                End If
                ' A positive ticket amount requires HR index 28, the same account code 107 posts
                ' to.
                If Val(Tb1.Rows(0).Item("TickAmount").ToString) > 0 Then
                    If objSettAccHR(28) = "0" Then
                        ValdationPostDoc = False
                        MessageBox.Show(GetMsg("TravelTicketAcc"), GetMsg("HeaderRepN"))
                        Exit Function
                    End If
                End If
                If Val(Tb1.Rows(0).Item("OpenBalance").ToString) > 0 Then
                    If Tb1.Rows(0).Item("AccIDE").ToString = "0" Then
                        ValdationPostDoc = False
                        MessageBox.Show(GetMsg("ExpeeEmpAcc"), GetMsg("HeaderRepN"))
                        Exit Function
                    End If
                End If
                ' HR indexes 25 and 26 are both required for every settlement, whatever its
                ' amounts.
                If objSettAccHR(25) = "0" Then
                    ValdationPostDoc = False
                    MessageBox.Show(GetMsg("BounsEmpAcc"), GetMsg("HeaderRepN"))
                    Exit Function
                End If

                If objSettAccHR(26) = "0" Then
                    ValdationPostDoc = False
                    MessageBox.Show(GetMsg("SettlementEmp"), GetMsg("HeaderRepN"))
                    Exit Function
                End If

                ' The settlement posts with mode 1 between HR index 26 and the row's AccIDE,
                ' numbered by SettNo.
                Call SaveRecord(Tb1.Rows(0).Item("SettDate").ToString, Format(Now, "HH:mm"), 1, Tb1, Net, objSettAccHR(26), Tb1.Rows(0).Item("AccIDE"), Frm, Tb1.Rows(0).Item("SettNo").ToString)
            ElseIf Frm = 105 Then 'Ohda
                ' Custody rows are checked against empty strings rather than "0", so a stored "0"
                ' account passes here.
                AccIDCash = Tb1.Rows(0).Item("AccIDO").ToString
                AccInvItem = Tb1.Rows(0).Item("AccFundID").ToString
                If AccIDCash = "" Or AccInvItem = "" Then
                    ValdationPostDoc = False
                    MessageBox.Show(GetMsg("AhodaEmpAcc"), GetMsg("HeaderRepN"))
                    Exit Function
                Else
                    Call SaveRecord(Tb1.Rows(0).Item("OhdaOrderDate").ToString, Format(Now, "HH:mm"), 1, Tb1, Net, AccIDCash, AccInvItem, Frm, Tb1.Rows(0).Item("OhdaOrderNo").ToString)
                End If
            ElseIf Frm = 106 Then 'Bouns
                ' A bonus pairs HR index 25 with the row's AccIDDe. The settings side fails on "0"
                ' and the row side on an empty string.
                AccIDCash = objSettAccHR(25) 'AccExtraWork
                AccInvItem = Tb1.Rows(0).Item("AccIDDe").ToString 'AccFundSal
                If AccIDCash = "0" Or AccInvItem = "" Then
                    ValdationPostDoc = False
                    MessageBox.Show(GetMsg("BounsEmpAcc"), GetMsg("HeaderRepN"))
                    Exit Function
                Else
                    Call SaveRecord(Tb1.Rows(0).Item("BonusOrderDate").ToString, Format(Now, "HH:mm"), 1, Tb1, Net, AccIDCash, AccInvItem, Frm, Tb1.Rows(0).Item("BonusOrderNo").ToString)
                End If
            ElseIf Frm = 107 Then 'Travel Tickets
                ' Travel tickets use HR index 28 with the same mixed "0" and empty-string checks
                ' as bonuses.
                AccIDCash = objSettAccHR(28) 'AccTravelTickets
                AccInvItem = Tb1.Rows(0).Item("AccIDDe").ToString 'AccFundSal
                If AccIDCash = "0" Or AccInvItem = "" Then
                    ValdationPostDoc = False
                    MessageBox.Show(GetMsg("TravelTicketAcc"), GetMsg("HeaderRepN"))
                    Exit Function
                Else
                    Call SaveRecord(Tb1.Rows(0).Item("TicOrderDate").ToString, Format(Now, "HH:mm"), 1, Tb1, Net, AccIDCash, AccInvItem, Frm, Tb1.Rows(0).Item("TicOrderNo").ToString)
                End If
            End If

        Catch ex As Exception

        End Try


    End Function



End Class
