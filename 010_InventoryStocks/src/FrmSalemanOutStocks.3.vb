' Shows stock-out invoices of the AllInvoices table with FrmValue 3 for the current branch, one at
' a time, with a header, a details grid and navigation buttons, and switches the form between a
' read-only view mode and an entry mode. On load it fills lookup combos and reads system settings
' into shared globals. The Shown handler loads the user's permission string, fills the LisNo
' invoice list and opens either the document passed in through GetTypeAddj or the last one. Every
' displayed invoice goes through GetInvoiceShow, which loads the header and grid, then updates the
' navigation buttons and applies restrictions. Permission checks and price masking throughout
' depend on the shared PermissionString being loaded first.
Imports BasicData.Clsdatabase
Imports BasicData.MainModule
Imports Classes
Imports Classes.ClsMain
Imports System.Resources
Imports Accounting
Imports System.Data.SqlClient
Imports PointOfSales
Imports Inventory_Stocks.ClsMain

Partial Public Class FrmSalemanOutStocks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Permissions are not loaded here but in the Shown handler, so nothing in this handler checks
    ''' them; GetSetting runs last and applies the decimal format to the grid's price columns.
    ''' </summary>
    Private Sub FrmSalemanOutStocks_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LblBrCode.Text = BranchCodeNo
        ' Only these two exact culture strings are handled; any other value leaves the unit and
        ' warehouse combos unfilled and the layout unmirrored.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CmbWare)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CmbWare)
            flipflop()
        End If
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, BranchID)
        FillComboBoxes()
        ' Assigning index 0 needs CmbPrice to already hold items; PriceType and PricsItems later
        ' use this index to choose the price list.
        CmbPrice.SelectedIndex = 0
        GetSetting()
    End Sub
    ''' <summary>
    ''' Reads the first SettingSystem row into shared globals used by other methods: PostDayNo by
    ''' PostDayNo-based locking in PostDone, Price3D for number formats. Any failure is swallowed,
    ''' so the globals and grid formats keep their earlier values.
    ''' </summary>
    Public Sub GetSetting()
        Try
            Dim ConnectionString As New SqlClient.SqlConnection
            ConnectionString.ConnectionString = SqlConstring
            Dim selectCd As New SqlClient.SqlCommand
            selectCd.Connection = ConnectionString
            ConnectionString.Open()
            selectCd.CommandText = "SELECT * FROM  SettingSystem"
            Dim ReadCash As SqlClient.SqlDataReader
            ReadCash = selectCd.ExecuteReader
            ' Only the first row is read; with an empty table the globals stay unchanged, but the
            ' column formats below are still applied with the current Price3D.
            If ReadCash.Read Then
                CalnderID = ReadCash("TypeCalendarNo")
                PostDayNo = Val(ReadCash("DayNoEditInvoice").ToString)
                ChangeUserNo = ReadCash("ChangeUserDoc")
                SelectCostCenterID = ReadCash("ChCostCenter")
                Price3 = ReadCash("PriceDeci")
                ' The decimal count is the text length of PriceDeci minus two; for example, a
                ' value of "0.000" has length 5, giving 3 and the format "N3".
                Price3D = Val(Len(Price3)) - 2
            End If
            selectCd.Dispose()
            ReadCash.Close()
            ConnectionString.Close()
            DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & Price3D
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' All three combos are filled through one shared DataSet. Each combo's SelectedValue is reset
    ''' to 0 after filling, so none starts with a chosen entry from the query.
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim ds As DataSet = New DataSet
        Dim SQLSTR As String
        ' Keeps only MainData codes of this branch that no other row of the same branch lists as
        ' its PerNo.
        SQLSTR = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " )"
        Clsmain.filldataset(CmbCostCenter, ds, SQLSTR, 2)
        CmbCostCenter.SelectedValue = 0
        ' Only salesmen whose HisWarhouse flag is 1 are offered.
        SQLSTR = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where HisWarhouse=1 and BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, ds, SQLSTR, 4)
        CmbNameSalesman.SelectedValue = 0
        '_____________________________________________________
        SQLSTR = "SELECT AccID,AccName,AccNameEng FROM TreeAccount where MainOrSub=1 and AccID in (select AccID from AccountBalance  where BranchID=" & BranchID & ")"
        Clsmain.filldataset(CmbAccountName, ds, SQLSTR, 4)
        CmbAccountName.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Mirrors the layout horizontally for left-to-right display: each direct child of a top-level
    ''' Panel gets Left = panel width − (Left + Width). For example, in a 500-wide panel a control
    ''' at Left 20 with Width 100 moves to Left 380. Controls outside panels or nested deeper stay
    ''' where they are.
    ''' </summary>
    Public Sub flipflop()
        For Each c As Control In Me.Controls
            Dim tbc As Control = c
            tbc = Nothing
            If TypeOf c Is Panel Then
                For Each ToTxt As Control In c.Controls
                    Dim tbss As Control = ToTxt
                    tbss.Location = New Point(Val(c.Width - (ToTxt.Left + ToTxt.Width)), ToTxt.Top)
                    tbss = Nothing
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' BtnSave is enabled only in entry mode, so closing during entry asks for confirmation; any
    ''' answer other than Yes cancels the close.
    ''' </summary>
    Private Sub FrmReturnSalesInvoices_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If BtnSave.Enabled = True Then
            Dim msg As String
            msg = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If msg = vbYes Then
            Else
                e.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Price lists 1 and 2 mask the price, total and net boxes with '*' unless the user has
    ''' permission 344; any other index unmasks them. With the permission and index 1 or 2, the
    ''' masks are left as they already are.
    ''' </summary>
    Sub PriceType()
        If CmbPrice.SelectedIndex = 2 Or CmbPrice.SelectedIndex = 1 Then
            If ClsPer.HasPermission(PermissionString, 344) Then
            Else
                TxtPrice.PasswordChar = "*"
                TxtTotal.PasswordChar = "*"
                TxtNetItems.PasswordChar = "*"
            End If
        Else
            TxtPrice.PasswordChar = ""
            TxtTotal.PasswordChar = ""
            TxtNetItems.PasswordChar = ""
        End If
    End Sub
    ''' <summary>
    ''' Follows the masking chosen by PriceType: while TxtPrice is masked, Price and NetDetails
    ''' cells show one '*' per character of the raw value, so 12.5 shows as "****". Errors are
    ''' ignored so the grid keeps painting.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If TxtPrice.PasswordChar = "*" Then
                If DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("Price") Or DGVINVOICE.Columns(e.ColumnIndex).Name.Equals("NetDetails") Then
                    If Not e.Value Is Nothing Then
                        e.Value = New String("*", e.Value.ToString().Length)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FrmSalemanOutStocks_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The permission string must be loaded before BTNENABLEDTRUE, because that method ends by
        ' calling SetThisFormPermissions.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        BTNENABLEDTRUE()
        Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "3", LisNo, DocNoR, PermissionString)
        ' DocNoR is set by a caller through GetTypeAddj before the form is shown; when empty, the
        ' form simply opens on the last invoice.
        If DocNoR.ToString <> "" Then
            LisNo.Text = DocNoR
            ' Setting LisNo.Text selects the matching item; when nothing matches, SelectedValue
            ' gives no code, TxtID stays empty and the check below fails.
            TxtID.Text = LisNo.SelectedValue
            If LisNo.Text.ToString = DocNoR.ToString And TxtID.Text <> "" Then
                GetInvoiceShow()
            Else
                MessageBox.Show(Clsmain.GetMsg("NotShowInvoie"), Clsmain.GetMsg("HeaderRepN"))
                BTNLASTRECORD()
            End If
        Else
            BTNLASTRECORD()
        End If
        ' Cleared so later openings of the form do not jump to the same document again.
        DocNoR = ""
    End Sub
    ''' <summary>
    ''' Fixed order for every displayed invoice: load the data, update the record counter and
    ''' navigation buttons, then apply the FYear lock last so it overrides earlier enabling. An
    ''' exception stops the rest of the chain silently.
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
    ''' The four navigation methods only move LisNo's selection and reload; RecordCount disables the
    ''' buttons at either end, so Previous and Next are not clicked past the first or last item.
    ''' </summary>
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        GetInvoiceShow()
    End Sub
    Private Sub BTNPREVIETRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        GetInvoiceShow()
    End Sub
    Private Sub BTNLASTRECORD()
        ' On an empty list this sets index -1, so TxtID gets no code and LoadDispayInvoices clears
        ' the form.
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetInvoiceShow()
    End Sub
    ''' <summary>
    ''' Shows the 1-based position and the total, and enables buttons by position. For example, with
    ''' 5 invoices at index 0 the label shows 1 and 5, First and Previous are off, and Next and Last
    ''' are on. With no invoices the form is cleared.
    ''' </summary>
    Private Sub RecordCount()
        Try
            Dim NumbO As Integer
            Dim NumbT As Integer
            Dim vNext As Boolean = False
            Dim vPrev As Boolean = False
            '________________________________________
            NumbO = LisNo.Items.Count
            NumbT = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & NumbT.ToString & Clsmain.GetMsg("ToN") & NumbO.ToString
            If LisNo.SelectedIndex > 0 Then vNext = True
            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then vPrev = True
            '--------------------------------
            BtnFirst.Enabled = vNext
            BtnPrevious.Enabled = vNext
            BtnNext.Enabled = vPrev
            BtnLast.Enabled = vPrev
            '----------------------------------------------------------
            If NumbO = 0 Then
                CLEARDATA()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnFirst_Click(sender As Object, e As EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub
    '--------------------------------------------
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
    '______________________________________________________
    Sub ArchiveFiles()
        If FYear = True Then
            '-----------------------------------------
            BtnUndo.Enabled = False
            BtnSave.Enabled = False
            BtnNew.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
            BtnReput.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Stores values into the shared adjuR and DocNoR; it must be called before the form is shown,
    ''' since the Shown handler reads and then clears DocNoR.
    ''' </summary>
    Public Function GetTypeAddj(ByVal Addj As String, ByVal DocNo As String)
        adjuR = Addj
        DocNoR = DocNo
    End Function
    ''' <summary>
    ''' Each button's state comes from one permission code; BtnReput uses the same code 155 as
    ''' BtnNew. Without 337 the profit label is masked.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 155)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 156)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 157)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 158)
        BtnReput.Enabled = ClsPer.HasPermission(PermissionString, 155)
        BtnFind.Enabled = ClsPer.HasPermission(PermissionString, 58)
        If Not (ClsPer.HasPermission(PermissionString, 337)) Then
            LblProfit.Text = "****"
        End If
    End Sub
    ''' <summary>
    ''' Loads the header row by InvoiceCode and branch into the controls. When no row is found,
    ''' CLEARDATA runs, but the grid, totals and restrictions below still run.
    ''' SetThisFormPermissions runs before PostDone, so PostDone can only disable more buttons. The
    ''' price, salesman and account combos are locked afterwards in view mode.
    ''' </summary>
    Private Sub LoadDispayInvoices()
        Try
            Dim ConnectionString As New SqlClient.SqlConnection
            ConnectionString.ConnectionString = SqlConstring
            Dim selectCd As New SqlClient.SqlCommand
            selectCd.Connection = ConnectionString
            ConnectionString.Open()
            selectCd.CommandText = "Select * from AllInvoices where InvoiceCode=@InvoiceCode and BranchID=@BranchID"
            selectCd.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
            selectCd.Parameters.AddWithValue("@BranchID", BranchID & "")
            Dim ReadCash As SqlClient.SqlDataReader
            ReadCash = selectCd.ExecuteReader
            If ReadCash.Read Then
                LblID.Text = ReadCash("InvoiceCode").ToString
                TxtInvoiceNo.Text = ReadCash("InvoiceID").ToString
                DTInvoice.Text = ReadCash("DateGr").ToString
                TxtNote.Text = ReadCash("Note").ToString
                TxtTotal.Text = Clsmain.GetDis(System.Math.Round(Val(ReadCash("NetInv").ToString), 2))
                TxtTime.Text = ReadCash("TimeIN").ToString
                CmbPrice.SelectedIndex = ReadCash("PriceID").ToString
                ' PayType 0 selects the salesman option and the salesman combo; any other value
                ' selects the cost-center option and fills the account combo instead.
                If (ReadCash("PayType").ToString = 0) Then
                    CmbNameSalesman.SelectedValue = ReadCash("SalesManCode").ToString
                    CmbAccountName.SelectedValue = 0
                    RbSalesman.Checked = True
                Else
                    RbCostCenter.Checked = True
                    CmbNameSalesman.SelectedValue = 0
                    CmbAccountName.SelectedValue = ReadCash("AccID").ToString
                End If
                ' Runs after the account or salesman is chosen, so it works on the selection just
                ' made.
                BalanceAccount()
                CmbCostCenter.SelectedValue = ReadCash("CostCenterID").ToString
                LblCopyNo.Text = Val(ReadCash("CopyNo").ToString)
                UserOldNo = ReadCash("UserID").ToString
                PostGaid(ReadCash("UserID").ToString)
            Else
                CLEARDATA()
            End If
            ReadCash.Close()
            ConnectionString.Close()
            FillGridAdju()
            FillData()
            '_______________________________
            SetThisFormPermissions()
            PostDone()
            '______________________________________________
            SUMTotal()
            '---------------------------------------------
            CmbPrice.Enabled = False
            CmbNameSalesman.Enabled = False
            CmbAccountName.Enabled = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Locks edit and delete once today is later than the invoice date plus PostDayNo days; both
    ''' dates are compared as year/month/day text. Without permission 342, a nonzero DocmentPost
    ''' result for this document also locks them. The security label then shows low if delete is
    ''' still allowed, medium if only edit is, and high otherwise.
    ''' </summary>
    Public Sub PostDone()
        Dim NowDate As String
        Dim BeforeDate As DateTime
        Dim NewFormat As String
        NowDate = Format(Now, "yyyy/MM/dd")
        BeforeDate = DateAdd(DateInterval.Day, CInt(PostDayNo), CDate(DTInvoice.Text))
        NewFormat = Format(BeforeDate, "yyy/MM/dd")
        If NowDate > NewFormat Then
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
        End If
        If Not (ClsPer.HasPermission(PermissionString, 342)) Then
            If Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 3) <> 0 Then
                BtnEdit.Enabled = False
                BtnDelete.Enabled = False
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
    ''' Rebinds the shared Tb table to the grid for the current TxtID. Tb is cleared first so rows
    ''' from the previously shown invoice do not remain. The SqlCommandBuilder gives Ad its insert,
    ''' update and delete commands for this same select, so grid changes can later be written back
    ''' through Ad.
    ''' </summary>
    Private Sub FillGridAdju()
        Dim CmbItemNameD As String = ""

        If currentLanguage = "ar-Sa" Then
            CmbItemNameD = "ItemName"
        ElseIf currentLanguage = "en-Us" Then
            CmbItemNameD = "ItemNameEng"
        End If

        ' The item name column follows the language; a nonempty batch is appended after " # ", so
        ' item "Bolt" with batch "B7" shows as "Bolt # B7".
        Ad = New SqlClient.SqlDataAdapter("Select ID,InvoiceCode,ItemID,Case When  BatchNo ='' then (Select " & CmbItemNameD & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) else (select " & CmbItemNameD & " from Items where Items.ItemID=AllInvoicesDetails.ItemID) +' # '+ BatchNo end  as CmbItemNameD,UnitID,WarehouseID,BatchNo,Quantity,QuantityBouns,QuantityFull,Price,TotalDetails,DiscountDetails,NetDetails,CostPrice,OtherPrice,OfferItem,SerialNo,NotesItem,ProductItem,TaxDetails,TaxPerItem from AllInvoicesDetails where InvoiceCode =@InvoiceCode Order By ID", SqlConstring)
        Ad.SelectCommand.Parameters.AddWithValue("@InvoiceCode", TxtID.Text)
        cmd = New SqlClient.SqlCommandBuilder(Ad)
        Tb.Clear()
        Ad.Fill(Tb)
        DGVINVOICE.DataSource = Tb
    End Sub
    ''' <summary>
    ''' Allows only the digits 0–9 (codes 48–57), the period (46) and backspace (8); every other key
    ''' is swallowed.
    ''' </summary>
    Private Sub TxtQty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtQty.KeyPress, TxtPrice.KeyPress
        If Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
        Else
            If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Else
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the unit's conversion quantity from UnitsItems, then the unit price from the price
    ''' list selected in CmbPrice, rounded to 4 decimals.
    ''' </summary>
    Private Sub CmbUnitName_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbUnitName.SelectionChangeCommitted
        TxtQtyFill.Text = Val(Clsmain.GetEnter8("UnitsItems", "Qty", "ItemID", CmbItemNo.Text, "UnitID", CmbUnitName.SelectedValue, "BranchID", BranchID))
        TxtPrice.Text = Math.Round(Val(Clsmain.PricsItems(CmbItemNo.Text, CmbUnitName.SelectedValue, BranchID, CmbPrice.SelectedIndex)), 4)
    End Sub
    ''' <summary>
    ''' In entry mode, the Delete column removes the row after confirmation and recalculates totals;
    ''' any other column loads the row into the entry fields. The BrSer column opens the
    ''' serial-number dialog in either mode.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            If BtnSave.Enabled Then
                DeleteROW = ""
                '___________________
                DeleteROW = e.RowIndex.ToString
                If e.ColumnIndex = DGVINVOICE.Columns("Delete").Index Then
                    Dim MSG As String
                    MSG = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
                    If MSG = vbYes Then
                        DGVINVOICE.Rows.RemoveAt(DeleteROW)
                        SUMTotal()
                        FillData()
                        DeleteROW = ""
                        ClearText()
                        CmbItemNo.Focus()
                    End If
                Else
                    TxtIDDe.Text = DGVINVOICE.CurrentRow.Cells("ID").Value.ToString
                    CmbItemNo.Text = DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString
                    ' Replays the item and unit handlers so the unit list is filled before UnitID
                    ' is selected. The unit handler loads the list price, which the row's stored
                    ' price then overwrites.
                    CmbItemNo_Leave(sender, e)
                    CmbUnitName.SelectedValue = DGVINVOICE.CurrentRow.Cells("UnitID").Value.ToString
                    CmbUnitName_SelectionChangeCommitted(sender, e)
                    CmbWarehoseName.SelectedValue = DGVINVOICE.CurrentRow.Cells("WarehouseID").Value.ToString
                    ' Batches must be loaded for this item and warehouse before the row's batch
                    ' can be selected.
                    Clsmain.GetBatchNo(CmbItemNo.Text, BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
                    CmbBatchNo.SelectedValue = DGVINVOICE.CurrentRow.Cells("BatchNo").Value.ToString
                    TxtQty.Text = DGVINVOICE.CurrentRow.Cells("Quantity").Value.ToString
                    TxtPrice.Text = Math.Round(Val(DGVINVOICE.CurrentRow.Cells("Price").Value.ToString), 4)
                    SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                    NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                    TxtQty.Focus()
                End If
            End If
            ' In entry mode a BrSer click has already loaded the row above. Values pass to and
            ' from the dialog through the shared SerialNoR and NotesItemR: set before ShowDialog
            ' and written back to the row after it closes. In view mode the dialog opens
            ' read-only.
            If e.ColumnIndex = DGVINVOICE.Columns("BrSer").Index Then
                SerialNoR = DGVINVOICE.CurrentRow.Cells("SerialNo").Value.ToString
                NotesItemR = DGVINVOICE.CurrentRow.Cells("NotesItem").Value.ToString
                Dim frm As FrmInvoiceSerialNo = New FrmInvoiceSerialNo
                If BtnSave.Enabled Then
                    frm.DGVINVOICE.ReadOnly = False
                    frm.TxtNote.ReadOnly = False
                    frm.BtnSave.Enabled = True
                    frm.DGVINVOICE.AllowUserToAddRows = True
                Else
                    frm.DGVINVOICE.ReadOnly = True
                    frm.TxtNote.ReadOnly = True
                    frm.BtnSave.Enabled = False
                    frm.DGVINVOICE.AllowUserToAddRows = False
                End If
                frm.ShowDialog()
                DGVINVOICE.CurrentRow.Cells("SerialNo").Value = SerialNoR
                DGVINVOICE.CurrentRow.Cells("NotesItem").Value = NotesItemR
                ClearText()
                CmbItemNo.Focus()
                DeleteROW = ""
                '___________________
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Having a handler stops the grid from showing its default error dialog for bad cell values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' Function keys run the same actions as the buttons, each only while its button is enabled: F1
    ''' reput, F2 new, F3 edit, F4 print, F5 save, F6 undo, F7 find, F8 delete, Esc close. No return
    ''' value is set, so the function returns False and every key still goes on to normal
    ''' processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If (keyData = Keys.F8) Then
            If BtnDelete.Enabled = True Then
                Call DELETERECORDmESSGE()
            Else
            End If
        End If
        If (keyData = Keys.F1) Then
            If BtnReput.Enabled = True Then
                Call NEWRECORD1()
            Else
            End If
        End If
        If (keyData = Keys.F2) Then
            If BtnNew.Enabled = True Then
                Call NEWRECORD()
            Else
            End If
        End If
        If (keyData = Keys.F6) Then
            If BtnUndo.Enabled = True Then
                Call BTNUNDORECORD()
            Else
            End If
        End If
        If (keyData = Keys.F7) Then
            If BtnFind.Enabled = True Then
                Call BTNFINDRECORD()
            Else
            End If
        End If
        If (keyData = Keys.F3) Then
            If BtnEdit.Enabled = True Then
                Call BTNEDITRECORD()
            Else
            End If
        End If
        If (keyData = Keys.F4) Then
            If BtnPrint.Enabled = True Then
                Call BTNPRINTED()
            Else
            End If
        End If
        If (keyData = Keys.F5) Then
            If BtnSave.Enabled = True Then
                Call BTNSAVEANDUPDATERECORD()
            Else
            End If
        End If
        If (keyData = Keys.Escape) Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else

            End If
        End If

    End Function
    ''' <summary>
    ''' View mode: the grid fills the form with headers, all text and combo boxes are disabled, and
    ''' every button is enabled before SetThisFormPermissions narrows them. RecordCount and PostDone
    ''' may disable more on the next load.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnReput.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnFind.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        BtnInventoryDevice.Visible = False
        DGVINVOICE.Dock = DockStyle.Fill
        DGVINVOICE.ColumnHeadersVisible = True
        EnableFalseTextBox(Me)
        BTNCONTRALTRUE()
        SetThisFormPermissions()
        TxtTime.Enabled = False
        DeleteROW = ""
        TxtInvoiceNo.ReadOnly = True
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
    End Sub
    ''' <summary>
    ''' Entry mode: the grid docks to the bottom without headers, and Exit is disabled, so Esc
    ''' cannot close the form. Without permission 731 the invoice number stays read-only; price
    ''' editing needs 755; the date needs 732.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnReput.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnFind.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        BtnInventoryDevice.Visible = True
        DGVINVOICE.Dock = DockStyle.Bottom
        DGVINVOICE.ColumnHeadersVisible = False
        EnableTrueTextBox(Me)
        BTNCONTRALFALSE()
        If ClsPer.HasPermission(PermissionString, 731) = False Then
            TxtInvoiceNo.ReadOnly = True
        End If
        If Not (ClsPer.HasPermission(PermissionString, 755)) Then
            CmbPrice.Enabled = False
            TxtPrice.ReadOnly = True
        Else
            TxtPrice.ReadOnly = False
        End If
        DTInvoice.Enabled = ClsPer.HasPermission(PermissionString, 732)
        TxtTime.Enabled = False
        ' A nonzero CostCenterPosID fixes the cost center and locks its combo and browse button;
        ' when X is False, the combo value is also assigned.
        If CostCenterPosID <> "0" Then
            If X = False Then
                CmbCostCenter.SelectedValue = CostCenterPosID
            End If
            CmbCostCenter.Enabled = False
            BtnBrowse.Enabled = False
        Else
            If X = False Then
                CmbCostCenter.SelectedValue = 0
            End If
        End If
        LblBatchNo.Visible = False
        CmbBatchNo.Visible = False
        ClearText()
    End Sub
    ''' <summary>
    ''' Walks the whole control tree depth-first, disabling every TextBox and ComboBox at any
    ''' nesting level. The three assignments after the loop run once for each container visited.
    ''' </summary>
    Public Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            EnableFalseTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                Dim TextBoxSub = DirectCast(ctrl, TextBox)
                TextBoxSub.Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                Dim TextBoxSub = DirectCast(ctrl, ComboBox)
                TextBoxSub.Enabled = False
            End If
        Next
        GroupBox4.Enabled = False
        BtnBrowseAcc.Enabled = False
        BtnBrowse.Enabled = False
    End Sub

End Class
