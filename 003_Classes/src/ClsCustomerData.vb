' Loads one customer or provider record from View_CustomersProviders into the public fields of the
' instance, chosen either by customer ID (GetAccountsTree) or by account ID
' (GetAccountsTreeByAccountID), always within one branch and one FrmValueCust value. Both lookups
' run the same query shape, read the first row only and copy its columns into fields, including a
' current balance computed from AccountBalance by a subquery. The instance is the result: callers
' construct it, call one lookup, then read the fields. When no row matches, some of the fields are
' reset to the constructor defaults, and any exception ends the call quietly.
Imports System.Data.SqlClient
Public Class ClsCustomerData
    Public CustomerID As Integer
    Public CustomerAccID As String
    Public CustomerName As String
    Public CustomerTypeTax As Integer
    Public CustomerPerDis As Decimal
    Public CustomerPriceTypeID As Integer
    Public CustomerSalesmanID As Integer
    Public CustomerEmail As String
    Public CustomerPeriod As Decimal
    Public CustomerMaxBal As Decimal
    Public CustomerBal As Decimal
    Public CustomerPCType As Integer
    Public CustomerIdnNo As String
    Public CustomerMobileNo As String
    Public CustomerTaxNo As String
    Public CustomerAddress As String
    Public CustomerStats As Boolean
    Public CustomerExtraNo As String
    Public CustomerBulidNo As String
    Public CustomerDistrict As String
    Public CustomerPBox As String
    Public CustomerCountry As String
    Public CustomerCity As String
    Public CustomerTyIdNo As String
    Public CustomerSpOffersID As String
    ''' <summary>
    ''' Defaults match the no-match branch of the lookups: taxable (1), status True and special
    ''' offer ID "0", with other numbers at 0 and text empty.
    ''' </summary>
    Public Sub New()
        CustomerID = 0
        CustomerAccID = ""
        CustomerName = ""
        CustomerTypeTax = 1
        CustomerPerDis = 0
        CustomerPriceTypeID = 0
        CustomerSalesmanID = 0
        CustomerEmail = ""
        CustomerPeriod = 0
        CustomerMaxBal = 0
        CustomerBal = 0
        CustomerPCType = 0
        CustomerIdnNo = ""
        CustomerMobileNo = ""
        CustomerTaxNo = ""
        CustomerAddress = ""
        CustomerStats = True
        CustomerExtraNo = ""
        CustomerBulidNo = ""
        CustomerDistrict = ""
        CustomerPBox = ""
        CustomerCountry = ""
        CustomerCity = ""
        CustomerTyIdNo = ""
        CustomerSpOffersID = "0"
    End Sub


    ''' <summary>
    ''' Selects the row whose ProviderCustomerID equals CustID in branch BrID with FrmValueCust
    ''' equal to CustFrm; all three are passed to the query as string parameters.
    ''' </summary>
    Sub GetAccountsTree(ByVal CustID As String, ByVal CustFrm As String, ByVal BrID As String)
        Try
            Dim Myconn As New SqlClient.SqlConnection
            Dim Mycomm As New SqlClient.SqlCommand
            Dim MyRead As SqlClient.SqlDataReader

            ' Each call opens a new connection from SqlConstring and closes it at the end, so an
            ' instance holds no open connection between calls.
            Myconn.ConnectionString = SqlConstring
            Mycomm.Connection = Myconn
            If Myconn.State = ConnectionState.Closed Then Myconn.Open()

            ' CurrentBalance is StartDebit-StartCredit+BalanceDebit-BalanceCredit for the same
            ' account and branch, e.g. 500-100+300-200 = 500. ISNULL turns a NULL in any term into
            ' 0, but when no AccountBalance row exists the subquery itself is NULL, which Val
            ' later turns into 0.
            Mycomm.CommandText = "SELECT *,(Select ISNULL(StartDebit-StartCredit+BalanceDebit-BalanceCredit,0) from AccountBalance where AccID=View_CustomersProviders.AccID and BranchID=View_CustomersProviders.BranchID) as CurrentBalance FROM View_CustomersProviders WHERE  BranchID=@BrID And ProviderCustomerID=@CustID And FrmValueCust=@CustFrm"
            Mycomm.Parameters.AddWithValue("@BrID", BrID)
            Mycomm.Parameters.AddWithValue("@CustID", CustID)
            Mycomm.Parameters.AddWithValue("@CustFrm", CustFrm)
            MyRead = Mycomm.ExecuteReader

            ' Only the first returned row is used; any further matches are ignored.
            If (MyRead.Read) Then
                ' CustomerID takes ProviderCustomerCode, not the ProviderCustomerID used in the
                ' filter, converted from text to Integer. Assignments run top to bottom, so if one
                ' conversion throws, the fields after it keep their earlier values.
                CustomerID = MyRead("ProviderCustomerCode").ToString
                CustomerAccID = MyRead("AccID").ToString
                ' For any currentLanguage other than exactly "ar-Sa" or "en-Us", CustomerName is
                ' left as it was.
                If currentLanguage = "ar-Sa" Then
                    CustomerName = MyRead("PCName").ToString
                Else
                    If currentLanguage = "en-Us" Then
                        CustomerName = MyRead("PCNameEng").ToString
                    End If
                End If
                ' Only the text "False" marks the customer non-taxable (0); True, NULL (empty
                ' text) or any other value gives 1.
                If MyRead("Taxable").ToString = "False" Then
                    CustomerTypeTax = 0
                Else
                    CustomerTypeTax = 1
                End If
                CustomerPerDis = MyRead("DiscountPriceValue").ToString
                CustomerPriceTypeID = MyRead("DiscountPriceType").ToString
                CustomerSalesmanID = MyRead("SalemanID").ToString
                CustomerEmail = MyRead("EMail").ToString
                CustomerMobileNo = MyRead("Mobile").ToString
                CustomerAddress = MyRead("PCAddress").ToString


                CustomerPCType = MyRead("PCType").ToString
                CustomerStats = MyRead("PcStatus").ToString
                CustomerExtraNo = MyRead("PCExtraNo").ToString
                CustomerBulidNo = MyRead("PCBulidNo").ToString
                CustomerDistrict = MyRead("PCIDistrict").ToString
                CustomerPBox = MyRead("Zip").ToString
                CustomerTaxNo = MyRead("TaxNo").ToString

                ' These three go through Val, so an empty or NULL value becomes 0 instead of
                ' failing conversion, e.g. "30" gives 30 and "" gives 0.
                CustomerPeriod = Val(MyRead("AccPeriod").ToString)
                CustomerMaxBal = Val(MyRead("MaxBalance").ToString)
                CustomerBal = Val(MyRead("CurrentBalance").ToString)

                ' Country and city always come from the Arabic-name columns, whatever
                ' currentLanguage is.
                CustomerCountry = MyRead("CConNameArb").ToString
                CustomerCity = MyRead("CityNameArb").ToString
                CustomerIdnNo = MyRead("IdnitityNo").ToString
                CustomerTyIdNo = MyRead("IndTypeCode").ToString

                ' Val gives 0 for an empty or NULL SpecialOffersID, which is stored in the String
                ' field as "0".
                CustomerSpOffersID = Val(MyRead("SpecialOffersID").ToString)
            Else
                ' Only some fields are reset here: CustomerMobileNo, CustomerDistrict,
                ' CustomerPBox, CustomerCountry, CustomerPeriod and CustomerTyIdNo keep the values
                ' from any earlier lookup on the same instance.
                CustomerID = 0
                CustomerAccID = 0
                CustomerName = ""
                CustomerTaxNo = ""
                CustomerAddress = ""
                CustomerBal = 0
                CustomerPerDis = 0
                CustomerMaxBal = 0
                CustomerBulidNo = ""
                CustomerExtraNo = ""
                CustomerEmail = ""
                CustomerCity = ""

                CustomerStats = True
                CustomerPCType = 0
                CustomerTypeTax = 1
                CustomerSpOffersID = 0
                CustomerPriceTypeID = 0
                CustomerSalesmanID = 0
                CustomerIdnNo = ""

            End If
            ' The empty Catch below means any exception, from opening the connection to a failed
            ' conversion, ends the call with no signal to the caller.
            Mycomm.Dispose()
            MyRead.Close()
            Myconn.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Matches GetAccountsTree except that the row is selected by AccID. Column mapping, balance
    ''' subquery and no-match reset are the same, so a change to one method normally needs the same
    ''' change in the other.
    ''' </summary>
    Sub GetAccountsTreeByAccountID(ByVal AccID As String, ByVal CustFrm As String, ByVal BrID As String)
        Try
            Dim Myconn As New SqlClient.SqlConnection
            Dim Mycomm As New SqlClient.SqlCommand
            Dim MyRead As SqlClient.SqlDataReader

            Myconn.ConnectionString = SqlConstring
            Mycomm.Connection = Myconn
            If Myconn.State = ConnectionState.Closed Then Myconn.Open()

            Mycomm.CommandText = "SELECT *,(Select ISNULL(StartDebit-StartCredit+BalanceDebit-BalanceCredit,0) from AccountBalance where AccID=View_CustomersProviders.AccID and BranchID=View_CustomersProviders.BranchID) as CurrentBalance FROM View_CustomersProviders WHERE  BranchID=@BrID And AccID=@AccID And FrmValueCust=@CustFrm"
            Mycomm.Parameters.AddWithValue("@BrID", BrID)
            Mycomm.Parameters.AddWithValue("@AccID", AccID)
            Mycomm.Parameters.AddWithValue("@CustFrm", CustFrm)
            MyRead = Mycomm.ExecuteReader

            ' As in the other lookup, only the first matching row is read.
            If (MyRead.Read) Then
                CustomerID = MyRead("ProviderCustomerCode").ToString
                CustomerAccID = MyRead("AccID").ToString
                If currentLanguage = "ar-Sa" Then
                    CustomerName = MyRead("PCName").ToString
                Else
                    If currentLanguage = "en-Us" Then
                        CustomerName = MyRead("PCNameEng").ToString
                    End If
                End If
                If MyRead("Taxable").ToString = "False" Then
                    CustomerTypeTax = 0
                Else
                    CustomerTypeTax = 1
                End If
                CustomerPerDis = MyRead("DiscountPriceValue").ToString
                CustomerPriceTypeID = MyRead("DiscountPriceType").ToString
                CustomerSalesmanID = MyRead("SalemanID").ToString
                CustomerEmail = MyRead("EMail").ToString
                CustomerMobileNo = MyRead("Mobile").ToString
                CustomerAddress = MyRead("PCAddress").ToString


                CustomerPCType = MyRead("PCType").ToString
                CustomerStats = MyRead("PcStatus").ToString
                CustomerExtraNo = MyRead("PCExtraNo").ToString
                CustomerBulidNo = MyRead("PCBulidNo").ToString
                CustomerDistrict = MyRead("PCIDistrict").ToString
                CustomerPBox = MyRead("Zip").ToString
                CustomerTaxNo = MyRead("TaxNo").ToString

                CustomerPeriod = Val(MyRead("AccPeriod").ToString)
                CustomerMaxBal = Val(MyRead("MaxBalance").ToString)
                CustomerBal = Val(MyRead("CurrentBalance").ToString)

                CustomerCountry = MyRead("CConNameArb").ToString
                CustomerCity = MyRead("CityNameArb").ToString
                CustomerIdnNo = MyRead("IdnitityNo").ToString
                CustomerTyIdNo = MyRead("IndTypeCode").ToString

                CustomerSpOffersID = Val(MyRead("SpecialOffersID").ToString)

            Else
                ' The same partial reset as GetAccountsTree; CustomerMobileNo, CustomerCountry and
                ' the other fields not listed keep their values.
                CustomerID = 0
                CustomerAccID = 0
                CustomerName = ""
                CustomerTaxNo = ""
                CustomerAddress = ""
                CustomerBal = 0
                CustomerPerDis = 0
                CustomerMaxBal = 0
                CustomerBulidNo = ""
                CustomerExtraNo = ""
                CustomerEmail = ""
                CustomerCity = ""

                CustomerStats = True
                CustomerPCType = 0
                CustomerTypeTax = 1
                CustomerSpOffersID = 0
                CustomerPriceTypeID = 0
                CustomerSalesmanID = 0
                CustomerIdnNo = ""
            End If
            Mycomm.Dispose()
            MyRead.Close()
            Myconn.Close()
        Catch ex As Exception
        End Try
    End Sub

End Class
