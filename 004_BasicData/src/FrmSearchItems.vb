' Implements an item search dialog that looks items up by group, unit, item number, barcode, batch
' or name, and returns the chosen item number to the caller. A caller first passes its name and a
' starting item number through GETITEMSNO; Load fills the filter combos, puts that number in the
' search box and runs the search at once. FillGridSearch builds a parameterized filter and fills
' the main grid, and the current row of that grid drives two detail grids of warehouse and branch
' quantities. GetDataSelected writes the pick back to the shared ItemNo and closes the form.
' Option Compare Text makes string tests such as NameFrmr = "TIn" or currentLanguage = "ar-Sa"
' ignore letter case.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FrmSearchItems
    Dim Clsmain As New Classes.ClsClasses
    Private X As Boolean = True
    ''' <summary>
    ''' Each grid keeps its own DataSet and adapter: Tb/Ad for the item list, Tb1/Ad1 for warehouse
    ''' quantities and Tb2/Ad2 for branch quantities. The sets are reused and cleared before each
    ''' fill.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim Tb1 As New DataSet
    Dim Ad1 As SqlDataAdapter
    Dim cmd1 As SqlCommandBuilder
    Dim Tb2 As New DataSet
    Dim Ad2 As SqlDataAdapter
    Dim cmd2 As SqlCommandBuilder
    Dim adjuR As String = ""
    ''' <summary>
    ''' ff is expected to hold a table named ViewIndexOfItems, to which ADDTotal appends a summary
    ''' row.
    ''' </summary>
    Dim ff As New DataSet
    ''' <summary>
    ''' The combos are filled first, so both start at value 0 ("no filter") before the search runs.
    ''' The sync button is disabled when Clsmain.GetCount5 returns 0 for this branch and computer
    ''' name.
    ''' </summary>
    Private Sub FrmSearchItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        FillComboBoxes()
        CmbItemNo.Text = ItemNo
        BtnShow_Click(sender, e)
        If Clsmain.GetCount5("Synchronization", "BranchID", BranchID, "PC_Name", My.Computer.Name) = 0 Then
            BtnSynQty.Enabled = False
        Else
            BtnSynQty.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Stores the caller name and the starting item number in the shared NameFrmr and ItemNo. Call
    ''' it before the form loads, because Load reads ItemNo and GetDataSelected branches on
    ''' NameFrmr.
    ''' </summary>
    Public Function GETITEMSNO(ByVal NameF As String, ByVal ItemNoR As String)
        NameFrmr = NameF
        ItemNo = ItemNoR
    End Function
    Private Sub CmbGroups_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        ' Errors here are ignored. Ctrl opens the lookup dialog, and a returned NOR of "0" leaves
        ' the current group unchanged.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FRMSD As New FrmSearchData
                FRMSD.Frm = "10"
                FRMSD.ShowDialog()
                If FRMSD.NOR <> "0" Then
                    CmbGroups.SelectedValue = FRMSD.NOR
                End If
        End Select
    End Sub
    Private Sub CmbItemNo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemNo.GotFocus
        Try
            ' A failure to switch the keyboard layout is ignored.
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try

    End Sub
    Private Sub CmbItemNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            ' Enter moves to the name box when no number was typed, and to Show otherwise.
            Case Keys.Enter
                If CmbItemNo.Text.Trim = "" Then
                    CmbItemName.Focus()
                Else
                    BtnShow.Focus()
                End If

            ' Unlike the group lookup, this writes NOR and NAMER back without checking whether
            ' anything was picked.
            Case Keys.ControlKey
                Dim FRMSD As New FrmSearchData
                FRMSD.Frm = "4"
                FRMSD.ShowDialog()
                CmbItemNo.Text = FRMSD.NOR
                CmbItemName.Text = FRMSD.NAMER
        End Select
    End Sub
    Private Sub CmbItemName_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        ' The keyboard layout follows the UI language; any other language leaves it as it is.
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If

    End Sub
    Private Sub CmbItemName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnShow.Focus()
            Case Keys.ControlKey
                Dim FRMSD As New FrmSearchData
                FRMSD.Frm = "4"
                FRMSD.ShowDialog()
                CmbItemNo.Text = FRMSD.NOR
                CmbItemName.Text = FRMSD.NAMER
        End Select
    End Sub
    ''' <summary>
    ''' Units come from MainData rows with MFrmValue=1 and groups from rows with MFrmValue=2. Both
    ''' are set to 0, which FillGridSearch reads as "no filter".
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim SqlSt As String
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")
        Dim DsUnit As New DataSet
        SqlSt = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=1"
        Clsmain.filldataset(CmbUnit, DsUnit, SqlSt, "1")
        CmbUnit.SelectedValue = 0
        Dim Ds As New DataSet
        SqlSt = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Ds, SqlSt, "1")
        CmbGroups.SelectedValue = 0
    End Sub

    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            FillGridSearchWare()
            FillGridSearchBra()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        GetDataSelected()
    End Sub

    ''' <summary>
    ''' Adds the column TN over every grid row, reading each cell with Val so that empty or
    ''' non-numeric cells count as 0, then rounds to 2 decimals. For example, 1.234 + 2.5 gives
    ''' 3.734, returned as 3.73.
    ''' </summary>
    Public Function SUMTotal(ByVal TN As String)
        SUMTotal = 0
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            SUMTotal = Val(row.Cells(If(TN Is Nothing, "", TN)).Value) + Val(SUMTotal)
        Next
        SUMTotal = Math.Round(SUMTotal, 2)
    End Function
    ''' <summary>
    ''' The quantity column is summed only when no unit is selected. With a unit filter the total
    ''' row gets only cost and total. Any error, such as ff lacking the table, is swallowed.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            If CmbUnit.SelectedValue = "0" Then
                Dim newRow As DataRow = ff.Tables("ViewIndexOfItems").NewRow()
                newRow("WareHouse") = Clsmain.GetMsg("TotalN")
                newRow("PriceCost") = SUMTotal("PriceCost")
                newRow("QuantityAv") = SUMTotal("QuantityAv")
                newRow("Total") = SUMTotal("Total")
                ff.Tables("ViewIndexOfItems").Rows.Add(newRow)
            Else
                Dim newRow As DataRow = ff.Tables("ViewIndexOfItems").NewRow()
                newRow("WareHouse") = Clsmain.GetMsg("TotalN")
                newRow("PriceCost") = SUMTotal("PriceCost")
                newRow("Total") = SUMTotal("Total")
                ff.Tables("ViewIndexOfItems").Rows.Add(newRow)

            End If

        Catch ex As Exception
        End Try
    End Sub
    Private Sub FillGridSearch()
        Try
            Dim WhereClStr As String = ""
            Dim FldName As String = ""
            Dim FldNameGroup As String = ""
            Dim SearchParams As New List(Of SqlParameter)
            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim strFilterL As String
                ' The group filter expands the selected group through LoadTreeGroup and inserts
                ' the returned text directly into the IN list, not as a parameter.
                strFilterL = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                WhereClStr = WhereClStr & " And MDCodeGroup  in (" & strFilterL & ") "
            End If
            If CmbUnit.SelectedValue = "0" Then
            Else
                WhereClStr = WhereClStr & "  And MDCodeUnit=@MDCodeUnit"
                SearchParams.Add(New SqlParameter("@MDCodeUnit", Convert.ToString(CmbUnit.SelectedValue)))
            End If
            If CmbItemNo.Text.Trim <> "" Then
                ' The item text matches any ItemID containing it, or exactly a unit barcode or
                ' batch number in the current branch.
                WhereClStr = WhereClStr & " And (ItemID like N'%' + @ItemNo + N'%' Or ItemID In (Select ItemID from UnitsItems where BranchID= @BranchID and UnitBarcode=@ItemNo) Or ItemID In (Select ItemID from Quantity where BranchID= @BranchID and BatchNo=@ItemNo))"
                SearchParams.Add(New SqlParameter("@ItemNo", CmbItemNo.Text))
                SearchParams.Add(New SqlParameter("@BranchID", Convert.ToString(BranchID)))
            End If
            If CmbItemName.Text.Trim <> "" Then
                WhereClStr = WhereClStr & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
                SearchParams.Add(New SqlParameter("@ItemName", CmbItemName.Text))
            End If
            ' The item and group name columns are chosen by UI language and aliased to fixed
            ' names, so the grid columns stay the same in both languages.
            If currentLanguage = "ar-Sa" Then
                FldName = "ItemName"
                FldNameGroup = "MName"
            ElseIf currentLanguage = "en-Us" Then
                FldName = "ItemNameEng"
                FldNameGroup = "MNameEng"
            End If
            ' Sr numbers the rows in the same ID order used by the final sort, and the Groups
            ' subquery looks up the group name from MainData.
            Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY ID) as Sr,ItemID," & FldName & " as ItemName, (Select " & FldNameGroup & " from MainData  Where MDCode=Items.MDCodeGroup) AS Groups FROM Items Where  ItemID <>'' " & WhereClStr & " Order By ID ", SqlConstring)
            Ad.SelectCommand.Parameters.AddRange(SearchParams.ToArray())
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first stops rows from earlier searches from piling up in the reused
            ' DataSet.
            Tb.Clear()
            Ad.Fill(Tb, "Items")
            DGVINVOICE.DataSource = Tb.Tables("Items")
            ' The detail grids are refreshed for the first current row, and MoveRow then jumps to
            ' the last row.
            FillGridSearchWare()
            FillGridSearchBra()
            MoveRow()
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Setting CurrentCell to the last row's ItemID cell also scrolls that row into view. An empty
    ''' grid is left alone.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", DGVINVOICE.Rows.Count - 1)
            End If


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shows the warehouse quantities of the current item, limited to the current branch. With no
    ''' current row the lookup throws, and the error is swallowed.
    ''' </summary>
    Private Sub FillGridSearchWare()
        Try

            Dim WhereClStr As String = ""
            Dim FldNameBW As String = ""
            If currentLanguage = "ar-Sa" Then
                FldNameBW = "BWBrWaName"
            ElseIf currentLanguage = "en-Us" Then
                FldNameBW = "BWBrWaNameEng"
            End If
            Ad1 = New SqlDataAdapter("Select " & FldNameBW & " as BWBrWaName,QuantityIn,QuantityAv from ViewWarehouseItems where  ItemID =@ItemID  AND BranchID=@BranchID", SqlConstring)
            Ad1.SelectCommand.Parameters.AddWithValue("@ItemID", Convert.ToString(DGVINVOICE.CurrentRow.Cells("ItemID").Value))
            Ad1.SelectCommand.Parameters.AddWithValue("@BranchID", Convert.ToString(BranchID))
            cmd1 = New SqlCommandBuilder(Ad1)
            Tb1.Clear()
            Ad1.Fill(Tb1, "W")
            DataGridView1.DataSource = Tb1.Tables("W")

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Shows the item's quantities across branches; unlike the warehouse grid, this query has no
    ''' branch filter.
    ''' </summary>
    Private Sub FillGridSearchBra()
        Try

            Dim WhereClStr As String = ""
            Dim FldNameBW As String = ""
            If currentLanguage = "ar-Sa" Then
                FldNameBW = "BranchName"
            ElseIf currentLanguage = "en-Us" Then
                FldNameBW = "BranchNameEng"
            End If
            Ad2 = New SqlDataAdapter("Select " & FldNameBW & " as  BranchName,QtyIn,QtyAv from  QuantityStocks where  ItemID =@ItemID ", SqlConstring)
            Ad2.SelectCommand.Parameters.AddWithValue("@ItemID", Convert.ToString(DGVINVOICE.CurrentRow.Cells("ItemID").Value))
            cmd2 = New SqlCommandBuilder(Ad2)
            Tb2.Clear()
            Ad2.Fill(Tb2, "B")
            DataGridView2.DataSource = Tb2.Tables("B")
        Catch ex As Exception
        End Try


    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 searches and F6 selects, each only while its button is enabled, and Escape closes. With
    ''' no explicit return the function returns False, so the key still goes on to normal
    ''' processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled Then
                FillGridSearch()
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnOk.Enabled Then
                GetDataSelected()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Handling this event, even with an empty body, suppresses the grid's default data-error
    ''' dialog.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try

    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub
    Private Sub FrmSearchItems_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Me.Scroll
    End Sub
    Private Sub FrmSearchItems_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Loads the user's permission string for this branch into the shared PermissionString
        ' before focusing the number box.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        CmbItemNo.Focus()
    End Sub
    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    ''' <summary>
    ''' The result depends on NameFrmr. "TIn" hands the item ID to a new FrmTransferBranches through
    ''' GetItemR and stores it in ItemNo; "ItNo" only stores it. Any other caller name leaves the
    ''' form open. An empty grid clears ItemNo and closes.
    ''' </summary>
    Private Sub GetDataSelected()
        If DGVINVOICE.Rows.Count > 0 Then
            If NameFrmr = "TIn" Then
                Dim FrmTT As New Inventory_Stocks.FrmTransferBranches
                FrmTT.GetItemR(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
                ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value
                Me.Close()
            ElseIf NameFrmr = "ItNo" Then
                ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value
                Me.Close()
            End If
        Else
            ItemNo = ""
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Because this runs on every row repaint, the detail grids follow the current row after
    ''' keyboard moves or MoveRow. It costs two queries for each painted row.
    ''' </summary>
    Private Sub DGVINVOICE_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs) Handles DGVINVOICE.RowPostPaint
        Try
            FillGridSearchWare()
            FillGridSearchBra()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnShow_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnShow.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnOk.Focus()
        End Select
    End Sub
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        GetDataSelected()
    End Sub
    ''' <summary>
    ''' Syncing needs an item number; without one the user gets a message and focus returns to the
    ''' number box.
    ''' </summary>
    Private Sub BtnSynQty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSynQty.Click
        If CmbItemNo.Text.Trim <> "" Then
            Clsmain.SaveAllTransferItems("تزامن صنف", 5, 3, CmbItemNo.Text, 0, CmbItemNo.Text)
        Else
            MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
            CmbItemNo.Focus()
        End If

    End Sub

    Private Sub CmbItemNo_TextChanged(sender As Object, e As EventArgs) Handles CmbItemNo.TextChanged

    End Sub

    Private Sub CmbItemName_TextChanged(sender As Object, e As EventArgs) Handles CmbItemName.TextChanged

    End Sub
End Class
