' Fills four public fields with one exemption reason: its code, Arabic and English names, and a
' tax code. GetInvoiceTaxExemption looks up InvoiceTaxExemption by ID,
' GetInvoiceTaxExemptionByItemID reaches it through the reason code stored on an item, and
' GetInvoiceReturnExemption reads a type-3 row of InvoiceVatOption into the same fields. Each
' method opens its own connection and reads the first row only. None of them has a no-match
' branch, so when nothing is found or an exception is caught, the fields keep their previous
' values (empty after construction).
Imports System.Data.SqlClient

Public Class ClsInvoiceTaxExemption
    Public ReasonCode As String
    Public ReasonNameArb As String
    Public ReasonNameEng As String
    Public TaxCode As String
    Public Sub New()
        ReasonCode = ""
        ReasonNameArb = ""
        ReasonNameEng = ""
        TaxCode = ""
    End Sub


    Sub GetInvoiceTaxExemption(ByVal Id As String)
        Try
            Dim Myconn As New SqlClient.SqlConnection
            Dim Mycomm As New SqlClient.SqlCommand
            Dim MyRead As SqlClient.SqlDataReader

            Myconn.ConnectionString = SqlConstring
            Mycomm.Connection = Myconn
            If Myconn.State = ConnectionState.Closed Then Myconn.Open()

            Mycomm.CommandText = "SELECT * FROM InvoiceTaxExemption Where ID=@Id"
            Mycomm.Parameters.AddWithValue("@Id", Id)
            MyRead = Mycomm.ExecuteReader

            If (MyRead.Read) Then
                ReasonCode = MyRead("ReasonCode").ToString
                ReasonNameArb = MyRead("ReasonNameArb").ToString
                ReasonNameEng = MyRead("ReasonNameEng").ToString
                TaxCode = MyRead("TaxCode").ToString
            End If
            Mycomm.Dispose()
            MyRead.Close()
            Myconn.Close()
        Catch ex As Exception
        End Try
    End Sub

    Sub GetInvoiceTaxExemptionByItemID(ByVal ItemID As String)
        Try
            Dim Myconn As New SqlClient.SqlConnection
            Dim Mycomm As New SqlClient.SqlCommand
            Dim MyRead As SqlClient.SqlDataReader

            Myconn.ConnectionString = SqlConstring
            Mycomm.Connection = Myconn
            If Myconn.State = ConnectionState.Closed Then Myconn.Open()

            ' The item's ReasonCode is matched through a subquery. An unknown item, or an item
            ' whose code has no exemption row, returns no rows and leaves the fields unchanged.
            Mycomm.CommandText = "SELECT * FROM InvoiceTaxExemption Where ReasonCode In (Select ReasonCode from Items Where ItemID=@ItemID)"
            Mycomm.Parameters.AddWithValue("@ItemID", ItemID)
            MyRead = Mycomm.ExecuteReader

            If (MyRead.Read) Then
                ReasonCode = MyRead("ReasonCode").ToString
                ReasonNameArb = MyRead("ReasonNameArb").ToString
                ReasonNameEng = MyRead("ReasonNameEng").ToString
                TaxCode = MyRead("TaxCode").ToString
            End If
            Mycomm.Dispose()
            MyRead.Close()
            Myconn.Close()
        Catch ex As Exception
        End Try
    End Sub



    Sub GetInvoiceReturnExemption(ByVal Id As String)
        Try
            Dim Myconn As New SqlClient.SqlConnection
            Dim Mycomm As New SqlClient.SqlCommand
            Dim MyRead As SqlClient.SqlDataReader

            Myconn.ConnectionString = SqlConstring
            Mycomm.Connection = Myconn
            If Myconn.State = ConnectionState.Closed Then Myconn.Open()

            ' InvoiceVatOption columns are mapped onto the same fields so callers read both kinds
            ' of reason the same way. Because the filter fixes InvOpType at 3, TaxCode becomes "3"
            ' whenever a row is found.
            Mycomm.CommandText = "SELECT * FROM InvoiceVatOption Where InvOpTypeCode=@Id And InvOpType=3"
            Mycomm.Parameters.AddWithValue("@Id", Id)
            MyRead = Mycomm.ExecuteReader

            If (MyRead.Read) Then
                ReasonCode = MyRead("InvOpTypeCode").ToString
                ReasonNameArb = MyRead("InvOpNameArb").ToString
                ReasonNameEng = MyRead("InvOpNameEng").ToString
                TaxCode = MyRead("InvOpType").ToString
            End If
            Mycomm.Dispose()
            MyRead.Close()
            Myconn.Close()
        Catch ex As Exception
        End Try
    End Sub

End Class
