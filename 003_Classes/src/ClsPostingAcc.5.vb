' Clears the posting entry numbers and resets PostGaidOnly to "0".
Imports System.Data.SqlClient

Partial Public Class ClsPostingAcc
    Public Sub ZeroGaid()
        GaidPostNo = ""
        GaidPostMNo = ""
        PostGaidOnly = "0"
    End Sub
End Class
