' Loads a stock-count grid from the Quantity table and runs the form's record cycle: new, save,
' delete, and switching between view and edit modes. FillGridInventory builds one SQL query from
' filter fragments, the price-list choice and the UI language. It fills the shared table Tb, drops
' rows by quantity sign and binds Tb to DGVINVOICE. Shortcut keys and button handlers reach the
' same routines, which switch modes through the BTNENABLEDTRUE / BtnEnableFalse pair. DeleteRecord
' removes the invoice and its linked movement entry inside one SQL transaction, then refreshes
' navigation.
Imports System.Data.SqlClient

Partial Public Class FrmInventoryStocks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CmdSql is an extra item filter and CmdSql1 the base Quantity condition. TyOrd picks the
    ''' sort: 0 by ItemID, 1 by display name. TyQty picks which quantities stay: 0 all, 1 zero only,
    ''' 2 positive only, 3 negative only, 4 non-zero only.
    ''' </summary>
    Private Sub FillGridInventory(ByVal CmdSql As String, ByVal CmdSql1 As String, ByVal TyOrd As Integer, ByVal TyQty As Integer)

        Dim FrmPleaseWait As New Classes.FrmPleaseWait
        FrmPleaseWait.Show()
        ' Lets the wait form paint before the blocking query starts.
        Application.DoEvents()
        Try
            Dim Price As String = ""
            Dim PriceUnitStore As String = ""
            Dim WhereType As String = ""
            If CmdSql <> "" Then
                ' CmdSql is placed right after the fixed ItemID<>'' condition, so it must begin
                ' with a connective such as And.
                WhereType = " And ItemID in (Select ItemID from Items where ItemID<>''" & " " & CmdSql &
                               ") "
            End If
            ' Maps the price-list combo index (0 to 5) to the UnitsItems column whose value fills
            ' the Price column.
            If CmbPrice.SelectedIndex = 0 Then
                Price = "UnitSalesPrice"
            ElseIf CmbPrice.SelectedIndex = 1 Then
                Price = "UnitPriceCost"
            ElseIf CmbPrice.SelectedIndex = 2 Then
                Price = "UnitPriceAverage"
            ElseIf CmbPrice.SelectedIndex = 3 Then
                Price = "UnitMinSalesPrice"
            ElseIf CmbPrice.SelectedIndex = 4 Then
                Price = "UnitWholePrice"
            ElseIf CmbPrice.SelectedIndex = 5 Then
                Price = "UnitPriceCostOpen"
            End If
            ' Looks up the chosen price for the item's MDCodeUnit unit in the same branch. isnull
            ' turns a missing UnitsItems row into 0.
            PriceUnitStore = "isnull((Select " & Price & " from UnitsItems where UnitsItems.ItemID=Quantity.ItemID and UnitsItems.BranchID=Quantity.BranchID and  UnitsItems.UnitID=(Select MDCodeUnit from Items where Items.ItemID=Quantity.ItemID)),0)"

            Tb.Clear()
            Dim ItemNameFeildLang As String = ""
            ' Picks the item-name column by UI language. Any language other than these two leaves
            ' the name empty.
            If currentLanguage = "ar-Sa" Then
                ItemNameFeildLang = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                ItemNameFeildLang = "ItemNameEng"
            End If
            ' Quantity is QuantityIn plus GetSum("I","S") minus GetSum("O","S"), rounded to 2
            ' places; for example 10 + 3 - 4.5 gives 8.5. A non-empty BatchNo is appended to the
            ' name, as in "Nails # B12". The zero columns give the table the shape the grid
            ' columns expect, and items whose TypeItems is 1 or 6 are left out.
            Ad = New SqlDataAdapter("Select 0 as InvoiceCode,ItemID,Case When  BatchNo ='' then (Select " & ItemNameFeildLang & " from Items where Items.ItemID=Quantity.ItemID) else (select " & ItemNameFeildLang & " from Items where Items.ItemID=Quantity.ItemID) +' # '+ BatchNo end  as CmbItemNameD,(Select MDCodeUnit from Items where items.ItemID=Quantity.ItemID) as UnitID,WareHouseID,BatchNo,Round(QuantityIn+(" & GetSum("I", "S") & ")-(" & GetSum("O", "S") & "),2) as Quantity,0.00 as QuantityBouns,0.00 As Difference , 1 as QuantityFull,Round(" & PriceUnitStore & ",4) as Price,0.00 as TotalDetails ,0.00 as DiscountDetails, 0.00 as NetDetails,  0.00 as CostPrice from Quantity where " & CmdSql1 & " and ItemID not in (Select ItemID from Items where TypeItems in (1,6)) " & WhereType & "", SqlConstring)
            ' Attaches a command builder to Ad so update statements can be generated from this
            ' single-table select.
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb)
            ' Delete only marks each row as deleted, so Rows.Count and the index loop stay valid.
            ' AcceptChanges then removes the marked rows in one step. For example, a row with
            ' quantity 5 is kept under TyQty 2 and deleted under 3.
            If TyQty <> 0 Then
                For H As Integer = 0 To Tb.Rows.Count - 1
                    If TyQty = 1 Then
                        If Tb.Rows(H).Item("Quantity") = 0 Then
                        Else
                            Tb.Rows(H).BeginEdit()
                            Tb.Rows(H).Delete()
                        End If
                    ElseIf TyQty = 2 Then
                        If Tb.Rows(H).Item("Quantity") > 0 Then
                        Else
                            Tb.Rows(H).BeginEdit()
                            Tb.Rows(H).Delete()
                        End If
                    ElseIf TyQty = 3 Then
                        If Tb.Rows(H).Item("Quantity") < 0 Then
                        Else
                            Tb.Rows(H).BeginEdit()
                            Tb.Rows(H).Delete()
                        End If
                    ElseIf TyQty = 4 Then
                        If Tb.Rows(H).Item("Quantity") <> 0 Then
                        Else
                            Tb.Rows(H).BeginEdit()
                            Tb.Rows(H).Delete()
                        End If
                    End If
                Next
                Tb.AcceptChanges()
            End If

            SumPriceQty()

            ' Sorting goes through DefaultView, which is the view the grid shows when bound to Tb.
            If TyOrd = 0 Then
                Tb.DefaultView.Sort = "ItemID"
            ElseIf TyOrd = 1 Then
                Tb.DefaultView.Sort = "CmbItemNameD"
            End If
            DGVINVOICE.DataSource = Tb
        Catch ex As Exception

        End Try
        ' Placed after the Try block, so the database step runs and the wait form closes whether
        ' or not loading failed.
        Clsmain.DBOperation()
        FrmPleaseWait.Close()
    End Sub
    Private Sub DGVINVOICE_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            ' Rows can be removed only while the form is in edit mode, which is when BtnSave is
            ' enabled.
            If BtnSave.Enabled = False Then
                Exit Sub
            End If
            DeleteROW = ""
            DeleteROW = e.RowIndex.ToString
            If e.ColumnIndex = DGVINVOICE.Columns.Item("Delete").Index Then
                Dim msgresult As String = MessageBox.Show(Clsmain.GetMsg("DeleteN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
                If msgresult = Windows.Forms.DialogResult.Yes Then
                    ' After the row is removed, totals and dependent fields are recalculated so
                    ' they stay consistent with the grid.
                    DGVINVOICE.Rows.RemoveAt(DeleteROW)
                    SUMTotal()
                    FillData()
                    DeleteROW = ""
                End If
            Else

            End If

        Catch ex As Exception
        End Try
    End Sub
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    ''' <summary>
    ''' Maps F2 new, F3 edit, F4 print, F5 save, F6 undo, F7 find, F8 delete and Escape close. Each
    ''' action runs only if its button is currently enabled. The function has no Return, so it
    ''' yields False and every key still goes through normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.F8 Then
            If BtnDelete.Enabled = True Then
                DELETERECORDmESSGE()
            Else
            End If

        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                NEWRECORD()
            Else
            End If

        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else
            End If

        End If

        If keyData = Keys.F7 Then
            If BtnFind.Enabled = True Then
                BTNFINDRECORD()
            Else
            End If

        End If

        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNEDITRECORD()
            Else

            End If

        End If

        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else

            End If

        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            Else

            End If

        End If


        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else

            End If

        End If

    End Function
    ''' <summary>
    ''' View mode: Save and Undo are off, the other buttons are on, all text boxes and combos are
    ''' disabled, and the bonus and price grid columns are read-only. It is the counterpart of
    ''' BtnEnableFalse.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        BtnUndo.Enabled = False
        BtnSave.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnExit.Enabled = True
        BtnFind.Enabled = True
        BtnDelete.Enabled = True
        BtnPrint.Enabled = True
        EnableFalseTextBox(Me)
        BTNCONTRALTRUE()
        Panel2.Enabled = True
        DGVINVOICE.Columns.Item("QuantityBouns").ReadOnly = True
        DGVINVOICE.Columns.Item("Price").ReadOnly = True
        TxtInvoiceNo.ReadOnly = True
        ' Runs last so permission rules can override the button states set above.
        SetThisFormPermissions()
    End Sub
    ''' <summary>
    ''' Edit mode: the reverse of BTNENABLEDTRUE. Price is editable only with permission 284;
    ''' without it the price-list combo is locked instead.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnExit.Enabled = False
        BtnFind.Enabled = False
        BtnDelete.Enabled = False
        BtnPrint.Enabled = False
        EnableTrueTextBox(Me)
        BTNCONTRALFALSE()
        Panel2.Enabled = True
        DGVINVOICE.Columns.Item("QuantityBouns").ReadOnly = False
        If ClsPer.HasPermission(PermissionString, 284) = True Then
            DGVINVOICE.Columns.Item("Price").ReadOnly = False
        Else
            CmbPrice.Enabled = False
        End If
        TxtInvoiceNo.Enabled = ClsPer.HasPermission(PermissionString, 723)
        ' A non-"0" CostCenterPosID forces that cost center and locks the combo. The value is
        ' assigned only while X is not True; NEWRECORD sets X to False before arriving here.
        If CostCenterPosID <> "0" Then
            If X <> True Then
                Me.CmbCostCenter.SelectedValue = CostCenterPosID
            End If
            Me.CmbCostCenter.Enabled = False
        Else
            If X <> True Then
                Me.CmbCostCenter.SelectedValue = 0
            End If

        End If
        EnbledDateInvoice()
    End Sub

    ''' <summary>
    ''' Recurses before testing each control, so text boxes and combos nested at any depth inside
    ''' panels are disabled too.
    ''' </summary>
    Sub EnableFalseTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableFalseTextBox(ctl)          '  ->recursive call
            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Enabled = False

            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = False
            End If

        Next

    End Sub

    Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls
            EnableTrueTextBox(ctl)          '  ->recursive call
            If TypeOf ctl Is TextBox Then
                DirectCast(ctl, TextBox).Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).Enabled = True
            End If

        Next
    End Sub

    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click
        NEWRECORD()

    End Sub

    ''' <summary>
    ''' Order matters here: fields are cleared first, then the next code and invoice number are
    ''' fetched, then edit mode is enabled. The price list is set to index 2 (UnitPriceAverage)
    ''' after edit mode, and the title is refreshed last.
    ''' </summary>
    Private Sub NEWRECORD()
        Try
            X = False
            CLEARDATA()
            Tb.Clear()
            Me.TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            Me.TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", 7, "BranchID", BranchID, "FinancialID", FinancialID)
            TxtInvoiceNo.ReadOnly = False
            Me.TxtTime.Text = Format(Now, "HH:mm")
            Me.DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            DGVINVOICE.Dock = DockStyle.Bottom
            BtnEnableFalse()
            Me.CmbPrice.SelectedIndex = 2
            TxtInvoiceNo.Focus()
            PostGaid(UserLoginID)
        Catch ex As Exception

        End Try

    End Sub
    Public Sub PostGaid(ByVal UserIDR As String)
        Try
            If TxtInvoiceNo.Text <> "" Then
                Dim GaidOrd As String = Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 7)
                ' GaidOrd is converted implicitly for this comparison. Any non-zero value means
                ' the document is posted, so the title shows the entry number and the browse
                ' button is enabled.
                If GaidOrd <> 0 Then
                    Me.Text = Clsmain.GetMsg("InventoryStock") & " | " & Clsmain.GetMsg("PostInvoice") & " : " & GaidOrd & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = True
                Else
                    Me.Text = Clsmain.GetMsg("InventoryStock") & " | " & Clsmain.GetMsg("NotPostInvoice") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = False
                End If
                LblGaidNo.Text = GaidOrd
                LblUserNo.Text = UserIDR
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CLEARDATA()
        ' Only direct children of the form are cleared. Boxes inside panels keep their text,
        ' unlike the recursive enable routines.
        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then
                c.Text = ""
            End If
        Next
        LblID.Text = CInt(0)
        LblCountNo.Text = CInt(0)
        LbLItemQty.Text = CInt(0)
        LblCopyNo.Text = CInt(0)
        LblQtyInNo.Text = CInt(0)
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    Private Sub BTNSAVEANDUPDATERECORD()
        ' Saving requires passing Validations and having at least one grid row.
        If Validations() = True Then
            If DGVINVOICE.Rows.Count > 0 Then
                SaveRecord()
            Else
                MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If

    End Sub
    Private Sub DELETERECORDmESSGE()
        If Me.TxtID.Text <> "" Then
            Dim msgresult As String = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If msgresult = Windows.Forms.DialogResult.Yes Then
                ' A user without permission 581 must confirm a PIN. The dialog's P equal to 0
                ' cancels the delete.
                If ClsPer.HasPermission(PermissionString, 581) = False Then
                    Dim FrmConfimPasswordPIN As New Classes.FrmConfimPasswordPIN
                    FrmConfimPasswordPIN.ShowDialog()
                    If FrmConfimPasswordPIN.P = 0 Then
                        Exit Sub
                    End If
                End If
                DeleteRecord()
            Else
                Exit Sub
            End If
        Else
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))

        End If
    End Sub
    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
    Private Sub DeleteRecord()
        ' The linked movement entry is looked up before the transaction starts. CountGaid decides
        ' what happens to it: "0" deletes the whole entry, while any other value removes only this
        ' document's detail lines.
        Dim GaidOrd As String = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 7).ToString
        Dim CountGaid As String = Clsmain.GetCountGaid(GaidOrd, BranchID, FinancialID, TxtInvoiceNo.Text, 7)
        Dim N1 As Integer = Nothing
        Dim MyTransaction As SqlTransaction
        Dim cn As New SqlConnection
        cn.ConnectionString = SqlConstring
        cn.Open()
        ' This local command hides the form-level cmd field used by FillGridInventory.
        Dim cmd As New SqlCommand
        cmd.Connection = cn
        MyTransaction = cn.BeginTransaction()
        cmd.Transaction = MyTransaction
        cmd.CommandType = CommandType.StoredProcedure
        Try
            cmd.Parameters.Clear()
            cmd.CommandText = "Delete_AllInvioces"
            cmd.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            cmd.Parameters(0).Value = CInt(TxtID.Text)
            N1 = cmd.ExecuteNonQuery
            If GaidOrd <> "" Then
                If CountGaid = "0" Then
                    cmd.Parameters.Clear()
                    cmd.CommandText = "Delete_MoveGaid"
                    cmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input

                    cmd.Parameters(0).Value = CInt(GaidOrd)


                    N1 = cmd.ExecuteNonQuery
                Else
                    cmd.Parameters.Clear()
                    cmd.CommandText = "Delete_MoveGaidDetail"
                    cmd.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@DocNo", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters.Add("@GT", SqlDbType.Int).Direction = ParameterDirection.Input
                    cmd.Parameters(0).Value = CInt(GaidOrd)
                    cmd.Parameters(1).Value = Me.TxtInvoiceNo.Text
                    cmd.Parameters(2).Value = 7
                    N1 = cmd.ExecuteNonQuery
                End If
            End If
            ' The invoice delete and the entry delete are committed together, so either both apply
            ' or the Rollback below undoes both.
            MyTransaction.Commit()
            If GaidOrd <> "" Then
                ' Debit and credit totals are recalculated only when the entry survives with other
                ' documents' lines.
                If CountGaid <> "0" Then
                    ClsPoAcc.UPDATERECORDGAIDDEBITORCREDIT(GaidOrd)
                End If
            End If
            ' After the commit, the deletion is logged, the invoice-number list is refilled, and
            ' the form moves to the last record. FrmEditMovementItems then opens with Ty "1".
            Clsmain.SaveAllTransferDoc("حذف جرد مخزني", 15, 2, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(TxtTotalInventory.Text), 0, DGVINVOICE.Rows.Count, 0, Me.DTInvoice.Text, "")
            Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "7", (LisNo), "", PermissionString)
            BTNLASTRECORD()
            Dim FrmEditMovementItems As New FrmEditMovementItems
            FrmEditMovementItems.Ty = "1"
            FrmEditMovementItems.ShowDialog()
            Beep()
        Catch ex As Exception
            MyTransaction.Rollback()

        End Try
        cmd.Dispose()
        ' Runs after the Try block, so the connection closes on both success and rollback.
        cn.Close()
    End Sub

End Class
