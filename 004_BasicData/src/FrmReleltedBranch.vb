' Links branches to warehouses. On load it fills the branch list with BWType "0" entries and the
' warehouse checked list with BWType 1 entries, in the current language. It then runs the branch
' handler, which ticks the warehouses stored for that branch in BaracnhAndWarehouseReleted.
' Ticking or unticking a warehouse writes the link and logs it through SaveAllTransfer, but only
' while t is "1". Mouse movement over the warehouse list sets t to "1", and each branch change
' resets it.
Option Compare Text
Imports System.Data.SqlClient
Imports Classes
Public Class FrmReleltedBranch
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Gate for CKBWareHouse_ItemCheck: "0" means check changes are made by code and must not touch
    ''' the database.
    ''' </summary>
    Dim t As String = "0"
    Private Sub FrmReleltedBranch_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If currentLanguage = "ar-Sa" Then

            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", "0", LisBSearch)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CKBWareHouse)
        ElseIf currentLanguage = "en-Us" Then

            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", "0", LisBSearch)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CKBWareHouse)

        End If

        ' Called directly so the first branch's links are ticked when the form opens.
        LisBSearch_SelectedIndexChanged(sender, e)


    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter is turned into Tab, so pressing Enter moves focus to the next control.
        If keyData = Keys.Return Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If

    End Function
    Public Sub CheckValues(ByVal s As String)
        Try


            Dim i As Integer
            For i = 0 To CKBWareHouse.Items.Count - 1
                ' Selecting the item makes SelectedValue return its code. It also leaves the item
                ' selected, which ItemCheck reads as the warehouse ID. The last item stays
                ' selected when the loop ends.
                CKBWareHouse.SelectedIndex = i
                ' Option Compare Text makes this a case-insensitive text comparison of the codes.
                If s = Me.CKBWareHouse.SelectedValue Then
                    CKBWareHouse.SetItemChecked(i, True)

                End If
            Next i
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub LisBSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LisBSearch.SelectedIndexChanged

        Dim i As Int16

        ' Reset first so the unticking and ticking below fire ItemCheck without writing anything.
        t = "0"
        Try


            For i = 0 To CKBWareHouse.Items.Count - 1
                CKBWareHouse.SetItemChecked(i, False)
            Next
            ' With no warehouses listed, the query is skipped.
            If CKBWareHouse.Items.Count > 0 Then
                Dim sqlCon As New SqlClient.SqlConnection
                sqlCon.ConnectionString = SqlConstring
                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = sqlCon
                sqlCon.Open()

                cmd.CommandText = "Select * from BaracnhAndWarehouseReleted  where BranchID=@BranchID "
                cmd.Parameters.AddWithValue("@BranchID", Me.LisBSearch.SelectedValue)

                Dim da As SqlClient.SqlDataReader = cmd.ExecuteReader()

                While (da.Read() = True)
                    ' Each linked row ticks the matching warehouse. Codes with no matching item
                    ' are ignored.
                    CheckValues(da("WarehouseID").ToString)
                End While
                da.Close()
                sqlCon.Close()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub CKBWareHouse_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles CKBWareHouse.ItemCheck
        Try


            Dim sqlCon As New SqlClient.SqlConnection
            sqlCon.ConnectionString = SqlConstring
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = sqlCon
            sqlCon.Open()
            ' Only changes made after the mouse has moved over the list are saved.
            If t = "1" Then
                Select Case e.NewValue
                    Case CheckState.Checked
                        cmd.Parameters.AddWithValue("@BranchID", Me.LisBSearch.SelectedValue)
                        ' The warehouse is taken from the selected item, not from e.Index. This
                        ' relies on a click selecting the item it checks.
                        cmd.Parameters.AddWithValue("@WarehouseID", Me.CKBWareHouse.SelectedValue)
                        ' Deleting before inserting keeps a single row per branch and warehouse
                        ' pair, even if the link already exists.
                        cmd.CommandText = "Delete from BaracnhAndWarehouseReleted where BranchID=@BranchID and  WarehouseID=@WarehouseID"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "Insert into BaracnhAndWarehouseReleted ([BranchID],[WarehouseID]) VALUES(@BranchID,@WarehouseID)"
                        cmd.ExecuteNonQuery()
                        Clsmain.SaveAllTransfer("إضافه ربط فرع بمستودع", 25, 0, Me.LisBSearch.SelectedValue, 0)
                    Case CheckState.Unchecked
                        cmd.Parameters.AddWithValue("@BranchID", Me.LisBSearch.SelectedValue)
                        cmd.Parameters.AddWithValue("@WarehouseID", Me.CKBWareHouse.SelectedValue)
                        cmd.CommandText = "delete from BaracnhAndWarehouseReleted where BranchID=@BranchID and  WarehouseID=@WarehouseID"
                        cmd.ExecuteNonQuery()
                        ' Removal is logged like an addition, with 2 instead of 0 as the third
                        ' argument.
                        Clsmain.SaveAllTransfer("حذف ربط فرع بمستودع", 25, 2, Me.LisBSearch.SelectedValue, 0)
                        sqlCon.Close()
                End Select
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CKBWareHouse_MouseMove(sender As Object, e As MouseEventArgs) Handles CKBWareHouse.MouseMove
        t = "1"
    End Sub


    Private Sub CKBWareHouse_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CKBWareHouse.SelectedIndexChanged

    End Sub
End Class
