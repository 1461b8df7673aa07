Imports System.Data.SqlClient

''' <summary>
''' One user of UsersData, as the login screen checks it: UserNo is "" when no user has that id,
''' and UserPassword is the stored password decrypted.
''' </summary>
Public Class ClsUsers
    Public UserNo As String = ""
    Public UserName As String = ""
    Public UserPassword As String = ""
    Public UserMobile As String = ""

    Public Sub GetDataUser(ByVal UserID As Object)
        UserNo = "" : UserName = "" : UserPassword = "" : UserMobile = ""
        Try
            Using cn As New SqlConnection(SqlConstring)
                cn.Open()
                Using cmd As New SqlCommand("Select UserID,UserName,UserPassword,UserMobileNo from UsersData where UserID=@UserID", cn)
                    cmd.Parameters.AddWithValue("@UserID", If(UserID, DBNull.Value))
                    Using dr As SqlDataReader = cmd.ExecuteReader
                        If dr.Read Then
                            UserNo = dr("UserID").ToString
                            UserName = dr("UserName").ToString
                            UserPassword = ClsEncr_Descr.Decrypt(dr("UserPassword").ToString)
                            UserMobile = dr("UserMobileNo").ToString
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
        End Try
    End Sub
End Class
