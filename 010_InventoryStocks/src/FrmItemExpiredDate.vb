' Windows Forms report screen listing in-stock items whose expiry date falls in a chosen range for
' the current branch, with optional filters on item number, name, group, company, class, model,
' warehouse, type and status. Load sets the date range and fills the filter combos, and Shown
' loads permissions and then runs the first query. LoadDispaySearchAddItem builds a filtered query
' and fills the shared DataSet Tb into table "ViewSumQuantityItems". ADDTotal then appends a
' separator row and a totals row, and the grid binds to that table. BTNPRINTED passes the same Tb,
' totals rows included, to the report form, and CostHide controls cost masking in both the grid
' and the report.
Imports System.Data.SqlClient
Imports BasicData
Imports Classes
Imports Reports
Public Class FrmItemExpiredDate
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Shared result set, refilled on each query and read by the totals, the grid and printing.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' When False, the cost and Net cells are masked in the grid. Its default of True leaves them
    ''' visible until SetThisFormPermissions runs in Shown.
    ''' </summary>
    Dim CostHide As Boolean = True
    Private Sub FrmItemExpiredDate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Index 0 of both combos means no filter when the query is built.
        Me.CmbType.SelectedIndex = 0
        Me.CmbStats.SelectedIndex = 0
        Try
            ' The From date is the start of the current financial year. The To date is today plus
            ' the largest ExpireDayNo in this branch's Quantity rows, so a maximum of 30 gives
            ' today plus 30 days. Val turns an empty result into 0, which makes the To date today.
            ' Any error is swallowed, and the pickers keep their previous values.
            Dim Date1 As Date = [Clsmain].GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID)
            DTFrom.Text = Date1
            Dim S As String = Clsmain.MaxAccount("Select Max(ExpireDayNo) from Quantity where BranchID=" & BranchID & "")
            DTTo.Text = Format(DateAdd("d", Val(S), Format(Now(), "yyyy/MM/dd")), "yyyy/MM/dd")

        Catch ex As Exception

        End Try
        ' Runs outside the Try, so a failure here is not hidden by the empty Catch above.
        FillComboBoxes()

    End Sub
    Private Sub SetThisFormPermissions()
        Dim Cmsn As New ClsPermissions
        ' The result of permission 344 decides whether PriceCost and Net are masked.
        CostHide = Cmsn.HasPermission(PermissionString, 344)

    End Sub
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try

            If Not CostHide Then

                ' Only the displayed text is replaced, with asterisks of the same length, so
                ' "125.5" shows as "*****". The totals row is masked too. The values in Tb are
                ' unchanged, so the printed report depends on CostHide being passed to the report
                ' form.
                If DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("PriceCost") Or DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Net") Then
                    If e.Value IsNot Nothing Then
                        e.Value = New String("*"c, e.Value.ToString().Length)
                    End If

                End If

            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Item numbers are typed with the English keyboard layout, whatever the interface language is.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemToNo.GotFocus, CmbItemFromNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")


        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the search form in mode "4" and copies the chosen item number back. On
    ''' Error Resume Next skips any step that fails and leaves the rest of the handler running.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                With frm
                    .Frm = "4"
                    .ShowDialog()
                    CmbItemFromNo.Text = .NOR
                End With
        End Select
    End Sub
    Private Sub CmbItemToNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                With frm
                    .Frm = "4"
                    .ShowDialog()
                    CmbItemToNo.Text = .NOR
                End With
        End Select
    End Sub
    ''' <summary>
    ''' Uses the same search mode as the number fields, but copies back the item name instead of the
    ''' number.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                With frm
                    .Frm = "4"
                    .ShowDialog()
                    CmbItemName.Text = .NAMER
                End With
        End Select
    End Sub

    ''' <summary>
    ''' The lookup handlers for group, class, model, company and warehouse differ only in the mode
    ''' passed. A result of "0" means nothing was picked, so the current selection is kept.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                With frm
                    .Frm = "10"

                    .ShowDialog()
                    If Not (.NOR = "0") Then
                        CmbGroups.SelectedValue = .NOR

                    End If
                End With
        End Select
    End Sub
    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                With frm
                    .Frm = "11"
                    .ShowDialog()
                    If Not (.NOR = "0") Then
                        CmbClass.SelectedValue = .NOR

                    End If
                End With
        End Select
    End Sub
    Private Sub CmbModelName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbModelName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                With frm
                    .Frm = "12"
                    .ShowDialog()
                    If Not (.NOR = "0") Then
                        CmbModelName.SelectedValue = .NOR

                    End If
                End With
        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                With frm
                    .Frm = "13"
                    .ShowDialog()
                    If Not (.NOR = "0") Then
                        CmbCompany.SelectedValue = .NOR

                    End If
                End With
        End Select
    End Sub
    Private Sub CmbWarehouse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New FrmSearchData
                With frm
                    .Frm = "14"
                    .ShowDialog()
                    If Not (.NOR = "0") Then
                        CmbWarehouse.SelectedValue = .NOR

                    End If
                End With
        End Select
    End Sub

    Private Sub DGVINVOICE_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        ' A row index of -1 is the column header, which is ignored.
        If e.RowIndex < 0 Then Exit Sub
        DGVINVOICE.Rows(e.RowIndex).Selected = True
    End Sub
    ''' <summary>
    ''' All combos are filled through one scratch DataSet. The value 0 is the "all" choice that the
    ''' query builder tests for. When WarehousePosID is not "0", the warehouse is fixed to it and
    ''' locked, so the user cannot look at other warehouses.
    ''' </summary>
    Sub FillComboBoxes()
        Dim S As String
        Dim Table As New DataSet
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        S = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Table, S, "1")
        CmbGroups.SelectedValue = 0
        S = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Table, S, "1")
        CmbClass.SelectedValue = 0
        S = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(CmbModelName, Table, S, "1")
        CmbModelName.SelectedValue = 0
        S = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Table, S, "1")
        CmbCompany.SelectedValue = 0
        S = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=1"
        Clsmain.filldataset(CmbWarehouse, Table, S, "1")
        CmbWarehouse.SelectedValue = 0
        If Not WarehousePosID = "0" Then
            CmbWarehouse.SelectedValue = WarehousePosID
            CmbWarehouse.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' The sum over column T is taken through DataTable.Compute, parsed with Val and rounded to 2
    ''' places. Any error, such as a missing table, returns 0. Rows with null values, like the
    ''' separator row, are left out of the sum.
    ''' </summary>
    Public Function SumTotal(T As String)
        Try
            Return Math.Round(Val(Tb.Tables("ViewSumQuantityItems").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Private Sub ADDTotal()
        Try
            ' The separator row goes in first, so the totals row is always last. The totals are
            ' computed before the totals row is added, so they never include themselves.
            Dim Rows2 As DataRow = Tb.Tables("ViewSumQuantityItems").NewRow()

            Rows2("Units") = "===="
            Rows2("ItemID") = "========"
            Rows2("ItemName") = "========"
            Rows2("Groups") = "========"
            Tb.Tables("ViewSumQuantityItems").Rows.Add(Rows2)
            Rows2 = Tb.Tables("ViewSumQuantityItems").NewRow()
            Rows2("Units") = Clsmain.GetMsg("TotalN")

            Rows2("Net") = SumTotal("Net")
            Rows2("Quantity") = SumTotal("Quantity")
            ' This is a plain sum of the per-row average prices, not a weighted cost.
            Rows2("PriceCost") = SumTotal("PriceCost")


            Tb.Tables("ViewSumQuantityItems").Rows.Add(Rows2)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' F7 reruns the query, F4 prints only while the print button is enabled, and Esc closes the
    ''' form. The function returns the default False, so the keys still reach the focused control.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.F7 Then

            LoadDispaySearchAddItem()
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If

    End Function
    Private Sub LoadDispaySearchAddItem()
        ' DoEvents lets the wait form paint before the query blocks the UI thread.
        Dim frm As New FrmPleaseWait
        frm.Show()
        Application.DoEvents()
        Try
            Dim S = ""
            Dim SItemGroup As String
            Dim ITEMM As String
            Dim PriceCol As String
            Dim UnitCol As String
            Dim GroupCol As String
            Dim SqlCmd As New SqlCommand
            ' A selected group or company expands through LoadTreeGroup into an IN list of codes,
            ' which makes the filter cover that node's subtree.
            If CmbGroups.SelectedValue = "0" Then
            Else

                SItemGroup = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                S = S & " And MDCodeGroup  in (" & SItemGroup & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else

                SItemGroup = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                S = S & " And MDCodeGroup1  in (" & SItemGroup & ") "
            End If


            ' With both ends filled, a BETWEEN range is used. With only one end filled, for
            ' example From "100" and To empty, the filter becomes ItemID = 100. User-typed text is
            ' always passed as a parameter, never spliced into the SQL.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                S = S + " And ItemID Between @ItemFromNo and @ItemToNo"
                SqlCmd.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
                SqlCmd.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                S = S + " And ItemID = @ItemFromNo"
                SqlCmd.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                S = S + " And ItemID = @ItemToNo"
                SqlCmd.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            End If
            If CmbItemName.Text.Trim <> "" Then
                S = S & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
                SqlCmd.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            End If
            If CmbClass.SelectedValue = 0 Then
            Else
                S = S & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            If CmbModelName.SelectedValue = 0 Then
            Else
                S = S & "  And MDCodeGroup5=" & CmbModelName.SelectedValue & ""
            End If

            If CmbWarehouse.SelectedValue = 0 Then
            Else
                S = S & "  And WareHouseID=" & CmbWarehouse.SelectedValue & ""
            End If
            ' The index is shifted by one, since index 0 means all. Index 1 filters TypeItems=0
            ' and index 2 filters TypeItems=1.
            If Me.CmbType.SelectedIndex = 0 Then
            Else
                S = S & "  And TypeItems=" & Me.CmbType.SelectedIndex - 1 & ""
            End If
            ' Status index 1 keeps StatsItems = 0 and index 2 keeps StatsItems = 1. Any other
            ' index applies no status filter.
            If Me.CmbStats.SelectedIndex = 1 Then
                S = S & "  And StatsItems = 0"
            ElseIf Me.CmbStats.SelectedIndex = 2 Then
                S = S & "  And StatsItems = 1"
            End If
            ' Only rows with a non-empty expiry date in the picker range and a positive available
            ' quantity are kept.
            S = S & " And ExpireDate  BETWEEN @DateFrom AND @DateTo and ExpireDate<>'' and QuantityAv>0"
            SqlCmd.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            SqlCmd.Parameters.AddWithValue("@DateTo", DTTo.Text)
            ITEMM = ""
            PriceCol = ""
            UnitCol = ""
            GroupCol = ""
            ' The interface language chooses the name, unit and group columns. A non-empty batch
            ' number is appended to the name, giving "Name # Batch".
            If currentLanguage = "ar-Sa" Then
                ITEMM = "Case When  BatchNo ='' then ItemName  else ItemName +' # '+ BatchNo end"
                UnitCol = "Units"
                GroupCol = "Groups"

            ElseIf currentLanguage = "en-Us" Then
                ITEMM = "Case When  BatchNo ='' then ItemNameEng  else ItemNameEng +' # '+ BatchNo end"
                UnitCol = "UnitsEng"
                GroupCol = "GroupsEng"

            End If
            ' Net is QuantityAv times PriceAverage, and rows come out in expiry order, soonest
            ' first.
            SqlCmd.CommandText = "Select ItemID," & ITEMM & " as ItemName," & UnitCol & " as Units," & GroupCol & " as Groups,ExpireDate,QuantityAv as Quantity,PriceAverage as PriceCost,(QuantityAv*PriceAverage) as Net from dbo.ViewItems where  BranchID=" & BranchID & " " & S & " Order By ExpireDate"
            SqlCmd.Connection = New SqlConnection(SqlConstring)
            Ad = New SqlDataAdapter(SqlCmd)
            cmd = New SqlCommandBuilder(Ad)
            ' Clear drops the previous rows but keeps the table, so a refresh does not pile up
            ' results or the old totals rows.
            Tb.Clear()
            Ad.Fill(Tb, "ViewSumQuantityItems")
            DGVINVOICE.DataSource = Tb.Tables("ViewSumQuantityItems")

            ' The totals are added after binding, so they show as the last grid rows. MoveRow then
            ' puts the current cell on the totals row.
            ADDTotal()
            MoveRow()
        Catch ex As Exception
        End Try
        ' Runs outside the Try, so the wait form closes even when the query fails.
        Clsmain.DBOperation()
        frm.Close()

    End Sub
    Private Sub MoveRow()
        Try
            If (DGVINVOICE.Rows.Count > 0) Then
                ' Points at the last row, which is the totals row after ADDTotal has run.
                DGVINVOICE.CurrentCell = DGVINVOICE("ItemID", DGVINVOICE.Rows.Count - 1)

            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Handling this event stops the grid's default error dialog, for example when text such as
    ''' "====" lands in a formatted cell.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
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
    ''' <summary>
    ''' The report file and title follow the interface language, and the title carries the picker
    ''' dates. The report gets the same Tb that is shown, separator and totals rows included, so it
    ''' reflects the last query run, not the current filter values.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim SHAPE = ""
            Dim PagePath As String = ""
            Dim PageTitle As String = ""

            If currentLanguage = "ar-Sa" Then
                PagePath = Application.StartupPath & "\InventoryExpiredItems.rpt"
                PageTitle = " تقرير الاصناف المنتهية الصلاحية  من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                PagePath = Application.StartupPath & "\InventoryExpiredItemsEng.rpt"
                PageTitle = " Report Of Expired Date Items From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""

            End If

            Dim Report As New ClsReport
            Report.SetvaluesForReport(SHAPE, Tb, PagePath, "ViewSumQuantityItems")

            Dim Frm As New FrmMainReport
            Frm.GetValueHi(2, PageTitle, CostHide)
            Frm.Show()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' The order matters. The permission string must be loaded before SetThisFormPermissions reads
    ''' it, and CostHide must be set before the first query so masking applies from the first paint.
    ''' </summary>
    Private Sub FrmItemExpiredDate_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        PermissionString = [Clsmain].GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        LoadDispaySearchAddItem()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Item names are typed in the interface language's keyboard layout, while the number fields
    ''' always switch to English.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")

        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")


        End If
    End Sub

    ''' <summary>
    ''' Opens the item card for the current row's ItemID as a sibling MDI child. The ID is passed
    ''' through the shared ItemNo variable.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        If DGVINVOICE.CurrentRow Is Nothing Then Exit Sub
        ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value
        Dim frm As New FrmItems
        frm.MdiParent = Me.MdiParent

        frm.GetItemNo(ItemNo)
        frm.Show()
    End Sub
End Class
