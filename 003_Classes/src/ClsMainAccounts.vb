' Resolves a comma-separated list of account setting values to account IDs from MainAccCompany,
' appending each ID to objSettAcc in AccountValue order. The list is not cleared here, so repeated
' calls add to earlier results.
Imports System.Data.SqlClient


Public Class ClsMainAccounts
    Public objSettAcc As New List(Of String)

    Sub GetAllMainAccounts(ByVal Value As String)
        Try
            Dim cnGAC3 As New SqlConnection
            cnGAC3.ConnectionString = ModClasses.SqlConstring
            Dim cmGAC3 As New SqlCommand
            cmGAC3.Connection = cnGAC3
            If cnGAC3.State = ConnectionState.Closed Then cnGAC3.Open()

            Dim paramNames As New List(Of String)
            ' Each item is trimmed, one pair of surrounding single quotes is removed, and the item
            ' is bound as its own parameter. For example, "'5', 7" yields @AccVal0 = 5 and
            ' @AccVal1 = 7, giving IN (@AccVal0,@AccVal1).
            Dim items() As String = Value.Split(","c)
            For i As Integer = 0 To items.Length - 1
                Dim item As String = items(i).Trim()
                If item.Length >= 2 AndAlso item.StartsWith("'") AndAlso item.EndsWith("'") Then
                    item = item.Substring(1, item.Length - 2)
                End If
                Dim paramName As String = "@AccVal" & i.ToString()
                paramNames.Add(paramName)
                cmGAC3.Parameters.AddWithValue(paramName, item)
            Next
            cmGAC3.CommandText = "SELECT AccountValue,AccountID FROM MainAccCompany Where AccountValue in (" & String.Join(",", paramNames) & ") Order By AccountValue"
            Dim drGAC3 As SqlDataReader = cmGAC3.ExecuteReader

            ' One ID is added per matching row, so a value with no row adds nothing, and the
            ' result can be shorter than the input.
            While drGAC3.Read
                If drGAC3("AccountID").ToString Is Nothing Then
                    objSettAcc.Add("0")
                Else
                    objSettAcc.Add(drGAC3("AccountID").ToString)
                End If

            End While

            cmGAC3.Dispose()
            drGAC3.Close()
            cnGAC3.Close()
        Catch ex As Exception
        End Try
    End Sub

End Class
