' Shows stock balances per warehouse, with optional filters by group, company, branch, class,
' model, item number range, item name and balance sign. Load fills the filter combos. Shown then
' reads the user's permission string for the preselected branch, applies it and runs the first
' query. FillGridSearch builds a WHERE clause from the filters and loads grouped sums into the
' form-level DataSet Tb. ADDTotal then appends a separator row and a totals row computed by
' SumTotal, and BTNPRINTED hands that same Tb to the report, totals included.
Imports System.Data.SqlClient
Imports BasicData
Imports Classes
Public Class FrmStockBranchBalance
    Dim Clsmain As New ClsClasses
    Private Sub FrmStockBranchBalance_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillComboBoxes()
        ' Index 0 adds no balance condition in FillGridSearch; indexes 1 to 3 filter by positive,
        ' negative or zero stock value.
        CmbQtyBalance.SelectedIndex = 0
    End Sub

    Private Sub CmbItemFromNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            ' Both item number boxes switch the keyboard to English on focus; any failure to
            ' switch is ignored.
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbItemFromNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        ' Key code 17 is the Control key; releasing it opens the search dialog in mode "4", and
        ' the dialog's NOR value is written into the box after it closes.
        Select Case e.KeyCode
            Case 17
                Dim Frm As New FrmSearchData()
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemFromNo.Text = Frm.NOR
                Exit Sub
        End Select
    End Sub

    Private Sub CmbItemToNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 17
                Dim Frm As New FrmSearchData()
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemToNo.Text = Frm.NOR
                Exit Sub
        End Select
    End Sub

    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 17
                Dim Frm As New FrmSearchData()
                Frm.Frm = "4"
                Frm.ShowDialog()
                ' Unlike the number boxes, the name box takes NAMER, so FillGridSearch's LIKE
                ' filter then matches that text.
                CmbItemName.Text = Frm.NAMER
                Exit Sub
        End Select
    End Sub

    Private Sub CmbGroups_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 17
                Dim Frm As New FrmSearchData()
                Frm.Frm = "10"
                Frm.ShowDialog()
                ' A returned "0" leaves the current selection as it was; any other value becomes
                ' the SelectedValue.
                If Frm.NOR <> "0" Then
                    CmbGroups.SelectedValue = Frm.NOR
                End If
                Exit Sub
        End Select
    End Sub

    Private Sub CmbClass_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 17
                Dim Frm As New FrmSearchData()
                Frm.Frm = "11"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbClass.SelectedValue = Frm.NOR
                End If
                Exit Sub
        End Select
    End Sub

    Private Sub CmbModelName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbModelName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 17
                Dim Frm As New FrmSearchData()
                Frm.Frm = "12"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbModelName.SelectedValue = Frm.NOR
                End If
                Exit Sub
        End Select
    End Sub

    Private Sub CmbCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 17
                Dim Frm As New FrmSearchData()
                Frm.Frm = "13"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCompany.SelectedValue = Frm.NOR
                End If
                Exit Sub
        End Select
    End Sub

    Private Sub CmbBranchName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case 17
                Dim Frm As New FrmSearchData()
                ' Same pattern with mode "16"; when SetThisFormPermissions disables the branch
                ' combo, it gets no key events and this dialog cannot open.
                Frm.Frm = "16"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbBranchName.SelectedValue = Frm.NOR
                End If
                Exit Sub
        End Select
    End Sub

    Sub FillComboBoxes()
        Dim Str As String
        '--------Filling Combo Boxes-------
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        ' One DataSet is passed to every filldataset call below; each combo is then set to value
        ' 0, which FillGridSearch reads as no filter.
        Dim ds As New DataSet
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, ds, Str, "1")
        CmbGroups.SelectedValue = 0

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, ds, Str, "1")
        CmbClass.SelectedValue = 0

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(CmbModelName, ds, Str, "1")
        CmbModelName.SelectedValue = 0

        Str = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, ds, Str, "1")
        ' The branch is preselected from the global BranchID rather than 0, so the permission
        ' lookup in Shown and the first query both use that branch.
        CmbBranchName.SelectedValue = BranchID

        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, ds, Str, "1")
        CmbCompany.SelectedValue = 0
        '----End Filling Combo Boxes-------

    End Sub

    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        ' Follows the UI language: Arabic layout for ar-Sa, English for en-Us; any other language
        ' leaves the layout unchanged.
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub

    Private Sub SetThisFormPermissions()
        ' The permissions of this form is according to PermssisonString of the User and PManage CLasses are related to it
        Dim Permissions As New ClsPermissions
        ' Without permission 467 the branch combo is disabled, so the user keeps the branch
        ' preselected from BranchID.
        CmbBranchName.Enabled = Permissions.HasPermission(PermissionString, 467)
    End Sub

    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' Opens the item card for the current row as a child of the same MDI parent; any
            ' exception, such as no usable ItemID, is swallowed and nothing opens.
            ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value
            Dim frm = New BasicData.FrmItems()
            frm.MdiParent = Me.MdiParent
            frm.GetItemNo(ItemNo)
            frm.Show()
        Catch ex As Exception
        End Try
    End Sub

    Sub FormDG()
        For Each dgvr As DataGridViewRow In DGVINVOICE.Rows
            If Not dgvr.IsNewRow Then
                ' When a row carries the total label, the formats go to the row at index Count -
                ' 2, which is the last data row when the grid shows a new-row placeholder.
                If dgvr.Cells("WareHouse").Value = Clsmain.GetMsg("TotalN") Then
                    DGVINVOICE.Item(DGVINVOICE.Columns("QuantityIn").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "=========="
                    DGVINVOICE.Item(DGVINVOICE.Columns("QuantityAv").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "=========="
                    DGVINVOICE.Item(DGVINVOICE.Columns("Total").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "============"
                    DGVINVOICE.Item(DGVINVOICE.Columns("PriceCost").Index, DGVINVOICE.Rows.Count - 2).Style.Format = "=========="
                End If
            End If
        Next
    End Sub


    Function SumTotal(ByVal T As String)
        Try
            ' Compute returns DBNull on an empty table; its ToString is empty and Val gives 0.
            ' Otherwise the sum is rounded to two places, e.g. 1.234 + 2.5 = 3.734 becomes 3.73.
            ' Any error, such as a missing table, also returns 0.
            Return Math.Round(Val(Tb.Tables("ViewIndexOfItems").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Holds the last query result plus the added separator and total rows; FillGridSearch,
    ''' SumTotal, ADDTotal and BTNPRINTED all use it.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Private Sub ADDTotal()
        Try
            ' The separator goes in first with zero amounts, so it adds nothing to the sums taken
            ' next.
            Dim dr As DataRow = Tb.Tables("ViewIndexOfItems").NewRow
            dr("WareHouse") = "========="
            dr("QuantityIn") = 0
            dr("QuantityAv") = 0
            dr("Total") = 0
            dr("PriceAverage") = 0
            Tb.Tables("ViewIndexOfItems").Rows.Add(dr)
            ' The totals row is filled before it is added, so SumTotal never counts its own
            ' values. Example: warehouses with QuantityAv 10 and 5 give a total of 15.
            dr = Tb.Tables("ViewIndexOfItems").NewRow
            dr("WareHouse") = Clsmain.GetMsg("TotalN")
            dr("QuantityAv") = SumTotal("QuantityAv")
            dr("QuantityIn") = SumTotal("QuantityIn")
            dr("Total") = SumTotal("Total")
            dr("PriceAverage") = SumTotal("PriceAverage")
            Tb.Tables("ViewIndexOfItems").Rows.Add(dr)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FillGridSearch()
        Dim frmP = New FrmPleaseWait()
        frmP.Show()
        ' DoEvents lets the wait form paint before the query blocks the UI thread; it is closed
        ' after the Try block, so it closes even when the query fails.
        Application.DoEvents()
        Try

            Dim strWhere As String = ""
            '*************-----Start Display as Tree -----******
            If CmbGroups.SelectedValue = "0" Then
            Else
                ' Group and company filters use IN over the code list returned by LoadTreeGroup,
                ' not a single equality.
                Dim ganrey As String = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                strWhere &= " And MDCodeGroup  in (" & ganrey & ") "

            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim ganrey As String = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                strWhere &= " And MDCodeGroup1  in (" & ganrey & ") "

            End If
            If CmbBranchName.SelectedValue = "0" Then
            Else
                strWhere &= "  And BranchID=" & CmbBranchName.SelectedValue & ""
            End If
            If (CmbClass.SelectedValue) = 0 Then
            Else
                strWhere &= "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            If (CmbModelName.SelectedValue) = 0 Then
            Else
                strWhere &= "  And MDCodeGroup5=" & CmbModelName.SelectedValue & ""
            End If
            ' Both boxes filled gives a range; only one filled gives an exact match on it. E.g.
            ' From 100 with To empty yields ItemID = @ItemFromNo.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                strWhere &= " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                strWhere &= " And ItemID = @ItemFromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                strWhere &= " And ItemID = @ItemToNo"
            End If
            If CmbItemName.Text.Trim <> "" Then
                ' @ItemName is wrapped in % below, so the text matches anywhere in either the
                ' Arabic or the English item name.
                strWhere &= "  And (ItemName like @ItemName or ItemNameEng like @ItemName)"
            End If
            ' The balance filter tests stock value QuantityAv * PriceAverage, not quantity alone.
            If CmbQtyBalance.SelectedIndex = 1 Then
                strWhere &= " And ((QuantityAv * PriceAverage) > 0)"
            ElseIf CmbQtyBalance.SelectedIndex = 2 Then
                strWhere &= " And ((QuantityAv * PriceAverage) < 0)"
            ElseIf CmbQtyBalance.SelectedIndex = 3 Then
                strWhere &= " And ((QuantityAv * PriceAverage) = 0)"
            End If
            Dim NName As String = ""
            ' The warehouse name column follows the UI language and also appears in the GROUP BY.
            If currentLanguage = "ar-Sa" Then
                NName = "WarehouseName"
            ElseIf currentLanguage = "en-Us" Then
                NName = "WarehouseNameEng"
            End If
            Dim Cn As New SqlConnection
            Dim Ad As SqlDataAdapter
            Dim Cm As New SqlCommand
            Cn.ConnectionString = SqlConstring
            Cn.Open()
            Cm = Cn.CreateCommand
            Cm.CommandType = CommandType.Text
            ' Grouping by warehouse within branch makes each row one warehouse's summed quantities
            ' and values; the PriceAverage column here is the opening cost value QuantityIn *
            ' UnitPriceCostOpen.
            Cm.CommandText = "Select " & NName & " as WareHouse,Sum(QuantityIn) as QuantityIn,Sum(QuantityIn*UnitPriceCostOpen) as PriceAverage,Sum(QuantityAv) as QuantityAv, Sum(QuantityAv*PriceAverage) as Total  from dbo.ViewItems where  ItemID <>''  " & strWhere & " Group By WareHouseID,BranchID," & NName & " Order By BranchID"
            ' All three parameters are added every time; the WHERE clause refers only to those its
            ' filters needed.
            Cm.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            Cm.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            Cm.Parameters.AddWithValue("@ItemName", "%" & CmbItemName.Text & "%")
            Ad = New SqlDataAdapter(Cm.CommandText, Cn)
            Ad.SelectCommand = Cm
            ' Clearing first replaces the previous result instead of appending to it.
            Tb.Clear()
            Ad.Fill(Tb, "ViewIndexOfItems")
            DGVINVOICE.DataSource = Tb.Tables("ViewIndexOfItems")
            Cn.Close()
            ' Totals are added to the bound table after binding, so the grid shows them; MoveRow
            ' then selects the last row.
            ADDTotal()
            MoveRow()
        Catch ex As Exception
        End Try
        Clsmain.DBOperation()
        frmP.Close()
    End Sub

    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            ' Renumbers Sr from 1 over every non-new row each time rows are added, so the
            ' separator and total rows are numbered too.
            Dim i As Integer = 1
            For Each dgvr As DataGridViewRow In DGVINVOICE.Rows
                If Not dgvr.IsNewRow Then
                    dgvr.Cells("Sr").Value = i
                    i += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Selecting the last row's WareHouse cell scrolls the grid to the totals.
                DGVINVOICE.CurrentCell = DGVINVOICE("WareHouse", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' F7 and F4 act like the Show and Print buttons only while those buttons are enabled;
        ' Escape closes the form.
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

    ''' <summary>
    ''' Handling DataError keeps the grid from showing its default error dialog for cell value
    ''' errors.
    ''' </summary>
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

    ''' <summary>
    ''' Passed as the third argument of GetValueHi when printing; nothing in this form changes it.
    ''' </summary>
    Dim CostHide As Boolean = True

    Function BTNPRINTED()
        Try
            ' Nothing is printed when the grid is empty. The report file is chosen from the
            ' startup folder by UI language, and Tb goes in under the name ViewIndexOfItems, so
            ' the report includes the separator and total rows.
            If DGVINVOICE.Rows.Count > 0 Then
                Dim Str As String = ""
                Dim ReportName As New Reports.DSReport
                Dim aa As String = ""
                If currentLanguage = "ar-Sa" Then
                    aa = Application.StartupPath & "\RptInventoryBalance.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    aa = Application.StartupPath & "\RptInventoryBalanceEng.rpt"
                End If
                Dim Fr1 As New Reports.ClsReport
                Fr1.SetvaluesForReport(Str, Tb, aa, "ViewIndexOfItems")
                Dim FrmReport As New Reports.FrmMainReport
                FrmReport.GetValueHi(2, "", CostHide)

                FrmReport.Show()
            Else
            End If
        Catch ex As Exception
        End Try
    End Function

    Private Sub FrmStockBranchBalance_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Load has already preselected the branch, and that branch keys this permission lookup for
        ' the logged-in user; permissions are applied before the first FillGridSearch.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        SetThisFormPermissions()
        FillGridSearch()
    End Sub
End Class
