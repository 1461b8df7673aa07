' Finds the movement entry for one document and stores its MoveID and MoveCode. The lookup matches
' branch, document number, form type (GaneralType) and the FinancialID value, reads the first row
' only, and clears both fields when no row matches.
Imports System.Data.SqlClient

Public Class ClsMoveGaid
    Public MoveID As String
    Public MoveCode As String
    Public Sub New()
        MoveID = ""
        MoveCode = ""
    End Sub


    Sub GetMoveGaid(ByVal DocID As String, ByVal BrID As String, ByVal FrmID As String)
        Try
            Dim Myconn As New SqlClient.SqlConnection
            Dim Mycomm As New SqlClient.SqlCommand
            Dim MyRead As SqlClient.SqlDataReader

            Myconn.ConnectionString = SqlConstring
            Mycomm.Connection = Myconn
            If Myconn.State = ConnectionState.Closed Then Myconn.Open()

            Mycomm.CommandText = "Select MoveID,MoveCode from ViewMovementsEntry Where BranchID=@BrID And FinancialID=@FinancialID And GaneralType=@FrmID And DocNo=@DocID"
            Mycomm.Parameters.AddWithValue("@BrID", BrID)
            ' FinancialID is not a parameter of this method, so the result depends on its value at
            ' the moment of the call.
            Mycomm.Parameters.AddWithValue("@FinancialID", FinancialID)
            Mycomm.Parameters.AddWithValue("@FrmID", FrmID)
            Mycomm.Parameters.AddWithValue("@DocID", DocID)
            MyRead = Mycomm.ExecuteReader

            If (MyRead.Read) Then
                MoveID = MyRead("MoveID").ToString
                MoveCode = MyRead("MoveCode").ToString


            Else
                ' Clearing both fields on no match stops a reused instance from returning the
                ' previous document's values. After an exception, the fields are left unchanged.
                MoveID = ""
                MoveCode = ""

            End If
            Mycomm.Dispose()
            MyRead.Close()
            Myconn.Close()
        Catch ex As Exception
        End Try
    End Sub

End Class
