' Loads one financial year's start date, end date and ClearnanceZacat value from the FinancialYear
' table, keyed by its ID, into three public string fields. Callers read these fields after calling
' GetFinancialYear. If no row matches or the query throws, the fields keep their earlier values.
Imports System.Data.SqlClient

Public Class ClsFinancialYear
    Public DateStartYear As String = ""
    Public DateEndYear As String = ""
    Public ClearnanceZacat As String = ""
    Sub GetFinancialYear(ByVal FiniID As String)
        Try
            Dim cnGFY As New SqlConnection
            cnGFY.ConnectionString = ModClasses.SqlConstring
            Dim cmGFY As New SqlCommand
            cmGFY.Connection = cnGFY
            If cnGFY.State = ConnectionState.Closed Then cnGFY.Open()

            cmGFY.CommandText = "SELECT * FROM FinancialYear WHERE  FinancialID=@FiniID"
            cmGFY.Parameters.AddWithValue("@FiniID", FiniID)
            Dim drGFY As SqlDataReader = cmGFY.ExecuteReader

            If drGFY.Read Then
                DateStartYear = drGFY("BeginingFYGr").ToString
                DateEndYear = drGFY("EndingFYGr").ToString
                ClearnanceZacat = drGFY("ClearnanceZacat").ToString
            End If
            cmGFY.Dispose()
            drGFY.Close()
            cnGFY.Close()

        Catch ex As Exception
        End Try
    End Sub
End Class
