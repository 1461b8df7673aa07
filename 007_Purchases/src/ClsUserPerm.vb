' Loads one user's two permission strings for one branch into public fields, using the shared
' SqlConstring. Callers call GetDataUser first and then read UserPermission and UserPermissionAcc.
Imports System.Data.SqlClient

''' <summary>
''' The permission strings of one user in one branch (table UserDataPermission), read afresh
''' when a purchase screen is shown.
''' </summary>
Public Class ClsUserPerm
    Public UserPermission As String = ""
    Public UserPermissionAcc As String = ""

    Public Sub GetDataUser(ByVal UserID As String, ByVal BranchIDR As String)
        ' Both fields are cleared first. A missing row, a null column (DBNull.ToString gives empty
        ' text) or any error swallowed below then leaves them empty instead of holding the
        ' previous values.
        UserPermission = ""
        UserPermissionAcc = ""
        Try
            Using conn As New SqlConnection(SqlConstring)
                Dim cmd As New SqlCommand("SELECT PermssisonString, PermssisonStringAcc FROM UserDataPermission WHERE UserID=@UserID AND BranchID=@BranchID", conn)
                cmd.Parameters.AddWithValue("@UserID", If(UserID, ""))
                cmd.Parameters.AddWithValue("@BranchID", If(BranchIDR, ""))
                conn.Open()
                Using dr As SqlDataReader = cmd.ExecuteReader
                    If dr.Read Then
                        UserPermission = dr("PermssisonString").ToString
                        UserPermissionAcc = dr("PermssisonStringAcc").ToString
                    End If
                End Using
            End Using
        Catch ex As Exception

        End Try
    End Sub
End Class
