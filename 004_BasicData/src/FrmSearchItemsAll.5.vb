' Builds and manages the item list on this search form, and shows stock per branch for an item.
' FillGridSearchIN must run first, because it fills table T in TbI, and AddItems later adds rows
' to that table. BInAddOnly_Click reads the selected DGVINVOICE row and calls AddItems. AddItems
' uses IsValis to look for an existing DGIN row with the same item, unit, warehouse and batch.
' With no match it adds a new row with quantity 1, and with a match EditInvoice raises that row's
' quantity by one. Option Compare Text makes the "=" and "<>" string comparisons below ignore
' case.
Option Compare Text

Partial Public Class FrmSearchItemsAll
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the branch-name column by currentLanguage and aliases it as BranchName, so the grid
    ''' binds to the same column name in either language. A Nothing ItemNoS is sent as "", and any
    ''' exception leaves the grid as it was.
    ''' </summary>
    Private Sub FillGridBranch(ByVal ItemNoS As String)
        Try
            Dim Tb As New DataSet

            Dim Ad As SqlClient.SqlDataAdapter
            Dim cmd As SqlClient.SqlCommandBuilder
            Dim BN, isSpffie As String
            BN = "" : isSpffie = ""
            If currentLanguage = "ar-Sa" Then
                isSpffie = "BranchName"
            ElseIf currentLanguage = "en-Us" Then
                isSpffie = "BranchNameEng"
            End If
            Ad = New SqlClient.SqlDataAdapter("Select " & isSpffie & " as  BranchName,QtyIn,QtyAv from  " &
                "QuantityStocks where  ItemID =@ItemID ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemID", If(ItemNoS, ""))
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb, "B")
            DataGridView2.DataSource = Tb.Tables("B")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Renumbers every non-new row into SB on each addition, so the sequence stays unbroken: three
    ''' rows get 1, 2 and 3.
    ''' </summary>
    Private Sub DataGridView2_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView2.RowsAdded
        Try
            Dim index As Integer = 1
            For Each gr As DataGridViewRow In DataGridView2.Rows
                If Not gr.IsNewRow Then
                    gr.Cells("SB").Value = index
                    index += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Numbers DGIN rows into SI the same way. Removing a row does not raise RowsAdded, so after a
    ''' delete the numbers refresh only on the next addition.
    ''' </summary>
    Private Sub DGIN_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGIN.RowsAdded
        Try
            Dim index As Integer = 1
            For Each gr As DataGridViewRow In DGIN.Rows
                If Not gr.IsNewRow Then
                    gr.Cells("SI").Value = index
                    index += 1

                End If

            Next


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Rows whose StatusItem reads "False" turn light green. Every other value, including an empty
    ''' one, turns pink.
    ''' </summary>
    Private Sub ColorStatusItems()

        For Each gr As DataGridViewRow In DGVINVOICE.Rows

            If Not gr.IsNewRow Then


                If gr.Cells("StatusItem").Value = "False" Then
                    gr.DefaultCellStyle.BackColor = Color.FromArgb(192, 255, 192)
                Else : gr.DefaultCellStyle.BackColor = Color.Pink
                End If

            End If
        Next
    End Sub
    ''' <summary>
    ''' Runs for each formatted cell and paints the Sr cell of that cell's row dark blue. Header
    ''' calls with a negative RowIndex throw and are swallowed.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, _
   ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Handling DataError, even with an empty body, stops the grid from showing its default error
    ''' dialog.
    ''' </summary>
    Private Sub DataGridView2_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView2.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub DGIN_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGIN.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' Ctrl opens FrmSearchData in mode "10", and a returned NOR of "0" leaves the selection
    ''' unchanged. Enter moves focus on to CmbQtyBalance, which then passes it to TxtItemNo.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Fsr As New FrmSearchData
                Fsr.Frm = "10" : Fsr.ShowDialog()
                If Fsr.NOR <> "0" Then
                    CmbGroups.SelectedValue = Fsr.NOR
                End If
            Case Keys.Enter
                CmbQtyBalance.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Only rows with StatusItem "False", the green rows, can be added. With no row selected,
    ''' Item(0) throws and the click ends silently.
    ''' </summary>
    Private Sub BInAddOnly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BInAddOnly.Click
        Try
            If DGVINVOICE.SelectedRows.Item(0).Cells("StatusItem").Value.ToString <> "False" Then Exit Sub


            If TabControl1.SelectedIndex = 4 Then
            Else : TabControl1.SelectedIndex = 4
            End If
            AddItems()
            ItemSearchNo = ""
            ItemSearchName = ""
            ' Selecting the text means the next item number typed replaces the old one.
            TxtItemNo.SelectAll()
            TxtItemNo.Focus()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the index, as text, of the first DGIN row matching all four keys, or "" when none
    ''' matches. For example, a match in the third row gives "2".
    ''' </summary>
    Function IsValis(ByVal It As String, ByVal Un As String, ByVal Wa As String, ByVal Ba As String) As String
        Try
            IsValis = ""
            For Each Grv As DataGridViewRow In DGIN.Rows
                If Grv.Cells("ItemIDI").Value = It And Grv.Cells("UnitIDI").Value = Un And Grv.Cells("WareHouseIDI").Value = Wa And Grv.Cells("BatchNoI").Value = Ba Then
                    IsValis = Grv.Cells("ItemIDI").RowIndex.ToString
                    Exit For
                End If
            Next

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Needs a selected DGVINVOICE row and table T already created by FillGridSearchIN.
    ''' </summary>
    Sub AddItems()
        Dim RO As String = IsValis(DGVINVOICE.SelectedRows.Item(0).Cells("ItemID").Value.ToString, DGVINVOICE.SelectedRows.Item(0).Cells("UnitID").Value.ToString, DGVINVOICE.SelectedRows.Item(0).Cells("WareHouseID").Value.ToString, DGVINVOICE.SelectedRows.Item(0).Cells("BatchNo").Value.ToString)
        If RO = "" Then
            Dim row As DataRow = TbI.Tables("T").NewRow
            row("ItemIDI") = DGVINVOICE.SelectedRows.Item(0).Cells("ItemID").Value.ToString
            row("ItemNameI") = DGVINVOICE.SelectedRows.Item(0).Cells("ItemName1").Value.ToString
            row("UnitSI") = DGVINVOICE.SelectedRows.Item(0).Cells("UnitS").Value.ToString
            row("UnitIDI") = DGVINVOICE.SelectedRows.Item(0).Cells("UnitID").Value.ToString
            row("WarehouseIDI") = DGVINVOICE.SelectedRows.Item(0).Cells("WareHouseID").Value.ToString
            row("WarehouseNameI") = DGVINVOICE.SelectedRows.Item(0).Cells("WarehouseName").Value.ToString
            row("QtyI") = 1
            row("BatchNoI") = DGVINVOICE.SelectedRows.Item(0).Cells("BatchNo").Value.ToString
            ' Val turns non-numeric text into 0, so a blank amount is stored as 0.
            row("AmountVanI") = Val(DGVINVOICE.SelectedRows.Item(0).Cells("AmountVan").Value.ToString)
            TbI.Tables("T").Rows.Add(row)
            DGIN.DataSource = TbI.Tables("T")

        Else : EditInvoice(RO)
        End If

    End Sub
    ''' <summary>
    ''' The string from IsValis is converted to Integer here. A quantity of 2 becomes 3, and the
    ''' current cell moves to column 1 of that row.
    ''' </summary>
    Function EditInvoice(ByVal ROW As Integer)
        Try
            DGIN.Rows(ROW).Cells("QtyI").Value = Val(DGIN.Rows(ROW).Cells("QtyI").Value) + 1
            DGIN.CurrentCell = DGIN(1, ROW)
        Catch ex As Exception

        End Try

    End Function
    Private Sub FillGridSearchIN()
        Try
            ' These aliases are the column names that AddItems writes and IsValis reads, so
            ' renaming any of them breaks those lookups.
            AdI = New SqlClient.SqlDataAdapter("SELECT  ItemID as ItemIDI,'' as ItemNameI, 0 as UnitIDI,'' as UnitsI,0 as WareHouseIDI, '' as WarehouseNameI,'' as BatchNoI,0 as QtyI,0 as AmountVanI FROM   ViewItems  Where  BranchID=-1", SqlConstring)
            cmdI = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing before Fill keeps a reload from piling new rows on top of old ones.
            TbI.Clear()
            AdI.Fill(TbI, "T")
            DGIN.DataSource = TbI.Tables("T")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DGIN_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGIN.CellClick
        ' Only clicks in the De column on data rows delete a row, and header clicks (RowIndex -1)
        ' are skipped.
        If e.ColumnIndex = DGIN.Columns("De").Index AndAlso e.RowIndex >= 0 Then
            DGIN.Rows.RemoveAt(e.RowIndex.ToString)

        End If
    End Sub

    Private Sub CmbQtyBalance_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbQtyBalance.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter : TxtItemNo.Focus()
        End Select
    End Sub

    Private Sub CmbType_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbType.SelectionChangeCommitted
        ' Committing a new type reloads the search grid straight away.
        FillGridSearch()
    End Sub

    Private Sub DGVINVOICEJ_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICEJ.CellContentClick

    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

End Class
