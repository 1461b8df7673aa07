' Handles one kind of invoice document, identified everywhere by FrmValue or type 3 and scoped to
' the current branch and financial year. NEWRECORD clears the form, takes the next code and
' invoice number, stamps the time and date, then calls PostGaid to show whether a journal entry
' exists for that number. SUMTotal rebuilds the totals and profit from the DGVINVOICE rows. Saving
' runs only after validation and only when the grid has lines. DeleteRecord removes the invoice
' and its journal entry or lines in one SQL transaction, then logs the delete, refreshes the
' number list and moves to the last record.
Imports System.Data.SqlClient

Partial Public Class FrmSalemanOutStocks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recurses into each child before checking the child itself, so text boxes and combo boxes
    ''' nested at any depth get enabled. The three named controls are also re-enabled on every
    ''' recursive call, not only once.
    ''' </summary>
    Public Sub EnableTrueTextBox(ByVal root As Control)
        For Each ctl As Control In root.Controls

            EnableTrueTextBox(ctl)

            If TypeOf ctl Is TextBox Then
                TryCast(ctl, TextBox).Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                TryCast(ctl, ComboBox).Enabled = True
            End If

        Next
        GroupBox4.Enabled = True
        BtnBrowseAcc.Enabled = True
        BtnBrowse.Enabled = True
    End Sub
    ''' <summary>
    ''' Asks Clsmain.DocmentPost for the journal entry tied to this invoice number, using type 3. A
    ''' result of 0 means no entry, so the journal browse button is disabled. Any exception is
    ''' swallowed and leaves the title and labels unchanged.
    ''' </summary>
    Sub PostGaid(UserIDR As String)
        Try
            If TxtInvoiceNo.Text <> "" Then
                Dim Z As String = Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 3)
                ' Z is a String compared with the number 0, so VB converts it to a number. A
                ' non-numeric result throws and is caught below.
                If Z = 0 Then
                    Me.Text = Clsmain.GetMsg("SalesmanOutStock") & " | " & Clsmain.GetMsg("NotPostInvoice") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = False
                Else
                    Me.Text = Clsmain.GetMsg("SalesmanOutStock") & " | " & Clsmain.GetMsg("PostInvoice") & " : " & Z & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    BtnBrowseGaid.Enabled = True
                End If
                ' LblGaidNo keeps the entry number (or 0) and LblUserNo keeps the user ID passed
                ' in.
                LblGaidNo.Text = Z
                LblUserNo.Text = UserIDR
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnNew_Click(sender As System.Object, e As System.EventArgs) Handles BtnNew.Click

        NEWRECORD()

    End Sub
    ''' <summary>
    ''' Clearing comes first so the new numbers, time and date written afterward are not wiped. Tb
    ''' is emptied as well.
    ''' </summary>
    Private Sub NEWRECORD()
        Try
            X = False
            CLEARDATA()
            Tb.Clear()
            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            ' The next invoice number is filtered by FrmValue "3", branch and financial year, so
            ' numbering restarts per branch and year.
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", "3", "BranchID", BranchID, "FinancialID", FinancialID)
            TxtInvoiceNo.ReadOnly = False
            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            BtnEnableFalse()
            CmbItemNo.Text = ""
            CmbItemName.Text = ""
            TxtInvoiceNo.Focus()

            RbSalesman.Checked = True
            TypeCostCenter()
            ' PostGaid runs last, after TxtInvoiceNo holds the new number, so the title shows the
            ' posting state of that number.
            PostGaid(UserLoginID)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Takes the same numbering steps as NEWRECORD but keeps the other fields and Tb. Only the item
    ''' combos are blanked and the cost center is reset to 0.
    ''' </summary>
    Private Sub NEWRECORD1()
        Try
            X = False
            TxtID.Text = Clsmain.MaxRecord2("AllInvoices", "InvoiceCode")
            TxtInvoiceNo.Text = Clsmain.MaxRecord8("AllInvoices", "InvoiceID", "FrmValue", "3", "BranchID", BranchID, "FinancialID", FinancialID)
            TxtInvoiceNo.ReadOnly = False
            TxtTime.Text = Format(Now, "HH:mm")
            DTInvoice.Text = Format(Now, "yyyy/MM/dd")
            BtnEnableFalse()
            CmbItemNo.Text = ""
            CmbItemName.Text = ""
            TxtInvoiceNo.Focus()
            CmbCostCenter.SelectedValue = 0
            PostGaid(UserLoginID)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CLEARDATA()

        ' Walks only the form's direct children. Text boxes and combo boxes inside containers are
        ' not reached here, unlike in EnableTrueTextBox.
        For Each ctrl As Control In Me.Controls

            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = ""
            End If
        Next
        CmbItemNo.Text = ""
        CmbItemName.Text = ""
        LblQtyUnit.Text = ""
        LblCustomerBalance.Text = 0
        LblID.Text = 0
        LblCountNo.Text = 0
        LbLItemQty.Text = 0
        LblCopyNo.Text = 0
        LblProfit.Text = 0
    End Sub
    ''' <summary>
    ''' Running sums are kept as label text and read back with Val on each pass. Example: rows (qty
    ''' 2, price 10, cost 7) and (qty 1, price 5, cost 3) give a total of 25, a cost of 17, a profit
    ''' of 8 and an item quantity of 3.
    ''' </summary>
    Private Sub SUMTotal()

        LblCountNo.Text = DGVINVOICE.Rows.Count
        LblProfit.Text = "0"
        LbLItemQty.Text = "0"
        TxtTotal.Text = "0"

        For R As Integer = 0 To DGVINVOICE.Rows.Count - 1

            TxtTotal.Text = Val(DGVINVOICE.Rows(R).Cells("Quantity").Value) * Val(DGVINVOICE.Rows(R).Cells("Price").Value) + Val(TxtTotal.Text)
            LblProfit.Text = Val(DGVINVOICE.Rows(R).Cells("CostPrice").Value) * Val(DGVINVOICE.Rows(R).Cells("Quantity").Value) + Val(LblProfit.Text)

            LbLItemQty.Text = Val(DGVINVOICE.Rows(R).Cells("Quantity").Value) + Val(LbLItemQty.Text)
        Next

        LbLItemQty.Text = Clsmain.GetDis(Math.Round(Val(LbLItemQty.Text), 2))
        LblProfit.Text = Clsmain.GetDis(Math.Round(Val(TxtTotal.Text) - Val(LblProfit.Text), 2))
        TxtTotal.Text = (Math.Round(Val(TxtTotal.Text), 2))
        ' Profit is still computed but masked when permission 337 is missing.
        If ClsPer.HasPermission(PermissionString, 337) = False Then
            LblProfit.Text = "****"
        End If

        FillGridUnit()

    End Sub
    ''' <summary>
    ''' Adds the NetDetails cells and rounds to 4 decimals. An empty grid returns 0. No return type
    ''' is declared, so it returns Object.
    ''' </summary>
    Function SUMTotalSave()
        SUMTotalSave = 0
        For R As Integer = 0 To DGVINVOICE.Rows.Count - 1
            SUMTotalSave = Val(Val(DGVINVOICE.Rows(R).Cells("NetDetails").Value)) + Val(SUMTotalSave)
        Next
        SUMTotalSave = Math.Round(Val(SUMTotalSave), 4)
    End Function
    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click

        BTNSAVEANDUPDATERECORD()
    End Sub
    Private Sub BTNSAVEANDUPDATERECORD()

        If Validations() = True Then
            If DGVINVOICE.Rows.Count > 0 Then
                SaveRecord()
            Else
                MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
            End If
        End If
    End Sub
    Private Sub DELETERECORDmESSGE()
        If TxtID.Text <> "" Then
            Dim Aks As String
            Aks = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            ' 6 is the value of DialogResult.Yes.
            If Aks = 6 Then
                ' Without permission 581 the user must pass the PIN dialog. A P of 0 cancels the
                ' delete.
                If ClsPer.HasPermission(PermissionString, 581) = False Then
                    Dim FS As New Classes.FrmConfimPasswordPIN
                    FS.ShowDialog()
                    If FS.P = 0 Then
                        Exit Sub
                    End If
                End If
                Call DeleteRecord()
            Else

                Exit Sub
            End If
        Else
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If

    End Sub
    Private Sub BtnDelete_Click(sender As System.Object, e As System.EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
    Private Sub DeleteRecord()
        ' The journal entry ID and the count are looked up before the connection opens. When
        ' Countr is "0", the whole entry is deleted. Otherwise only the lines for this document
        ' number with type 3 are removed.
        Dim Gaid As String = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 3).ToString
        Dim Countr As String = Clsmain.GetCountGaid(Gaid, BranchID, FinancialID, TxtInvoiceNo.Text, 3)
        Dim Cm As SqlCommand
        Dim TRaa As SqlTransaction
        Dim Reader As Integer
        Dim Sqlcon As New SqlConnection
        Sqlcon.ConnectionString = SqlConstring
        Sqlcon.Open()

        Cm = New SqlCommand
        With Cm
            .Connection = Sqlcon
            TRaa = Sqlcon.BeginTransaction
            .Transaction = TRaa
            .CommandType = CommandType.StoredProcedure
            ' All stored procedure calls share the one transaction, so a failure rolls back the
            ' invoice and journal deletes together.
            Try
                .Parameters.Clear()
                .CommandText = "Delete_AllInvioces"
                .Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
                .Parameters(0).Value = CInt(TxtID.Text)
                Reader = .ExecuteNonQuery
                If Gaid <> "" Then
                    If Countr = "0" Then
                        .Parameters.Clear()
                        .CommandText = "Delete_MoveGaid"
                        .Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                        .Parameters(0).Value = CInt(Gaid)
                        Reader = .ExecuteNonQuery
                    Else
                        .Parameters.Clear()
                        .CommandText = "Delete_MoveGaidDetail"
                        .Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                        .Parameters.Add("@DocNo", SqlDbType.Int).Direction = ParameterDirection.Input
                        .Parameters.Add("@GT", SqlDbType.Int).Direction = ParameterDirection.Input
                        .Parameters(0).Value = CInt(Gaid)
                        .Parameters(1).Value = TxtInvoiceNo.Text
                        .Parameters(2).Value = 3
                        Reader = .ExecuteNonQuery
                    End If
                End If
                ' The steps after this run only once the deletes are committed.
                TRaa.Commit()
                If Gaid <> "" Then
                    If Countr <> "0" Then
                        ' Only when the entry survives with other lines are its debit and credit
                        ' totals recalculated.
                        ClsPoAcc.UPDATERECORDGAIDDEBITORCREDIT(Gaid)
                    End If
                End If
                Clsmain.SaveAllTransferDoc("حذف أمر توريد مخزني", 37, 2, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(TxtTotal.Text), "0", DGVINVOICE.Rows.Count, "0", DTInvoice.Text, "")

                ' Refills LisNo with the branch's type 3 invoice numbers so the deleted number
                ' drops out. BTNLASTRECORD then shows the last remaining record.
                Clsmain.FILLCOMBOBOXUSER8("AllInvoices", "InvoiceID", "InvoiceCode", "BranchID", BranchID, "FrmValue", "3", LisNo, "", PermissionString)

                Call BTNLASTRECORD()
                Beep()

            Catch ex As Exception
                TRaa.Rollback()

            End Try
        End With
        ' The command and connection are released outside the Try, whether the delete succeeded or
        ' was rolled back.
        Cm.Dispose()
        Sqlcon.Close()
    End Sub

End Class
