''' <summary>
''' Loads one branch's settings row from the SettingZacat table into public string fields that start
''' as empty strings. GetSettingZacat opens its own connection, queries by a parameterized BranchID
''' and copies the columns of the first matching row. If no row matches, the fields keep their
''' earlier values.
''' </summary>
Public Class ClsSettingZacat

    Public CsrCertificate As String = ""
    Public ProdOnboardToken As String = ""
    Public ProdOnboardSecret As String = ""
    Public PrivateKey As String = ""
    Public ZacatType As String = ""

    Public CerStartedDate As String = ""
    Public CerExpiredDate As String = ""
    Public CsrDeviceSerailNo As String = ""
    Public DeviceName As String = ""

    Public Sub GetSettingZacat(ByVal BraID As String)
        Try
            Dim SQLConn As New SqlClient.SqlConnection
            ' SqlConstring must hold a valid connection string before this method is called.
            SQLConn.ConnectionString = SqlConstring
            Dim SqlComm As New SqlClient.SqlCommand
            SqlComm.Connection = SQLConn
            If SQLConn.State = ConnectionState.Closed Then SQLConn.Open()
            SqlComm.CommandText = "SELECT * from SettingZacat Where BranchID=@BraID"
            SqlComm.Parameters.AddWithValue("@BraID", BraID)
            Dim Sread As SqlClient.SqlDataReader
            Sread = SqlComm.ExecuteReader
            ' At most one row is read, and any other rows for the same branch are ignored.
            ' ToString turns database nulls into empty strings.
            If Sread.Read Then
                CsrCertificate = Sread.Item("CsrCertificate").ToString
                ProdOnboardToken = Sread.Item("ProdOnboardToken").ToString
                ProdOnboardSecret = Sread.Item("ProdOnboardSecret").ToString
                PrivateKey = Sread.Item("PrivateKey").ToString
                ZacatType = Sread.Item("ZacatType").ToString
                CerStartedDate = Sread.Item("CertificateStartedDate").ToString
                CerExpiredDate = Sread.Item("CertificateExpiredDate").ToString
                CsrDeviceSerailNo = Sread.Item("DeviceSerailNo").ToString
                DeviceName = Sread.Item("DeviceName").ToString
            End If
            SqlComm.Dispose()
            Sread.Close()
            SQLConn.Close()
        Catch ex As Exception
        End Try
    End Sub
End Class
