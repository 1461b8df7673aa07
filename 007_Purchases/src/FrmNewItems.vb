' Provides the dialog for creating a new item. Load fills the lookup combos and reads system
' settings, and Shown then applies permissions and the tax layout. Saving runs Validations, calls
' the Insert_Items stored procedure, then adds default unit-price rows per branch and
' zero-quantity rows per warehouse before closing. ItemAddNo carries a suggested item number in
' from the caller and is reset to empty on every cancel path. ItemGroupAuto and TaxPer are filled
' by GetSetting and later read by SerialGroupItems and TaxDisplay.
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports BasicData
Imports System.Globalization

Public Class FrmNewItems
    Dim Clsmain As New Classes.ClsClasses
    Dim TbBR As New DataTable
    Dim AdBR As SqlDataAdapter
    Dim cmdBR As SqlCommandBuilder
    ''' <summary>
    ''' Holds the text of SettingSystem.ItemSerialGroup. SerialGroupItems compares it to True
    ''' through late-bound conversion, so it must hold Boolean-convertible text by the time a group
    ''' is chosen.
    ''' </summary>
    Dim ItemGroupAuto As String = ""
    Dim ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' Copied into TxtItemNo on Load. F6, Escape and BtnUndo set it to empty before closing, while
    ''' a successful save leaves it unchanged.
    ''' </summary>
    Public ItemAddNo As String = ""
    ''' <summary>
    ''' Default sales tax percentage read by GetSetting. TaxDisplay writes it back into TxtTaxAmount
    ''' whenever the standard-rated category is selected.
    ''' </summary>
    Dim TaxPer As String = ""

    ''' <summary>
    ''' The function never assigns a result, so it returns False, and every key still goes on to
    ''' normal processing after these shortcuts run.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter is turned into Tab so the user can move through the fields with Enter. The Enter
        ' key itself is not consumed.
        If keyData = Keys.Return Then
            SendKeys.Send("{TAB}")
        End If
        ' F6 and F5 follow the enabled state of BtnUndo and BtnSave, so shortcuts and buttons
        ' share the same availability.
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                ItemAddNo = ""
                Me.Close()
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            End If
        End If
        ' Escape always cancels, whatever the button states are, and clears ItemAddNo the same way
        ' the other cancel paths do.
        If keyData = Keys.Escape Then
            ItemAddNo = ""
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Only the "ar-Sa" and "en-Us" values of currentLanguage pick a name column. Any other value
    ''' leaves these four combos unfilled.
    ''' </summary>
    Private Sub FrmNewItems_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "1", CmbUnitName)
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "2", CmbGruopName)
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaName", "WarehouseID", "BranchID", BranchID, CmbWarehouseNAme)
            Clsmain.FILLCOMBOBOX4("CategoriesVat", "VatNameArb", "VatCode", CmbCategoriesVat)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "1", CmbUnitName)
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "2", CmbGruopName)
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaNameEng", "WarehouseID", "BranchID", BranchID, CmbWarehouseNAme)
            Clsmain.FILLCOMBOBOX4("CategoriesVat", "VatNameEng", "VatCode", CmbCategoriesVat)
        End If
        ' The caller sets ItemAddNo before the form loads, and the number it gives is shown here.
        TxtItemNo.Text = ItemAddNo

        ' SelectionChangeCommitted is raised only by user choices, not by binding, so it is called
        ' directly to load the exemption reasons for the initial VAT category.
        CmbCategoriesVat_SelectionChangeCommitted(sender, e)

        ' FillCom runs after the language-based fill and rebinds CmbGruopName with its own
        ' filtered query, replacing the list loaded above.
        FillCom()
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        ' GetSetting runs last in Load, so TaxPer is ready before Shown calls TaxDisplay. Any
        ' TaxDisplay run during the combo binding above sees an empty TaxPer, which Val turns into
        ' 0.
        GetSetting()
    End Sub

    ''' <summary>
    ''' Each button is enabled only when ClsPer finds its permission number in PermissionString.
    ''' FrmNewItems_Shown must load PermissionString before this runs.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnClass.Enabled = ClsPer.HasPermission(PermissionString, 382)
        BtnModel.Enabled = ClsPer.HasPermission(PermissionString, 642)
        BtnCompny.Enabled = ClsPer.HasPermission(PermissionString, 582)
        BtnGruop.Enabled = ClsPer.HasPermission(PermissionString, 21)

    End Sub

    ''' <summary>
    ''' Reads SettingSystem for the auto-numbering flag and the default tax rate. Any exception is
    ''' ignored, which leaves ItemGroupAuto and TaxPer empty and the tax rate effectively 0.
    ''' </summary>
    Sub GetSetting()
        Try
            Dim ConNo As New SqlConnection
            ConNo.ConnectionString = SqlConstring
            Dim cmdNo As New SqlCommand
            cmdNo.Connection = ConNo
            ConNo.Open()
            cmdNo.CommandText = "SELECT * FROM  SettingSystem"
            Dim dr As SqlDataReader = cmdNo.ExecuteReader

            ' Only the first row returned is used. If the table is empty, all three values keep
            ' their earlier contents.
            If dr.Read = True Then
                ItemGroupAuto = dr("ItemSerialGroup")
                TxtTaxAmount.Text = Val(dr("PerSalesTax"))
                TaxPer = Val(dr("PerSalesTax"))
            End If

            cmdNo.Dispose()
            dr.Close()
            ConNo.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebinds the company, sub-group, model and group combos from MainData, one MFrmValue list for
    ''' each. All four reuse one DataSet.
    ''' </summary>
    Sub FillCom()
        Dim SSQL As String = ""
        Dim MyData4 As New DataSet
        ' The NOT IN filter leaves out any entry whose code appears as the PerNo of another entry
        ' in the same list.
        SSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6 and MDCode Not In (Select PerNo from MainData where MFrmValue=6)"
        Clsmain.filldataset(CmbCompany, MyData4, SSQL, "2")
        CmbCompany.SelectedValue = 0

        SSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbGruopNameS, MyData4, SSQL, "2")
        CmbGruopNameS.SelectedValue = 0
        SSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(CmbModeName, MyData4, SSQL, "2")
        CmbModeName.SelectedValue = 0

        SSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2 and MDCode Not In (Select PerNo from MainData where MFrmValue=2)"
        Clsmain.filldataset(CmbGruopName, MyData4, SSQL, "2")
        CmbGruopName.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Clears only TextBoxes that sit directly on a TabPage inside a top-level container. Text
    ''' boxes nested in panels or group boxes on a page, or placed directly on the form, are left
    ''' untouched.
    ''' </summary>
    Private Sub CLEARDATA()
        For Each ctrl In Me.Controls
            Dim ctrlg As Object = ctrl
            ctrlg = Nothing
            For Each ctrGT As Control In ctrl.Controls
                If TypeOf ctrGT Is TabPage Then
                    For Each GT1 As Control In ctrGT.Controls
                        If TypeOf GT1 Is TextBox Then
                            With GT1
                                .Text = ""
                            End With
                        End If
                    Next
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Shared by BtnSave and F5, so both paths validate before writing.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            SAVERECORD()
        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order. The first failure shows a message, moves focus to the offending
    ''' control and returns False, so later checks are skipped.
    ''' </summary>
    Function Validations() As Boolean
        Try
            ' Starting from True means the function succeeds when no check returns False.
            Validations = True
            ' An item number of "0" is rejected just like an empty one.
            If TxtItemNo.Text = "" Or TxtItemNo.Text = "0" Then
                MessageBox.Show(Clsmain.GetMsg("SelectNoN"), Clsmain.GetMsg("HeaderRepN"))
                TxtItemNo.Focus()
                Return False
            End If

            ' Only the name for the current interface language is required, so an English session
            ' can save without an Arabic name and the reverse.
            If currentLanguage = "ar-Sa" Then
                If TxtItemNameArb.Text.Trim = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtItemNameArb.Focus()
                    Return False
                End If
            ElseIf currentLanguage = "en-Us" Then
                If TxtItemNameEng.Text.Trim = "" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                    TxtItemNameEng.Focus()
                    Return False
                End If
            End If

            ' These checks test the displayed combo text, not SelectedValue, so typed text that
            ' matches no list entry still passes.
            If Len(CmbGruopName.Text) = 0 Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameGroupN"), Clsmain.GetMsg("HeaderRepN"))
                CmbGruopName.Focus()
                Return False
            End If
            If Len(CmbUnitName.Text) = 0 Then
                MessageBox.Show(Clsmain.GetMsg("SelectNameUnitN"), Clsmain.GetMsg("HeaderRepN"))
                CmbUnitName.Focus()
                Return False
            End If

            If Len(CmbWarehouseNAme.Text) = 0 Then
                MessageBox.Show(Clsmain.GetMsg("CmbWareN"), Clsmain.GetMsg("HeaderRepN"))
                CmbWarehouseNAme.Focus()
                Return False
            End If
            ' The item number must be new: saving continues only when GetCount3 returns "0" for it
            ' in Items.ItemID.
            If Clsmain.GetCount3("Items", "ItemID", TxtItemNo.Text) = "0" Then
            Else
                MessageBox.Show(Clsmain.GetMsg("SelectNameN"), Clsmain.GetMsg("HeaderRepN"))
                TxtItemNo.Focus()
                Return False
            End If

            ' Standard-rated ("S") items need a non-zero rate. For example, a rate of 0 with "S"
            ' selected stops the save here.
            If CmbCategoriesVat.SelectedValue = "S" Then
                If Val(TxtTaxAmount.Text) = 0 Then
                    MessageBox.Show(Clsmain.GetMsg("SelectPerTax"), Clsmain.GetMsg("HeaderRepN"))
                    TxtTaxAmount.Focus()
                    Return False
                End If
            End If

            ' Exempt ("E") and zero-rated ("Z") items must have an exemption reason.
            ' FillCmbCategoryVat and TaxDisplay reset the reason to 0, the value refused here.
            If CmbCategoriesVat.SelectedValue = "E" Or CmbCategoriesVat.SelectedValue = "Z" Then
                If CmbTaxExempReason.SelectedValue = "0" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectExempReason"), Clsmain.GetMsg("HeaderRepN"))
                    CmbTaxExempReason.Focus()
                    Return False
                End If
            End If

            ' A barcode is optional. When one is given, it must not already belong to another item
            ' in the current branch.
            If TxtUBarcode.Text.Trim <> "" Then
                Dim ItemCode As String
                ' Single quotes are doubled so the barcode and item number stay inside their
                ' N'...' literals. MaxAccount gives "0" when no other item uses the barcode.
                ItemCode = Clsmain.MaxAccount("Select ItemID from UnitsItems where UnitBarcode =N'" & Replace(TxtUBarcode.Text, "'", "''") & "' and ItemID<>N'" & Replace(TxtItemNo.Text, "'", "''") & "' and BranchID=" & BranchID & "")
                If ItemCode <> "0" Then
                    MessageBox.Show(Clsmain.GetMsg("UnitBarcodeFound") & vbNewLine & Clsmain.GetMsg("ItemNo") & ItemCode, Clsmain.GetMsg("HeaderRepN"))
                    TxtUBarcode.Focus()
                    Return False
                End If

            End If

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Inserts the item through Insert_Items. Only when the procedure reports affected rows does it
    ''' add the default unit and quantity rows and close the form. Any exception skips the remaining
    ''' steps without a message and leaves the form open.
    ''' </summary>
    Private Sub SAVERECORD()
        Try

            Dim ConSave As New SqlConnection
            ConSave.ConnectionString = SqlConstring
            ConSave.Open()
            Dim cmdSave As New SqlCommand
            cmdSave.Connection = ConSave
            cmdSave.CommandType = CommandType.StoredProcedure
            Try
                cmdSave.Parameters.Clear()
                cmdSave.CommandText = "Insert_Items"
                ' Parameters are filled by position further down, so the order of these Add calls
                ' must match the index used for each value.
                cmdSave.Parameters.Add("@ItemID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@MDCodeGroup", SqlDbType.Int).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@MDCodeUnit", SqlDbType.Int).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@ItemName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@FactoryNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@OtherData", SqlDbType.NText).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@Barcode", SqlDbType.NText).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@Images", SqlDbType.Image).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@BarcodeValue", SqlDbType.Int).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@Location", SqlDbType.NText).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@RequestQuantity", SqlDbType.Float).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@RequestPoint", SqlDbType.Float).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@ProfitSales", SqlDbType.Int).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@ShowItemNoBar", SqlDbType.Bit).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@ShowItemNameBar", SqlDbType.Bit).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@NotIm", SqlDbType.Int).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@MDCodeGroup1", SqlDbType.Int).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@MDCodeGroup2", SqlDbType.Int).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@MDCodeGroup3", SqlDbType.Int).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@MDCodeGroup4", SqlDbType.Int).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@TypeItems", SqlDbType.Int).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@StatsItems", SqlDbType.Int).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@AmountVan", SqlDbType.Money).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@StatsTax", SqlDbType.Int).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@ItemNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@MDCodeGroup5", SqlDbType.Int).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@IteWeight", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@ProviderID", SqlDbType.Int).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@StatusSerialNo", SqlDbType.Bit).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@FavoritesItems", SqlDbType.Bit).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@TaxCode", SqlDbType.NVarChar, 20).Direction = ParameterDirection.Input
                cmdSave.Parameters.Add("@ReasonCode", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

                ' Fields this form does not collect are sent as fixed values: empty text, DBNull
                ' for the image, and constant numbers and flags.
                cmdSave.Parameters(0).Value = TxtItemNo.Text
                cmdSave.Parameters(1).Value = CmbGruopName.SelectedValue
                cmdSave.Parameters(2).Value = CmbUnitName.SelectedValue
                cmdSave.Parameters(3).Value = TxtItemNameArb.Text
                cmdSave.Parameters(4).Value = TxtManufactureNo.Text
                cmdSave.Parameters(5).Value = ""
                cmdSave.Parameters(6).Value = ""
                cmdSave.Parameters(7).Value = System.DBNull.Value
                cmdSave.Parameters(8).Value = 15
                cmdSave.Parameters(9).Value = ""
                cmdSave.Parameters(10).Value = Val(0)
                cmdSave.Parameters(11).Value = Val(0)
                cmdSave.Parameters(12).Value = 0
                cmdSave.Parameters(13).Value = True
                cmdSave.Parameters(14).Value = True
                cmdSave.Parameters(15).Value = 1
                ' The company, sub-group and model combos are stored in the MDCodeGroup1,
                ' MDCodeGroup2 and MDCodeGroup5 columns. MDCodeGroup3 and MDCodeGroup4 are sent as
                ' 0.
                cmdSave.Parameters(16).Value = CmbCompany.SelectedValue
                cmdSave.Parameters(17).Value = CmbGruopNameS.SelectedValue
                cmdSave.Parameters(18).Value = 0
                cmdSave.Parameters(19).Value = 0
                ' Type and status are stored as the combo's list index, so reordering those lists
                ' changes the codes saved.
                cmdSave.Parameters(20).Value = CmbType.SelectedIndex
                cmdSave.Parameters(21).Value = CmbStats.SelectedIndex
                ' The tax percentage shown in TxtTaxAmount is the value sent in @AmountVan.
                cmdSave.Parameters(22).Value = Val(TxtTaxAmount.Text)
                ' StatsTax is 1 only for the standard-rated category and 0 for every other VAT
                ' code.
                If CmbCategoriesVat.SelectedValue = "S" Then
                    cmdSave.Parameters(23).Value = 1
                Else
                    cmdSave.Parameters(23).Value = 0
                End If
                cmdSave.Parameters(24).Value = TxtItemNameEng.Text
                cmdSave.Parameters(25).Value = CmbModeName.SelectedValue
                'الوزن
                cmdSave.Parameters(26).Value = 0
                ' ProviderID is always 0, and the serial-number and favourites flags are always
                ' False for items created here.
                cmdSave.Parameters(27).Value = 0
                cmdSave.Parameters(28).Value = False
                cmdSave.Parameters(29).Value = False
                cmdSave.Parameters(30).Value = CmbCategoriesVat.SelectedValue
                cmdSave.Parameters(31).Value = CmbTaxExempReason.SelectedValue
                Dim iRowsAffected1 As Integer
                iRowsAffected1 = cmdSave.ExecuteNonQuery()
                ' The transfer log entry is written once the procedure call returns, before its
                ' affected-row count is checked.
                Clsmain.SaveAllTransfer("إضافة صنف", 5, 0, TxtItemNo.Text, 0)
                ' The unit rows come before the quantity rows, and the form closes only after both
                ' helpers return.
                If iRowsAffected1 > 0 Then
                    TxtItemNo.ReadOnly = True
                    InsertUnitDefualet()
                    InsertWareDefualet()
                    Me.Close()
                End If
            Catch ex As Exception

            End Try
            cmdSave.Dispose()
            ConSave.Close()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Adds one zero-quantity row in Quantity for each warehouse. When the AddItemWare setting is
    ''' on, that means every warehouse in ViewWarwHouseRelted; otherwise only those of the current
    ''' branch.
    ''' </summary>
    Function InsertWareDefualet()
        If Clsmain.GetEnter2("SettingSystem", "AddItemWare") = True Then
            AdBR = New SqlDataAdapter("Select * from ViewWarwHouseRelted", SqlConstring)
        Else
            AdBR = New SqlDataAdapter("Select * from ViewWarwHouseRelted Where BranchID=" & BranchID & "", SqlConstring)
        End If

        cmdBR = New SqlCommandBuilder(AdBR)
        ' TbBR is a form-level table, so it is cleared before filling to avoid carrying rows over
        ' from an earlier call.
        TbBR.Clear()
        AdBR.Fill(TbBR)
        Dim ConNo As New SqlConnection
        ConNo.ConnectionString = SqlConstring
        ConNo.Open()
        Dim cmdNo As New SqlCommand
        cmdNo.Connection = ConNo
        cmdNo.CommandType = CommandType.Text
        Dim iRowsAffectedMain As Integer
        ' Each insert has its own Try, so a failure for one warehouse does not stop the rest.
        For I As Integer = 0 To TbBR.Rows.Count - 1
            Try
                cmdNo.Parameters.Clear()
                ' Warehouse and branch IDs are taken from the fetched row and placed into the SQL
                ' text, while the item number goes through @ItemID. All quantities and request
                ' fields start at 0 and the text fields start empty.
                cmdNo.CommandText = "Insert into [Quantity]  " _
                                  & "([WareHouseID] " _
                                  & ",[ItemID],[BranchID],[QuantityAv],[QuantityIn],[Note],[ExpireDate],[RequestQuantity],[RequestPoint],[ExpireDayNo],[BatchNo],[ColorID],[SizeID]) VALUES (" & TbBR.Rows(I)("WarehouseID").ToString & ",@ItemID," & TbBR.Rows(I)("BranchID").ToString & ",0,0,'','',0,0,0,'',0,0) "
                cmdNo.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
                iRowsAffectedMain = cmdNo.ExecuteNonQuery()

            Catch ex As Exception

            End Try
        Next

        cmdNo.Dispose()
        ConNo.Close()


    End Function
    ''' <summary>
    ''' Writes the item's default unit row for each branch with BWType=0: every such branch when
    ''' AddWarehouseAuto is on, otherwise only the current one.
    ''' </summary>
    Function InsertUnitDefualet()
        Dim TbUNI As New DataTable
        Dim ADUNI As SqlDataAdapter
        Dim CMDUNT As SqlCommandBuilder
        If Clsmain.GetEnter2("SettingSystem", "AddWarehouseAuto") = True Then
            ADUNI = New SqlDataAdapter("Select * from BranchsAndWarehouse where BWType=0", SqlConstring)
        Else
            ADUNI = New SqlDataAdapter("Select * from BranchsAndWarehouse where BWType=0 and BWCode=" & BranchID & "", SqlConstring)
        End If

        CMDUNT = New SqlCommandBuilder(ADUNI)
        TbUNI.Clear()
        ADUNI.Fill(TbUNI)
        Dim ConUNI As New SqlConnection
        ConUNI.ConnectionString = SqlConstring
        ConUNI.Open()
        Dim cmdUNI As New SqlCommand
        cmdUNI.Connection = ConUNI
        cmdUNI.CommandType = CommandType.Text
        Try
            ' The outer Try guards the loop, and the inner Try lets the remaining branches
            ' continue if one branch fails.
            For I As Integer = 0 To TbUNI.Rows.Count - 1
                Try
                    cmdUNI.Parameters.Clear()
                    ' Deleting the item's existing unit rows for the branch first means the insert
                    ' below replaces them instead of adding a duplicate default unit.
                    cmdUNI.CommandText = "DELETE FROM [UnitsItems]   WHERE [ItemID]=@ItemID and BranchID=" & TbUNI.Rows(I)("BWCode").ToString & " "
                    cmdUNI.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
                    cmdUNI.ExecuteNonQuery()
                    cmdUNI.Parameters.Clear()
                    ' Prices are rounded to four decimals before they go into the SQL text. For
                    ' example, a sales price of 12.34567 is stored as 12.3457. Qty is 1, the
                    ' opening cost is 0 and the row is marked as the default unit.
                    cmdUNI.CommandText = "Insert into [UnitsItems]  " _
                                      & "([ItemID] " _
                                      & ",[UnitID],[Qty],[UnitSalesPrice],[UnitMinSalesPrice],[UnitWholePrice],[UnitBarcode],[UnitPriceCost],[UnitPriceAverage],[UnitPriceCostOpen],[BranchID],[UnitDefaut]) VALUES (@ItemID," & CmbUnitName.SelectedValue & "," & 1 & "," & Math.Round(Val(TxtSalesPrice.Text), 4) & "," & Math.Round(Val(TxtMinPrice.Text), 4) & "," & Math.Round(Val(TxtWolePrice.Text), 4) & ",@UnitBarcode," & Math.Round(Val(TxtCostSales.Text), 4) & "," & Math.Round(Val(TxtAvaragePrice.Text), 4) & ",0," & TbUNI.Rows(I)("BWCode").ToString & ",'True') "
                    cmdUNI.Parameters.AddWithValue("@ItemID", TxtItemNo.Text)
                    cmdUNI.Parameters.AddWithValue("@UnitBarcode", TxtUBarcode.Text)
                    cmdUNI.ExecuteNonQuery()
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
        cmdUNI.Dispose()
        ConUNI.Close()


    End Function
    Private Sub TxtCostSales_GotFocus(sender As Object, e As EventArgs) Handles TxtCostSales.GotFocus

        Clsmain.SetKeyboardLanguage("EN")
    End Sub

    ''' <summary>
    ''' Shared by the cost, average, wholesale, minimum, tax and sales price boxes.
    ''' </summary>
    Private Sub TxtRequestPoint_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtCostSales.KeyPress, TxtAvaragePrice.KeyPress, TxtWolePrice.KeyPress, TxtMinPrice.KeyPress, TxtTaxAmount.KeyPress, TxtSalesPrice.KeyPress
        ' Only digits (48 to 57), the period (46) and Backspace (8) get through. A second period
        ' can still be typed, and Val stops at it, so "1.2.3" reads as 1.2.
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf (Asc(e.KeyChar) = 46 Or (Asc(e.KeyChar) = 8)) Then

        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Cancelling clears ItemAddNo, the same as F6 and Escape.
    ''' </summary>
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        ItemAddNo = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' PermissionString is loaded for the logged-in user and branch before SetThisFormPermissions
    ''' reads it. TaxDisplay runs here because GetSetting has already filled TaxPer during Load.
    ''' </summary>
    Private Sub FrmNewItems_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        Me.SetThisFormPermissions()
        Me.TaxDisplay()

        TxtItemNameArb.Focus()

    End Sub

    ''' <summary>
    ''' The average price always follows the cost price, replacing any value typed into it. Text
    ''' that Val cannot read becomes 0.
    ''' </summary>
    Private Sub TxtCostSales_TextChanged(sender As Object, e As EventArgs) Handles TxtCostSales.TextChanged
        Try
            TxtAvaragePrice.Text = Val(TxtCostSales.Text)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Switches the input language to the installed layout for the given culture name. The focus
    ''' handlers in this form call Clsmain.SetKeyboardLanguage instead of this method.
    ''' </summary>
    Public Sub SetKeyboardLanguage(ByVal culName As String)
        Dim Culture As New CultureInfo(culName)
        Dim lang As InputLanguage = InputLanguage.FromCulture(Culture)
        InputLanguage.CurrentInputLanguage = lang
    End Sub
    Private Sub TxtItemNameArb_GotFocus(sender As Object, e As EventArgs) Handles TxtItemNameArb.GotFocus
        Clsmain.SetKeyboardLanguage("AR")
    End Sub

    Private Sub TxtItemNameEng_GotFocus(sender As Object, e As EventArgs) Handles TxtItemNameEng.GotFocus
        Clsmain.SetKeyboardLanguage("EN")
    End Sub
    Private Sub TxtItemNo_GotFocus(sender As Object, e As EventArgs) Handles TxtItemNo.GotFocus
        Clsmain.SetKeyboardLanguage("EN")
    End Sub
    ''' <summary>
    ''' Proposes the next item number in the chosen group when auto-numbering is on and saving is
    ''' allowed.
    ''' </summary>
    Sub SerialGroupItems()

        If ItemGroupAuto = True Then
            If BtnSave.Enabled = True Then
                ' The number is the highest numeric ItemID in the group plus one. For example, a
                ' highest value of 1005 gives 1006.
                TxtItemNo.Text = Clsmain.MaxAccount("Select max(CAST(ItemID AS  Int)) as D from Items where MDCodeGroup=" & CmbGruopName.SelectedValue & "") + 1

                ' When MaxAccount gives 0, the sum is 1 and the box is cleared, so the number must
                ' be typed by hand.
                If TxtItemNo.Text = "0" Or TxtItemNo.Text = "1" Then
                    TxtItemNo.Text = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only a user's choice of group triggers numbering. Rebinding the combo in FillCom or
    ''' BtnGruop_Click does not.
    ''' </summary>
    Private Sub CmbGruopName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbGruopName.SelectionChangeCommitted
        SerialGroupItems()
    End Sub

    ''' <summary>
    ''' A rate above 100 is reset to 0. Assigning the text raises this event again, but Val then
    ''' reads 0 and nothing more changes.
    ''' </summary>
    Private Sub TxtTaxAmount_TextChanged(sender As Object, e As EventArgs) Handles TxtTaxAmount.TextChanged
        If Val(TxtTaxAmount.Text) > 100 Then
            TxtTaxAmount.Text = 0
        End If

    End Sub

    ''' <summary>
    ''' The tax-inclusive price is price × (1 + rate/100), rounded to four decimals. For example,
    ''' 100 at 15 gives 115.
    ''' </summary>
    Private Sub TxtSalesPrice_TextChanged(sender As Object, e As EventArgs) Handles TxtSalesPrice.TextChanged
        TxtSalesPriceTax.Text = Math.Round(Val(TxtSalesPrice.Text) + (Val(TxtSalesPrice.Text) * Val(TxtTaxAmount.Text)) * 0.01, 4)
    End Sub

    ''' <summary>
    ''' Converts a tax-inclusive price back with price = inclusive / (1 + rate/100). The result
    ''' raises TxtSalesPrice.TextChanged, which recomputes the inclusive value, so a round trip can
    ''' move it slightly: 10 at 15% gives 8.6957, which comes back as 10.0001.
    ''' </summary>
    Private Sub TxtSalesPriceTax_Leave(sender As Object, e As EventArgs) Handles TxtSalesPriceTax.Leave
        TxtSalesPrice.Text = Math.Round(Val(TxtSalesPriceTax.Text) / ((Val(TxtTaxAmount.Text) * 0.01) + 1), 4)
    End Sub

    Private Sub TxtSalesPriceTax_TextChanged(sender As Object, e As EventArgs) Handles TxtSalesPriceTax.TextChanged

    End Sub

    ''' <summary>
    ''' Opens the company maintenance dialog modally, then rebinds CmbCompany so entries added there
    ''' show up. The current selection is reset.
    ''' </summary>
    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnCompny.Click
        Dim Frmcom As FrmCompanys = New FrmCompanys
        Frmcom.ShowDialog()

        Dim SSQL As String = ""
        Dim MyData4 As New DataSet
        SSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6 and MDCode Not In (Select PerNo from MainData where MFrmValue=6)"
        Clsmain.filldataset(CmbCompany, MyData4, SSQL, "2")
        CmbCompany.SelectedValue = 0

    End Sub

    ''' <summary>
    ''' Opens the model dialog modally and rebinds CmbModeName afterwards so changes made there
    ''' appear.
    ''' </summary>
    Private Sub BtnModel_Click(sender As Object, e As EventArgs) Handles BtnModel.Click
        Dim Frmmodel As FrmModelstems = New FrmModelstems
        Frmmodel.ShowDialog()

        Dim SSQL As String = ""
        Dim MyData4 As New DataSet

        SSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(CmbModeName, MyData4, SSQL, "2")
        CmbModeName.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Opens the group dialog and then rebinds CmbGruopName with the same filtered query FillCom
    ''' uses.
    ''' </summary>
    Private Sub BtnGruop_Click(sender As Object, e As EventArgs) Handles BtnGruop.Click
        Dim Frmgruop As FrmGroups = New FrmGroups
        Frmgruop.ShowDialog()

        Dim SSQL As String = ""
        Dim MyData4 As New DataSet
        SSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2 and MDCode Not In (Select PerNo from MainData where MFrmValue=2)"
        Clsmain.filldataset(CmbGruopName, MyData4, SSQL, "2")
        CmbGruopName.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Opens the sub-group dialog and rebinds CmbGruopNameS once it closes.
    ''' </summary>
    Private Sub BtnClass_Click(sender As Object, e As EventArgs) Handles BtnClass.Click
        Dim Frmgruop As FrmGroupsSub = New FrmGroupsSub
        Frmgruop.ShowDialog()

        Dim SSQL As String = ""
        Dim MyData4 As New DataSet

        SSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbGruopNameS, MyData4, SSQL, "2")
        CmbGruopNameS.SelectedValue = 0
    End Sub

    Private Sub CmbGruopNameS_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGruopNameS.KeyUp

    End Sub

    Private Sub CmbGruopNameS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbGruopNameS.SelectedIndexChanged

    End Sub

    Private Sub CmbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbType.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Switches the tax controls to match the VAT category. Any failure is ignored.
    ''' </summary>
    Sub TaxDisplay()
        Try
            ' Choosing the standard category always resets the rate to the default TaxPer,
            ' replacing any rate typed earlier. Other categories disable the box and set it to 0.
            If CmbCategoriesVat.SelectedValue = "S" Then
                TxtTaxAmount.Enabled = True
                TxtTaxAmount.Text = Val(TaxPer)
                TxtTaxAmount.Focus()
            Else
                TxtTaxAmount.Enabled = False
                TxtTaxAmount.Text = 0
            End If

            ' For exempt and zero-rated items, the reason combo takes the place of the rate box
            ' and its label, and Label10 is relabelled to match.
            If CmbCategoriesVat.SelectedValue = "E" Or CmbCategoriesVat.SelectedValue = "Z" Then
                CmbTaxExempReason.Visible = True
                Label10.Text = Clsmain.GetMsg("TaxExemption") 'إعفاء من الضريبة
                TxtTaxAmount.Visible = False
                Label39.Visible = False
                CmbTaxExempReason.Focus()
            Else
                ' Leaving the exempt categories sets the reason back to 0, so no reason code from
                ' an earlier choice goes into @ReasonCode.
                CmbTaxExempReason.SelectedValue = 0
                CmbTaxExempReason.Visible = False
                Label10.Text = Clsmain.GetMsg("TaxRate") 'الضريبة
                TxtTaxAmount.Visible = True
                Label39.Visible = True
                TxtTaxAmount.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' SelectedIndexChanged also fires when the combo is bound or changed in code, so the layout
    ''' follows every change, not only user choices.
    ''' </summary>
    Private Sub CmbCategoriesVat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCategoriesVat.SelectedIndexChanged
        TaxDisplay()
    End Sub

    Private Sub TxtItemNo_TextChanged(sender As Object, e As EventArgs) Handles TxtItemNo.TextChanged

    End Sub

    ''' <summary>
    ''' Typing an apostrophe (39) into the item number is blocked. Paste is not affected by this
    ''' handler.
    ''' </summary>
    Private Sub TxtItemNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtItemNo.KeyPress
        If (Asc(e.KeyChar) = 39) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Reloads the exemption reasons whenever the user commits a new VAT category.
    ''' </summary>
    Private Sub CmbCategoriesVat_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbCategoriesVat.SelectionChangeCommitted
        FillCmbCategoryVat(CmbCategoriesVat.SelectedValue)
    End Sub

    ''' <summary>
    ''' Binds the reasons for one tax code from InvoiceTaxExemption, with single quotes in the code
    ''' doubled. The selection is then set to 0, the value Validations refuses for "E" and "Z".
    ''' </summary>
    Sub FillCmbCategoryVat(ByVal TyID As String)
        Dim SSQL As String
        Dim MyData As New DataSet
        SSQL = "SELECT ReasonCode,ReasonNameArb,ReasonNameEng FROM InvoiceTaxExemption where  TaxCode ='" & Replace(TyID, "'", "''") & "'"
        Clsmain.filldataset(CmbTaxExempReason, MyData, SSQL, "2")
        CmbTaxExempReason.SelectedValue = 0
    End Sub
End Class
