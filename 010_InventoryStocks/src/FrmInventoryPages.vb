' Lists stock items of the current branch from the ViewItems view, filtered by group, company,
' item number range, name, warehouse, unit, class, model, status and type, and shows them in
' DGVINVOICE. The filled form-level DataSet Tb feeds the printed report, so printing shows
' whatever the last search loaded. The barcode button sends the same filters, written as an inline
' SQL string, to BasicData.FrmBarCode, and Save writes edited expiry dates back to the Quantity
' table. Load fills the lookup combos and reads ShowBatch. Shown loads the user's permission
' string and only then applies it. Function keys F7, F9, F5 and F4 call the same routines as the
' buttons, but only while each button is enabled.
Imports Classes
Imports System.Drawing.Printing
Public Class FrmInventoryPages
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Form-level result set: FillGridSearch fills table "ViewIndexOfItems" here and BTNPRINTED
    ''' hands the same object to the report.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder

    Private Sub FrmInventoryPages_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Index 1 is the "sort by name" branch in FillGridSearch, so a fresh search orders by the
        ' name column of the current UI language.
        CmbOrder.SelectedIndex = 1
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        FillComboBoxes()
        ' ShowBatch later decides whether item names are shown with colour and size or with the
        ' batch number.
        ShowBatch = Clsmain.GetEnter2("SettingSystem", "ShowNameBatch")
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search dialog modally and copies its NOR result into the box once it
    ''' closes. On Error Resume Next swallows any failure and runs the next line. Unlike the lookup
    ''' combos below, there is no "0" check, so whatever NOR holds is written.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim ObjSearchData As New BasicData.FrmSearchData
                ObjSearchData.Frm = "4"
                ObjSearchData.ShowDialog()
                CmbItemFromNo.Text = ObjSearchData.NOR
        End Select
    End Sub
    Private Sub CmbItemToNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim ObjSearchData As New BasicData.FrmSearchData
                ObjSearchData.Frm = "4"
                ObjSearchData.ShowDialog()
                CmbItemToNo.Text = ObjSearchData.NOR
        End Select
    End Sub
    ''' <summary>
    ''' Same pattern as the number boxes, but this takes the dialog's NAMER value, which feeds the
    ''' LIKE filter on both name columns.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim ObjSearchData As New BasicData.FrmSearchData
                ObjSearchData.Frm = "4"
                ObjSearchData.ShowDialog()
                CmbItemName.Text = ObjSearchData.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' Lookup combos treat a NOR of "0" as "nothing chosen" and keep their current selection. Each
    ''' combo passes its own Frm code to the shared search dialog.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim ObjSearchData As New BasicData.FrmSearchData
                ObjSearchData.Frm = "10"
                ObjSearchData.ShowDialog()
                If ObjSearchData.NOR <> "0" Then
                    CmbGroups.SelectedValue = ObjSearchData.NOR
                End If
        End Select
    End Sub
    Private Sub CmbClass_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim ObjSearchData As New BasicData.FrmSearchData
                ObjSearchData.Frm = "11"
                ObjSearchData.ShowDialog()
                If ObjSearchData.NOR <> "0" Then
                    CmbClass.SelectedValue = ObjSearchData.NOR
                End If
        End Select
    End Sub
    Private Sub CmbModelName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbModelName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim ObjSearchData As New BasicData.FrmSearchData
                ObjSearchData.Frm = "12"
                ObjSearchData.ShowDialog()
                If ObjSearchData.NOR <> "0" Then
                    CmbModelName.SelectedValue = ObjSearchData.NOR
                End If
        End Select
    End Sub

    Private Sub CmbCompany_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim ObjSearchData As New BasicData.FrmSearchData
                ObjSearchData.Frm = "13"
                ObjSearchData.ShowDialog()
                If ObjSearchData.NOR <> "0" Then
                    CmbCompany.SelectedValue = ObjSearchData.NOR
                End If
        End Select
    End Sub


    Private Sub CmbWarehouse_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim ObjSearchData As New BasicData.FrmSearchData
                ObjSearchData.Frm = "14"
                ObjSearchData.ShowDialog()
                If ObjSearchData.NOR <> "0" Then
                    CmbWarehouse.SelectedValue = ObjSearchData.NOR
                End If
        End Select
    End Sub
    Private Sub CmbUnitName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbUnitName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim ObjSearchData As New BasicData.FrmSearchData
                ObjSearchData.Frm = "15"
                ObjSearchData.ShowDialog()
                If ObjSearchData.NOR <> "0" Then
                    CmbUnitName.SelectedValue = ObjSearchData.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Fills every filter combo and sets each one to SelectedValue 0. FillGridSearch and
    ''' BtnPrintBarcode read 0 as "no filter", so this reset is what makes an untouched form search
    ''' everything.
    ''' </summary>
    Sub FillComboBoxes()
        Dim SqlString As String
        ' This local Tb shadows the form's field, so the lookup tables never enter the DataSet
        ' that the grid and report use.
        Dim Tb As New DataSet
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")

        ' Each combo reads MainData rows with a different MFrmValue, which gives code, local name
        ' and English name.
        SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Tb, SqlString, "1")
        CmbGroups.SelectedValue = 0

        SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Tb, SqlString, "1")
        CmbClass.SelectedValue = 0

        SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(CmbModelName, Tb, SqlString, "1")
        CmbModelName.SelectedValue = 0

        SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=1"
        Clsmain.filldataset(CmbUnitName, Tb, SqlString, "1")
        CmbUnitName.SelectedValue = 0

        SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Tb, SqlString, "1")
        CmbCompany.SelectedValue = 0

        ' Warehouses are limited to those related to the current BranchID, which matches the
        ' branch filter of the item search.
        SqlString = "SELECT WarehouseID,BWBrWaName,BWBrWaNameEng FROM ViewWarwHouseRelted where BranchID=" & BranchID & " "
        Clsmain.filldataset(CmbWarehouse, Tb, SqlString, "1")
        CmbWarehouse.SelectedValue = 0

    End Sub

    ''' <summary>
    ''' Must run after PermissionString is loaded in the Shown handler. Without permission 126 the
    ''' Save button, and with it F5, is disabled, and the ExpireDate column becomes read-only so
    ''' dates cannot be edited.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnSave.Enabled = ClsPer.HasPermission(PermissionString, 126)
        If BtnSave.Enabled = False Then
            DGVINVOICE.Columns("ExpireDate").ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' Builds a WHERE suffix StrSearch from the filter controls, runs it against ViewItems for the
    ''' current branch and binds the result to the grid. Each clause starts with " And", because it
    ''' is appended after "BranchID=..." in the final query.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim View_Flag As New Classes.FrmPleaseWait
        ' DoEvents lets the wait form paint before the query blocks the UI thread.
        View_Flag.Show()
        Application.DoEvents()

        Try
            Dim StrSearch As String = ""
            Dim Sortd As String = ""
            Dim Str As String
            Dim ItemsField As String
            Dim GroupField As String
            Dim WareHouseField As String
            Dim UnitField As String


            If CmbGroups.SelectedValue = "0" Then
            Else
                ' LoadTreeGroup's result goes inside IN (...), so it must be a comma-separated
                ' list of codes for the chosen group and whatever that tree lookup adds.
                Str = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                StrSearch = StrSearch & " And MDCodeGroup  in (" & Str & ") "
            End If

            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim StrCompany As String = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                StrSearch = StrSearch & " And MDCodeGroup1  in (" & StrCompany & ") "
            End If

            ' Both bounds give a BETWEEN. Only one bound filters on that exact item, e.g. From
            ' "100" and To empty gives ItemID = @ItemFromNo. The values are bound as parameters
            ' further down.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                StrSearch = StrSearch & " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                StrSearch = StrSearch & " And ItemID = @ItemFromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                StrSearch = StrSearch & " And ItemID = @ItemToNo"
            End If

            If CmbItemName.Text.Trim <> "" Then
                ' One parameter is matched against both the local and the English name, wrapped in
                ' % on both sides, so "pen" also finds "Open".
                StrSearch = StrSearch & "  And (ItemName like @ItemName or ItemNameEng like @ItemName)"
            End If

            If CmbWarehouse.SelectedValue = 0 Then
            Else
                StrSearch = StrSearch & "  And WareHouseID=" & CmbWarehouse.SelectedValue & ""
            End If

            If CmbUnitName.SelectedValue = 0 Then
            Else
                StrSearch = StrSearch & "  And UnitID=" & CmbUnitName.SelectedValue & ""
            End If

            If CmbClass.SelectedValue = 0 Then
            Else
                StrSearch = StrSearch & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            If CmbModelName.SelectedValue = 0 Then
            Else
                StrSearch = StrSearch & "  And MDCodeGroup5=" & CmbModelName.SelectedValue & ""
            End If

            ' Status index 0 means all. Index 1 maps to StatsItems 0 and index 2 maps to
            ' StatsItems 1.
            If CmbStats.SelectedIndex = 1 Then
                StrSearch = StrSearch & "  And StatsItems = 0"
            ElseIf CmbStats.SelectedIndex = 2 Then
                StrSearch = StrSearch & "  And StatsItems = 1"
            End If

            If CmbType.SelectedIndex = 0 Then
            Else
                ' Type index is shifted down by one because index 0 means "all", e.g. index 3
                ' gives TypeItems=2.
                StrSearch = StrSearch & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If

            ' The ORDER BY is appended to StrSearch, so it must stay the last clause. A filter
            ' added after this block would land after ORDER BY. Sortd also feeds ROW_NUMBER so the
            ' Sr numbering follows the same order.
            If CmbOrder.SelectedIndex = 0 Then
                StrSearch = StrSearch & " Order by ItemID"
                Sortd = "ItemID"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    StrSearch = StrSearch & " Order by ItemName"
                    Sortd = "ItemName"
                ElseIf currentLanguage = "en-Us" Then
                    StrSearch = StrSearch & " Order by ItemNameEng"
                    Sortd = "ItemNameEng"
                End If
            End If


            ItemsField = ""
            GroupField = ""
            WareHouseField = ""
            UnitField = ""

            ' Picks language-specific column expressions. The aliases in the query below keep the
            ' output column names fixed for the grid and report.
            If currentLanguage = "ar-Sa" Then
                If ShowBatch = True Then
                    ' With ShowBatch on, a ColorName of '0' shows the bare name, and otherwise the
                    ' name, colour and size, e.g. "Shirt # Red XL". With it off, the batch number
                    ' is appended unless it is empty, e.g. "Pen # B7".
                    ItemsField = "Case When  ColorName ='0' then ItemName  else ItemName +' # '+ ColorName + ' '+ SizeName end"
                Else
                    ItemsField = "Case When  BatchNo ='' then ItemName  else ItemName +' # '+ BatchNo end"
                End If


                GroupField = "Groups"
                WareHouseField = "WarehouseName"
                UnitField = "Units"
            ElseIf currentLanguage = "en-Us" Then
                If ShowBatch = True Then
                    ItemsField = "Case When  ColorNameEng ='0' then ItemNameEng  else ItemNameEng +' # '+ ColorNameEng + ' '+ SizeNameEng end"
                Else
                    ItemsField = "Case When  BatchNo ='' then ItemNameEng  else ItemNameEng +' # '+ BatchNo end"
                End If


                GroupField = "GroupsEng"
                WareHouseField = "WarehouseNameEng"
                UnitField = "UnitsEng"
            End If

            ' Filters other than item number and name are concatenated into the text. Only
            ' @ItemFromNo, @ItemToNo and @ItemName are bound below, and all three are added even
            ' when StrSearch does not use them.
            Ad = New SqlClient.SqlDataAdapter("Select ROW_NUMBER() OVER(ORDER BY " & Sortd & ") as Sr,ItemID, " & ItemsField & "  as ItemName," & UnitField & " as Units," & GroupField & " as Groups," & WareHouseField & " as WareHouse,QuantityAv,PriceSales,PriceCost,PriceAverage,BatchNo,Location,ExpireDate,WareHouseID,Images,OtherData,FactoryNo from dbo.ViewItems where  BranchID=" & BranchID & " " & StrSearch & "", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", "%" & CmbItemName.Text & "%")
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing first stops a new search from adding its rows onto the previous result.
            Tb.Clear()
            Ad.Fill(Tb, "ViewIndexOfItems")

            DGVINVOICE.DataSource = Tb.Tables("ViewIndexOfItems")
            ' Moves the current cell to the last row.
            MoveRow()
        Catch ex As Exception

        End Try

        Clsmain.DBOperation()
        View_Flag.Close()
    End Sub

    ''' <summary>
    ''' Selecting the ItemID cell of the last row scrolls the grid to the end. Errors, such as a
    ''' missing column, are ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter is turned into Tab so it moves between fields. Each shortcut checks its button's
    ''' Enabled state, so permissions on the buttons also apply to the keys. Returning Nothing is
    ''' False for a Boolean, so every key still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                Call FillGridSearch()
            End If
        End If

        If keyData = Keys.F9 Then
            If BtnPrintMul.Enabled = True Then
                Call BtnPrintBarcode()
            End If
        End If

        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                Call UPDATARECORDBALANCECARDACCOUNT()
            End If
        End If

        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            End If

        End If

        If keyData = Keys.Escape Then
            Me.Close()
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Having a handler stops the grid's default error dialog, e.g. when an unparsable date is
    ''' typed into ExpireDate.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As System.Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(sender As System.Object, e As System.EventArgs) Handles BtnShow.Click
        Call FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Chooses one of four .rpt files in the startup folder, by the image checkbox and the UI
    ''' language. It passes the form's Tb with table name "ViewIndexOfItems", so the report prints
    ''' the rows of the last search.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim stTr As String = ""
            If ChKImage.Checked = True Then
                If currentLanguage = "ar-Sa" Then
                    stTr = System.Windows.Forms.Application.StartupPath & "\InventoryPagesImages.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    stTr = System.Windows.Forms.Application.StartupPath & "\InventoryPagesImagesEng.rpt"
                End If
            Else
                If currentLanguage = "ar-Sa" Then
                    stTr = System.Windows.Forms.Application.StartupPath & "\InventoryPages.rpt"
                ElseIf currentLanguage = "en-Us" Then
                    stTr = System.Windows.Forms.Application.StartupPath & "\InventoryPagesEng.rpt"
                End If
            End If

            Dim ObjGen As New Reports.ClsReport
            ObjGen.SetvaluesForReport("", Tb, stTr, "ViewIndexOfItems")

            Dim ObjBonds As New Reports.FrmMainReport
            ObjBonds.Show()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Shown runs after Load. The permission string is read for this user and branch before the
    ''' button states are set from it.
    ''' </summary>
    Private Sub FrmInventoryPages_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
    End Sub

    Private Sub BtnPrintMul_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrintMul.Click
        Call BtnPrintBarcode()
    End Sub
    ''' <summary>
    ''' Rebuilds the same filters as FillGridSearch, with no ORDER BY, and hands the string to the
    ''' barcode form with the sort index as a separate argument. Keep both filter builders in step
    ''' when one changes.
    ''' </summary>
    Sub BtnPrintBarcode()
        Try
            Dim StrSearch As String = ""
            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim Str As String = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                StrSearch = StrSearch & " And MDCodeGroup  in (" & Str & ") "
            End If

            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim StrCompany As String = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                StrSearch = StrSearch & " And MDCodeGroup1  in (" & StrCompany & ") "
            End If

            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                ' Values are written as N'...' literals with quotes doubled, because the string
                ' leaves this form without parameters, e.g. O'Neil becomes N'O''Neil'.
                StrSearch = StrSearch & " And ItemID Between N'" & CmbItemFromNo.Text.Replace("'", "''") & "' and N'" & CmbItemToNo.Text.Replace("'", "''") & "'"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                StrSearch = StrSearch & " And ItemID = N'" & CmbItemFromNo.Text.Replace("'", "''") & "'"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                StrSearch = StrSearch & " And ItemID = N'" & CmbItemToNo.Text.Replace("'", "''") & "'"
            End If

            If CmbItemName.Text.Trim <> "" Then
                StrSearch = StrSearch & "  And (ItemName like N'%" & CmbItemName.Text.Replace("'", "''") & "%' or ItemNameEng like N'%" & CmbItemName.Text.Replace("'", "''") & "%')"
            End If

            If CmbWarehouse.SelectedValue = 0 Then
            Else
                StrSearch = StrSearch & "  And WareHouseID=" & CmbWarehouse.SelectedValue & ""
            End If

            If CmbUnitName.SelectedValue = 0 Then
            Else
                StrSearch = StrSearch & "  And UnitID=" & CmbUnitName.SelectedValue & ""
            End If

            If CmbClass.SelectedValue = 0 Then
            Else
                StrSearch = StrSearch & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            If CmbModelName.SelectedValue = 0 Then
            Else
                StrSearch = StrSearch & "  And MDCodeGroup5=" & CmbModelName.SelectedValue & ""
            End If

            If CmbStats.SelectedIndex = 1 Then
                StrSearch = StrSearch & "  And StatsItems = 0"
            ElseIf CmbStats.SelectedIndex = 2 Then
                StrSearch = StrSearch & "  And StatsItems = 1"
            End If

            If CmbType.SelectedIndex = 0 Then
            Else
                StrSearch = StrSearch & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If

            Dim ObjBarCode As New BasicData.FrmBarCode
            ObjBarCode.GetAllNo(StrSearch, "In", CmbOrder.SelectedIndex)
            ' Opens under the same MDI parent as this form, so the barcode window appears in the
            ' same container.
            ObjBarCode.MdiParent = Me.MdiParent
            ObjBarCode.Show()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click
        Call UPDATARECORDBALANCECARDACCOUNT()
    End Sub

    ''' <summary>
    ''' Writes each non-empty ExpireDate in the grid to Quantity for that item, warehouse and
    ''' branch, one row at a time. The connection opens before the Try and is closed on every exit
    ''' path shown.
    ''' </summary>
    Private Sub UPDATARECORDBALANCECARDACCOUNT()
        Dim MSqlConnection As New SqlClient.SqlConnection
        MSqlConnection.ConnectionString = SqlConstring
        If MSqlConnection.State = ConnectionState.Closed Then
            MSqlConnection.Open()
        End If
        Dim MSqlCommand As New SqlClient.SqlCommand
        MSqlCommand.Connection = MSqlConnection
        MSqlCommand.CommandType = CommandType.Text

        Try
            Dim BeginingFYGr As String = Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID)
            Dim EndingFYGr As String = Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID)
            ' The new-row placeholder is skipped, because it has no item or warehouse to update.
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    ' One command object is reused for all rows, so parameters from the previous
                    ' row must be cleared before new ones are added.
                    MSqlCommand.Parameters.Clear()
                    ' The empty input-mask pattern counts as no date. The cell is cleared and the
                    ' row then skipped by the next check.
                    If row.Cells("ExpireDate").Value.ToString() = "____/__/__" Then
                        row.Cells("ExpireDate").Value = ""
                    End If
                    If row.Cells("ExpireDate").Value.ToString() <> "" Then
                        ' A date before the financial year's start stops the whole save: a message
                        ' is shown, the cell in column 1 of that row is focused, and the method
                        ' returns. Rows updated earlier in the loop stay updated.
                        If row.Cells("ExpireDate").Value < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
                            Windows.Forms.MessageBox.Show(Clsmain.GetMsg("DateExpirNotInYear"), Clsmain.GetMsg("HeaderRepN"))
                            DGVINVOICE.CurrentCell = DGVINVOICE(1, CInt(row.Cells("ExpireDate").RowIndex.ToString))
                            MSqlCommand.Dispose()
                            MSqlConnection.Close()
                            Exit Sub
                        End If
                        MSqlCommand.CommandText = "Update  Quantity set [ExpireDate]=@ExpireDate  where ItemID= @ItemID and WareHouseID= @WareHouseID and BranchID=" & BranchID & ""
                        MSqlCommand.Parameters.AddWithValue("@ExpireDate", row.Cells("ExpireDate").Value.ToString())
                        MSqlCommand.Parameters.AddWithValue("@ItemID", row.Cells("ItemID").Value.ToString())
                        MSqlCommand.Parameters.AddWithValue("@WareHouseID", row.Cells("WareHouseID").Value)
                        MSqlCommand.ExecuteNonQuery()
                        ' Each saved row is logged through SaveAllTransfer with its item id and
                        ' branch.
                        Clsmain.SaveAllTransfer("تحديث تاريخ الصلاحية", 14, 1, row.Cells("ItemID").Value.ToString(), BranchID)
                    End If
                End If
            Next
            ' Shown after the loop, even if no row had a date. An exception skips it and goes
            ' straight to the cleanup below.
            MessageBox.Show(Clsmain.GetMsg("ExpiresDataUpdate"), Clsmain.GetMsg("HeaderRepN"))
        Catch ex As Exception

        End Try
        MSqlCommand.Dispose()
        MSqlConnection.Close()
    End Sub

    ''' <summary>
    ''' Images and ExpireDate take turns in the grid, which matches the report BTNPRINTED picks.
    ''' Expiry dates cannot be edited while images are shown.
    ''' </summary>
    Private Sub ChKImage_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChKImage.CheckedChanged
        If ChKImage.Checked = True Then
            DGVINVOICE.Columns("Images").Visible = True
            DGVINVOICE.Columns("ExpireDate").Visible = False
        Else
            DGVINVOICE.Columns("Images").Visible = False
            DGVINVOICE.Columns("ExpireDate").Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Item numbers are typed in English, so both number boxes switch the keyboard to EN on focus.
    ''' Any failure is ignored.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(sender As Object, e As System.EventArgs) Handles CmbItemToNo.GotFocus, CmbItemFromNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The name box follows the UI language, so names are typed in the same script the name filter
    ''' is likely to match.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
