''' <summary>
''' Shows, for the current branch, each joined item with its total quantity and cost, followed by
''' one row per component of that join, and can print the list as a report. On load the filter combo
''' boxes are filled and the price-decimals setting is read. When the form is shown, and on Show or
''' F7, FillGridSearch builds a filter from the combo boxes and queries the aggregated joins into
''' Tb. It then rebuilds Tb1 row by row, calling GetAllGids after each header row to append that
''' join's components. Tb1 is shared: the grid binds to it and printing hands it to the report.
''' Header rows carry ProductItem "0" and component rows "1", which sets the row colour and decides
''' which item form a double-click opens.
''' </summary>
Public Class FrmReportJoinItems
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Tb holds the aggregated header rows of the last search, while Tb1 holds the display table
    ''' that both the grid and the printed report read; Tb1 is rebuilt on every search.
    ''' </summary>
    Dim Tb As New DataSet, Tb1 As New DataSet
    Private Sub FrmReportJoinItems_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        FillComboBoxes()
        ' Index 0 of CmbType means no type filter; FillGridSearch maps any other index n to
        ' TypeItems = n - 1.
        CmbType.SelectedIndex = 0
        GetSetting()
    End Sub
    Sub FillComboBoxes()
        Dim SqlStr As String
        Dim RowsData As DataSet
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")
        ' RowsData is reused for all three lookups, and each query selects the MainData entries of
        ' one MFrmValue: 2 for CmbGroups, 17 for CmbClass and 6 for CmbCompany.
        RowsData = New DataSet : SqlStr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        ' SelectedValue 0 after filling is the no-filter state that FillGridSearch tests for.
        Clsmain.filldataset(CmbGroups, RowsData, SqlStr, "1") : CmbGroups.SelectedValue = 0

        SqlStr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, RowsData, SqlStr, "1") : CmbClass.SelectedValue = 0

        SqlStr = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, RowsData, SqlStr, "1") : CmbCompany.SelectedValue = 0
    End Sub
    Sub GetSetting()
        Try
            Dim ConectionAcc As New SqlClient.SqlConnection
            ConectionAcc.ConnectionString = SqlConstring
            Dim sqlComand As New SqlClient.SqlCommand
            sqlComand.Connection = ConectionAcc
            ConectionAcc.Open()
            sqlComand.CommandText = "SELECT * FROM  SettingSystem"
            Dim dr As SqlClient.SqlDataReader = sqlComand.ExecuteReader
            If dr.Read Then
                ' Price3D is the length of the stored PriceDeci value minus two; for example
                ' "0.000" gives 5 - 2 = 3. If no settings row exists or the read fails, both keep
                ' their earlier values because the exception is swallowed.
                Price3 = dr.Item("PriceDeci") : Price3D = Val(Len(Price3)) - 2
            End If
            sqlComand.Dispose() : dr.Close() : ConectionAcc.Close()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            ' Paints only the Sr cell of the row being formatted; the Catch absorbs cases where
            ' the Sr column or the row index is not available.
            DGVINVOICE(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CmbItemNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbItemNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Dim FrmS As New BasicData.FrmSearchData
        Select Case e.KeyCode
            Case Keys.ControlKey
                ' Releasing Ctrl opens the item search dialog with code "29" and copies the
                ' returned number and name into both item boxes; On Error Resume Next skips any
                ' failure silently.
                FrmS.Frm = "29" : FrmS.ShowDialog() : CmbItemNo.Text = FrmS.NOR : CmbItemName.Text = FrmS.NAMER
            Case Else

        End Select
    End Sub
    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Dim FrmS As New BasicData.FrmSearchData
        Select Case e.KeyCode
            Case Keys.ControlKey
                FrmS.Frm = "29" : FrmS.ShowDialog() : CmbItemNo.Text = FrmS.NOR : CmbItemName.Text = FrmS.NAMER
            Case Else

        End Select
    End Sub
    Private Sub CmbGroups_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Dim FrmS As New BasicData.FrmSearchData
        Select Case e.KeyCode
            Case Keys.ControlKey
                ' A returned NOR of "0" leaves the current group selection unchanged; the class
                ' and company handlers follow the same pattern with codes "11" and "13".
                FrmS.Frm = "10" : FrmS.ShowDialog() : If FrmS.NOR <> "0" Then CmbGroups.SelectedValue = FrmS.NOR
            Case Else
        End Select
    End Sub
    Private Sub CmbClass_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Dim FrmS As New BasicData.FrmSearchData
        Select Case e.KeyCode
            Case Keys.ControlKey
                FrmS.Frm = "11" : FrmS.ShowDialog() : If FrmS.NOR <> "0" Then CmbClass.SelectedValue = FrmS.NOR
            Case Else
        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Dim FrmS As New BasicData.FrmSearchData
        Select Case e.KeyCode
            Case Keys.ControlKey
                FrmS.Frm = "13" : FrmS.ShowDialog() : If FrmS.NOR <> "0" Then CmbCompany.SelectedValue = FrmS.NOR
            Case Else
        End Select
    End Sub
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' Rows with an empty ItemID are ignored. ProductItem "0" marks a join header row and
            ' opens the join editor; any other value marks a component and opens the plain item
            ' form. Both open as children of this form's MDI parent.
            ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value
            If ItemNo <> "" Then
                If DGVINVOICE.CurrentRow.Cells("ProductItem").Value = "0" Then
                    Dim Frm As New BasicData.FrmItemJoins() : Frm.MdiParent = Me.MdiParent : Frm.GetItemNo(ItemNo) : Frm.Show()
                Else
                    Dim Frm As New BasicData.FrmItems() : Frm.MdiParent = Me.MdiParent : Frm.GetItemNo(ItemNo) : Frm.Show()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim x = 1
            ' Renumbers every row from 1 on each add, skipping the new-row placeholder and any row
            ' whose ItemName is the separator string, so Sr stays consecutive across headers and
            ' components.
            For Each dr As DataGridViewRow In DGVINVOICE.Rows
                If Not dr.IsNewRow Then
                    If dr.Cells("ItemName").Value <> "================" Then
                        dr.Cells("Sr").Value = x : x = x + 1
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FillData()
        For Each RowF As DataGridViewRow In DGVINVOICE.Rows
            If Not RowF.IsNewRow Then
                ' Component rows (any ProductItem other than "0") are shaded green and header rows
                ' pink; this runs after binding because the colours live on the grid rows, not in
                ' the data.
                If RowF.Cells("ProductItem").Value <> "0" Then
                    RowF.DefaultCellStyle.BackColor = Color.FromArgb(192, 255, 192)
                Else
                    RowF.DefaultCellStyle.BackColor = Color.Pink
                End If
            End If
        Next
    End Sub
    Private Sub FillGridSearch()
        Dim FrmW As New Classes.FrmPleaseWait : FrmW.Show() : Application.DoEvents()
        Try
            Dim CodeGroup As String = ""
            Dim CodeGroup1 As String = ""
            Dim SqlQ As String = ""
            ' Each non-default filter appends an And clause to SqlQ. Group and company selections
            ' are expanded by LoadTreeGroup into an IN list, item number and name go in as
            ' parameters, and the class and type values are concatenated in directly.
            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim StrGr = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, CodeGroup, 2)
                SqlQ = SqlQ & " And I.MDCodeGroup  in (" & StrGr & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                CodeGroup1 = "" : Dim StrGr1 = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, CodeGroup1, 6)
                SqlQ = SqlQ & " And I.MDCodeGroup1  in (" & StrGr1 & ") "
            End If
            If CmbItemNo.Text.Trim <> "" Then
                SqlQ = SqlQ & " And I.ItemID = @ItemNo "
            End If
            If CmbItemName.Text.Trim <> "" Then
                ' The @ItemName value is wrapped in % when it is added below, so it matches either
                ' name column as a substring.
                SqlQ = SqlQ & "  And (I.ItemName like @ItemName OR I.ItemNameEng like @ItemName)"
            End If
            If CmbClass.SelectedValue = 0 Then
            Else
                SqlQ = SqlQ & "  And I.MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            If CmbType.SelectedIndex = 0 Then
            Else
                ' Example: SelectedIndex 2 adds TypeItems=1.
                SqlQ = SqlQ & "  And I.TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If
            Dim GN = ""
            Dim GNMN = ""
            Dim GroupsM = ""
            ' GN, GNMN and GroupsM choose the name, unit and group columns that match the UI
            ' language.
            If currentLanguage = "ar-Sa" Then
                GN = "I.ItemName" : GNMN = "I.MName" : GroupsM = "I.Groups"
            ElseIf currentLanguage = "en-Us" Then
                GN = "I.ItemNameEng" : GNMN = "I.MNameEng" : GroupsM = "I.GroupsEng"
            End If

            Dim ConectionA As New SqlClient.SqlConnection
            Dim sqlComandA As New SqlClient.SqlCommand
            ConectionA.ConnectionString = SqlConstring
            ConectionA.Open()
            sqlComandA = ConectionA.CreateCommand
            sqlComandA.CommandType = CommandType.Text
            ' Groups View_ItemsJoin by join item, unit and branch, summing Quantity and Quantity
            ' times UnitPriceAverage, so each result row is one joined item with its total
            ' quantity and cost. For example, components 2 at 5 and 3 at 4 give Quantity 5 and
            ' Price 22. The literal '0' tags every row as a header.
            sqlComandA.CommandText = "SELECT V.JoinItem AS ItemID,V.JoinUnitID AS UnitID," & GN & " As ItemName," & GNMN & " As Unit," & GroupsM & " As Groups,SUM(V.Quantity) AS Quantity,SUM(V.Quantity * V.UnitPriceAverage) AS Price,
                              '0' AS ProductItem FROM View_ItemsJoin V JOIN ViewUnits I ON V.JoinItem = I.ItemID AND V.JoinUnitID = I.UnitID And V.BranchID=I.BranchID Where V.BranchID=" & BranchID & " " & SqlQ & "
                               GROUP BY V.JoinItem,V.JoinUnitID,v.BranchID," & GN & "," & GNMN & "," & GroupsM & ""
            If CmbItemNo.Text.Trim <> "" Then sqlComandA.Parameters.AddWithValue("@ItemNo", CmbItemNo.Text)
            If CmbItemName.Text.Trim <> "" Then sqlComandA.Parameters.AddWithValue("@ItemName", "%" & CmbItemName.Text & "%")
            ' The adapter's select command is replaced by sqlComandA so the parameters added above
            ' travel with the query.
            Dim SDA As New SqlClient.SqlDataAdapter(sqlComandA.CommandText, ConectionA) : SDA.SelectCommand = sqlComandA
            Tb.Clear() : SDA.Fill(Tb, "MainItems")

            ' Running the same query into Tb1 and then clearing it gives View_ItemsProductionUnit
            ' the header columns but no rows, so headers and components can be added by hand in
            ' display order. On later searches the existing table is filled again and then
            ' emptied.
            SDA.Fill(Tb1, "View_ItemsProductionUnit") : Tb1.Clear()
            For I = 0 To Tb.Tables("MainItems").Rows.Count - 1
                Dim NewRow As DataRow = Tb1.Tables("View_ItemsProductionUnit").NewRow
                NewRow("ItemID") = Tb.Tables("MainItems").Rows(I).Item("ItemID") : NewRow("ItemName") = Tb.Tables("MainItems").Rows(I).Item("ItemName")
                NewRow("Unit") = Tb.Tables("MainItems").Rows(I).Item("Unit")
                NewRow("Groups") = Tb.Tables("MainItems").Rows(I).Item("Groups")
                NewRow("Quantity") = Tb.Tables("MainItems").Rows(I).Item("Quantity")
                NewRow("Price") = Tb.Tables("MainItems").Rows(I).Item("Price")
                NewRow("ProductItem") = "0"
                Tb1.Tables("View_ItemsProductionUnit").Rows.Add(NewRow)

                ' Components are appended right after their header, which keeps each join's parts
                ' grouped beneath it in the grid and in the report.
                GetAllGids(Tb.Tables("MainItems").Rows(I).Item("ItemID"), Tb.Tables("MainItems").Rows(I).Item("UnitID"))
            Next
            ' Binding happens only after all rows are built; MoveRow then puts the current cell on
            ' the last row.
            DGVINVOICE.DataSource = Tb1.Tables("View_ItemsProductionUnit") : ConectionA.Close()
            MoveRow()
        Catch ex As Exception
        End Try
        ' Runs whether or not the search failed, so the wait form always closes and the row
        ' colours are reapplied.
        Clsmain.DBOperation() : FrmW.Close() : FillData()
    End Sub
    ''' <summary>
    ''' Appends one component row to Tb1 for each View_ItemsJoin record of the given join item, unit
    ''' and current branch. Quantity and Price are parsed with Val, so non-numeric text becomes 0,
    ''' and rounded to 4 places. Price here is the unit average, not the extended cost used in
    ''' header rows. UnitID is left unset, and errors are swallowed, so a failed lookup leaves the
    ''' header with no components.
    ''' </summary>
    Public Function GetAllGids(ItemNo As String, UnitNo As String)
        Try
            Dim strAdd As String = ""
            Dim ConectionAcc As New SqlClient.SqlConnection
            ConectionAcc.ConnectionString = SqlConstring
            Dim sqlComand As New SqlClient.SqlCommand : sqlComand.Connection = ConectionAcc : ConectionAcc.Open()
            sqlComand.CommandText = "Select * from View_ItemsJoin where JoinItem=@JoinItem and JoinUnitID=@JoinUnitID and BranchID=" & BranchID & ""
            sqlComand.Parameters.AddWithValue("@JoinItem", ItemNo)
            sqlComand.Parameters.AddWithValue("@JoinUnitID", UnitNo)
            Dim dr As SqlClient.SqlDataReader = sqlComand.ExecuteReader
            While dr.Read
                Dim NewRow As DataRow = Tb1.Tables("View_ItemsProductionUnit").NewRow
                NewRow("ItemID") = dr.Item("ItemID").ToString
                ' Under any other language the name, unit and group cells stay empty.
                If currentLanguage = "ar-Sa" Then
                    NewRow("ItemName") = dr.Item("ItemName").ToString : NewRow("Unit") = dr.Item("Unit").ToString : NewRow("Groups") = dr.Item("Groups").ToString
                ElseIf currentLanguage = "en-Us" Then
                    NewRow("ItemName") = dr.Item("ItemNameEng").ToString : NewRow("Unit") = dr.Item("UnitEng").ToString : NewRow("Groups") = dr.Item("GroupsEng").ToString
                End If

                NewRow("Quantity") = Math.Round(Val(dr.Item("Quantity").ToString), 4)
                NewRow("Price") = Math.Round(Val(dr.Item("UnitPriceAverage").ToString), 4)
                NewRow("ProductItem") = "1"
                Tb1.Tables("View_ItemsProductionUnit").Rows.Add(NewRow)
            End While
            sqlComand.Dispose() : dr.Close() : ConectionAcc.Close()
        Catch ex As Exception
        End Try
    End Function

    Private Sub MoveRow()
        Try
            ' Targets the ItemID cell of the last row; the guard avoids indexing into an empty
            ' grid.
            If DGVINVOICE.Rows.Count > 0 Then DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", DGVINVOICE.Rows.Count - 1)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView1_ColumnHeaderMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGVINVOICE.ColumnHeaderMouseDoubleClick
        Try
            ' Double-clicking a column header toggles the grid between filling the form and its
            ' designed size.
            If DGVINVOICE.Dock = DockStyle.Fill Then
                DGVINVOICE.Dock = System.Windows.Forms.DockStyle.None
            Else
                DGVINVOICE.Dock = System.Windows.Forms.DockStyle.Fill
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        CmdR = "" : Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' F7 and F4 act only when the matching button is enabled, so disabling a button also
        ' disables its shortcut.
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            Else
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else

            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    Function BTNPRINTED()
        Try
            Dim GroupByStr As String = ""
            Dim Rpt As New Reports.DSReport()
            Dim ReportName = ""

            If currentLanguage = "ar-Sa" Then
                ' The report file is chosen from the application folder by UI language; with any
                ' other language ReportName stays empty.
                ReportName = Application.StartupPath & "\ItemsJoinItems.rpt"
            ElseIf currentLanguage = "en-Us" Then
                ReportName = Application.StartupPath & "\ItemsJoinItemsEng.rpt"
            End If
            Dim clsR As New Reports.ClsReport
            ' Tb1 is handed over with its table name and an empty grouping string before the
            ' viewer form is created, so the report shows whatever the last search left in Tb1.
            clsR.SetvaluesForReport(GroupByStr, Tb1, ReportName, "View_ItemsProductionUnit")
            Dim FrmRpt As New Reports.FrmMainReport() : FrmRpt.Show()
        Catch ex As Exception
        End Try
    End Function

    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        ' Switches the keyboard layout to match the UI language so item names can be typed
        ' directly, whereas the item number box always switches to English.
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub

    Private Sub FrmReportJoinItems_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Runs the first search once the form is visible, so the wait form and results appear over
        ' the already loaded filters.
        FillGridSearch()
    End Sub
End Class
