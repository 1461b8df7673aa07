' Holds company and branch details, loaded by GetCompanyInfo from one query that pairs the branch
' view with the company view. Every field starts as an empty string and keeps its previous value
' when no row matches or the query throws. The identity block (CompanyName, VAT and registration
' numbers, address parts) comes from the branch when the branch has its own VAT number and from
' the company otherwise. Names, contact details and branch names are read from fixed columns.
Imports System.Data.SqlClient
Public Class ClsCompanyInfo
    Public CompNameArb As String = ""
    Public CompNameEng As String = ""
    Public CompAddressArb As String = ""
    Public CompAddressEng As String = ""


    ''' <summary>
    ''' Identity and address fields that GetCompanyInfo fills from either company or branch columns,
    ''' depending on BWVatNo.
    ''' </summary>
    Public CompanyName As String = ""
    Public CompStreet As String = ""
    Public CompVatNo As String = ""
    Public CompCRNNo As String = ""
    Public CompBuildingNo As String = ""
    Public CompPlotIdNo As String = ""
    Public CompCitySubName As String = ""
    Public CompCityName As String = ""
    Public CompPostalZone As String = ""
    Public CompCountrySubName As String = ""
    Public CompPhone As String = ""
    Public CompMobile As String = ""
    Public CompEmail As String = ""
    Public CompFaxNo As String = ""
    Public CompPersonNo As String = ""
    Public ComBranchNameArb As String = ""
    Public ComBranchNameEng As String = ""
    Public ComBranchAddress As String = ""


    ''' <summary>
    ''' Reads the data for branch code BranID; the CROSS JOIN pairs that branch with the company
    ''' data, and only the first resulting row is used.
    ''' </summary>
    Sub GetCompanyInfo(ByVal BranID As String)
        Try
            Dim Sqlconnection As New SqlConnection
            Sqlconnection.ConnectionString = SqlConstring

            Dim Sqlcommand As New SqlCommand
            Sqlcommand.Connection = Sqlconnection


            If Sqlconnection.State = ConnectionState.Closed Then Sqlconnection.Open()
            Sqlcommand.CommandText = "SELECT  ViewCompanyData.CINameArb, ViewCompanyData.CINameEng, ViewCompanyData.CIAddressArb,ViewCompanyData.CIAddressEng,ViewCompanyData.CIVATNo,ViewCompanyData.CIExtraNo, ViewCompanyData.TypeDefiNo,ViewCompanyData.CIBulidNo,ViewCompanyData.CIDistrict,ViewCompanyData.PBox,ViewCompanyData.Phone,ViewCompanyData.Emails,ViewCompanyData.Fax,ViewCompanyData.CityNameArb as CCityNameArb,View_BranchData.BWBrWaName,View_BranchData.BWBrWaNameEng,View_BranchData.BWAddress,View_BranchData.BWBulidNo, View_BranchData.BWExtraNo,View_BranchData.BWVatNo,View_BranchData.BWExtraNo,View_BranchData.BWIdnitityNo, View_BranchData.BWIDistrict, View_BranchData.BWZip,View_BranchData.CityNameArb as BCityNameArb,View_BranchData.BWPerson,View_BranchData.BWMobile FROM   View_BranchData CROSS JOIN   ViewCompanyData WHERE  View_BranchData.BWCode = @BranID"
            Sqlcommand.Parameters.AddWithValue("@BranID", BranID)
            Dim Sqlreader As SqlDataReader = Sqlcommand.ExecuteReader
            If Sqlreader.Read Then
                CompNameArb = Sqlreader("CINameArb").ToString.Trim
                CompNameEng = Sqlreader("CINameEng").ToString.Trim
                CompAddressArb = Sqlreader("CIAddressArb").ToString.Trim
                CompAddressEng = Sqlreader("CIAddressEng").ToString.Trim

                CompPhone = Sqlreader("Phone").ToString
                CompEmail = Sqlreader("Emails").ToString
                CompFaxNo = Sqlreader("Fax").ToString
                CompPersonNo = Sqlreader("BWPerson").ToString
                CompMobile = Sqlreader("BWMobile").ToString
                ComBranchNameArb = Sqlreader("BWBrWaName").ToString.Trim
                ComBranchNameEng = Sqlreader("BWBrWaNameEng").ToString.Trim
                ComBranchAddress = Sqlreader("BWAddress").ToString.Trim

                ' An empty BWVatNo, NULL included since its ToString is "", means the branch has
                ' no separate tax identity, so company columns are used.
                If Sqlreader("BWVatNo").ToString = "" Then

                    CompanyName = Sqlreader("CINameArb").ToString.Trim
                    CompVatNo = Sqlreader("CIVATNo").ToString
                    CompCRNNo = Sqlreader("TypeDefiNo").ToString
                    CompStreet = Sqlreader("CIAddressArb").ToString.Trim
                    CompBuildingNo = Sqlreader("CIBulidNo").ToString
                    CompPlotIdNo = Sqlreader("CIExtraNo").ToString
                    CompPostalZone = Sqlreader("PBox").ToString
                    CompCitySubName = Sqlreader("CIDistrict").ToString
                    CompCityName = Sqlreader("CCityNameArb").ToString
                Else
                    ' A branch with the same VAT number as the company still gets the company's
                    ' Arabic name, while a different number uses the branch's own name.
                    If Sqlreader("BWVatNo").ToString = Sqlreader("CIVATNo").ToString Then

                        CompanyName = Sqlreader("CINameArb").ToString.Trim
                    Else
                        CompanyName = Sqlreader("BWBrWaName").ToString.Trim
                    End If
                    CompVatNo = Sqlreader("BWVatNo").ToString
                    CompCRNNo = Sqlreader("BWIdnitityNo").ToString
                    CompStreet = Sqlreader("BWAddress").ToString.Trim
                    CompBuildingNo = Sqlreader("BWBulidNo").ToString
                    CompPlotIdNo = Sqlreader("BWExtraNo").ToString
                    CompPostalZone = Sqlreader("BWZip").ToString
                    CompCitySubName = Sqlreader("BWIDistrict").ToString
                    CompCityName = Sqlreader("BCityNameArb").ToString

                End If


            End If
            Sqlcommand.Dispose()
            Sqlreader.Close()
            Sqlconnection.Close()
        Catch ex As Exception

        End Try
    End Sub
End Class
