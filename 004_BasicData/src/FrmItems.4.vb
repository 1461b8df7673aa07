' Loads and displays one item record at a time on the items form, with navigation through a list
' of item IDs. Opening the form loads the user's permission string, fills the ID list and shows
' the last record or a preset item number. Each move sets the list index, and GetAccShow then
' copies the selected ID, reloads the item and refreshes the counter and navigation buttons.
' ShowItem fills the fields and then reloads the unit, join and alternative grids and the movement
' totals. Option Compare Text makes string comparisons such as currentLanguage = "ar-Sa"
' case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class FrmItems
    Inherits System.Windows.Forms.Form
    'Get Setting
    Public Sub GetSetting()
        ' Reads the first row of SettingSystem into shared settings used across the form. Any
        ' failure, such as a missing column, is swallowed, so the grid formats below are left as
        ' they were.
        Try
            Dim CN As New SqlConnection
            CN.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = CN
            CN.Open()
            cmd.CommandText = "SELECT * FROM  SettingSystem"
            Dim rd As SqlDataReader = cmd.ExecuteReader
            If rd.Read Then
                ' These values are copied as stored. Only the tax rate and day count go through
                ' Val, so an empty or non-numeric text there becomes 0.
                ItemAuto = rd!ItemSerail
                ItemGroupAuto = rd!ItemSerialGroup
                TaxPer = Val(rd!PerSalesTax)
                ShowTax = rd!ChPriceTaxAdd
                ExDayNo = Val(rd!ExpireDate)
                ActiveBatchNo = rd!ActiveBatchNo
                SerialBatchNo = rd!SerialBatchNo
                ActiveExDate = rd!ActiveExpired
                RequstQty = rd!ChRequsetQty
                Price3 = rd!PriceDeci
                ' Decimal places come from the length of the stored pattern minus two. For a value
                ' of "0.000", the length is 5, which gives 3 and the format "N3".
                Price3D = Val(Len(Price3)) - 2
            End If
            ' Nothing is read after this, so the command, reader and connection are closed before
            ' the grid is touched.
            cmd.Dispose()
            rd.Close()
            CN.Close()
            'SHOW UNIT GRID SETTING
            DataGridViewU.Columns("UnitPriceCostOpen").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewU.Columns("UnitPriceCost").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewU.Columns("UnitWholePrice").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewU.Columns("UnitMinSalesPrice").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewU.Columns("UnitPriceAverage").DefaultCellStyle.Format = "N" & Price3D
            DataGridViewU.Columns("UnitSalesPrice").DefaultCellStyle.Format = "N" & Price3D
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Stores an item number for FrmItems_Shown to select when the form opens. It is used once and
    ''' then cleared.
    ''' </summary>
    Public Function GetItemNo(ItemNoR As String)
        ItemNo = ItemNoR
    End Function
    Private Sub FrmItems_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The permission string has to be loaded first because FILLCOMBOBOXORDERUSER4 receives it
        ' when filling the list.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        Clsmain.FILLCOMBOBOXORDERUSER4("Items", "ItemID", "ID", LisNo, ItemNo, PermissionString)
        ' Shows the last record by default. A preset ItemNo then overrides it.
        BTNLASTRECORD()
        If ItemNo <> "" Then
            LisNo.Text = ItemNo
            GetAccShow()
            ' Clears the preset so it is not applied again on a later call.
            ItemNo = ""
        End If
    End Sub
    ''' <summary>
    ''' Central refresh step for every navigation action. It takes the ID of the selected list
    ''' entry, loads that item and updates the counter and buttons. With an empty list the selected
    ''' value is Nothing, and any resulting exception is swallowed.
    ''' </summary>
    Public Sub GetAccShow()
        Try

            TxtID.Text = LisNo.SelectedValue
            ShowItem()
            RecordCount()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The four navigation routines only change LisNo.SelectedIndex and then call GetAccShow.
    ''' RecordCount disables the buttons that would move past either end.
    ''' </summary>
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        GetAccShow()
    End Sub
    Private Sub BTNPREVIETRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        GetAccShow()
    End Sub
    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        GetAccShow()
    End Sub
    Private Sub BTNLASTRECORD()
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetAccShow()
    End Sub
    Private Sub BtnPrevious_Click(sender As Object, e As EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()
    End Sub

    Private Sub BtnNext_Click(sender As Object, e As EventArgs) Handles BtnNext.Click
        BTNNEXTRECORD()
    End Sub

    Private Sub BtnLast_Click(sender As Object, e As EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()
    End Sub
    ''' <summary>
    ''' Shows "position of total" and enables First and Previous only above index 0, and Next and
    ''' Last only below the last index. For example, with 10 entries at index 0, it shows 1 of 10
    ''' with First and Previous disabled. With an empty list the index is -1, so the counter shows 0
    ''' of 0, all four buttons are disabled and the fields are cleared.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim CountRecord, CurrentRecord As Integer

            Dim PreviveEnabled As Boolean = False
            Dim NextEnabled As Boolean = False
            CountRecord = LisNo.Items.Count
            CurrentRecord = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") + CurrentRecord.ToString + Clsmain.GetMsg("ToN") & CountRecord.ToString

            If LisNo.SelectedIndex > 0 Then PreviveEnabled = True
            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then NextEnabled = True

            BtnFirst.Enabled = PreviveEnabled
            BtnPrevious.Enabled = PreviveEnabled
            BtnNext.Enabled = NextEnabled
            BtnLast.Enabled = NextEnabled

            If CountRecord = 0 Then CLEARDATA()

        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnFirst_Click(sender As Object, e As EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()

    End Sub
    ''' <summary>
    ''' Turns off all four navigation buttons together.
    ''' </summary>
    Private Sub BTNCONTRALFALSE()
        BtnNext.Enabled = False
        BtnLast.Enabled = False
        BtnPrevious.Enabled = False
        BtnFirst.Enabled = False
    End Sub
    ''' <summary>
    ''' Turns on all four navigation buttons without checking the current position. RecordCount
    ''' applies the per-position rules.
    ''' </summary>
    Private Sub BTNCONTRALTRUE()
        BtnNext.Enabled = True
        BtnLast.Enabled = True
        BtnPrevious.Enabled = True
        BtnFirst.Enabled = True
    End Sub
    ''' <summary>
    ''' Asks for confirmation only while BtnSave is enabled. Any answer other than Yes sets
    ''' e.Cancel, which keeps the form open.
    ''' </summary>
    Private Sub FrmItems_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If BtnSave.Enabled = True Then
            Dim Source As String = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If Source = vbYes Then
            Else
                e.Cancel = True

            End If
        End If
    End Sub
    ''' <summary>
    ''' When FYear is set, every editing and deleting button is disabled, which leaves the form for
    ''' viewing only.
    ''' </summary>
    Public Sub ArchiveFiles()
        If FYear Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
            BtnDeleteAll.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Each button is tied to a numeric permission code checked against PermissionString. New and
    ''' Repeat share one code, as do Delete and Delete All.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnRepetItem.Enabled = ClsPer.HasPermission(PermissionString, 125)
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 125)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 126)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 127)
        BtnDeleteAll.Enabled = ClsPer.HasPermission(PermissionString, 127)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 128)
        BtnVatItems.Enabled = ClsPer.HasPermission(PermissionString, 878)
        BtnStopItems.Enabled = ClsPer.HasPermission(PermissionString, 879)
        ' Without this permission the average and cost price boxes become read-only. The check
        ' never sets them back to editable.
        If Not ClsPer.HasPermission(PermissionString, 286) Then
            TxtUAvaragePrice.ReadOnly = True
            TxtUCostSales.ReadOnly = True
        End If
        ' Without this permission the opening cost and average price boxes show asterisks in place
        ' of their values.
        If Not ClsPer.HasPermission(PermissionString, 344) Then
            TxtCostOpen.PasswordChar = "*"c
            TxtUAvaragePrice.PasswordChar = "*"c
        End If
    End Sub
    ''' <summary>
    ''' Loads the unit rows for the current item into Tb1, using the unit name column that matches
    ''' the interface language.
    ''' </summary>
    Private Sub FillGridUnit()
        Dim UnitNameColumn As String = ""
        If currentLanguage = "ar-Sa" Then
            UnitNameColumn = "MName"
        ElseIf currentLanguage = "en-Us" Then
            UnitNameColumn = "MNameEng"
        End If
        ' While the item number box is editable, rows are looked up under the item ID '-' in place
        ' of the typed number. The @ItemID parameter is still added but is not referenced by that
        ' query.
        If TxtItemNo.ReadOnly = False Then
            Ad1 = New SqlDataAdapter("Select UnitID," + UnitNameColumn + " as CmbUnit,Qty,UnitPriceCostOpen,UnitPriceCost,UnitPriceAverage,UnitSalesPrice,UnitMinSalesPrice,UnitWholePrice,UnitBarcode,UnitDefaut from ViewUnits where ItemID=N'-' and BranchID=@BranchID order by Qty", SqlConstring)
        Else
            Ad1 = New SqlDataAdapter("Select UnitID," + UnitNameColumn + " as CmbUnit,Qty,UnitPriceCostOpen,UnitPriceCost,UnitPriceAverage,UnitSalesPrice,UnitMinSalesPrice,UnitWholePrice,UnitBarcode,UnitDefaut from ViewUnits where ItemID=@ItemID and BranchID=@BranchID order by Qty", SqlConstring)
        End If
        Ad1.SelectCommand.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
        Ad1.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        ' The command builder lets Ad1 generate insert, update and delete commands from its
        ' select, so edits to Tb1 can be written back through Ad1.
        cmd1 = New SqlCommandBuilder(Ad1)
        ' Clearing the table before Fill stops rows from the previously shown item from building
        ' up.
        Tb1.Clear()
        Ad1.Fill(Tb1)
        DataGridViewU.DataSource = Tb1
    End Sub
    ''' <summary>
    ''' Loads the join rows for the current item and the unit selected in CmbUnitName, with item and
    ''' unit names looked up in the chosen language. It depends on ShowItem having set CmbUnitName
    ''' first.
    ''' </summary>
    Private Sub FillGridJoin()
        Try
            Dim ItemNameColumn As String = ""
            Dim UnitNameJColumn As String = ""
            If currentLanguage = "ar-Sa" Then
                ItemNameColumn = "ItemName"
                UnitNameJColumn = "MName"
            ElseIf currentLanguage = "en-Us" Then
                ItemNameColumn = "ItemNameEng"
                UnitNameJColumn = "MNameEng"
            End If
            AdJ = New SqlDataAdapter("Select ItemID as ItemIDJ,(select " + ItemNameColumn + " from items where items.ItemID=ItemsJoin.ItemID) as CmbItemNameD,UnitID as UnitIDJ,(select " + UnitNameJColumn + " from MainData where MainData.MDCode=ItemsJoin.UnitID) as CmbUnitD,BatchNo as BatchNoJ,Quantity,HidePriceJoin,HidePriceMain from ItemsJoin where JoinItem =@JoinItem And JoinUnitID=@JoinUnitID", SqlConstring)
            AdJ.SelectCommand.Parameters.AddWithValue("@JoinItem", TxtItemNo.Text)
            AdJ.SelectCommand.Parameters.AddWithValue("@JoinUnitID", CmbUnitName.SelectedValue)
            cmdJ = New SqlCommandBuilder(AdJ)
            TbJ.Clear()
            AdJ.Fill(TbJ)
            DGVINVOICEJ.DataSource = TbJ
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loads the alternative items listed for the current item, with their names in the chosen
    ''' language. Errors leave the grid unchanged.
    ''' </summary>
    Private Sub FillGridAlter()
        Try
            Dim ItemNameColumn As String = ""
            If currentLanguage = "ar-Sa" Then
                ItemNameColumn = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                ItemNameColumn = "ItemNameEng"
            End If
            AdA = New SqlDataAdapter("Select ItemID as ItemIDA,(select " + ItemNameColumn + " from items where items.ItemID=ItemsAlternative.ItemID) as CmbItemNameAlter,AlterNotes from ItemsAlternative where AlterItem =@AlterItem", SqlConstring)
            AdA.SelectCommand.Parameters.AddWithValue("@AlterItem", TxtItemNo.Text)
            cmdA = New SqlCommandBuilder(AdA)
            TbA.Clear()
            AdA.Fill(TbA)
            DGVINVOICEALTER.DataSource = TbA
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies each ColorID into ColorName and each SizeID into SizeName. The grid's uncommitted new
    ''' row is skipped so that no values are written into it.
    ''' </summary>
    Private Sub FillData()
        For Each row As DataGridViewRow In DataGridView1.Rows
            If Not row.IsNewRow Then
                row.Cells("ColorName").Value = row.Cells("ColorID").Value
                row.Cells("SizeName").Value = row.Cells("SizeID").Value
            End If
        Next row
    End Sub
    ''' <summary>
    ''' Mirrors the horizontal position of every control on tab pages found two levels below the
    ''' form. Calling it twice restores the original layout.
    ''' </summary>
    Public Sub flipflop()
        For Each ctl As Control In Me.Controls
            For Each C As Control In ctl.Controls
                If TypeOf C Is TabPage Then
                    For Each D As Control In C.Controls
                        With D
                            ' The new left edge is the page width minus the old right edge. On a
                            ' 500-wide page, a control at left 20 with width 100 moves to left
                            ' 380.
                            .Location = New Point(Val(C.Width - (D.Left + D.Width)), D.Top)
                        End With
                    Next
                End If
            Next
        Next

    End Sub
    ''' <summary>
    ''' Loads the item whose ID is in TxtID into the form's fields. If no row matches, the form is
    ''' cleared.
    ''' </summary>
    Private Sub ShowItem()
        Try
            Dim CN As New SqlConnection
            CN.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = CN
            If CN.State = ConnectionState.Closed Then CN.Open()
            cmd.CommandText = "Select * from Items where  ID=@ID"
            cmd.Parameters.AddWithValue("@ID", TxtID.Text)
            Dim rd As SqlDataReader = cmd.ExecuteReader
            If rd.Read Then
                TxtItemNo.Text = rd!ItemID.ToString
                ' The unit must be set before FillGridJoin runs, because that grid filters on
                ' CmbUnitName.SelectedValue.
                CmbUnitName.SelectedValue = Val(rd!MDCodeUnit.ToString)
                TxtItemNameArb.Text = rd!ItemName.ToString
                TxtItemNameEng.Text = rd!ItemNameEng.ToString
                TxtManufactureNo.Text = rd!FactoryNo.ToString
                TxtExtraDate.Text = rd!OtherData.ToString
                TXTBarcode.Text = rd!Barcode.ToString
                TxtProfit.Text = Math.Round(Val(rd!ProfitSales.ToString), 2)
                TxtLocation.Text = rd!Location.ToString
                TxtWeight.Text = rd!IteWeight.ToString
                CmbGruopName.SelectedValue = rd!MDCodeGroup.ToString
                CmbCompany.SelectedValue = rd!MDCodeGroup1.ToString
                CmbGruopNameS.SelectedValue = rd!MDCodeGroup2.ToString
                CmbModeName.SelectedValue = rd!MDCodeGroup5.ToString
                CmbType.SelectedIndex = Val(rd!TypeItems.ToString)
                CmbStats.SelectedIndex = Val(rd!StatsItems.ToString)
                TxtTaxAmount.Text = Val(rd!AmountVan.ToString)
                CmbCategoriesVat.SelectedValue = rd!TaxCode.ToString
                ' The stored flag text is converted to Boolean. True selects the first notes entry
                ' and anything else selects the second.
                If rd!StatusSerialNo.ToString Then
                    CmbNotes.SelectedIndex = 0
                Else : CmbNotes.SelectedIndex = 1
                End If
                ' The exemption reason list is built for the selected tax category first, so that
                ' setting the reason code below can find its entry.
                FillCmbCategoryVat(CmbCategoriesVat.SelectedValue)
                CmbTaxExempReason.SelectedValue = rd!ReasonCode.ToString
                ChFav.Checked = rd!FavoritesItems.ToString
            Else : CLEARDATA()
            End If
            ' The reader and connection are closed before the dependent loads, each of which opens
            ' its own connection.
            cmd.Dispose()
            rd.Close()
            CN.Close()
            SHOWPHOTO()
            ' Each of these loads reads TxtItemNo, so they must run after it has been filled. An
            ' exception in any of them skips the loads that follow.
            FillGridUnit()
            FillGridWaBranch()
            FillGridJoin()
            FillGridAlter()
            ShowBarCode()
            ShowItemsMovement()
            FillData()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Totals incoming and outgoing quantities of the current item in this branch from one
    ''' aggregate query over invoice lines with a non-zero warehouse. Each result column adds up one
    ''' FrmValue group.
    ''' </summary>
    Public Sub ShowItemsMovement()
        Try
            Dim CN As New SqlConnection
            CN.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = CN
            If CN.State = ConnectionState.Closed Then CN.Open()
            ' Each sum multiplies the quantity by QuantityFull. Codes 25, 26 and 28 are also split
            ' on ProductItem, and code 7 is split by the sign of Quantity minus QuantityBouns. For
            ' example, Quantity 5 and QuantityBouns 2 add 3 × QuantityFull to QA7 and 0 to QS7.
            cmd.CommandText = "SELECT Sum(CASE WHEN FrmValue = 26 And ProductItem='0' THEN (Quantity+QuantityBouns)*(QuantityFull) ELSE 0 End) AS QA26,Sum(CASE WHEN FrmValue = 28 And ProductItem='0' THEN (Quantity+QuantityBouns)*(QuantityFull) ELSE 0 End) AS QA28,Sum(CASE WHEN FrmValue = 26 And ProductItem<>'0' THEN (Quantity+QuantityBouns)*(QuantityFull) ELSE 0 End) AS QS26,Sum(CASE WHEN FrmValue = 28 And ProductItem<>'0' THEN (Quantity+QuantityBouns)*(QuantityFull) ELSE 0 End) AS QS28,Sum(CASE WHEN FrmValue = 25 And ProductItem<>'0' THEN (Quantity+QuantityBouns)*(QuantityFull) ELSE 0 End) AS QA25,Sum(CASE WHEN FrmValue = 25 And ProductItem='0' THEN (Quantity+QuantityBouns)*(QuantityFull) ELSE 0 End) AS QS25,Sum(CASE WHEN FrmValue = 30 And OfferItem='1' THEN (Quantity*QuantityFull) ELSE 0 End) AS Q30,Sum(CASE WHEN FrmValue = 31 And OfferItem='1' THEN (Quantity*QuantityFull) ELSE 0 End) AS Q31,Sum(CASE WHEN FrmValue = 7 And (QuantityBouns-Quantity)>=0 THEN (QuantityBouns-Quantity)*(QuantityFull) ELSE 0 End) AS QS7,Sum(CASE WHEN FrmValue = 7 And (Quantity-QuantityBouns)>=0 THEN (Quantity-QuantityBouns)*(QuantityFull) ELSE 0 End) AS QA7,Sum(CASE WHEN FrmValue = 1 THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q1,Sum(CASE WHEN FrmValue = 2 THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q2,Sum(CASE WHEN FrmValue = 3 THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q3,Sum(CASE WHEN FrmValue = 4 THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q4,Sum(CASE WHEN FrmValue = 5 THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q5,Sum(CASE WHEN FrmValue =6 THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q6,Sum(CASE WHEN FrmValue = 9 THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q9,Sum(CASE WHEN FrmValue = 10 THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q10,Sum(CASE WHEN FrmValue = 12 THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q12,Sum(CASE WHEN FrmValue = 13 THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q13,Sum(CASE WHEN FrmValue = 23 And ProductItem<>'0' THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q23,Sum(CASE WHEN FrmValue = 24 THEN (Quantity + QuantityBouns)*(QuantityFull) ELSE 0 End) AS Q24  FROM ViewAllInvoice_InvoiceDetails where BranchID=@BranchID and ItemID=@ItemID and WarehouseID<>0 and FrmValue in (1,2,3,4,5,6,7,9,10,12,13,23,24,25,26,28,30,31)"
            cmd.Parameters.AddWithValue("@BranchID", BranchID)
            cmd.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
            Dim rd As SqlDataReader = cmd.ExecuteReader
            ' An aggregate without GROUP BY returns one row even when no lines match. In that case
            ' every sum is NULL, its text is empty and Val turns it into 0.
            If rd.Read Then
                ' Several labels combine two or three query columns. Every label is rounded to 3
                ' decimals.
                LblEditSubQty.Text = Math.Round(Val(rd!Q2.ToString) + Val(rd!QA7.ToString), 3)
                LblOutSalesmanQty.Text = Math.Round(Val(rd!Q4.ToString) + Val(rd!Q31.ToString), 3)
                LblTransferQty.Text = Math.Round(Val(rd!Q5.ToString), 3)
                LblSalesQty.Text = Math.Round(Val(rd!Q9.ToString), 3)
                LblRPurchaseQty.Text = Math.Round(Val(rd!Q13.ToString), 3)
                LblProdctionQty.Text = Math.Round(Val(rd!Q23.ToString), 3)
                LblComplexQty.Text = Math.Round(Val(rd!QA25.ToString) + Val(rd!QA26.ToString) + Val(rd!QA28.ToString), 3)
                LblEditAddQty.Text = Math.Round(Val(rd!Q1.ToString) + Val(rd!QS7.ToString), 3)
                LblIncSalesmanQty.Text = Math.Round(Val(rd!Q3.ToString) + Val(rd!Q30.ToString), 3)
                LblReceiveQty.Text = Math.Round(Val(rd!Q6.ToString), 3)
                LblRSalesQty.Text = Math.Round(Val(rd!Q10.ToString), 3)
                LblPurchesQty.Text = Math.Round(Val(rd!Q12.ToString), 3)
                LblRecProdctionQty.Text = Math.Round(Val(rd!Q24.ToString), 3)
                LblReComplexQty.Text = Math.Round(Val(rd!QS25.ToString) + Val(rd!QS26.ToString) + Val(rd!QS28.ToString), 3)
            Else
                LblEditSubQty.Text = 0
                LblOutSalesmanQty.Text = 0
                LblTransferQty.Text = 0
                LblSalesQty.Text = 0
                LblRPurchaseQty.Text = 0
                LblProdctionQty.Text = 0
                LblComplexQty.Text = 0
                LblEditAddQty.Text = 0
                LblIncSalesmanQty.Text = 0
                LblReceiveQty.Text = 0
                LblRSalesQty.Text = 0
                LblPurchesQty.Text = 0
                LblRecProdctionQty.Text = 0
                LblReComplexQty.Text = 0
            End If
            rd.Close()
            cmd.Dispose()
            CN.Close()
        Catch ex As Exception

        End Try
        ' Computed outside the Try, so the totals are still set from whatever the labels hold when
        ' the query fails. This line adds the seven outgoing labels.
        LblOutQty.Text = Math.Round(Val(LblSalesQty.Text) + Val(LblRPurchaseQty.Text) + Val(LblTransferQty.Text) + Val(LblEditSubQty.Text) + Val(LblOutSalesmanQty.Text) + Val(LblProdctionQty.Text) + Val(LblComplexQty.Text), 3)
        ' Adds the seven incoming labels into the incoming total, rounded to 3 decimals.
        LblIncomQty.Text = Math.Round(Val(LblPurchesQty.Text) + Val(LblRSalesQty.Text) + Val(LblReceiveQty.Text) + Val(LblEditAddQty.Text) + Val(LblIncSalesmanQty.Text) + Val(LblRecProdctionQty.Text) + Val(LblReComplexQty.Text), 3)
    End Sub
End Class
