' Lists item unit prices for one branch, narrowed by group, company, item range, name, unit, type,
' status, class, model and an optional invoice, and lets the user edit those prices and save them
' back to UnitsItems. FillGridSearch builds the filter and refills the shared DataSet Tb, which
' both the grid and the printed report read. The grid starts read-only. BTNUPDATERECORD unlocks
' the price columns, the cell-change handlers keep the tax-inclusive price and the costs of
' sibling units in step, and saving writes every row with its own UPDATE before locking the grid
' again. Choosing a branch reloads the user's permission string, which decides the enabled buttons
' and whether cost columns are masked.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Public Class FrmEditPriceItems
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' Filled by each search with a ViewUnits table that is bound to the grid and handed unchanged
    ''' to the report in BTNPRINTED, so a print always shows the results of the last search.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Rebuilt on every search with that search's SQL text and parameter values.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' True lets the cost columns show their numbers. SetThisFormPermissions sets it from
    ''' permission 344, and when it is False, DGVINVOICE_CellFormatting replaces those cells with
    ''' asterisks.
    ''' </summary>
    Dim CostHide As Boolean = True
    ''' <summary>
    ''' When the caller sets this, both the grid search and barcode printing keep only items found
    ''' on this invoice code. It is inserted into the SQL without quotes, so it is expected to be
    ''' numeric.
    ''' </summary>
    Public InvoiceNo As String = ""



    ''' <summary>
    ''' Fills the lookups and sets default filters. The first search is not run here; it runs in the
    ''' Shown handler, once permissions are loaded.
    ''' </summary>
    Private Sub FrmEditPriceItems_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Branch names come from the Arabic or the English column, depending on the UI language.
        ' Any other language leaves this combo unfilled.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 0, CmbBranch)
        Else
            If currentLanguage = "en-Us" Then
                Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 0, CmbBranch)
            End If
        End If
        FillComboBoxes()
        ' Index 1 sorts the search by item name in the current language, while index 0 sorts by
        ' item number.
        CmbOrder.SelectedIndex = 1
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        ' Starts on the user's login branch. Setting the value in code does not raise
        ' SelectionChangeCommitted, which is why the Shown handler calls that handler itself.
        CmbBranch.SelectedValue = BranchID


        ' ItemNo is a global that another form sets to open this one on a given item. It is
        ' cleared after use so that a later opening of the form doesn't reuse it.
        If ItemNo <> "" Then
            CmbItemFromNo.Text = ItemNo
            If currentLanguage = "ar-Sa" Then
                CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemName", "ItemID", CmbItemFromNo.Text)
            Else
                If currentLanguage = "en-Us" Then
                    CmbItemName.Text = Clsmain.GetEnter4("Items", "ItemNameEng", "ItemID", CmbItemFromNo.Text)
                End If
            End If
            ItemNo = ""
        End If
        ' Runs after the grid exists so that the column formats it sets apply to the first search.
        GetSetting()
    End Sub

    ''' <summary>
    ''' Reads the price precision setting and applies it as the display format of every price
    ''' column. Any failure, such as a missing settings row or column, is swallowed and leaves the
    ''' default formats in place.
    ''' </summary>
    Sub GetSetting()
        Try
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            Dim dr As SqlDataReader
            cn.Open()
            cmd.CommandText = "SELECT PriceDeci,QtyDeci FROM  SettingSystem"
            dr = cmd.ExecuteReader
            If dr.Read = True Then
                Price3 = dr.Item("PriceDeci")
                ' The number of decimals is the text length of PriceDeci minus 2. For example, a
                ' stored "0.000" has length 5, which gives 3 and the format "N3".
                Price3D = Val(Len(Price3)) - 2
            End If
            cmd.Dispose()
            dr.Close()
            cn.Close()
            ' Formatting only changes what is displayed. The bound values keep full precision, and
            ' the save reads that full precision from the cells.
            DGVINVOICE.Columns("UnitPriceCostOpen").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("PriceCost").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("WholePrice").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("MinPrice").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("PriceAverage").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("PriceSales").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("SalesPriceTax").DefaultCellStyle.Format = "N" & Price3D

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Ctrl opens the item search dialog and copies its chosen number into the lower bound of the
    ''' range. Errors are ignored through On Error Resume Next.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchD As New BasicData.FrmSearchData
                FrmSearchD.Frm = "4"
                FrmSearchD.ShowDialog()
                CmbItemFromNo.Text = FrmSearchD.NOR
        End Select
    End Sub

    ''' <summary>
    ''' Same as the "from" box, but it fills the upper bound of the range.
    ''' </summary>
    Private Sub CmbItemToNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchD As New BasicData.FrmSearchData
                FrmSearchD.Frm = "4"
                FrmSearchD.ShowDialog()
                CmbItemToNo.Text = FrmSearchD.NOR
        End Select
    End Sub

    ''' <summary>
    ''' Same search dialog, but it copies the item's name instead of its number, and the name
    ''' filters with LIKE.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchD As New BasicData.FrmSearchData
                FrmSearchD.Frm = "4"
                FrmSearchD.ShowDialog()
                CmbItemName.Text = FrmSearchD.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' The lookup combos follow one pattern: Ctrl opens the matching search dialog, and a result of
    ''' "0" leaves the current selection as it is.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchD As New BasicData.FrmSearchData
                FrmSearchD.Frm = "10"
                FrmSearchD.ShowDialog()
                If FrmSearchD.NOR <> "0" Then
                    CmbGroups.SelectedValue = FrmSearchD.NOR
                End If
        End Select
    End Sub
    Private Sub CmbClass_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchD As New BasicData.FrmSearchData
                FrmSearchD.Frm = "11"
                FrmSearchD.ShowDialog()
                If FrmSearchD.NOR <> "0" Then
                    CmbClass.SelectedValue = FrmSearchD.NOR
                End If
        End Select
    End Sub
    Private Sub CmbModelName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbModelName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchD As New BasicData.FrmSearchData
                FrmSearchD.Frm = "12"
                FrmSearchD.ShowDialog()
                If FrmSearchD.NOR <> "0" Then
                    CmbModelName.SelectedValue = FrmSearchD.NOR
                End If
        End Select
    End Sub

    Private Sub CmbCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchD As New BasicData.FrmSearchData
                FrmSearchD.Frm = "13"
                FrmSearchD.ShowDialog()
                If FrmSearchD.NOR <> "0" Then
                    CmbCompany.SelectedValue = FrmSearchD.NOR
                End If
        End Select
    End Sub
    Private Sub CmbBranch_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBranch.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchD As New BasicData.FrmSearchData
                FrmSearchD.Frm = "16"
                FrmSearchD.ShowDialog()
                If FrmSearchD.NOR <> "0" Then
                    CmbBranch.SelectedValue = FrmSearchD.NOR
                End If
        End Select
    End Sub

    Private Sub CmbUnitName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbUnit.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchD As New BasicData.FrmSearchData
                FrmSearchD.Frm = "15"
                FrmSearchD.ShowDialog()
                If FrmSearchD.NOR <> "0" Then
                    CmbUnit.SelectedValue = FrmSearchD.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Loads the unit, group, company, class and model combos from MainData, each distinguished by
    ''' its MFrmValue. Each combo is then reset to 0, the value that FillGridSearch and
    ''' BtnPrintBarcodeItem read as "no filter".
    ''' </summary>
    Sub FillComboBoxes()
        ' Autocomplete is set up on the item number and name boxes before the lookups are filled.
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")

        Dim sSql As String
        Dim TbUnit As New DataSet()
        sSql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=1"
        Clsmain.filldataset(CmbUnit, TbUnit, sSql, "1")

        CmbUnit.SelectedValue = 0
        Dim TbGroup As New DataSet()
        sSql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, TbGroup, sSql, "1")
        CmbGroups.SelectedValue = 0

        Dim TbCompany As New DataSet()
        sSql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, TbCompany, sSql, "1")
        CmbCompany.SelectedValue = 0

        Dim TbClass As New DataSet()
        sSql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, TbGroup, sSql, "1")
        CmbClass.SelectedValue = 0

        Dim TbmodelName As New DataSet()
        sSql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(CmbModelName, TbGroup, sSql, "1")
        CmbModelName.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Applies the permission string loaded for the selected branch. It must run after
    ''' BTNENABLEDTRUE, because it overrides the button states that method sets.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        ' An empty permission string means the user has no rights in this branch, so showing and
        ' printing are turned off.
        If PermissionString = "" Then
            BtnShow.Enabled = False
            BtnPrint.Enabled = False
            BtnPrintBarcode.Enabled = False
        Else
            BtnShow.Enabled = True
            BtnPrint.Enabled = True
            ' Barcode printing is offered only when the selected branch is the user's login
            ' branch.
            If BranchID <> CmbBranch.SelectedValue Then
                BtnPrintBarcode.Enabled = False
            Else
                BtnPrintBarcode.Enabled = True
            End If
        End If
        ' Permission 292 alone decides BtnEdit, replacing the True that BTNENABLEDTRUE gave it.
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 292)
        CostHide = ClsPer.HasPermission(PermissionString, 344)
    End Sub
    ''' <summary>
    ''' Enters edit mode. A user without permission 581 must first pass the PIN dialog, and a zero
    ''' result from that dialog leaves the grid read-only.
    ''' </summary>
    Sub BTNUPDATERECORD()
        Dim P As Integer
        If ClsPer.HasPermission(PermissionString, 581) = False Then
            Dim Frm As New Classes.FrmConfimPasswordPIN
            Frm.ShowDialog()
            P = Frm.P
            If P = 0 Then
                Exit Sub
            End If
        End If
        BtnEnableFalse()
    End Sub
    ''' <summary>
    ''' Returns the grid to view mode with every column locked. BtnSave being disabled is the flag
    ''' that CellValueChanged and CellDoubleClick test to tell view mode from edit mode.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnSave.Enabled = False
        BtnEdit.Enabled = True
        BtnPrint.Enabled = True
        DGVINVOICE.Columns("Sr").ReadOnly = True
        DGVINVOICE.Columns("ItemID").ReadOnly = True
        DGVINVOICE.Columns("ItemName").ReadOnly = True
        DGVINVOICE.Columns("Units").ReadOnly = True
        DGVINVOICE.Columns("PriceAverage").ReadOnly = True
        DGVINVOICE.Columns("PriceCost").ReadOnly = True
        DGVINVOICE.Columns("PriceSales").ReadOnly = True
        DGVINVOICE.Columns("UnitPriceCostOpen").ReadOnly = True
        DGVINVOICE.Columns("MinPrice").ReadOnly = True
        DGVINVOICE.Columns("WholePrice").ReadOnly = True
        DGVINVOICE.Columns("UnitBarcode").ReadOnly = True
        DGVINVOICE.Columns("SalesPriceTax").ReadOnly = True
    End Sub
    ''' <summary>
    ''' Edit mode: Save is on, while Edit and Print are off so that unsaved values are neither
    ''' printed nor reset.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnEdit.Enabled = False
        BtnPrint.Enabled = False
        ' The identity columns stay locked because the save finds each row by ItemID and UnitID.
        DGVINVOICE.Columns("Sr").ReadOnly = True
        DGVINVOICE.Columns("ItemID").ReadOnly = True
        DGVINVOICE.Columns("ItemName").ReadOnly = True
        DGVINVOICE.Columns("Units").ReadOnly = True

        DGVINVOICE.Columns("UnitPriceCostOpen").ReadOnly = False
        DGVINVOICE.Columns("PriceSales").ReadOnly = False
        DGVINVOICE.Columns("MinPrice").ReadOnly = False
        DGVINVOICE.Columns("WholePrice").ReadOnly = False
        DGVINVOICE.Columns("UnitBarcode").ReadOnly = False
        DGVINVOICE.Columns("SalesPriceTax").ReadOnly = False

        ' The average and cost prices become editable only with permission 286. Otherwise they
        ' stay read-only, but their current values are still written back on save.
        If ClsPer.HasPermission(PermissionString, 286) = True Then
            DGVINVOICE.Columns("PriceAverage").ReadOnly = False
            DGVINVOICE.Columns("PriceCost").ReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the WHERE and ORDER BY tail in Sws from the filter controls and runs it against
    ''' ViewUnits for the selected branch. The result is loaded into Tb and bound to the grid. Any
    ''' error is swallowed, which leaves the previous or cleared grid in view.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim FpW As New Classes.FrmPleaseWait
        FpW.Show()
        ' DoEvents lets the wait form paint before the blocking query starts.
        Application.DoEvents()

        Try
            Dim Sws As String = ""
            ' "0" means no group was chosen. Otherwise LoadTreeGroup returns the list of codes
            ' that goes into the IN clause.
            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim GroupT As String
                GroupT = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                Sws = Sws & " And MDCodeGroup  in (" & GroupT & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim GroupT1 As String
                GroupT1 = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                Sws = Sws & " And MDCodeGroup1  in (" & GroupT1 & ") "
            End If
            ' With both bounds set, this is a plain ItemID range. With only one bound set, that
            ' text matches an item number, a unit barcode in this branch, or a batch number in
            ' this branch. For example, from "100" with a blank "to" also finds items whose
            ' barcode is "100".
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                Sws = Sws & " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                Sws = Sws & " And (ItemID = @ItemFromNo Or ItemID In (Select ItemID from UnitsItems where BranchID= " & CmbBranch.SelectedValue & " and UnitBarcode=@ItemFromNo) Or ItemID In (Select ItemID from Quantity where BranchID= " & CmbBranch.SelectedValue & " and BatchNo=@ItemFromNo))"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                Sws = Sws & " And (ItemID = @ItemToNo   Or ItemID In (Select ItemID from UnitsItems where BranchID= " & CmbBranch.SelectedValue & " and UnitBarcode=@ItemToNo)   Or ItemID In (Select ItemID from Quantity where BranchID= " & CmbBranch.SelectedValue & " and BatchNo=@ItemToNo))"
            End If
            ' The name matches as a substring of either the Arabic or the English name, whatever
            ' the UI language.
            If CmbItemName.Text.Trim <> "" Then
                Sws = Sws & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If
            If CmbUnit.SelectedValue = "0" Then
            Else
                Sws = Sws & "  And UnitID=" & CmbUnit.SelectedValue & ""
            End If
            ' Index 0 means any type. Any other index maps to TypeItems one lower, so index 2
            ' filters on TypeItems=1.
            If CmbType.SelectedIndex = 0 Then
            Else
                Sws = Sws & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If
            ' Index 1 keeps StatsItems 0 and index 2 keeps StatsItems 1. Index 0 adds no status
            ' filter.
            If CmbStats.SelectedIndex = 1 Then
                Sws = Sws & "  And StatsItems = 0"
            ElseIf CmbStats.SelectedIndex = 2 Then
                Sws = Sws & "  And StatsItems = 1"
            End If
            ' Class and model are compared as numbers, and 0 skips the filter.
            If CmbClass.SelectedValue = 0 Then
            Else
                Sws = Sws & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            If CmbModelName.SelectedValue = 0 Then
            Else
                Sws = Sws & "  And MDCodeGroup5=" & CmbModelName.SelectedValue & ""
            End If
            If InvoiceNo <> "" Then
                Sws = Sws & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode=" & InvoiceNo & ")"
            End If

            ' Groups repeats the ORDER BY columns so that ROW_NUMBER numbers the Sr column in the
            ' same order the rows are shown.
            Dim Groups As String = ""
            If CmbOrder.SelectedIndex = 0 Then
                Sws = Sws & " Order by ItemID,Qty ASC"
                Groups = "ItemID,Qty ASC"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    Sws = Sws & " Order by ItemName,Qty ASC"
                    Groups = "ItemName,Qty ASC"
                ElseIf currentLanguage = "en-Us" Then
                    Sws = Sws & " Order by ItemNameEng,Qty ASC"
                    Groups = "ItemNameEng,Qty ASC"
                End If
            End If
            ' The item and unit name columns are chosen by UI language and aliased to fixed names,
            ' so the grid columns don't change.
            Dim ItemName As String = ""
            Dim MName As String = ""

            If currentLanguage = "ar-Sa" Then
                ItemName = "ItemName"
                MName = "MName"
            ElseIf currentLanguage = "en-Us" Then
                ItemName = "ItemNameEng"
                MName = "MNameEng"
            End If
            ' SalesPriceTax adds AmountVan percent to the sales price, rounded to 4 places. For
            ' example, 100 with AmountVan 15 gives 115. BranchID comes back as BraID, which the
            ' save uses to choose the branch row.
            Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(ORDER BY " & Groups & ") as Sr,ItemID," & ItemName & " as ItemName," & MName & " as Units,UnitPriceCostOpen,UnitPriceCost as PriceCost,UnitPriceAverage as PriceAverage,UnitMinSalesPrice as MinPrice,UnitWholePrice as WholePrice,UnitSalesPrice as PriceSales,UnitID,0 as E,UnitBarcode,Round(UnitSalesPrice+(UnitSalesPrice*AmountVan*0.01),4) as SalesPriceTax,AmountVan,Qty,BranchID as BraID from ViewUnits where  BranchID=" & CmbBranch.SelectedValue & " " & Sws & " ", SqlConstring)
            ' All three parameters are added on every search, even when Sws doesn't reference
            ' them.
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            cmd = New SqlCommandBuilder(Ad)

            ' The old rows are cleared first so that Fill doesn't append the new results after the
            ' previous ones.
            Tb.Clear()
            Ad.Fill(Tb, "ViewUnits")
            DGVINVOICE.DataSource = Tb.Tables("ViewUnits")
            MoveRow()
        Catch ex As Exception

        End Try
        ' Runs after every search, whether or not the search failed.
        Clsmain.DBOperation()
        FpW.Close()
    End Sub
    ''' <summary>
    ''' Selects the ItemID cell of the last row, so the grid scrolls to the bottom. An empty grid is
    ''' left alone.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Opens the item card for the row that was double-clicked, but only in view mode and only with
    ''' permission 22, so that price editing is not interrupted.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick

        If BtnSave.Enabled = False Then
            If ClsPer.HasPermission(PermissionString, 22) = True Then
                ' The ItemNo global is reused to carry the number into the item form.
                ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value
                If ItemNo <> "" Then
                    Dim FrmItem As New BasicData.FrmItems()
                    FrmItem.MdiParent = MdiParent
                    FrmItem.GetItemNo(ItemNo)
                    FrmItem.Show()
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Form-wide shortcuts: F3 edit, F4 print, F5 save, F7 search, F9 barcodes, Esc close. Each one
    ''' acts only when its button is enabled, so the permission and mode rules apply to keys too.
    ''' The function returns the default False, so every key is still passed on for normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message,
ByVal keyData As Keys) As Boolean

        ' Enter is turned into Tab, so it moves focus to the next control.
        If (keyData = Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
        If (keyData = Keys.F4) Then
            If BtnPrint.Enabled = True Then BTNPRINTED()
        End If
        If (keyData = Keys.F9) Then
            If BtnPrintBarcode.Enabled = True Then BtnPrintBarcodeItem()
        End If
        If (keyData = Keys.F3) Then
            If BtnEdit.Enabled = True Then Call BTNUPDATERECORD()
        End If
        If (keyData = Keys.F5) Then
            ' Focus moves to BtnShow first so that the grid leaves the cell being edited before
            ' its rows are read for saving.
            If BtnSave.Enabled = True Then
                BtnShow.Focus()
                UPDATARECORDBALANCECARDACCOUNT()
            End If

        End If
        If (keyData = Keys.F7) Then
            If BtnShow.Enabled = True Then Call FillGridSearch()
        End If
        If (keyData = Keys.Escape) Then
            If BtnExit.Enabled = True Then Me.Close()
        End If

    End Function

    ''' <summary>
    ''' Handling this event at all stops the grid's default error dialog, for example when text is
    ''' typed into a numeric cell.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        Call FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        Call BTNPRINTED()

    End Sub

    ''' <summary>
    ''' Sends the rows already in Tb to the report, choosing the Arabic or the English layout file
    ''' by UI language. No new query is run, and CostHide is passed along to the report viewer.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim Sws As String = ""
            Dim Rpt As New Reports.DSReport
            Dim RPath As String = ""

            If currentLanguage = "ar-Sa" Then
                RPath = Application.StartupPath & "\EditPriceItems.rpt"
            ElseIf currentLanguage = "en-Us" Then
                RPath = Application.StartupPath & "\EditPriceItemsEng.rpt"
            End If
            Dim Report As New Reports.ClsReport
            Report.SetvaluesForReport(Sws, Tb, RPath, "ViewUnits")

            Dim frmain As New Reports.FrmMainReport
            frmain.GetValueHi(2, "", CostHide)
            frmain.Show()
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' The branch handler runs first so that permissions and button states are set before the first
    ''' search fills the grid.
    ''' </summary>
    Private Sub FrmEditPriceItems_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        CmbBranch_SelectionChangeCommitted(sender, e)
        FillGridSearch()
    End Sub
    ''' <summary>
    ''' When the FYear global is True, saving and editing are turned off.
    ''' </summary>
    Public Sub ArchiveFiles()
        If FYear = True Then
            BtnSave.Enabled = False
            BtnEdit.Enabled = False
        End If
    End Sub
    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
        Call BTNUPDATERECORD()
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Call UPDATARECORDBALANCECARDACCOUNT()
    End Sub
    ''' <summary>
    ''' Writes the price, cost and barcode columns of every grid row to UnitsItems, matching each
    ''' row by ItemID and UnitID. If the UpdateWarehouseAuto setting is "True", the user is asked
    ''' whether to apply the prices to all branches.
    ''' </summary>
    Private Sub UPDATARECORDBALANCECARDACCOUNT()
        Dim S As String
        S = Clsmain.GetEnter2("SettingSystem", "UpdateWarehouseAuto")
        ' 7 is the value of DialogResult.No, so without the prompt the update stays limited to
        ' each row's branch.
        Dim CopyA As String = 7
        If S = "True" Then
            ' Answering Yes returns DialogResult.Yes, which is 6.
            CopyA = MessageBox.Show(Clsmain.GetMsg("CopayBranches"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        End If
        Dim CN As New SqlConnection
        CN.ConnectionString = SqlConstring
        If CN.State = ConnectionState.Closed Then
            CN.Open()
        End If
        Dim Cmd As New SqlCommand()
        Cmd.Connection = CN
        Cmd.CommandType = CommandType.Text

        Try
            ' On Yes, the UPDATE has no BranchID condition, so the item unit's prices change in
            ' every branch.
            If CopyA = 6 Then
                For Each DGVRow As DataGridViewRow In DGVINVOICE.Rows
                    ' The grid's blank new-entry row is skipped.
                    If DGVRow.IsNewRow = False Then  'if row is not null then 
                        Cmd.Parameters.Clear()
                        ' Val turns each cell's text into a number, and blank or non-numeric text
                        ' becomes 0. For example, "12.50" is written as 12.5.
                        Cmd.CommandText = "Update  UnitsItems set [UnitPriceCost]=" & Val(DGVRow.Cells("PriceCost").Value.ToString) & " ,[UnitPriceCostOpen]=" & Val(DGVRow.Cells("UnitPriceCostOpen").Value.ToString) & " ,[UnitPriceAverage]=" & Val(DGVRow.Cells("PriceAverage").Value.ToString) & " ,[UnitSalesPrice]=" & Val(DGVRow.Cells("PriceSales").Value.ToString) & " ,[UnitMinSalesPrice]=" & Val(DGVRow.Cells("MinPrice").Value.ToString) & ",[UnitWholePrice]=" & Val(DGVRow.Cells("WholePrice").Value.ToString) & ",[UnitBarcode]=@UnitBarcode  where ItemID= @ItemID and UnitID= " & DGVRow.Cells("UnitID").Value.ToString & ""
                        Cmd.Parameters.AddWithValue("@UnitBarcode", DGVRow.Cells("UnitBarcode").Value.ToString)
                        Cmd.Parameters.AddWithValue("@ItemID", DGVRow.Cells("ItemID").Value.ToString)
                        Cmd.ExecuteNonQuery()
                        ' Each saved row is logged through SaveAllTransfer with its item and
                        ' branch.
                        Clsmain.SaveAllTransfer("تعديل أسعار الاصناف", 14, 1, DGVRow.Cells("ItemID").Value.ToString, DGVRow.Cells("BraID").Value.ToString)
                    End If
                Next
            Else

                ' Without the Yes answer, only the row's own branch is updated, through BraID.
                For Each DGVRow As DataGridViewRow In DGVINVOICE.Rows
                    If DGVRow.IsNewRow = False Then  'if row is not null then 
                        Cmd.Parameters.Clear()
                        Cmd.CommandText = "Update  UnitsItems set [UnitPriceCost]=" & Val(DGVRow.Cells("PriceCost").Value.ToString) & " ,[UnitPriceCostOpen]=" & Val(DGVRow.Cells("UnitPriceCostOpen").Value.ToString) & " ,[UnitPriceAverage]=" & Val(DGVRow.Cells("PriceAverage").Value.ToString) & " ,[UnitSalesPrice]=" & Val(DGVRow.Cells("PriceSales").Value.ToString) & " ,[UnitMinSalesPrice]=" & Val(DGVRow.Cells("MinPrice").Value.ToString) & ",[UnitWholePrice]=" & Val(DGVRow.Cells("WholePrice").Value.ToString) & ",[UnitBarcode]=@UnitBarcode  where ItemID= @ItemID and UnitID= " & DGVRow.Cells("UnitID").Value.ToString & " and BranchID=" & DGVRow.Cells("BraID").Value.ToString & ""
                        Cmd.Parameters.AddWithValue("@UnitBarcode", DGVRow.Cells("UnitBarcode").Value.ToString)
                        Cmd.Parameters.AddWithValue("@ItemID", DGVRow.Cells("ItemID").Value.ToString)
                        Cmd.ExecuteNonQuery()
                        Clsmain.SaveAllTransfer("تعديل أسعار الاصناف", 14, 1, DGVRow.Cells("ItemID").Value.ToString, DGVRow.Cells("BraID").Value.ToString)
                    End If
                Next
            End If
            ' View mode returns only after every row has been written. An exception skips this
            ' step, leaving the grid in edit mode with the earlier rows already saved.
            Call BTNENABLEDTRUE()
        Catch ex As Exception

        End Try
        Cmd.Dispose()
        CN.Close()
    End Sub

    ''' <summary>
    ''' Shows or hides the barcode column. Its values are still saved whether or not the column is
    ''' visible.
    ''' </summary>
    Private Sub ChKStartBalance_CheckedChanged(sender As Object, e As EventArgs) Handles ChKStartBalance.CheckedChanged
        If ChKStartBalance.Checked = True Then
            DGVINVOICE.Columns("UnitBarcode").Visible = True
        Else
            DGVINVOICE.Columns("UnitBarcode").Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Acts only in edit mode and reads the current row. A change to the tax-inclusive price is
    ''' converted back to the net price. A change to a cost column is spread to the item's other
    ''' units through EditUnitPrice.
    ''' </summary>
    Private Sub DGVINVOICE_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellValueChanged
        Try

            If BtnSave.Enabled = True Then
                If e.ColumnIndex = DGVINVOICE.Columns("SalesPriceTax").Index Then
                    ' The net price is the tax price divided by 1 plus AmountVan percent, rounded
                    ' to 4 places. For example, 115 with AmountVan 15 gives 100.
                    DGVINVOICE.CurrentRow.Cells("PriceSales").Value = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("SalesPriceTax").Value) / ((Val(DGVINVOICE.CurrentRow.Cells("AmountVan").Value) * 0.01) + 1), 4)
                ElseIf e.ColumnIndex = DGVINVOICE.Columns("UnitPriceCostOpen").Index Then
                    ' ind is 0 only for a change made by the user. The cells that EditUnitPrice
                    ' writes raise this event again while ind is 1, so they don't start another
                    ' spread.
                    If ind = 0 Then EditUnitPrice(DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString, DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString, Val(DGVINVOICE.CurrentRow.Cells("UnitPriceCostOpen").Value), Val(DGVINVOICE.CurrentRow.Cells("Qty").Value), "UnitPriceCostOpen")
                ElseIf e.ColumnIndex = DGVINVOICE.Columns("PriceCost").Index Then
                    If ind = 0 Then EditUnitPrice(DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString, DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString, Val(DGVINVOICE.CurrentRow.Cells("PriceCost").Value), Val(DGVINVOICE.CurrentRow.Cells("Qty").Value), "PriceCost")
                ElseIf e.ColumnIndex = DGVINVOICE.Columns("PriceAverage").Index Then
                    If ind = 0 Then EditUnitPrice(DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString, DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString, Val(DGVINVOICE.CurrentRow.Cells("PriceAverage").Value), Val(DGVINVOICE.CurrentRow.Cells("Qty").Value), "PriceAverage")
                Else

                End If
            Else

            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Guard flag, set during EditUnitPrice's loop so that the cells it changes don't trigger
    ''' another round.
    ''' </summary>
    Dim ind As Short = 0
    ''' <summary>
    ''' For every other unit row of the same item, sets the named price column to Price divided by
    ''' QtyF, multiplied by that row's Qty.
    ''' </summary>
    Public Function EditUnitPrice(ItemID As String, UnitID As String, Price As String, QtyF As String, PriceT As String) As String
        Try
            For Each DGVRow As DataGridViewRow In DGVINVOICE.Rows
                If DGVRow.Cells("ItemID").Value = ItemID Then
                    If DGVRow.Cells("UnitID").Value <> UnitID Then
                        ' A zero Qty on the edited row would divide by zero, so in that case
                        ' nothing is spread.
                        If Val(QtyF) <> 0 Then
                            ind = 1
                            ' For example, a unit with Qty 12 whose cost is set to 24 gives 2 for
                            ' each unit of Qty, so a sibling unit with Qty 6 gets 12.
                            DGVRow.Cells(If(PriceT, "")).Value = (Val(Price) / Val(QtyF)) * Val(DGVRow.Cells("Qty").Value)
                        End If

                    End If

                End If
            Next
            ' Reset so the user's next edit spreads again.
            ind = 0
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' When CostHide is False, the three cost columns show asterisks instead of numbers. Only the
    ''' display changes; the bound values stay the same.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If CostHide = False Then
                If DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("UnitPriceCostOpen") Or DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("PriceAverage") Or DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("PriceCost") Then
                    If e.Value IsNot Nothing Then
                        ' One asterisk is shown per character of the raw value, so 12.5 shows as
                        ' "****".
                        e.Value = New String("*", e.Value.ToString().Length)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides the tax-inclusive price column. It stays editable while hidden.
    ''' </summary>
    Private Sub ChPriceTax_CheckedChanged(sender As Object, e As EventArgs) Handles ChPriceTax.CheckedChanged
        If ChPriceTax.Checked = True Then
            DGVINVOICE.Columns("SalesPriceTax").Visible = True
        Else
            DGVINVOICE.Columns("SalesPriceTax").Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Item numbers are typed with the English keyboard layout.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemToNo.GotFocus, CmbItemFromNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The keyboard layout follows the UI language so that names can be typed in the same script
    ''' they are stored in.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub

    ''' <summary>
    ''' Builds the same filter as FillGridSearch, but with the values written into the SQL as
    ''' literals. The filter and the sort choice are passed to the barcode form, which runs its own
    ''' query.
    ''' </summary>
    Sub BtnPrintBarcodeItem()
        Try
            Dim Sws As String = ""
            ' Single quotes are doubled so that the typed text stays inside its N'...' literal.
            Dim ItemFromNo As String = CmbItemFromNo.Text.Replace("'", "''")
            Dim ItemToNo As String = CmbItemToNo.Text.Replace("'", "''")
            Dim ItemNameText As String = CmbItemName.Text.Replace("'", "''")
            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim GroupT As String
                GroupT = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                Sws = Sws & " And MDCodeGroup  in (" & GroupT & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim GroupT1 As String
                GroupT1 = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                Sws = Sws & " And MDCodeGroup1  in (" & GroupT1 & ") "
            End If
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                Sws = Sws & " And ItemID Between N'" & ItemFromNo & "' and N'" & ItemToNo & "'"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                Sws = Sws & " And (ItemID = N'" & ItemFromNo & "' Or ItemID In (Select ItemID from UnitsItems where BranchID= " & CmbBranch.SelectedValue & " and UnitBarcode=N'" & ItemFromNo & "') Or ItemID In (Select ItemID from Quantity where BranchID= " & CmbBranch.SelectedValue & " and BatchNo=N'" & ItemFromNo & "'))"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                Sws = Sws & " And (ItemID = N'" & ItemToNo & "'   Or ItemID In (Select ItemID from UnitsItems where BranchID= " & CmbBranch.SelectedValue & " and UnitBarcode=N'" & ItemToNo & "')   Or ItemID In (Select ItemID from Quantity where BranchID= " & CmbBranch.SelectedValue & " and BatchNo=N'" & ItemToNo & "'))"
            End If
            If CmbItemName.Text.Trim <> "" Then
                Sws = Sws & "  And (ItemName like N'%" & ItemNameText & "%' or ItemNameEng like N'%" & ItemNameText & "%')"
            End If
            If CmbUnit.SelectedValue = "0" Then
            Else
                Sws = Sws & "  And UnitID=" & CmbUnit.SelectedValue & ""
            End If
            If CmbType.SelectedIndex = 0 Then
            Else
                Sws = Sws & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If
            If CmbStats.SelectedIndex = 1 Then
                Sws = Sws & "  And StatsItems = 0"
            ElseIf CmbStats.SelectedIndex = 2 Then
                Sws = Sws & "  And StatsItems = 1"
            End If
            If CmbClass.SelectedValue = 0 Then
            Else
                Sws = Sws & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            If CmbModelName.SelectedValue = 0 Then
            Else
                Sws = Sws & "  And MDCodeGroup5=" & CmbModelName.SelectedValue & ""
            End If
            If InvoiceNo <> "" Then
                Sws = Sws & " and ItemID in (Select ItemID from AllInvoicesDetails where InvoiceCode=" & InvoiceNo & ")"
            End If
            Dim frmBarCode As New BasicData.FrmBarCode()
            ' CmbOrder's index is passed through, so the labels follow the same sort as the grid.
            frmBarCode.GetAllNo(Sws, "In", CmbOrder.SelectedIndex)
            frmBarCode.MdiParent = Me.MdiParent
            frmBarCode.Show()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnPrintBarcode_Click(sender As Object, e As EventArgs) Handles BtnPrintBarcode.Click
        Call BtnPrintBarcodeItem()
    End Sub

    ''' <summary>
    ''' Loads the user's permission string for the chosen branch, then applies the archive lock,
    ''' view mode and permissions in that order. Each later step overrides the button states set by
    ''' the one before it.
    ''' </summary>
    Private Sub CmbBranch_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbBranch.SelectionChangeCommitted
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranch.SelectedValue)
        Call ArchiveFiles()
        Call BTNENABLEDTRUE()
        Call SetThisFormPermissions()
    End Sub
End Class
