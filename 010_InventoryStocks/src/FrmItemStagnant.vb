''' <summary>
''' Lists stagnant items: items that match the chosen filters but appear in no invoice line of the
''' selected document types between the two dates, for the current branch and financial year. The
''' Show button, F7 and the Shown event all run LoadDispaySearchAddItem. It builds one query, fills
''' the shared DataSet Tb under ViewSumQuantityItems, computes each row's Net, binds the grid and
''' appends a separator row and a totals row. BTNPRINTED passes that same Tb to the report, so
''' printing shows the last search with both extra rows. Shown loads permissions before the first
''' search, which sets CostHide for the grid and the report.
''' </summary>
Public Class FrmItemStagnant
    Private Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds the last search result; SumQty, SumTotal, ADDTotal, the grid binding and the report
    ''' all read its ViewSumQuantityItems table.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Starts True and is replaced by the permission check in SetThisFormPermissions; the grid
    ''' masks PriceCost and Net only while it is False.
    ''' </summary>
    Private CostHide As Boolean = True
    Private Sub FrmItemStagnant_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The start date is taken from a stored setting before the combos are filled and the first
        ' search runs from Shown.
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        CmbDocType.SelectedIndex = 0
        CmbQtyBalance.SelectedIndex = 0
        CmbType.SelectedIndex = 0
        GetSetting()
    End Sub
    Sub GetSetting()
        Dim cn As New SqlClient.SqlConnection
        cn.ConnectionString = SqlConstring
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = cn
        cn.Open()
        cmd.CommandText = "SELECT PriceDeci,QtyDeci FROM  SettingSystem"
        Dim Dr As SqlClient.SqlDataReader = cmd.ExecuteReader
        If Dr.Read Then
            Price3 = Dr.Item("PriceDeci")
            ' The display precision is the setting's text length minus two; for example, a stored
            ' value whose text is four characters long gives Price3D = 2 and the format N2.
            Price3D = Val(Len(Price3)) - 2
        End If

        cmd.Dispose()

        Dr.Close()
        cn.Close()

        ' Only the cost and net columns get this format; Quantity keeps the grid's default
        ' formatting.
        DGVINVOICE.Columns("PriceCost").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("Net").DefaultCellStyle.Format = "N" & Price3D
    End Sub
    ''' <summary>
    ''' Item number boxes always switch the keyboard to EN, unlike the name box, which follows the
    ''' interface language.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the item search dialog and copies the chosen item number into the box;
    ''' On Error Resume Next skips any error from the dialog instead of raising it.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "4"
                FrmSearch.ShowDialog()
                CmbItemFromNo.Text = FrmSearch.NOR
        End Select
    End Sub

    Private Sub CmbItemToNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "4"
                FrmSearch.ShowDialog()
                CmbItemToNo.Text = FrmSearch.NOR
        End Select
    End Sub

    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "4"
                FrmSearch.ShowDialog()
                ' The name box takes the dialog's NAMER value rather than the number, because the
                ' search later matches on item names.
                CmbItemName.Text = FrmSearch.NAMER
        End Select
    End Sub

    Private Sub CmbGroups_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "10"
                FrmSearch.ShowDialog()
                ' A returned "0" means nothing was picked, so the current group selection is kept.
                If FrmSearch.NOR = "0" Then Exit Sub
                CmbGroups.SelectedValue = FrmSearch.NOR
        End Select
    End Sub

    Private Sub CmbClass_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "11"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR = "0" Then Exit Sub
                CmbClass.SelectedValue = FrmSearch.NOR
        End Select
    End Sub
    Private Sub CmbModelName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbModelName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "12"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR = "0" Then Exit Sub
                CmbModelName.SelectedValue = FrmSearch.NOR
        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "13"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR = "0" Then Exit Sub
                CmbCompany.SelectedValue = FrmSearch.NOR
        End Select
    End Sub

    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If Not CostHide Then
                ' When CostHide is False, each character of the formatted cost or net text becomes
                ' an asterisk and the length is kept, so 1,234.50 shows as eight asterisks. Only
                ' the display changes; values in Tb stay intact, so totals still compute.
                If DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("PriceCost") Or DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Net") Then
                    If e.Value IsNot Nothing Then
                        e.Value = New String("*", e.Value.ToString().Length)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGVINVOICE_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            ' Clicking any cell selects its whole row.
            DGVINVOICE.Rows(e.RowIndex).Selected = True
        Catch ex As Exception

        End Try
    End Sub
    Public Sub FillComboBoxes()
        Dim sql As String
        ' Each combo is filled from MainData with a different MFrmValue, reusing one DataSet. Each
        ' is then set to 0, which LoadDispaySearchAddItem treats as no filter.
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        Dim ds As New DataSet
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, ds, sql, "1")
        CmbGroups.SelectedValue = 0
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, ds, sql, "1")
        CmbClass.SelectedValue = 0
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(CmbModelName, ds, sql, "1")
        CmbModelName.SelectedValue = 0
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, ds, sql, "1")
        CmbCompany.SelectedValue = 0
    End Sub

    Private Sub SetThisFormPermissions()
        Dim CN As New Classes.ClsPermissions
        ' The permission result directly becomes CostHide, which drives grid masking and is passed
        ' to the report.
        CostHide = CN.HasPermission(PermissionString, 344)
    End Sub

    Public Function SumTotal(T As String)
        Try
            ' Sums the named column over every row currently in the table with DataTable.Compute,
            ' which skips DBNull cells such as those of the separator row, then rounds to two
            ' places; any failure, for example an unknown column, returns 0.
            Return Math.Round(Val(Tb.Tables("ViewSumQuantityItems").Compute("Sum(" & T & ")", String.Empty).ToString()), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Private Sub ADDTotal()
        Try

            ' The separator row is added before the sums are taken, but the totals row is added
            ' after, so the totals never count themselves.
            Dim rowF0 As DataRow = Tb.Tables("ViewSumQuantityItems").NewRow
            rowF0.Item("Units") = ("======")
            rowF0.Item("ItemID") = ("========")
            rowF0.Item("ItemName") = ("========")
            rowF0.Item("Groups") = ("========")
            Tb.Tables("ViewSumQuantityItems").Rows.Add(rowF0)
            Dim rowF As DataRow = Tb.Tables("ViewSumQuantityItems").NewRow
            ' The totals row carries a localized label in Units and the rounded sums of Net,
            ' Quantity and PriceCost.
            rowF.Item("Units") = Clsmain.GetMsg("TotalN")
            rowF.Item("Net") = SumTotal("Net")
            rowF.Item("Quantity") = SumTotal("Quantity")
            rowF.Item("PriceCost") = SumTotal("PriceCost")
            Tb.Tables("ViewSumQuantityItems").Rows.Add(rowF)
        Catch ex As Exception

        End Try

    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' F7 reruns the search and F4 prints only while the print button is enabled. With no
        ' Return, the function yields False, so the key is still processed normally.
        If keyData = Keys.F7 Then
            LoadDispaySearchAddItem()
        End If

        If keyData = Keys.F4 Then If BtnPrint.Enabled Then BTNPRINTED()
        If keyData = Keys.Escape Then Close()
    End Function
    Private Sub LoadDispaySearchAddItem()
        Dim FRO As New Classes.FrmPleaseWait
        FRO.Show()
        Application.DoEvents()
        Try

            Dim Doc As String = ""
            Dim WE As String = ""
            Dim SearchCmd As New SqlClient.SqlCommand

            ' Index 0 covers every listed document type and indexes 1 to 15 each pick a single
            ' type, so the order of CmbDocType's items must match this chain.
            If CmbDocType.SelectedIndex = 0 Then
                Doc = "(9,10,12,13,3,4,5,6,23,24,25,26,28,30,31)"
            ElseIf CmbDocType.SelectedIndex = 1 Then
                Doc = "(9)"
            ElseIf CmbDocType.SelectedIndex = 2 Then
                Doc = "(10)"
            ElseIf CmbDocType.SelectedIndex = 3 Then
                Doc = "(12)"
            ElseIf CmbDocType.SelectedIndex = 4 Then
                Doc = "(13)"
            ElseIf CmbDocType.SelectedIndex = 5 Then
                Doc = "(5)"
            ElseIf CmbDocType.SelectedIndex = 6 Then
                Doc = "(6)"
            ElseIf CmbDocType.SelectedIndex = 7 Then
                Doc = "(3)"
            ElseIf CmbDocType.SelectedIndex = 8 Then
                Doc = "(4)"
            ElseIf CmbDocType.SelectedIndex = 9 Then
                Doc = "(23)"
            ElseIf CmbDocType.SelectedIndex = 10 Then
                Doc = "(24)"
            ElseIf CmbDocType.SelectedIndex = 11 Then
                Doc = "(25)"
            ElseIf CmbDocType.SelectedIndex = 12 Then
                Doc = "(26)"
            ElseIf CmbDocType.SelectedIndex = 13 Then
                Doc = "(28)"
            ElseIf CmbDocType.SelectedIndex = 14 Then
                Doc = "(30)"
            ElseIf CmbDocType.SelectedIndex = 15 Then
                Doc = "(31)"
            End If

            If CmbGroups.SelectedValue = "0" Then

            Else
                ' The group filter is expanded through LoadTreeGroup into a list of codes, so
                ' items in nested groups of the chosen one also match.
                Dim GroupList As String = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                WE = WE & " And MDCodeGroup  in (" & GroupList & ") "

            End If


            If (CmbCompany.SelectedValue = "0") Then
            Else
                ' The company filter uses the same tree expansion with level 6 and applies to
                ' MDCodeGroup1.
                Dim CompanyList As String = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                WE = WE & " And MDCodeGroup1  in (" & CompanyList & ") "
            End If


            ' With both bounds, Between includes both ends; with only one, the search matches that
            ' item number exactly. Values go in as parameters, not as text in the query.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                WE = WE & " And ItemID Between @ItemFrom and @ItemTo"
                SearchCmd.Parameters.AddWithValue("@ItemFrom", CmbItemFromNo.Text)
                SearchCmd.Parameters.AddWithValue("@ItemTo", CmbItemToNo.Text)
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                WE = WE & " And ItemID = @ItemFrom"
                SearchCmd.Parameters.AddWithValue("@ItemFrom", CmbItemFromNo.Text)
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                WE = WE & " And ItemID = @ItemTo"
                SearchCmd.Parameters.AddWithValue("@ItemTo", CmbItemToNo.Text)
            End If
            If CmbItemName.Text.Trim <> "" Then
                ' The name is matched as a substring of either name column, so partial text finds
                ' items in both languages.
                WE = WE & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
                SearchCmd.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            End If


            If CmbClass.SelectedValue = 0 Then

            Else
                WE = WE & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            If CmbModelName.SelectedValue = 0 Then

            Else
                WE = WE & "  And MDCodeGroup5=" & CmbModelName.SelectedValue & ""
            End If


            ' Index 0 applies no balance filter; 1, 2 and 3 keep items whose available quantity in
            ' this branch is positive, negative or zero.
            If CmbQtyBalance.SelectedIndex = 1 Then
                WE = WE & "  And ItemID In (Select ItemID from Quantity Where BranchID=" & BranchID & " And  QuantityAv>0)"
            ElseIf CmbQtyBalance.SelectedIndex = 2 Then
                WE = WE & "  And ItemID In (Select ItemID from Quantity Where BranchID=" & BranchID & " And  QuantityAv<0)"
            ElseIf CmbQtyBalance.SelectedIndex = 3 Then
                WE = WE & "  And ItemID In (Select ItemID from Quantity Where BranchID=" & BranchID & " And  QuantityAv=0)"
            End If
            'type
            If CmbType.SelectedIndex = 0 Then
            Else
                ' The index is shifted by one because index 0 means all types; for example, index
                ' 2 filters TypeItems=1.
                WE = WE & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If


            ' This clause defines stagnant. An item is excluded if any invoice line references it
            ' from an invoice dated in the range, in this branch and financial year, and of a
            ' selected document type. The dates are passed as the pickers' text.
            WE = WE & " And  ItemID Not In (Select ItemID from  AllInvoicesDetails where  InvoiceCode in (Select  InvoiceCode from AllInvoices where  DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " And FrmValue in " & Doc & "))"
            SearchCmd.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            SearchCmd.Parameters.AddWithValue("@DateTo", DTTo.Text)


            Dim ItemName, Group, Unit As String
            ItemName = ""
            Group = ""
            Unit = ""
            ' Column names follow the interface language; any other language leaves them empty.
            If currentLanguage = "ar-Sa" Then
                ItemName = "ItemName"
                Group = "MName"
                Unit = "MName"
            ElseIf currentLanguage = "en-Us" Then
                ItemName = "ItemNameEng"
                Group = "MNameEng"
                Unit = "MNameEng"
            End If
            ' S numbers rows by ItemID. Quantity is the branch's available stock rounded to two
            ' places, or 0 when none. PriceCost is the largest average price for the item's base
            ' unit in the branch. Net starts at 0.00 and is filled by SumQty.
            SearchCmd.CommandText = "SELECT ROW_NUMBER() OVER(ORDER BY ItemID) as S,ItemID," & ItemName & " as ItemName,(Select " & Group & " from  MainData where MDCode=Items.MDCodeGroup) as Groups,(Select " & Unit & " from  MainData where  MDCode=Items.MDCodeUnit) as Units,isnull(Round((Select sum(QuantityAv) from Quantity where ItemID=Items.ItemID and BranchID=" & BranchID & "),2),0) as Quantity,(isnull((Select max(UnitPriceAverage) from UnitsItems where ItemID=Items.ItemID and UnitID=Items.MDCodeUnit and UnitsItems.BranchID=" & BranchID & "),0)) as PriceCost, 0.00 as Net FROM Items where ID<>0" & WE & " Order By ItemID "
            SearchCmd.Connection = New SqlClient.SqlConnection(SqlConstring)
            Ad = New SqlClient.SqlDataAdapter(SearchCmd)

            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing first makes the fill replace the previous result instead of appending to
            ' it.
            Tb.Clear()
            Ad.Fill(Tb, "ViewSumQuantityItems")
            ' Net is computed before the separator and totals rows exist, so those rows are never
            ' multiplied.
            Call SumQty()
            Me.DGVINVOICE.DataSource = Tb.Tables("ViewSumQuantityItems")
            Call ADDTotal()
            Call MoveRow()


        Catch ex As Exception
        End Try
        ' These run even after a failed search, because the Catch above swallows the error.
        Clsmain.DBOperation()
        FRO.Close()

    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' After ADDTotal the last row is the totals row, so this scrolls the grid to the
                ' bottom.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try

    End Sub


    Public Sub SumQty()
        For i As Integer = 0 To Tb.Tables("ViewSumQuantityItems").Rows.Count - 1
            ' Net is Quantity times PriceCost rounded to two places; for example, 12.5 × 3.456 =
            ' 43.2, shown as 43.20.
            Tb.Tables("ViewSumQuantityItems").Rows(i).Item("Net") = Math.Round(Val(Tb.Tables("ViewSumQuantityItems").Rows(i).Item("Quantity")) * Val(Tb.Tables("ViewSumQuantityItems").Rows(i).Item("PriceCost")), 2)
        Next
    End Sub

    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try

    End Sub


    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        LoadDispaySearchAddItem()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    Public Function BTNPRINTED()
        Try
            Dim SearchStr As String = ""
            Dim Pathreport As String = ""
            Dim Titles As String = ""
            ' The report file and title depend on the interface language, and the title carries
            ' both dates as typed.
            If currentLanguage = "ar-Sa" Then
                Pathreport = Application.StartupPath & "\InventoryStagnant.rpt"
                Titles = " تقرير الاصناف الراكده  من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                Pathreport = Application.StartupPath & "\InventoryStagnantEng.rpt"
                Titles = " Report Of Stagnant Items From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim CrTr As New Reports.ClsReport
            ' The report receives Tb as it stands, including the separator and totals rows;
            ' SearchStr is passed empty.
            CrTr.SetvaluesForReport(SearchStr, Tb, Pathreport, "ViewSumQuantityItems")
            Dim CR As New Reports.FrmMainReport
            CR.GetValueHi(2, Titles, CostHide)
            CR.Show()
        Catch ex As Exception
        End Try
    End Function
    Private Sub FrmItemStagnant_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The user's permission string for this branch is loaded before the first search, so
        ' CostHide is set by the time the grid formats its cells.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        LoadDispaySearchAddItem()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        ' The keyboard follows the interface language so item names can be typed in the matching
        ' script.
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub

    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        ' The row's item number is stored in ItemNo, and the item form opens inside the same MDI
        ' parent showing that item.
        ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value
        Dim ItemsForm As New BasicData.FrmItems
        ItemsForm.MdiParent = Me.MdiParent
        ItemsForm.GetItemNo(ItemNo)
        ItemsForm.Show()
    End Sub
End Class
