' Drives keyboard flow between the warehouse, batch and quantity fields, reloads batch numbers
' when a warehouse is picked, and feeds lines into the DGVINVOICE grid from a delimited text file
' or from the item search dialog. Both feeds reuse manual entry: they set the item fields, call
' CmbItemNo_Leave, then call BtnAddItem_Click. Helpers scan the grid to total quantities per unit
' and to find an item's row. Errors are mostly swallowed so the form keeps running.
Imports System.IO
Imports BasicData

Partial Public Class FrmSalemanIncomingStocks
    Inherits System.Windows.Forms.Form

    Private Sub CmbWarehoseName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehoseName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                ' With a single batch there is nothing to choose, so the batch selector is hidden
                ' and focus goes straight to quantity.
                If CmbBatchNo.Items.Count = 1 Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                    TxtQty.Focus()
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If

            ' Ctrl toggles the batch selector by hand, and gives it focus only when it is being
            ' shown.
            Case Keys.ControlKey
                If LblBatchNo.Visible Then
                    LblBatchNo.Visible = False
                    CmbBatchNo.Visible = False
                Else
                    LblBatchNo.Visible = True
                    CmbBatchNo.Visible = True
                    CmbBatchNo.Focus()
                End If
        End Select

    End Sub

    Private Sub CmbBatchNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBatchNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub

    Private Sub CmbWarehoseName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted
        ' Batches depend on item, branch and warehouse. SelectionChangeCommitted fires only on a
        ' user pick, so setting SelectedValue in code does not reload this list.
        Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
    End Sub

    Private Sub CmbWarehoseName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbWarehoseName.SelectedIndexChanged

    End Sub

    Private Sub CmbBatchNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbBatchNo.SelectedIndexChanged

    End Sub

    Private Sub BtnBrowseGaid_Click(sender As Object, e As EventArgs) Handles BtnBrowseGaid.Click
        LblGaidNo_Click(sender, e)
    End Sub

    Private Sub BtnInventoryDevice_Click(sender As Object, e As EventArgs) Handles BtnInventoryDevice.Click
        Dim Frm As New FrmDeviceInventory
        Frm.ShowDialog()
        Dim StrReader As StreamReader
        Dim Line As String
        Dim X() As String
        ' objRe carries the file path in 0, the warehouse in 1 and the delimiter in 2. An empty
        ' path means no file was chosen.
        If Frm.objRe(0) <> "" Then
            StrReader = File.OpenText(Frm.objRe(0))
            Dim I As Integer = 1
            Do
                Line = StrReader.ReadLine()
                Try
                    If IsNothing(Line) = False Then


                        ' Split the line with the chosen delimiter
                        X = Line.Split("" & Frm.objRe(2) & "")

                        ' Assign every coulmn value to txtbox
                        If X.Length = 1 Then
                            TxtNote.Text = X(0)
                        Else
                            CmbItemNo.Text = X(0)
                            ' Runs the leave handler as if the user had tabbed out of the item
                            ' field, before warehouse and quantity are set.
                            CmbItemNo_Leave(sender, e)
                            CmbWarehoseName.SelectedValue = Frm.objRe(1)
                            TxtQty.Text = Math.Round(Val(X(1)), 3)
                            If X.Length = 3 Then
                                TxtPrice.Text = Math.Round(Val(X(2)), 4)
                            End If
                            ' Each parsed line is added at once, so the fields above are
                            ' overwritten line by line.
                            BtnAddItem_Click(sender, e)
                        End If

                    End If
                Catch ex As Exception

                End Try

            Loop Until Line Is Nothing

        End If

    End Sub
    ''' <summary>
    ''' Sums Val(Quantity) over grid rows whose UnitID equals ID and gives 0 when none match. For
    ''' example, rows of that unit with 2 and 1.5 give 3.5.
    ''' </summary>
    Public Function SumUnit(ID As String) As Object

        Try
            SumUnit = 0
            For Each RowRe As DataGridViewRow In DGVINVOICE.Rows
                If RowRe.Cells("UnitID").Value = ID Then
                    SumUnit = (Val(RowRe.Cells("Quantity").Value) + Val(SumUnit))
                End If
            Next

        Catch ex As Exception

        End Try
    End Function
    Private Sub FillGridUnit()
        Try
            Dim DTGRe As DataTable = New DataTable
            Dim ReDta As SqlClient.SqlDataAdapter
            Dim ReCmr As SqlClient.SqlCommandBuilder
            Dim NameUnit As String = ""
            Dim Sum As String = ""
            ' MainData rows with MFrmValue 1 supply the unit codes and names listed in the label.
            ReDta = New SqlClient.SqlDataAdapter("Select MDCode,MName from MainData where MFrmValue= 1", SqlConstring)
            ReCmr = New SqlClient.SqlCommandBuilder(ReDta)
            DTGRe.Clear()
            ReDta.Fill(DTGRe)

            For NM = 0 To DTGRe.Rows.Count - 1
                Sum = SumUnit(DTGRe.Rows(NM).Item("MDCode").ToString)
                ' Units with no quantity in the grid are left out of the label.
                If Val(Sum) > 0 Then


                    If NameUnit = "" Then
                        NameUnit = Sum & " " & DTGRe.Rows(NM).Item("MName").ToString
                    Else
                        ' Each unit is put before the earlier text, so the last table row shows
                        ' first, e.g. "2 Piece" then "3.5 Box" gives "3.5 Box" over "2 Piece".
                        NameUnit = Sum & " " & DTGRe.Rows(NM).Item("MName").ToString & vbNewLine & NameUnit
                    End If
                End If
            Next
            LblQtyUnit.Text = NameUnit
        Catch ex As Exception

        End Try

    End Sub

    Private Sub PBS_Click(sender As Object, e As EventArgs) Handles PBS.Click
        Try

            Dim Frm As New FrmSearchItemsAll
            Frm.GETITEMSNO("", CmbItemNo.Text)

            Frm.BInAddOnly.Enabled = BtnSave.Enabled
            Frm.ShowDialog()
            ' With saving enabled, each row picked in table T is added through the normal add
            ' path. Otherwise the search only moves the grid to the item and clears the field.
            If BtnSave.Enabled Then
                If Frm.TbI.Tables("T").Rows.Count > 0 Then
                    For R = 0 To Frm.TbI.Tables("T").Rows.Count - 1

                        CmbItemNo.Text = Frm.TbI.Tables("T").Rows(R).Item("ItemIDI").ToString
                        CmbItemNo_Leave(sender, e)
                        CmbUnitName.SelectedValue = Frm.TbI.Tables("T").Rows(R).Item("UnitIDI").ToString
                        CmbWarehoseName.SelectedValue = Frm.TbI.Tables("T").Rows(R).Item("WarehouseIDI").ToString
                        CmbBatchNo.Text = Frm.TbI.Tables("T").Rows(R).Item("BatchNoI").ToString
                        TxtQty.Text = Val(Frm.TbI.Tables("T").Rows(R).Item("QtyI").ToString)
                        BtnAddItem_Click(sender, e)


                    Next

                Else
                    ' With nothing picked in T, the single search result, if any, is copied into
                    ' the entry fields without being added.
                    If Frm.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbItemNo.Text = Frm.ItemSearchNo
                        CmbItemName.Text = Frm.ItemSearchName
                        CmbItemNo.Focus()
                        CmbUnitName.Focus()
                        CmbWarehoseName.SelectedValue = Frm.WareSearchNo
                        CmbBatchNo.SelectedValue = Frm.BacthSearchNo
                    End If
                End If
            Else
                CmbItemNo.Text = Frm.ItemSearchNo
                SearchAutoItem()
                CmbItemNo.Text = ""
            End If
        Catch ex As Exception

        End Try
    End Sub


    Public Sub SearchAutoItem()
        Try
            ' Navigation happens only while DeleteROW is empty.
            If DeleteROW = "" Then

                If CmbItemNo.Text.Trim = "" Then
                Else

                    If DGVINVOICE.Rows.Count > 0 Then
                        ' When the item is not in the grid, IsValis gives "" and CInt throws. The
                        ' catch leaves the current cell unchanged.
                        DGVINVOICE.CurrentCell = DGVINVOICE(1, CInt(IsValis(CmbItemNo.Text)))
                    End If
                End If

            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Gives, as a string, the index of the first grid row whose ItemID equals It, or "" when no
    ''' row matches.
    ''' </summary>
    Public Function IsValis(It As String) As String

        Try

            IsValis = ""
            For Each RowRe As DataGridViewRow In DGVINVOICE.Rows
                If RowRe.Cells("ItemID").Value = It Then
                    IsValis = RowRe.Cells("ItemID").RowIndex.ToString
                    Exit For
                End If

            Next

        Catch ex As Exception

        End Try
    End Function


End Class
