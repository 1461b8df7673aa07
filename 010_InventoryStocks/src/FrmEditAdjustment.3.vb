' Loads, shows and edits stock adjustment documents kept in AllInvoices (header) and
' AllInvoicesDetails (lines), in one of two modes set by adjuR ("0" or "1"), which picks the
' FrmValue list filter, the window title, the permission codes and the DocmentPost type. Load
' fills the lookup combos, mirrors panel layouts for English and reads system settings. Shown
' fills the LisNo document list and opens the document named in DocNoR, a new document prefilled
' from ReturnInvoiceID's lines, or the last document. Every navigation moves LisNo and then calls
' GetInvoiceShow, which reloads the header, grid, counter and button states. Grid rows live in the
' shared Tb table, filled through the Ad adapter.
Imports System.Data.SqlClient

Partial Public Class FrmEditAdjustment
    Inherits System.Windows.Forms.Form

    Private Sub FrmAdjustment_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' PermissionString must be read first, because the list fill here and the later
        ' SetThisFormPermissions and PostDone checks all use it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        Call BTNENABLEDTRUE()
        ' adjuR picks FrmValue "1" or "2" for the list; any other value leaves LisNo unfilled.
        If adjuR = "0" Then
            Call Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "1", LisNo, DocNoR, PermissionString)
        ElseIf adjuR = "1" Then
            Call Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "2", LisNo, DocNoR, PermissionString)
        End If
        ' A DocNoR set through GetTypeAddj asks for one document. Assigning it as text selects the
        ' matching list entry, and the text comparison plus a non-empty TxtID confirm the match.
        ' Otherwise the user is told and the last document opens instead.
        If DocNoR.ToString <> "" Then
            LisNo.Text = DocNoR
            TxtID.Text = LisNo.SelectedValue
            If LisNo.Text.ToString = DocNoR.ToString And TxtID.Text <> "" Then
                Call GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                Call BTNLASTRECORD()
            End If
        Else
            ' For a ReturnInvoiceID, the last document is shown first so the grid and settings are
            ' bound, then a new record is started, set to type index 2 and filled from the source
            ' document's lines.
            If ReturnInvoiceID <> "" Then
                Call BTNLASTRECORD()
                Call NEWRECORD()
                CmbTypeInvoice.SelectedIndex = 2
                Call FillPurchase()
            Else
                Call BTNLASTRECORD()
            End If
        End If
        ' Both hand-over values are cleared so a later Shown does not reuse them.
        DocNoR = ""
        ReturnInvoiceID = ""
    End Sub
    ''' <summary>
    ''' Copies the lines of document ReturnInvoiceID into Tb as a draft. Each price is the item's
    ''' UnitPriceAverage for that unit and branch, rounded to 4 places. Bonus, discount, tax and
    ''' other price start at 0, and totals are computed below.
    ''' </summary>
    Private Sub FillPurchase()
        Dim Price As String = "(Select Round(UnitPriceAverage,4) from UnitsItems where ItemID=AllInvoicesDetails.ItemID and UnitID=AllInvoicesDetails.UnitID and BranchID=" & BranchID & ")"
        Dim CmbItemNameD As String = ""
        If currentLanguage = "ar-Sa" Then
            CmbItemNameD = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            CmbItemNameD = "ItemNameEng"
        End If
        ' The display name is the item name in the current language, with " # " and the batch
        ' number appended when BatchNo is not empty.
        Ad = New SqlDataAdapter("Select  ID,InvoiceCode,ItemID,Case When  BatchNo ='' then (Select " & CmbItemNameD & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) else (select " & CmbItemNameD & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,0 as QuantityBouns,QuantityFull," & Price & " as Price,0 as TotalDetails,0 as DiscountDetails,0 as TaxDetails,0 as NetDetails," & Price & " as CostPrice,0 as  OtherPrice,OfferItem,ProductItem,SerialNo,NotesItem,0 as TaxPerItem from AllInvoicesDetails where InvoiceCode=@InvoiceCode Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", ReturnInvoiceID)
        ' The command builder derives insert, update and delete commands for Ad from this select,
        ' so later saves through Ad follow this column set.
        cmd = New SqlCommandBuilder(Ad)
        Tb.Clear()
        Ad.Fill(Tb)
        ' TotalDetails = Quantity × Price rounded to 4 places, and NetDetails repeats it because
        ' discount and tax are 0; e.g. quantity 3 at price 2.5 gives 7.5 for both.
        For i = 0 To Tb.Rows.Count - 1
            Tb.Rows(i).Item("TotalDetails") = Math.Round(Val(Tb.Rows(i).Item("Quantity")) * Val(Tb.Rows(i).Item("Price")), 4)
            Tb.Rows(i).Item("NetDetails") = Math.Round(Val(Tb.Rows(i).Item("TotalDetails")), 4)
        Next
        DGVINVOICE.DataSource = Tb
        Call SUMTotal()
        Call FillData()
    End Sub
    ''' <summary>
    ''' Any exception ends the load silently, so RecordCount and ArchiveFiles may then not run and
    ''' the buttons keep their earlier state.
    ''' </summary>
    Sub GetInvoiceShow()
        Try
            TxtID.Text = LisNo.SelectedValue
            Call LoadDispayInvoices()
            Call RecordCount()
            Call ArchiveFiles()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    Private Sub BtnPrevious_Click(sender As Object, e As EventArgs) Handles BtnPrevious.Click
        Call BTNPREVIETRECORD()
    End Sub
    Private Sub BtnNext_Click(sender As Object, e As EventArgs) Handles BtnNext.Click
        Call BTNNEXTRECORD()
    End Sub
    Private Sub BtnLast_Click(sender As Object, e As EventArgs) Handles BtnLast.Click
        Call BTNLASTRECORD()
    End Sub
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        Call GetInvoiceShow()
    End Sub
    Private Sub BTNPREVIETRECORD()
        ' No bounds check is made here; RecordCount disables Previous and Next at the ends of the
        ' list.
        LisNo.SelectedIndex -= 1
        Call GetInvoiceShow()
    End Sub
    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex += 1
        Call GetInvoiceShow()
    End Sub
    Private Sub BTNLASTRECORD()
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        Call GetInvoiceShow()
    End Sub
    ''' <summary>
    ''' Shows the 1-based position and the total, then enables the backward pair (First, Previous)
    ''' only above index 0 and the forward pair (Next, Last) only below the last index. E.g. with 10
    ''' entries at index 0, the label shows 1 and 10, only Next and Last are enabled.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim postion, RecordCounts As Integer
            Dim PMovNext, PMovper As Boolean
            PMovNext = False
            PMovper = False
            RecordCounts = LisNo.Items.Count
            postion = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") + postion.ToString + Clsmain.GetMsg("ToN") + RecordCounts.ToString
            If LisNo.SelectedIndex > 0 Then PMovNext = True
            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then PMovper = True
            BtnFirst.Enabled = PMovNext
            BtnPrevious.Enabled = PMovNext
            BtnNext.Enabled = PMovper
            BtnLast.Enabled = PMovper
            ' An empty list clears the form's fields.
            If RecordCounts = 0 Then CLEARDATA()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnFirst_Click(sender As Object, e As EventArgs) Handles BtnFirst.Click
        Call BTNFIRSTRECORD()
    End Sub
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
    ''' <summary>
    ''' Mirrors the layout for left-to-right display by flipping each direct child of each top-level
    ''' Panel: new Left = panel width − (Left + Width). E.g. in a 500-wide panel, a 100-wide control
    ''' at Left 20 moves to 380. Controls nested deeper are not moved.
    ''' </summary>
    Sub flipflop()
        For Each ctrl As Control In Controls
            With ctrl
            End With
            If TypeOf ctrl Is Panel Then
                For Each c As Control In ctrl.Controls
                    With c
                        .Location = New Point(Val(ctrl.Width - (c.Left + c.Width)), c.Top)
                    End With
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Runs after LoadDispayInvoices in GetInvoiceShow, so when FYear is True it overrides the
    ''' permission and posting results and blocks every change.
    ''' </summary>
    Sub ArchiveFiles()
        If FYear = True Then
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The mode picks one of two sets of four permission codes for New, Edit, Delete and Print;
    ''' Find uses the same code in both modes.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        If adjuR = "0" Then
            BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 143)
            BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 144)
            BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 145)
            BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 146)
        Else
            BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 147)
            BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 148)
            BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 149)
            BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 150)
        End If
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 57)
    End Sub
    Private Sub FrmAdjustment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LblBrCode.Text = BranchCodeNo
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CmbWare)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CmbWare)
            ' Only the English layout is mirrored; the Arabic layout is used as designed.
            Call flipflop()
        End If
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, BranchID)
        Call FillComboBoxes()
        If adjuR = "0" Then
            Me.Text = Clsmain.GetMsg("FormEditAddN")
        ElseIf adjuR = "1" Then
            Me.Text = Clsmain.GetMsg("FormEditSubN")
        End If
        Call GetSetting()
    End Sub
    ''' <summary>
    ''' Reads the first row of SettingSystem into shared settings. Price3D is the length of
    ''' PriceDeci minus 2 and sets the grid's N format digits; e.g. a 5-character PriceDeci gives
    ''' "N3". On any error the remaining settings and the column formats stay unchanged.
    ''' </summary>
    Sub GetSetting()
        Try
            Dim conn As New SqlConnection
            conn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = conn
            conn.Open()
            cmd.CommandText = ("SELECT * FROM  SettingSystem")
            Dim drSetting As SqlDataReader
            drSetting = cmd.ExecuteReader
            If drSetting.Read Then
                CalnderID = drSetting.Item("TypeCalendarNo")
                PostDayNo = Val(drSetting.Item("DayNoEditInvoice").ToString)
                ChangeUserNo = drSetting.Item("ChangeUserDoc")
                SelectCostCenterID = drSetting.Item("ChCostCenter")
                Price3 = drSetting.Item("PriceDeci")
                Price3D = Val(Len(Price3)) - 2
            End If
            cmd.Dispose()
            drSetting.Close()
            conn.Close()
            DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Without permission 344, the price, total and net text boxes mask their contents with '*'.
    ''' </summary>
    Sub PerPrice()
        Dim objClsPermissin As New Classes.ClsPermissions
        If objClsPermissin.HasPermission(PermissionString, 344) = True Then
        Else
            TxtPrice.PasswordChar = "*"
            TxtTotal.PasswordChar = "*"
            TxtNetItems.PasswordChar = "*"
        End If
    End Sub
    ''' <summary>
    ''' Lists branch cost centers (MFrmValue 5) whose MDCode does not appear as any row's PerNo in
    ''' the same set. SelectedValue 0 then clears the choice.
    ''' </summary>
    Sub FillComboBoxes()
        Dim Ds As New DataSet
        Dim SqlString As String
        SqlString = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " )"
        Call Clsmain.filldataset(CmbCostCenter, Ds, SqlString, CStr(2))
        CmbCostCenter.SelectedValue = 0
    End Sub
    ''' <summary>
    ''' Only stores the mode and the document code; Load and Shown read them, so they must be set
    ''' before the form opens.
    ''' </summary>
    Public Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
    End Function
    Public Function GetItemNo(ByVal ItemR As String)
        ItemNo = ItemR
    End Function
    ''' <summary>
    ''' Reads the header whose InvoiceCode equals TxtID in this branch, or clears the form when none
    ''' matches. It then reloads the lines, totals and button states in order: PostDone runs after
    ''' SetThisFormPermissions so its locks override the permission result. Errors are ignored.
    ''' </summary>
    Private Sub LoadDispayInvoices()
        Try
            Dim conn As New SqlConnection
            conn.ConnectionString = SqlConstring
            Dim cmd As New SqlCommand
            cmd.Connection = conn
            Dim dr As SqlDataReader
            conn.Open()
            cmd.CommandText = ("Select * from AllInvoices where InvoiceCode=@InvoiceCode and BranchID='" & BranchID & "'")
            cmd.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            dr = cmd.ExecuteReader
            If dr.Read Then
                LblID.Text = dr.Item("InvoiceCode").ToString
                TxtInvoiceNo.Text = dr.Item("InvoiceID").ToString
                TxtNote.Text = dr.Item("Note").ToString
                TxtTotal.Text = Clsmain.GetDis(Math.Round(Val(dr.Item("NetInv").ToString), 2))
                TxtTime.Text = dr.Item("TimeIN").ToString
                DTInvoice.Text = dr.Item("DateGr").ToString
                LblCopyNo.Text = Val(dr.Item("CopyNo").ToString)
                CmbCostCenter.SelectedValue = dr.Item("CostCenterID").ToString
                ' PayType is used directly as the combo index.
                CmbTypeInvoice.SelectedIndex = dr.Item("PayType").ToString
                UserOldNo = dr.Item("UserID").ToString
                PostGaid(dr.Item("UserID").ToString)
            Else
                Call CLEARDATA()
            End If
            dr.Close()
            conn.Close()
            Call FillGridAdju()
            Call FillData()
            Call SUMTotal()
            Call SetThisFormPermissions()
            Call PerPrice()
            Call PostDone()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Locks Edit and Delete in two cases: once today's formatted date sorts after the invoice date
    ''' plus PostDayNo days, and, for users without permission 342, when DocmentPost returns nonzero
    ''' for this document (type 1 or 2 by mode). The label then shows the level: Delete still
    ''' enabled gives pink, Edit only gives khaki, neither gives green-yellow.
    ''' </summary>
    Sub PostDone()
        Dim Datee, DateFill As String
        Datee = Format(Now(), "yyyy/MM/dd")
        DateFill = Format(DateAdd(DateInterval.Day, CInt(PostDayNo), CDate(DTInvoice.Text)), "yyy/MM/dd")
        If Datee > DateFill Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
        If Not ClsPer.HasPermission(PermissionString, 342) Then
            If adjuR = "0" Then
                If Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 1) <> 0 Then
                    BtnEdit.Enabled = False
                    BtnDelete.Enabled = False
                End If
            ElseIf adjuR = "1" Then
                If Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 2) <> 0 Then
                    BtnEdit.Enabled = False
                    BtnDelete.Enabled = False
                End If
            End If
        End If
        If BtnDelete.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("LewSe")
            LblSecurityInNo.BackColor = Color.Pink
        ElseIf BtnEdit.Enabled = True Then
            LblSecurityInNo.Text = Clsmain.GetMsg("MidSe")
            LblSecurityInNo.BackColor = Color.Khaki
        Else
            LblSecurityInNo.Text = Clsmain.GetMsg("HiSe")
            LblSecurityInNo.BackColor = Color.GreenYellow
        End If
    End Sub
    ''' <summary>
    ''' Opens the item search dialog. When the form is editable, each row the dialog returns in
    ''' table "T" is added as a line by filling the inputs and running the item-leave and add-item
    ''' handlers. With no rows, its single result fills the inputs. When the form is read-only, the
    ''' grid only jumps to the found item.
    ''' </summary>
    Private Sub PBS_Click(sender As Object, e As EventArgs) Handles PBS.Click
        Try
            Dim FrmSearchItemsAll = New BasicData.FrmSearchItemsAll()
            FrmSearchItemsAll.GETITEMSNO("", CmbItemNo.Text)
            FrmSearchItemsAll.BInAddOnly.Enabled = BtnSave.Enabled
            FrmSearchItemsAll.ShowDialog()
            If BtnSave.Enabled = True Then
                If FrmSearchItemsAll.TbI.Tables("T").Rows.Count > 0 Then
                    For H = 0 To FrmSearchItemsAll.TbI.Tables("T").Rows.Count - 1
                        CmbItemNo.Text = FrmSearchItemsAll.TbI.Tables("T").Rows(H)("ItemIDI").ToString
                        Call CmbItemNo_Leave(sender, e)
                        CmbUnitName.SelectedValue = FrmSearchItemsAll.TbI.Tables("T").Rows(H)("UnitIDI").ToString
                        CmbWarehoseName.SelectedValue = FrmSearchItemsAll.TbI.Tables("T").Rows(H)("WarehouseIDI").ToString
                        CmbBatchNo.Text = FrmSearchItemsAll.TbI.Tables("T").Rows(H)("BatchNoI").ToString
                        TxtQty.Text = Val(FrmSearchItemsAll.TbI.Tables("T").Rows(H)("QtyI").ToString)
                        Call BtnAddItem_Click(sender, e)
                    Next
                Else
                    If FrmSearchItemsAll.ItemSearchNo.Trim = "" Then
                        CmbItemNo.Focus()
                    Else
                        CmbItemNo.Text = FrmSearchItemsAll.ItemSearchNo
                        CmbItemName.Text = FrmSearchItemsAll.ItemSearchName
                        CmbItemNo.Focus()
                        ' Focus moves through the item box into the unit box, so the item box's
                        ' leave handling runs before the warehouse and batch are set.
                        CmbUnitName.Focus()
                        CmbWarehoseName.SelectedValue = FrmSearchItemsAll.WareSearchNo
                        CmbBatchNo.SelectedValue = FrmSearchItemsAll.BacthSearchNo
                    End If
                End If
            Else
                CmbItemNo.Text = FrmSearchItemsAll.ItemSearchNo
                Call SearchAutoItem()
                CmbItemNo.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Moves the grid's current cell to the first line holding the item typed, unless a row
    ''' deletion is pending in DeleteROW. When IsValis finds nothing it returns "", the CInt
    ''' conversion throws and the sub exits quietly.
    ''' </summary>
    Sub SearchAutoItem()
        Try
            If DeleteROW = "" Then
                If CmbItemNo.Text.Trim <> "" Then
                    If DGVINVOICE.Rows.Count > 0 Then
                        DGVINVOICE.CurrentCell = DGVINVOICE(1, CInt(IsValis(CmbItemNo.Text)))
                    End If
                End If
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Returns the index, as text, of the first grid row whose ItemID equals It, or "" when no row
    ''' matches.
    ''' </summary>
    Function IsValis(ByVal It As String) As String
        Try
            IsValis = ""
            For Each Row As DataGridViewRow In DGVINVOICE.Rows
                If Row.Cells("ItemID").Value = It Then
                    IsValis = Row.Cells("ItemID").RowIndex.ToString
                    Exit For
                End If
            Next
        Catch EX As Exception
        End Try
    End Function

    ''' <summary>
    ''' Loads the stored lines of the document in TxtID with their saved prices and totals, in the
    ''' same column layout FillPurchase uses, and rebinds the grid.
    ''' </summary>
    Private Sub FillGridAdju()
        Dim CmbItemNameD As String = ""
        If currentLanguage = "ar-Sa" Then
            CmbItemNameD = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            CmbItemNameD = "ItemNameEng"
        End If
        Ad = New SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then (Select " & CmbItemNameD & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) else (select " & CmbItemNameD & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,NetDetails,CostPrice,OtherPrice,OfferItem,SerialNo,NotesItem,ProductItem,TaxDetails,TaxPerItem from AllInvoicesDetails where InvoiceCode =@InvoiceCode Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        cmd = New SqlCommandBuilder(Ad)
        Tb.Clear()
        Ad.Fill(Tb)
        DGVINVOICE.DataSource = Tb
    End Sub
    Private Sub TxtQty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtQty.KeyPress, TxtPrice.KeyPress

        ' Accepts digits 0–9, '.' (46) and Backspace (8); every other key is discarded.
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then

        ElseIf (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then

        Else
            e.Handled = True

        End If
    End Sub

    Private Sub CmbUnitName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        ' Only while the form is in edit mode, a committed unit choice fills the unit's quantity
        ' from UnitsItems and a price for that unit, rounded to 4 places.
        If BtnSave.Enabled = True Then
            TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
            TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, 2)), 4)
        End If
    End Sub
End Class
