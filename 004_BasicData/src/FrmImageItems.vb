' Shows one item's stored picture in the picture box. GETITEMSNO must set ItemNo before the form
' loads, because loading reads ItemNo to fetch that item's Images bytes from the Items table.
Option Compare Text
Imports System.Data.SqlClient
Imports System.IO
Public Class FrmImageItems
    Private Sub FrmImageItems_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SHOWPHOTOITEMS()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        ' Escape closes the form; the function returns False for every key.
        If keyData = Keys.Escape Then Me.Close()
    End Function
    Private Sub SHOWPHOTOITEMS()
        ' Any failure is caught silently and leaves the picture box unchanged, including a missing
        ' row (Nothing) or a null Images value (failed cast).
        Try
            ' An empty ItemNo skips the query entirely.
            If ItemNo <> "" Then
                Dim Conn As New SqlClient.SqlConnection
                Conn.ConnectionString = SqlConstring
                Dim sql As String = "SELECT Images FROM Items WHERE ItemID = @ItemID"
                If Conn.State = ConnectionState.Open Then Conn.Close()
                Conn.Open()
                Dim Cmd As New SqlClient.SqlCommand(sql, Conn)
                Cmd.Parameters.AddWithValue("@ItemID", ItemNo)
                Dim data() As Byte = CType(Cmd.ExecuteScalar, Byte())
                ' An empty byte array draws nothing.
                If data.Length > 0 Then
                    Dim ms As New MemoryStream(data, True)
                    ms.Write(data, 0, data.Length)
                    PCItems.Image = New Bitmap(ms)
                    ms.Close()
                End If
                Conn.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Function GETITEMSNO(ItemR As String)
        ItemNo = ItemR
    End Function
End Class
