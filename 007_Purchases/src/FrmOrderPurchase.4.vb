' This part of the form reads system settings, the local currency and the list of leaf cost
' centers, and loads a saved document of form value 11 from AllInvoices into the header controls
' and the DGVINVOICE grid. The grid is bound to the shared TbD table, which is filled by the
' shared Ad adapter from one of three sources: the document's saved lines, a production plan's
' shortfalls, or the SqlOrderQty query. After each fill, SUMTotal, FillData and SumUnitItems
' recompute the totals and the per-unit quantity summary. LisNo holds the document codes, and the
' navigation buttons move its selection and then reload through GetInvoiceShow. Permissions, the
' FYear archive flag and a confirm-on-close prompt decide which actions stay available.
Imports System.Data.SqlClient
Imports Purchases.ModPurchasesvb
Imports System.Runtime.InteropServices
Imports Classes
Imports BasicData
Imports PointOfSales


Partial Public Class FrmOrderPurchase
    Inherits System.Windows.Forms.Form

    'select CalndID For Convert Calndr
    Public Sub GetSetting()

        ' Reads the first row of SettingSystem and then applies the price precision to the grid's
        ' money columns. If no row exists, the formats use whatever Price3D already held.
        Dim MyConn As New SqlConnection
        MyConn.ConnectionString = SqlConstring
        Dim MyCom As New SqlCommand
        MyCom.Connection = MyConn
        Dim MyReader As SqlDataReader
        MyConn.Open()

        MyCom.CommandText = "SELECT * FROM  SettingSystem"
        MyReader = MyCom.ExecuteReader()
        If MyReader.Read() Then
            CalnderID = Val(MyReader.Item("TypeCalendarNo"))
            ChangeUserNo = MyReader.Item("ChangeUserDoc")
            SelectCostCenterID = MyReader.Item("ChCostCenter")
            Price3 = MyReader.Item("PriceDeci")
            ' The decimal count is the length of the stored PriceDeci text minus two. For example,
            ' "0.000" has length 5, which gives 3, so the columns below are formatted "N3".
            Price3D = Val(Len(Price3)) - 2
        End If
        MyCom.Dispose()
        MyReader.Close()
        MyConn.Close()
        DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("DiscountDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("TaxDetails").DefaultCellStyle.Format = "N" & Price3D
        DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D
    End Sub

    Public Sub FillComboBoxes()
        Dim strSql As String
        Dim TbRep As New DataSet

        ' The query lists cost centers (MFrmValue 5) of the current branch whose code is not the
        ' PerNo of any other entry, so only centers that are nobody's parent are offered.
        strSql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " )"
        Clsmain.filldataset(CmbCostCenter, TbRep, strSql, "2")
        CmbCostCenter.SelectedValue = 0
    End Sub

    Public Sub GetCyrrency()
        ' Loads the names of the local currency (LocalOrForiegn = 0) in the interface language.
        ' The CurrencyPart columns go into PartCurr. Any language other than the two handled
        ' leaves both values unchanged.
        Dim MyConn As New SqlConnection
        MyConn.ConnectionString = SqlConstring
        Dim MyCom As New SqlCommand
        MyCom.Connection = MyConn
        Dim MyReader As SqlDataReader
        MyConn.Open()

        MyCom.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        MyReader = MyCom.ExecuteReader()
        If MyReader.Read() Then
            If currentLanguage = "ar-Sa" Then
                CurrName = MyReader.Item("CurrencyName")
                PartCurr = MyReader.Item("CurrencyPart")
            ElseIf currentLanguage = "en-Us" Then
                CurrName = MyReader.Item("CurrencyNameEng")
                PartCurr = MyReader.Item("CurrencyPartEng")
            End If
        End If
        MyCom.Dispose()
        MyReader.Close()
        MyConn.Close()
    End Sub
    ''' <summary>
    ''' Mirrors child controls horizontally, setting each one's left edge to parentWidth - (left +
    ''' width). For example, in a 500-wide parent, a control at left 20 with width 100 moves to 380.
    ''' Because the formula undoes itself, running it twice puts every control back where it
    ''' started.
    ''' </summary>
    Sub flipflop()
        Dim TabPage As Control
        Dim MainPanel As Control
        Dim RCon As Control
        For Each TabPage In Me.Controls
            Dim Panel1 As Control = TabPage
            Panel1 = Nothing
            For Each MainPanel In TabPage.Controls
                If TypeOf (MainPanel) Is TabPage Then
                    For Each RCon In MainPanel.Controls
                        Dim con1 As Control = RCon
                        ' Children of the nested container are mirrored against that container's
                        ' width. Panels among them then get their own children mirrored inside the
                        ' panel.
                        con1.Location = New Point(Val(MainPanel.Width - (RCon.Left + RCon.Width)), RCon.Top)
                        con1 = Nothing
                        If TypeOf (RCon) Is Panel Then
                            For Each ppCon As Control In RCon.Controls
                                Dim ppanel2 As Control = ppCon
                                ppanel2.Location = New Point(Val(RCon.Width - (ppCon.Left + ppCon.Width)), ppCon.Top)
                                ppanel2 = Nothing
                            Next
                        End If
                    Next
                End If
            Next
            ' Top-level panels on the form get their direct children mirrored as well.
            If TypeOf (TabPage) Is Panel Then
                For Each PanCon As Control In TabPage.Controls
                    Dim pPanel2 As Control = PanCon
                    pPanel2.Location = New Point(Val(TabPage.Width - (PanCon.Left + PanCon.Width)), PanCon.Top)
                    pPanel2 = Nothing
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' The prompt appears only while BtnSave is enabled, and any answer other than Yes cancels the
    ''' close so the form stays open.
    ''' </summary>
    Private Sub FrmReturnSalesInvoices_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If BtnSave.Enabled = True Then
            Dim LnKSel As String
            LnKSel = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If LnKSel = vbYes Then
            Else
                e.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Recurses into each child before checking its type, so text boxes and combo boxes at any
    ''' depth are disabled. Other control types keep their state.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirror of EnableFalseTextBox: it walks the same depth-first path and enables the same two
    ''' control types.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableTrueTextBox(ctl)
            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Switches the keyboard layout to match the interface language when the provider box gets
    ''' focus. Other language values leave the layout as it was.
    ''' </summary>
    Private Sub CmbNameProvider_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameProvider.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If

    End Sub

    ''' <summary>
    ''' Suppressing the key press keeps Enter from reaching these three controls as input.
    ''' </summary>
    Private Sub TxtInvoiceNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtInvoiceNo.KeyDown, CmbNameProvider.KeyDown, CmbTypeInvoice.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the plan document number in PlanNo, which FillProductionPlan reads. It has to be
    ''' called before that fill for the right plan to load.
    ''' </summary>
    Public Function GetPlan(ByVal DocNo As String)
        PlanNo = DocNo
    End Function

    Private Sub FillProductionPlan()
        Try
            Dim ItmName As String = ""
            If currentLanguage = "ar-Sa" Then
                ItmName = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                ItmName = "ItemNameEng"
            End If
            ' Available stock expressed in this line's unit: stored QuantityAv divided by
            ' QuantityFull, minus the line quantity, rounded to 2 places. For example, 30 in stock
            ' with QuantityFull 10 and Quantity 5 gives 3 - 5 = -2.
            Dim QtyAv As String = "Round(((Select QuantityAv from Quantity where ItemID=ViewAllInvoice_InvoiceDetails.ItemID and WareHouseID=ViewAllInvoice_InvoiceDetails.WareHouseID and  BatchNo=ViewAllInvoice_InvoiceDetails.BatchNo and BranchID=@BranchID)/ViewAllInvoice_InvoiceDetails.QuantityFull)-ViewAllInvoice_InvoiceDetails.Quantity,2)"

            Dim ItmPrice As String = "Isnull((Select UnitPriceCost from UnitsItems where UnitID=ViewAllInvoice_InvoiceDetails.UnitID and ItemID=ViewAllInvoice_InvoiceDetails.ItemID and BranchID=@BranchID),0)"
            ' Only plan lines with ProductItem not '0' and a negative availability figure are
            ' loaded, and their Quantity becomes the shortfall. In the example above, the line is
            ' included with Quantity 2. Price is the unit's UnitPriceCost, or 0 when no row
            ' matches, rounded to 4 places.
            Ad = New SqlClient.SqlDataAdapter("Select ID,ItemID,Case When  BatchNo ='' then " & ItmName & " else " & ItmName & " +' # '+ BatchNo end as CmbItemNameD,UnitID,WarehouseID,BatchNo,Abs(" & QtyAv & ") as Quantity,QuantityBouns,QuantityFull,Round(" & ItmPrice & ",4) as Price,0 as TotalDetails,0 as DiscountDetails,0 as TaxDetails,0 as NetDetails,AmountVan as TaxPerItem,ItemTaxCode as TaxCode,AmountVan,ItemTaxCode from ViewAllInvoice_InvoiceDetails where InvoiceCode =@PlanNo and BranchID=@BranchID and ProductItem<>'0' and " & QtyAv & "<0  Order By ID", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            ' A Nothing plan number is sent as an empty string, which matches only lines whose
            ' InvoiceCode is empty.
            Ad.SelectCommand.Parameters.AddWithValue("@PlanNo", If(PlanNo, ""))
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            TbD.Clear()
            Ad.Fill(TbD)
            DGVINVOICE.DataSource = (TbD)
            ' Totals are filled in on the client for every row, with discount left at 0. For
            ' example, quantity 2 at price 10 with TaxPerItem 15 gives total 20, tax 3 and net 23,
            ' each rounded to 4 places.
            For i As Integer = 0 To TbD.Rows.Count - 1
                TbD.Rows(i)("TotalDetails") = Math.Round(Val(TbD.Rows(i)("Quantity")) * Val(TbD.Rows(i)("Price")), 4)
                TbD.Rows(i)("TaxDetails") = Math.Round(Val(TbD.Rows(i)("TotalDetails")) * Val(TbD.Rows(i)("TaxPerItem") * 0.01), 4)
                TbD.Rows(i)("NetDetails") = Math.Round(Val(TbD.Rows(i)("TotalDetails")) + Val(TbD.Rows(i)("TaxDetails")), 4)
            Next
            SUMTotal()
            FillData()
            SumUnitItems()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same fill-and-calculate sequence as FillProductionPlan, but the rows come from the query
    ''' text held in SqlOrderQty. That query must return Quantity, Price, TaxPerItem and the
    ''' computed detail columns.
    ''' </summary>
    Private Sub FillGridOrderQty()
        Try
            Ad = New SqlClient.SqlDataAdapter(SqlOrderQty, SqlConstring)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            TbD.Clear()
            Ad.Fill(TbD)
            DGVINVOICE.DataSource = (TbD)
            For i As Integer = 0 To TbD.Rows.Count - 1
                TbD.Rows(i)("TotalDetails") = Math.Round(Val(TbD.Rows(i)("Quantity")) * Val(TbD.Rows(i)("Price")), 4)
                TbD.Rows(i)("TaxDetails") = Math.Round(Val(TbD.Rows(i)("TotalDetails")) * Val(TbD.Rows(i)("TaxPerItem") * 0.01), 4)
                TbD.Rows(i)("NetDetails") = Math.Round(Val(TbD.Rows(i)("TotalDetails")) + Val(TbD.Rows(i)("TaxDetails")), 4)
            Next
            SUMTotal()
            FillData()
            SumUnitItems()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected code from LisNo into TxtID before loading. ArchiveFiles runs last so
    ''' that its lock overrides the button states set during the load and by RecordCount.
    ''' </summary>
    Public Sub GetInvoiceShow()
        Try
            TxtID.Text = LisNo.SelectedValue
            LoadDispayInvoices()
            RecordCount()
            ArchiveFiles()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub ArchiveFiles()
        ' When FYear is set, every editing action is switched off whatever the user's permissions
        ' allow.
        If FYear Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each button follows its own permission code. Code 608 decides whether the net amount of an
    ''' item can be typed in.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 183)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 184)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 185)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 186)
        BtnTransfer.Enabled = ClsPer.HasPermission(PermissionString, 187)
        BtnBrows.Enabled = ClsPer.HasPermission(PermissionString, 19)
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 69)
        If ClsPer.HasPermission(PermissionString, 608) = True Then
            TxtNetItems.ReadOnly = False
        Else
            TxtNetItems.ReadOnly = True
        End If

    End Sub
    ''' <summary>
    ''' Stores the adjustment type and document number in adjuR and DocNoR for use elsewhere in the
    ''' form.
    ''' </summary>
    Public Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
    End Function
    ''' <summary>
    ''' Reads the header of the document in TxtID for the current branch and financial year. The
    ''' detail grid and the totals are refreshed afterwards even when no header row is found, in
    ''' which case the grid comes back empty.
    ''' </summary>
    Private Sub LoadDispayInvoices()
        Try
            Dim InvoPo As String = ""
            Dim MyConn As New SqlConnection
            MyConn.ConnectionString = SqlConstring
            MyConn.Open()

            Dim MyCom As New SqlCommand
            MyCom.Connection = MyConn
            MyCom.CommandText = "Select * from AllInvoices where BranchID=@BranchID and FinancialID=@FinancialID and FrmValue=11 and InvoiceCode=@InvoiceCode"
            MyCom.Parameters.AddWithValue("@BranchID", BranchID)
            MyCom.Parameters.AddWithValue("@FinancialID", FinancialID)
            MyCom.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)

            Dim myReader As SqlDataReader
            myReader = MyCom.ExecuteReader()
            If myReader.Read Then

                TxtID.Text = myReader("InvoiceCode").ToString()
                TxtInvoiceNo.Text = myReader("InvoiceID").ToString()

                DTInvoice.Text = myReader("DateGr").ToString()
                TxtNote.Text = myReader("Note").ToString()
                TxtTime.Text = myReader("TimeIN").ToString()

                CmbTypeInvoice.SelectedIndex = myReader("PayType").ToString()
                CmbNameProvider.SelectedValue = myReader("PrCuID").ToString()
                ' A nonzero PrCuID takes the name, tax type, discount percent and contact details
                ' from the account tree. A zero PrCuID uses the details stored on the document
                ' itself, with no discount and tax type "1".
                If Not myReader("PrCuID").ToString() = 0 Then
                    ClsCust.GetAccountsTree(myReader("PrCuID").ToString(), "1", BranchID)
                    CmbNameProvider.Text = ClsCust.CustomerName
                    ProTax = ClsCust.CustomerTypeTax
                    TxtPerCu.Text = ClsCust.CustomerPerDis

                    TxtMobielNo.Text = ClsCust.CustomerMobileNo
                    TxtAddress.Text = ClsCust.CustomerAddress
                    TxtTaxNo.Text = ClsCust.CustomerTaxNo
                Else
                    TxtMobielNo.Text = myReader("MobileCustomer").ToString()
                    TxtAddress.Text = myReader("AddressCustomer").ToString()
                    TxtTaxNo.Text = myReader("PCTaxNo").ToString()
                    CmbNameProvider.Text = myReader("CustomerName").ToString()
                    TxtCardNo.Text = myReader("CardNoCustomer").ToString()
                    TxtPerCu.Text = 0
                    ProTax = "1"
                End If

                DTEndDate.Text = myReader("DateEnd").ToString()

                ' Header totals are shown rounded to 2 places. The total and the net also go
                ' through GetDis for display.
                TxtTotals.Text = Clsmain.GetDis(Math.Round(Val(myReader("TotalInv").ToString()), 2))
                TxtDiscountAmount.Text = Math.Round(Val(myReader("DiscountInv").ToString()), 2)
                TxtTaxTotal.Text = Math.Round(Val(myReader("TaxAmount").ToString()), 2)
                TxtNet.Text = Clsmain.GetDis(Math.Round(Val(myReader("NetInv").ToString()), 2))

                CmbCostCenter.SelectedValue = myReader("CostCenterID").ToString()
                TxtRefNo.Text = myReader("ReferenceNo").ToString
                TxtContractNo.Text = myReader("ContractNo").ToString
                TxtContractDetail.Text = myReader("ContractDetails").ToString
                ' ApprovalsID 1 marks the document as posted, shown in green, and only then can
                ' transfer be enabled, still subject to permission 187.
                If Val(myReader("ApprovalsID").ToString()) = 1 Then
                    LblPost.BackColor = Color.Green
                    LblPost.Text = Clsmain.GetMsg("Done")
                    BtnTransfer.Enabled = ClsPer.HasPermission(PermissionString, 187)
                Else
                    LblPost.BackColor = Color.Red
                    LblPost.Text = Clsmain.GetMsg("NotDone")
                    BtnTransfer.Enabled = False
                End If
                ' The saving user is kept in UserOldNo and also passed to PostGaid.
                UserOldNo = myReader("UserID").ToString()
                PostGaid(myReader("UserID").ToString())
            End If
            myReader.Close()
            MyCom.Dispose()
            MyConn.Close()
            FillGridAdju()
            SUMTotal()
            FillData()
            SumUnitItems()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads unit codes and names (MFrmValue 1) into Tb2. SumUnitItems looks names up there, so it
    ''' must be filled first or the names come out blank.
    ''' </summary>
    Private Sub FillGridUnit()
        Try
            Dim ItmName As String = ""
            Ad2 = New SqlClient.SqlDataAdapter("Select MDCode,MName from MainData where MFrmValue= 1", SqlConstring)
            cmd2 = New SqlClient.SqlCommandBuilder(Ad2)
            Tb2.Clear()
            Ad2.Fill(Tb2)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Adds up grid quantities per UnitID and writes one line per unit, quantity then unit name,
    ''' into LblQtyUnit. For example, two rows of unit 3 with 2 and 3 plus one row of unit 5 with 4
    ''' give "5 name3" and "4 name5" on separate lines.
    ''' </summary>
    Public Sub SumUnitItems()
        Try
            Dim Rec2 As String = ""
            Dim SecDic As New Dictionary(Of String, Integer)()
            Dim UnitNo As Integer
            Dim ItmQty As Decimal
            For i As Integer = 0 To DGVINVOICE.Rows.Count - 1
                UnitNo = DGVINVOICE.Rows(i).Cells("UnitID").Value
                ItmQty = Val(DGVINVOICE.Rows(i).Cells("Quantity").Value)
                ' The dictionary holds Integer values, so quantities are stored as whole numbers.
                If Not SecDic.ContainsKey(UnitNo) Then
                    SecDic.Add(UnitNo, (ItmQty))
                Else
                    SecDic(UnitNo) += ItmQty
                End If
            Next
            For i As Int16 = 0 To SecDic.Count - 1
                If Rec2 = "" Then
                    ' The unit name is looked up with Min(MName) over Tb2 rows whose MDCode equals
                    ' the unit key.
                    Rec2 = SecDic.Values(i) & " " & Tb2.Compute("Min(MName)", "MDCode='" & SecDic.Keys(i) & "'").ToString()
                Else
                    Rec2 = Rec2 + vbNewLine & SecDic.Values(i) & " " & Tb2.Compute("Min(MName)", "MDCode='" & SecDic.Keys(i) & "'").ToString()
                End If
            Next
            LblQtyUnit.Text = Rec2
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads the saved detail lines of the document in TxtID into TbD and binds the grid. The
    ''' command builder lets Ad generate the write-back commands for TbD.
    ''' </summary>
    Private Sub FillGridAdju()
        Dim ItmName As String = ""
        If currentLanguage = "ar-Sa" Then
            ItmName = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            ItmName = "ItemNameEng"
        End If
        Ad = New SqlClient.SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then  " & ItmName & " else " & ItmName & " +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,TaxDetails,NetDetails,CostPrice,OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,TaxPerItem,TaxCode,AmountVan,ItemTaxCode from ViewAllInvoice_InvoiceDetails where InvoiceCode =@InvoiceCode and BranchID=@BranchID Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
        cmd = New SqlClient.SqlCommandBuilder(Ad)
        TbD.Clear()
        Ad.Fill(TbD)
        DGVINVOICE.DataSource = (TbD)
    End Sub

    Private Sub BtnPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()
    End Sub

    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        BTNNEXTRECORD()
    End Sub

    Private Sub BtnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()
    End Sub

    Private Sub BtnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub

    Private Sub BTNFIRSTRECORD()
        ' Each move changes the LisNo selection first, because GetInvoiceShow reads the code from
        ' the selected item.
        LisNo.SelectedIndex = 0
        GetInvoiceShow()
    End Sub

    Private Sub BTNPREVIETRECORD()
        ' RecordCount disables Previous at index 0 and Next at the last item, which keeps these
        ' steps within the list.
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        GetInvoiceShow()
    End Sub

    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        GetInvoiceShow()
    End Sub

    Private Sub BTNLASTRECORD()
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetInvoiceShow()
    End Sub

    ''' <summary>
    ''' Shows the position as "From n To m" and enables First/Previous only past the first item and
    ''' Next/Last only before the last one. For example, with 10 items and index 3 the label shows 4
    ''' of 10 and all four buttons are on. An empty list also clears the form.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim no1 As Integer
            Dim no2 As Integer
            Dim FirstIsEnabled As Boolean = False
            Dim LastIsEnabled As Boolean = False

            no1 = LisNo.Items.Count
            no2 = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & no2.ToString() & Clsmain.GetMsg("ToN") & no1.ToString()

            If LisNo.SelectedIndex > 0 Then
                FirstIsEnabled = True '// خاصية زر التقديم
            End If
            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then
                LastIsEnabled = True '// خاصية زر التأخير
            End If
            BtnFirst.Enabled = FirstIsEnabled
            BtnPrevious.Enabled = FirstIsEnabled
            BtnNext.Enabled = LastIsEnabled
            BtnLast.Enabled = LastIsEnabled

            If no1 = 0 Then
                CLEARDATA()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Turns all four navigation buttons off together, for example while a record is being edited.
    ''' </summary>
    Private Sub BTNCONTRALFALSE()
        BtnNext.Enabled = False
        BtnLast.Enabled = False
        BtnPrevious.Enabled = False
        BtnFirst.Enabled = False
    End Sub

    ''' <summary>
    ''' Turns all four back on regardless of position, unlike RecordCount, which respects the ends
    ''' of the list.
    ''' </summary>
    Private Sub BTNCONTRALTRUE()
        BtnNext.Enabled = True
        BtnLast.Enabled = True
        BtnPrevious.Enabled = True
        BtnFirst.Enabled = True
    End Sub

    ''' <summary>
    ''' Lets through only digits (codes 48–57), the decimal point (46) and Backspace (8) in these
    ''' numeric boxes. Every other key is dropped. More than one decimal point is not blocked here.
    ''' </summary>
    Private Sub TxtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtQty.KeyPress, TxtPrice.KeyPress, TxtNetItems.KeyPress, TxtTaxItem.KeyPress, TxtTaxPerItem.KeyPress, TxtBounsQty.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        ElseIf Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
        Else
            e.Handled = True
        End If
    End Sub

End Class
