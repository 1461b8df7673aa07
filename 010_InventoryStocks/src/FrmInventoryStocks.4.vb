' Implements the record browsing, permission gating, closing prompt and stock calculation for a
' stock-count form. The documents it pages through fill the LisNo list with FrmValue 7, and the
' selected index drives every display through GetInvoiceShow, which then refreshes the record
' counter and the archive lock. FillPrice and FillGridStock both clear and refill the shared TbD
' table through the shared Ad adapter, so whichever ran last decides its contents. GetSum builds
' correlated SQL subqueries that FillGridStock embeds to compute quantities in and out up to the
' form's date and time. GetTypeAddj must be called before the form is shown for a specific
' document to open.
Imports System.Data.SqlClient
Imports Classes
Partial Public Class FrmInventoryStocks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mirrors the horizontal position of every control sitting directly inside a panel: the new
    ''' Left is the panel width minus the control's right edge. For example, in a 400-wide panel a
    ''' control at Left 20 and 100 wide moves to Left 280. Only one level is mirrored, controls
    ''' outside panels stay put, and a second call restores the first layout.
    ''' </summary>
    Public Sub flipflop()
        Dim ctl As Control
        For Each ctl In Me.Controls
            Dim ctl2 As Control
            ctl2 = ctl
            ctl2 = Nothing

            If TypeOf ctl Is Panel Then
                For Each ctl3 As Control In ctl.Controls
                    With ctl3
                        .Location = New Point(Val((ctl.Width - (ctl3.Left + ctl3.Width))), (ctl3.Top))

                    End With

                Next

            End If

        Next
    End Sub
    Private Sub FrmReturnSalesInvoices_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim result As String

        ' The prompt only appears while saving is possible. Any answer other than Yes sets
        ' e.Cancel and keeps the form open.
        If BtnSave.Enabled = True Then
            result = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If result = DialogResult.Yes Then

            Else
                e.Cancel = True
            End If
        End If
    End Sub
    Public Sub PriceType()
        ' Indices 1, 2 and 5 are the ones that select UnitPriceCost, UnitPriceAverage and
        ' UnitPriceCostOpen in FillPrice and FillGridStock. Without permission 344 the three
        ' totals are masked with asterisks; with it their mask is left as it was.
        If CmbPrice.SelectedIndex = 2 Or CmbPrice.SelectedIndex = 1 Or CmbPrice.SelectedIndex = 5 Then
            If ClsPer.HasPermission(PermissionString, 344) Then

            Else
                TxtTotalDiff.PasswordChar = "*"
                TxtTotalInventory.PasswordChar = "*"
                TxtTotalLast.PasswordChar = "*"
            End If

        Else
            ' Any other price type always unmasks the totals.
            TxtTotalDiff.PasswordChar = Nothing
            TxtTotalInventory.PasswordChar = Nothing
            TxtTotalLast.PasswordChar = Nothing
        End If


    End Sub
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 135)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 136)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 137)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 138)
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 56)
        ' CostHide holds the same permission-344 check that PriceType uses to mask the totals.
        CostHide = ClsPer.HasPermission(PermissionString, 344)
    End Sub
    Private Sub FrmInventoryStocks_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The permission string must be loaded before FILLCOMBOBOXUSER8 runs, because it is passed
        ' on to that call.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "7", LisNo, DocNoR, PermissionString)
        ' Index 2 is the average price column, which is the default price basis.
        CmbPrice.SelectedIndex = 2
        ' DocNoR is set by GetTypeAddj. When it is empty, the form opens on the last document.
        If DocNoR.ToString <> "" Then
            LisNo.Text = DocNoR
            TxtID.Text = LisNo.SelectedValue
            ' The document is shown only if selecting its code actually matched an entry and
            ' yielded an ID. Otherwise the user is told, and the form falls back to the last
            ' record.
            If (LisNo.Text.ToString = DocNoR.ToString) And TxtID.Text <> "" Then
                GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                BTNLASTRECORD()
            End If

        Else
            BTNLASTRECORD()
        End If


        ' Clearing DocNoR stops the requested document from being applied again.
        DocNoR = ""
    End Sub
    Public Sub GetInvoiceShow()
        Try


            ' TxtID is refreshed from the list's SelectedValue before loading, so every navigation
            ' path loads the currently selected document.
            TxtID.Text = LisNo.SelectedValue

            LoadDispayInvoices()

            RecordCount()
            ' ArchiveFiles runs after loading and counting, so in an archived year the editing
            ' buttons end up disabled.
            ArchiveFiles()

        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnPrevious_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()

    End Sub
    Private Sub BtnNext_Click(sender As Object, e As EventArgs) Handles BtnNext.Click
        BTNNEXTRECORD()
    End Sub


    Private Sub BtnLast_Click(sender As Object, e As EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()
    End Sub
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0

        GetInvoiceShow()
    End Sub
    Private Sub BTNPREVIETRECORD()
        ' Moving before index 0 is normally prevented because RecordCount disables Previous and
        ' First on the first record.
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        GetInvoiceShow()
    End Sub

    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        GetInvoiceShow()

    End Sub

    Private Sub BTNLASTRECORD()
        ' On an empty list this sets the index to -1, and RecordCount then clears the screen.
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetInvoiceShow()
    End Sub

    Private Sub RecordCount()
        Try


            Dim MaxRecord As Integer
            Dim CurrentRecord As Integer
            Dim PreviousEnable As Boolean = False
            Dim NextEnable As Boolean = False

            MaxRecord = LisNo.Items.Count
            ' SelectedIndex is zero-based, so one is added for display. For example, with 5 items
            ' at index 0 the label reads from 1 to 5, Previous and First are disabled, and Next
            ' and Last are enabled.
            CurrentRecord = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") + CurrentRecord.ToString() + Clsmain.GetMsg("ToN") + MaxRecord.ToString()
            If LisNo.SelectedIndex > 0 Then
                PreviousEnable = True

            End If
            If LisNo.SelectedIndex < (LisNo.Items.Count - 1) Then
                NextEnable = True
            End If
            BtnFirst.Enabled = PreviousEnable
            BtnPrevious.Enabled = PreviousEnable
            BtnNext.Enabled = NextEnable
            BtnLast.Enabled = NextEnable
            ' With no documents the index is -1, both button pairs end disabled, and the form's
            ' data is cleared.
            If MaxRecord = 0 Then
                CLEARDATA()

            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub BtnFirst_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub
    ''' <summary>
    ''' Disables all four navigation buttons at once; BTNCONTRALTRUE is its exact opposite.
    ''' </summary>
    Private Sub BTNCONTRALFALSE()
        BtnNext.Enabled = False
        BtnLast.Enabled = False
        BtnPrevious.Enabled = False
        BtnFirst.Enabled = False
    End Sub

    Private Sub BTNCONTRALTRUE()
        BtnNext.Enabled = True
        BtnLast.Enabled = True
        BtnPrevious.Enabled = True
        BtnFirst.Enabled = True
    End Sub
    Public Sub ArchiveFiles()
        ' When FYear is True, all editing buttons are locked whatever the permissions allowed.
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only stores the document to open and the adjustment value, for use when the form is shown.
    ''' It always returns Nothing.
    ''' </summary>
    Public Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns True when the current branch has a Quantity row for the item in that warehouse. If
    ''' no row exists, or if any exception occurs, it leaves the Boolean default of False.
    ''' </summary>
    Public Function ChechItemNo(ByVal ItemID As String, ByVal WareID As String) As Boolean
        Try

            Dim ConnInvRec As New SqlConnection
            ConnInvRec.ConnectionString = SqlConstring
            Dim cmdInvRec As New SqlCommand
            cmdInvRec.Connection = ConnInvRec
            ConnInvRec.Open()
            cmdInvRec.CommandText = "select ItemID FROM dbo.Quantity where  ItemID=@ItemID and BranchID=" & BranchID & " and WarehouseID=@WareID"
            cmdInvRec.Parameters.AddWithValue("@ItemID", ItemID)
            cmdInvRec.Parameters.AddWithValue("@WareID", WareID)
            Dim readerRec As SqlDataReader = cmdInvRec.ExecuteReader()
            If readerRec.Read() Then
                ChechItemNo = True
            Else
                ChechItemNo = False
            End If
            readerRec.Close()
            ConnInvRec.Close()
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Returns the row index, as text, of the first grid row matching the item, warehouse and
    ''' batch, or "" when none matches. For example, a match on the third row gives "2".
    ''' </summary>
    Public Function IsValis(ByVal i As String, ByVal i2 As String, ByVal i3 As String) As String
        Try
            IsValis = ""
            Dim row As DataGridViewRow = Nothing
            For Each row In DGVINVOICE.Rows

                If row.Cells("ItemID").Value = i And row.Cells("WareHouseID").Value = i2 And row.Cells("BatchNo").Value = i3 Then

                    IsValis = row.Cells("ItemID").RowIndex.ToString()
                    Exit For
                Else

                End If
            Next
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Loads each item's price in its MDCodeUnit unit for this branch into TbD. The price column is
    ''' chosen by CmbPrice index 0 to 5.
    ''' </summary>
    Private Sub FillPrice()
        Try
            Dim FieldPrice As String = ""
            If CmbPrice.SelectedIndex = 0 Then
                FieldPrice = "UnitSalesPrice"
            ElseIf CmbPrice.SelectedIndex = 1 Then
                FieldPrice = "UnitPriceCost"
            ElseIf CmbPrice.SelectedIndex = 2 Then
                FieldPrice = "UnitPriceAverage"
            ElseIf CmbPrice.SelectedIndex = 3 Then
                FieldPrice = "UnitMinSalesPrice"
            ElseIf CmbPrice.SelectedIndex = 4 Then
                FieldPrice = "UnitWholePrice"
            ElseIf CmbPrice.SelectedIndex = 5 Then
                FieldPrice = "UnitPriceCostOpen"
            End If


            Ad = New SqlDataAdapter("Select ItemID , UnitID," & FieldPrice & " as Price from UnitsItems Where BranchID=" & BranchID & " and  UnitID=(Select MDCodeUnit from Items where Items.ItemID=UnitsItems.ItemID)", SqlConstring)

            cmd = New SqlCommandBuilder(Ad)
            ' TbD is cleared first so rows from an earlier fill of either method do not
            ' accumulate.
            TbD.Clear()
            Ad.Fill(TbD)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills TbD with one row per item and batch in the given warehouse, excluding item types 1 and
    ''' 6. Each row carries the opening, in and out quantities and a price.
    ''' </summary>
    Private Sub FillGridStock(ByVal WareID As String)
        Try
            Dim FieldPrice As String = ""
            Dim Pris As String = ""
            If CmbPrice.SelectedIndex = 0 Then
                FieldPrice = "UnitSalesPrice"
            ElseIf CmbPrice.SelectedIndex = 1 Then
                FieldPrice = "UnitPriceCost"
            ElseIf CmbPrice.SelectedIndex = 2 Then
                FieldPrice = "UnitPriceAverage"
            ElseIf CmbPrice.SelectedIndex = 3 Then
                FieldPrice = "UnitMinSalesPrice"
            ElseIf CmbPrice.SelectedIndex = 4 Then
                FieldPrice = "UnitWholePrice"
            ElseIf CmbPrice.SelectedIndex = 5 Then
                FieldPrice = "UnitPriceCostOpen"
            End If
            ' When an item has no price row for its MDCodeUnit unit, isnull makes its price 0.
            Pris = "isnull((Select " & FieldPrice & " from UnitsItems where UnitsItems.ItemID=Quantity.ItemID and UnitsItems.BranchID=Quantity.BranchID and  UnitsItems.UnitID=(Select MDCodeUnit from Items where Items.ItemID=Quantity.ItemID)),0)"


            Dim ItemNamePrint As String = ""
            ' The item name column follows the current UI language.
            If currentLanguage = "ar-Sa" Then

                ItemNamePrint = "ItemName"
            ElseIf currentLanguage = "en-Us" Then

                ItemNamePrint = "ItemNameEng"
            End If
            Ad = New SqlDataAdapter("Select WareHouseID,ItemID ,(Select " & ItemNamePrint & " from Items where ItemID=Quantity.ItemID) as CmbItemNameD,(Select Min(MDCodeUnit) from Items where items.ItemID=Quantity.ItemID) as UnitID,BatchNo, isnull(Round(QuantityIn,2),0) as OtyO,isnull(Round( " & GetSum("I") & ",2),0)  as QtyIn,isnull(Round( " & GetSum("O") & ",2),0)  as QtyOut,0.00 as QtyC," & Pris & " as Price from Quantity Where ItemID in (Select ItemID from Items where TypeItems not in (1,6))  and BranchID=" & BranchID & " and WareHouseID=@WareID ORDER BY ItemID", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@WareID", WareID)
            cmd = New SqlCommandBuilder(Ad)
            TbD.Clear()
            Ad.Fill(TbD)
            ' QtyC is computed on the client as opening plus in minus out, rounded to 2 decimals.
            ' For example, 5 + 12.5 - 3 gives 14.5.
            For i As Integer = 0 To TbD.Rows.Count - 1

                TbD.Rows(i)("QtyC") = Math.Round(Val(TbD.Rows(i)("OtyO")) + Val(TbD.Rows(i)("QtyIn")) - Val(TbD.Rows(i)("QtyOut")), 2)
            Next

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns a SQL expression, correlated to the outer Quantity row, for "I" (quantity in) or "O"
    ''' (quantity out). Any other code returns Nothing.
    ''' </summary>
    Public Function GetSum(ByVal NoR As String)
        ' DTN is compared as text against each invoice's DateGr and TimeIN joined with a space, so
        ' only documents up to the form's date and time count.
        Dim DTN As String = Format("yyyy/MM/dd HH:mm", DTInvoice.Text & " " & TxtTime.Text)
        If NoR = "I" Then
            ' Inflow sums (Quantity + QuantityBouns) times QuantityFull over matching item,
            ' warehouse and batch for the listed form values, with per-form ProductItem and
            ' OfferItem filters. It then adds each FrmValue 7 line's surplus QuantityBouns minus
            ' Quantity, matched without batch: Quantity 10 with QuantityBouns 12 adds 2.
            Return "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and DateGr +' '+ TimeIN <='" & DTN & "' and  FrmValue in (1,3,6,10,12,24,25,26,28,30) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))+(Select isnull(SUM(QuantityBouns-Quantity),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)>=0 and AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and  FrmValue =7 and DateGr +' '+ TimeIN <='" & DTN & "'))"
        End If
        If NoR = "O" Then
            ' Outflow mirrors inflow with its own form list and filters. FrmValue 7 lines whose
            ' QuantityBouns is below Quantity add the shortfall: Quantity 10 with QuantityBouns 7
            ' adds 3.
            Return "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and DateGr +' '+ TimeIN <='" & DTN & "' and  FrmValue in (2,4,5,9,13,23,25,26,28,31) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')  and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))+(Select isnull(SUM(Quantity-QuantityBouns),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)<0 and AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" & BranchID & "  and FinancialID=" & FinancialID & " and  FrmValue =7 and DateGr +' '+ TimeIN <='" & DTN & "'))"
        End If
    End Function
End Class
