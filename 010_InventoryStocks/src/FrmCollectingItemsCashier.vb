' Builds a per-branch report of item quantities for the cashier, grouped by item and unit, with a
' quantity, a unit price and a computed cost total for each row. The load and shown events fill
' the cost-center list, read the decimal setting, apply permissions and run the first query
' through LoadDispaySearchAddItem. That query fills the shared dataset, SumQty computes each row's
' cost, and ADDTotal appends a separator row and a totals row. Print, transfer and double-click
' all read that same table, so they reflect the last query run. The global ItemNo can pre-filter
' the first query and is cleared after it.
Imports System.Data.SqlClient
Public Class FrmCollectingItemsCashier
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' VB names are case-insensitive, so the TB used in the query, print and transfer code is this
    ''' same dataset.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Private Sub FrmCollectingItemsCashier_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Index 1 makes the first query sort by item name rather than by item number.
            DUOrder.SelectedIndex = 1
        Catch ex As Exception
        End Try
        FillComboBoxes()
        ' ItemNo is a global that GetItem or another form may set before this form loads; it
        ' pre-fills the item filter for the first query.
        If ItemNo <> "" Then
            CmbItemNo.Text = ItemNo
            If currentLanguage = "ar-Sa" Then
                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemNo.Text)
            ElseIf currentLanguage = "en-Us" Then
                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemNo.Text)
            End If
        End If
        GetSetting()
    End Sub
    Sub GetSetting()
        Try
            Dim Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Dim Cmd As New SqlCommand
            Cmd.Connection = Cn
            Cn.Open()
            Cmd.CommandText = "SELECT PriceDeci,QtyDeci FROM  SettingSystem"
            Dim reader As SqlDataReader
            reader = Cmd.ExecuteReader()
            If reader.Read Then
                Price3 = reader("PriceDeci")
                ' The decimal count comes from the length of the stored pattern minus two
                ' characters, so a stored value of "0.000" (length 5) gives 3 and a format of
                ' "N3".
                Price3D = Val(Len(Price3)) - 2
            End If
            Cmd.Dispose()
            reader.Close()
            Cn.Close()
            DGVINVOICE.Columns("NetTotal").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("NetCostPriceTotal").DefaultCellStyle.Format = "N" & Price3D
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CmbItemNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemNo.Text = Frm.NOR
                CmbItemName.Text = Frm.NAMER
        End Select
    End Sub
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemNo.Text = Frm.NOR
                CmbItemName.Text = Frm.NAMER
        End Select
    End Sub
    Function GetItem(ItemR As String)
        ItemNo = ItemR
    End Function
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "1"
                Frm.ShowDialog()
                ' The search form returns "0" when nothing was chosen, which would otherwise reset
                ' the selection.
                If Frm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' Separator and totals rows have no ItemID, so double-clicking them opens nothing.
            If Me.DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString <> "" Then
                ItemNo = Me.DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                Dim Frm As New FrmProfitItems
                Frm.MdiParent = Me.MdiParent
                Frm.Show()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Sub FillComboBoxes()
        Dim TB As New DataSet
        ' Loads this branch's cost centers into the combo box.
        Dim STR As String = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, TB, STR, "2")
        ' A SelectedValue of 0 means no cost-center filter in LoadDispaySearchAddItem.
        CmbCostCenter.SelectedValue = 0
        ' When the session has a fixed cost center, the list is locked to it and the user cannot
        ' widen the report.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub

    Private Sub DGVINVOICE_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            DGVINVOICE.Rows(e.RowIndex).Selected = (True)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub SetThisFormPermissions()
        Dim clsP As New Classes.ClsPermissions
        BtnShow.Enabled = clsP.HasPermission(PermissionString, 859)
        BtnPrint.Enabled = clsP.HasPermission(PermissionString, 860)
        BtnTransfer.Enabled = clsP.HasPermission(PermissionString, 861)

    End Sub
    Function SumTotal(T As String)
        Try
            ' Compute returns DBNull on an empty table, whose empty string Val turns into 0; rows
            ' with null values, such as the separator row, are skipped by Sum.
            Return Math.Round(Val(Tb.Tables("ViewProfitItems").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Private Sub ADDTotal()
        Try
            Dim row1 As DataRow
            ' This must run after SumQty so the NetCostPriceTotal sum uses the computed costs. The
            ' totals are calculated before the totals row is added, so that row is not counted in
            ' its own sum.
            row1 = Tb.Tables("ViewProfitItems").NewRow
            row1("ItemName") = "=========="
            Tb.Tables("ViewProfitItems").Rows.Add(row1)
            row1 = Tb.Tables("ViewProfitItems").NewRow
            row1("ItemName") = Clsmain.GetMsg("TotalN")
            row1("NetQuantity") = SumTotal("NetQuantity")
            row1("NetTotal") = SumTotal("NetTotal")
            row1("NetCostPriceTotal") = SumTotal("NetCostPriceTotal")
            Tb.Tables("ViewProfitItems").Rows.Add(row1)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' F7 re-runs the query, F4 prints only when the user has print permission, and Escape closes
    ''' the form. The function returns its default of False and does not call the base class, so the
    ''' keys still reach the focused control.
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
        Dim MyF As New Classes.FrmPleaseWait
        ' DoEvents lets the wait form paint before the blocking query starts.
        MyF.Show()
        Application.DoEvents()
        Try
            Dim Str, StrB As String
            Str = "" : StrB = ""
            Dim FRDT, TODT As String
            FRDT = "" : TODT = ""
            FRDT = Format("yyyy/MM/dd HH:mm", DTFrom.Text & " " & FromTime.Text)
            TODT = Format("yyyy/MM/dd HH:mm", DTTo.Text & " " & ToTime.Text)
            Dim SelCmd As New SqlCommand
            ' The masked date boxes show "/  /" when empty, and the date-range filter is left out
            ' in that case.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                Str = Str & " And DateGr +' '+ TimeIN  BETWEEN @FromDate AND @ToDate"
                SelCmd.Parameters.AddWithValue("@FromDate", FRDT)
                SelCmd.Parameters.AddWithValue("@ToDate", TODT)
            End If
            If CmbItemNo.Text.Trim <> "" Then
                Str = Str & " And ItemID = @ItemID "
                SelCmd.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
            End If
            If CmbItemName.Text.Trim <> "" Then
                ' The name filter matches a partial name in either language column.
                Str = Str & "  And (ItemName like @ItemName or ItemNameEng like @ItemName)"
                SelCmd.Parameters.AddWithValue("@ItemName", "%" & CmbItemName.Text & "%")
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                ' The selected cost center is expanded into a list of codes for the IN clause, so
                ' it can take in the centers below it.
                Dim STR1 As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                Str = Str & " And CostCenterID  in (" & STR1 & ") "
            End If
            If DUOrder.SelectedIndex = 0 Then
                StrB = " ORDER BY ItemID "
            ElseIf DUOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    StrB = " Order By ItemName"
                ElseIf currentLanguage = "en-Us" Then
                    StrB = " Order By ItemNameEng"
                End If
            End If
            Dim FinedMdDataName As String = ""
            Dim MDataName As String = ""
            ' Column names follow the UI language, so item and unit names come back in Arabic or
            ' English under the same aliases.
            If currentLanguage = "ar-Sa" Then
                FinedMdDataName = "ItemName"
                MDataName = "MName"
            ElseIf currentLanguage = "en-Us" Then
                FinedMdDataName = "ItemNameEng"
                MDataName = "MNameEng"
            End If
            ' NetQuantity adds Quantity*QtyAv for FrmValue 9 rows and subtracts it for FrmValue 10
            ' rows. For example, 5×2 from a 9 row and 3×1 from a 10 row give 7. NetTotal takes the
            ' lowest average unit price in the group.
            SelCmd.CommandText = "Select ItemID," & FinedMdDataName & " as ItemName,UnitID,(Select " & MDataName & " from MainData Where MDCode=View_CollectingItems.UnitID) as Groups,Sum(Case When FrmValue=9 then Quantity*QtyAv else -1*Quantity*QtyAv End) as NetQuantity,Min(UnitPriceAverage) as NetTotal,0.000 as NetCostPriceTotal  from View_CollectingItems Where BranchID=" & BranchID & " " & Str & " and FrmValue in (9,10) Group By ItemID,ItemName,UnitID" & StrB
            SelCmd.Connection = New SqlConnection(SqlConstring)
            Ad = New SqlDataAdapter(SelCmd)
            cmd = New SqlCommandBuilder(Ad)
            TB.Clear()
            Ad.Fill(TB, "ViewProfitItems")
            SumQty()
            ' Binding happens before ADDTotal, so the grid receives the separator and totals rows
            ' through RowsAdded and numbers the rows.
            DGVINVOICE.DataSource = (TB.Tables("ViewProfitItems"))
            ADDTotal()
            MoveRow()
            ' ItemNo is cleared so later refreshes are not limited to the item passed in at load.
            ItemNo = ""
            MoveRow()
        Catch ex As Exception
        End Try
        Clsmain.DBOperation()
        MyF.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If Me.DGVINVOICE.Rows.Count > 0 Then
                ' Moves the current cell to the last row, which is the totals row once ADDTotal
                ' has run.
                DGVINVOICE.CurrentCell = DGVINVOICE("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Sub SumQty()
        Dim I As Integer = TB.Tables("ViewProfitItems").Rows.Count - 1
        For X As Integer = 0 To I
            ' Each row's cost is quantity times unit price, rounded to 4 places. For example, 12 ×
            ' 2.5 = 30.
            TB.Tables("ViewProfitItems").Rows(X)("NetCostPriceTotal") = Math.Round(Val(TB.Tables("ViewProfitItems").Rows(X)("NetQuantity")) * Val(TB.Tables("ViewProfitItems").Rows(X)("NetTotal")), 4)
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
    Function BTNPRINTED()
        Try
            Dim FRDT, TODT As String
            FRDT = "" : TODT = ""
            FRDT = Format("yyyy/MM/dd HH:mm", DTFrom.Text & " " & FromTime.Text)
            TODT = Format("yyyy/MM/dd HH:mm", DTTo.Text & " " & ToTime.Text)
            Dim FN, Pg As String
            FN = "" : Pg = ""
            Dim ssql As String = ""
            If currentLanguage = "ar-Sa" Then
                ssql = Application.StartupPath & "\CollectingItems.rpt"
                FN = " تقرير صرف الاصناف المجمعة من تاريخ : " & FRDT & " إلى تاريخ :" & TODT & ""
            ElseIf currentLanguage = "en-Us" Then
                ssql = Application.StartupPath & "\CollectingItemsEng.rpt"
                FN = " Report Of Collecting Items From Date : " & FRDT & " To Date : " & TODT & ""
            End If
            Dim Rpt As New Reports.ClsReport
            ' The report is fed the dataset currently shown in the grid, including the separator
            ' and totals rows.
            Rpt.SetvaluesForReport(Pg, TB, ssql, "ViewProfitItems")
            Dim frm As New Reports.FrmMainReport
            frm.GetValue(2, FN, "", "", "")
            frm.Show()
        Catch ex As Exception
        End Try
    End Function
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim NewIndex As Integer = 1
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If Not r.IsNewRow Then
                    ' Numbering stops at the separator row, so only item rows get a serial number
                    ' and the totals row stays blank.
                    If r.Cells("ItemName").Value.ToString <> "==========" Then
                        r.Cells("Sr").Value = NewIndex
                        NewIndex = NewIndex + 1
                    Else
                        Exit Sub
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FrmCollectingItemsCashier_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The permission string must be loaded before SetThisFormPermissions reads it and before
        ' the first query runs.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        LoadDispaySearchAddItem()
    End Sub

    Private Sub BtnTransfer_Click(sender As Object, e As EventArgs) Handles BtnTransfer.Click
        TrasferToOrder()
    End Sub
    Function TrasferToOrder()
        Try
            ' The separator and totals rows always count toward this, so a grid with only those
            ' two rows is not transferred.
            If Me.DGVINVOICE.Rows.Count > 2 Then
                ' The default button is set to Button3, which does not exist on a Yes/No box.
                ' Anything other than Yes stops the transfer.
                Dim result As String = MessageBox.Show(Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
                If result = DialogResult.Yes Then
                Else
                    Exit Function
                End If
                Dim MyFrm As New FrmSalemanIncomingStocks
                MyFrm.TypID = "1"
                MyFrm.DtFrom = DTFrom.Text
                MyFrm.DtTo = DTTo.Text
                ' The target form receives the date range and the grid's table, including the
                ' separator and totals rows; TypID "1" is passed as set here.
                MyFrm.DB = TB.Tables("ViewProfitItems")
                MyFrm.MdiParent = Me.MdiParent
                MyFrm.Show()
            End If
        Catch ex As Exception
        End Try
    End Function
End Class
