' Part of a branch-transfer form. It handles Enter-key navigation between fields, loads an
' existing source document chosen by the type combo into the grid, shows the destination branch
' balance, and imports items in bulk from a delimited file. When the order-number field is left
' while saving is enabled, GetInvoiceType first checks whether another transfer already points at
' that number, and LoadDispayInvoicesReturn fills the grid only if that check returns "0".
' FillGridUnit builds a per-unit quantity summary by calling SumUnit once for each unit record.
' All of these read the form's controls and the module's FinancialID and BranchID.
Partial Public Class FrmTransferBranches
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the InvoiceID of the first other FrmValue 5 record that already references
    ''' TxtTypeOrderNo through the column picked by Ty: 1 ReturnInvoiceID, 2 BookingID, 3
    ''' OrderPurchase, 4 DeliveryID. It returns 0 when there is no match or any step throws. Ty 1 to
    ''' 3 filter on the destination branch through QutationID, while Ty 4 filters on the current
    ''' BranchID.
    ''' </summary>
    Function GetInvoiceType(ByVal Ty As Integer)
        Try
            ' The default of 0 is what the caller treats as "no duplicate". It also stays the
            ' result when the query fails, because the catch does not reassign it.
            GetInvoiceType = 0
            Dim SqlConnection1 As New SqlClient.SqlConnection
            SqlConnection1.ConnectionString = Inventory_Stocks.ModInventory.SqlConstring
            Dim com As New SqlClient.SqlCommand
            com.Connection = SqlConnection1
            SqlConnection1.Open()
            If Ty = 1 Then
                com.CommandText = "SELECT InvoiceID FROM AllInvoices WHERE  QutationID=" & CmbBranchTo.SelectedValue & " and  FinancialID=" & FinancialID & " and ReturnInvoiceID=@TypeOrderNo and FrmValue=5 and InvoiceID<>@InvoiceNo"
            ElseIf Ty = 2 Then
                com.CommandText = "SELECT InvoiceID FROM AllInvoices WHERE  QutationID=" & CmbBranchTo.SelectedValue & " and  FinancialID=" & FinancialID & " and BookingID=@TypeOrderNo and FrmValue=5 and InvoiceID<>@InvoiceNo"
            ElseIf Ty = 3 Then
                com.CommandText = "SELECT InvoiceID FROM AllInvoices WHERE  QutationID=" & CmbBranchTo.SelectedValue & " and  FinancialID=" & FinancialID & " and OrderPurchase=@TypeOrderNo and FrmValue=5 and InvoiceID<>@InvoiceNo"
            ElseIf Ty = 4 Then
                com.CommandText = "SELECT InvoiceID FROM AllInvoices WHERE  BranchID=" & BranchID & " and  FinancialID=" & FinancialID & " and DeliveryID=@TypeOrderNo and FrmValue=5 and InvoiceID<>@InvoiceNo"
            End If
            com.Parameters.AddWithValue("@TypeOrderNo", TxtTypeOrderNo.Text)
            ' Excluding TxtInvoiceNo keeps the record being edited from matching itself.
            com.Parameters.AddWithValue("@InvoiceNo", TxtInvoiceNo.Text)
            Dim DR As SqlClient.SqlDataReader
            DR = com.ExecuteReader
            If DR.Read Then
                ' Only the first matching row is used, and its ID (for example "17") is what the
                ' caller shows in its warning.
                GetInvoiceType = DR.Item(0).ToString
            End If
            com.Dispose()
            DR.Close()
            SqlConnection1.Close()
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Shows 0 when no destination branch is selected. Otherwise it looks up that branch's account
    ''' and displays its balance for the current branch and financial year. The text colour is white
    ''' when Clsmain.GetBalanceAcc returns True for the account and PermissionStringAcc, and navy
    ''' when it returns False.
    ''' </summary>
    Function BalanceBranch()
        Try
            If CmbBranchTo.SelectedValue Is Nothing Then
                LblCustomerBalance.Text = 0
            Else
                ' The account ID is the BWAccID of the BranchsAndWarehouse row whose BWCode equals
                ' the selected branch.
                Dim AccountId As String = Clsmain.GetEnter4("BranchsAndWarehouse", "BWAccID", "BWCode", CmbBranchTo.SelectedValue)
                ' Val turns the returned balance text into a number, so non-numeric text becomes 0
                ' before formatting.
                LblCustomerBalance.Text = Clsmain.GetDis(Val(Clsmain.GetEnter8("ViewChartOfAccount", "Balance", "AccID", AccountId, "BranchID", Inventory_Stocks.ModInventory.BranchID, "FinancialID", Inventory_Stocks.ModInventory.FinancialID)))
                If Clsmain.GetBalanceAcc(AccountId, PermissionStringAcc) Then
                    LblCustomerBalance.ForeColor = Color.White
                Else
                    LblCustomerBalance.ForeColor = Color.Navy
                End If
            End If
        Catch ex As Exception
        End Try
    End Function
    Private Sub CmbBatchNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbBatchNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtQty.Focus()
        End Select
    End Sub
    Private Sub CmbWarehoseName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbWarehoseName.SelectionChangeCommitted
        ' Refills the batch list for the current item, branch and newly chosen warehouse, so
        ' batches from the previous warehouse are not left listed.
        Clsmain.GetBatchNo(CmbItemNo.Text, Inventory_Stocks.ModInventory.BranchID, CmbWarehoseName.SelectedValue, CmbBatchNo)
    End Sub
    Private Sub TxtInvoiceNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtInvoiceNo.TextChanged

    End Sub

    ''' <summary>
    ''' Type 0 has no order number, so Enter jumps straight to the item; every other type goes to
    ''' the order-number field first.
    ''' </summary>
    Private Sub CmbType_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbType.KeyUp
        If CmbType.SelectedIndex = 0 Then
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    CmbItemNo.Focus()
            End Select
        Else
            On Error Resume Next
            Select Case e.KeyCode
                Case Keys.Enter
                    TxtTypeOrderNo.Focus()
            End Select
        End If

    End Sub

    Private Sub CmbType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbType.SelectedIndexChanged
        ' Only acts while saving is enabled, so browsing a saved record does not clear its order
        ' number.
        If BtnSave.Enabled Then
            If CmbType.SelectedIndex = 0 Then
                ' Clearing the number here means the Leave handler cannot look up a stale value
                ' for type 0.
                TxtTypeOrderNo.Enabled = False
                TxtTypeOrderNo.Text = ""
            Else
                TxtTypeOrderNo.Enabled = True
            End If
        End If

    End Sub

    Private Sub TxtTypeOrderNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTypeOrderNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbItemNo.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Finds the source document for the selected type (1 to 4) using TxtTypeOrderNo and fills the
    ''' grid from its InvoiceCode through the matching FillGrid routine. It then copies the
    ''' document's cost center and carrier into the combos. Type 1 also requires ApprovalsID = 1.
    ''' When no document is found, the user chooses whether to keep the typed number, and the grid,
    ''' note and total are cleared either way.
    ''' </summary>
    Private Sub LoadDispayInvoicesReturn()
        Try
            Dim SqlConnection1 As New SqlClient.SqlConnection
            SqlConnection1.ConnectionString = Inventory_Stocks.ModInventory.SqlConstring
            Dim com As New SqlClient.SqlCommand
            com.Connection = SqlConnection1
            SqlConnection1.Open()
            If CmbType.SelectedIndex = 1 Then
                ' For type 1 the destination branch is matched on BranchID and this branch on
                ' QutationID, the reverse of the check in GetInvoiceType.
                com.CommandText = "Select CostCenterID,InvoiceCode,ApprovalsID,CarrierGoodID from AllInvoices where InvoiceID=@TypeOrderNo And FinancialID=" & FinancialID & " And QutationID=" & Inventory_Stocks.ModInventory.BranchID & " And BranchID=" & CmbBranchTo.SelectedValue & " and FrmValue=36"
            ElseIf CmbType.SelectedIndex = 2 Then
                ' For type 2 the lookup goes by BookingID, with the destination branch in
                ' OrderPurchase.
                com.CommandText = "Select CostCenterID,InvoiceCode,ApprovalsID,CarrierGoodID from AllInvoices where BookingID=@TypeOrderNo And FinancialID=" & FinancialID & " And OrderPurchase=" & CmbBranchTo.SelectedValue & " and FrmValue=23 and BranchID=" & Inventory_Stocks.ModInventory.BranchID & " "
            ElseIf CmbType.SelectedIndex = 3 Then
                com.CommandText = "Select CostCenterID,InvoiceCode,ApprovalsID,CarrierGoodID from AllInvoices where InvoiceID=@TypeOrderNo And FinancialID=" & FinancialID & " And BranchID=" & CmbBranchTo.SelectedValue & " and FrmValue=9"
            ElseIf CmbType.SelectedIndex = 4 Then
                ' Type 4 ignores the destination branch and matches on the current BranchID only.
                com.CommandText = "Select CostCenterID,InvoiceCode,ApprovalsID,CarrierGoodID from AllInvoices where InvoiceID=@TypeOrderNo And FinancialID=" & FinancialID & " And BranchID=" & Inventory_Stocks.ModInventory.BranchID & " and FrmValue=12"
            End If
            com.Parameters.AddWithValue("@TypeOrderNo", TxtTypeOrderNo.Text)
            Dim DR As SqlClient.SqlDataReader
            DR = com.ExecuteReader
            If DR.Read Then
                If CmbType.SelectedIndex = 1 Then
                    If Val(DR.Item("ApprovalsID").ToString) = 1 Then
                        Call FillGridAdjuReturnRequstBranch(DR.Item("InvoiceCode").ToString)
                    Else
                        MessageBox.Show(Clsmain.GetMsg("NotApproval"), Clsmain.GetMsg("HeaderRepN"))
                        TbD.Clear()
                        TxtNote.Text = ""
                        TxtTotal.Text = ""
                        TxtTypeOrderNo.Text = ""
                    End If
                ElseIf CmbType.SelectedIndex = 2 Then
                    Call FillGridAdjuReturnBooking(DR.Item("InvoiceCode").ToString)
                ElseIf CmbType.SelectedIndex = 3 Then
                    Call FillGridAdjuInvoice(DR.Item("InvoiceCode").ToString)
                ElseIf CmbType.SelectedIndex = 4 Then
                    Call FillGridAdjuInvoice(DR.Item("InvoiceCode").ToString)
                End If
                ' Runs for every found document, including an unapproved type 1 whose grid was
                ' just cleared.
                CmbCostCenter.SelectedValue = DR.Item("CostCenterID").ToString
                CmbCarrirGoods.SelectedValue = DR.Item("CarrierGoodID").ToString
                ' If the stored cost center is not in the combo's list, SelectedValue stays
                ' Nothing, so it falls back to 0.
                If CmbCostCenter.SelectedValue Is Nothing Then
                    CmbCostCenter.SelectedValue = 0
                End If
            Else
                Dim YesOrNo As String
                YesOrNo = MessageBox.Show(CmbType.Text & " : " & Clsmain.GetMsg("OrderNotFound") & " : " & CmbBranchTo.Text & vbNewLine & Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                ' Answering Yes keeps the typed number so it can be corrected; No empties it.
                If YesOrNo = vbYes Then
                Else
                    TxtTypeOrderNo.Text = ""
                End If
                TbD.Clear()
                TxtNote.Text = ""
                TxtTotal.Text = ""
            End If
            DR.Close()
            SqlConnection1.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs only while saving is enabled and the type is not 0. Type 3 skips the duplicate check by
    ''' forcing Back to 0. A duplicate is reported with its ID, and the field is cleared and
    ''' refocused. BranchWarehouseEnbled runs for any non-zero type, even when the number is empty.
    ''' </summary>
    Private Sub TxtTypeOrderNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTypeOrderNo.Leave
        If BtnSave.Enabled = True Then
            Dim Back As String = ""
            If CmbType.SelectedIndex <> 0 Then
                If TxtTypeOrderNo.Text.ToString <> "" Then
                    If CmbType.SelectedIndex = 1 Then
                        Back = GetInvoiceType(1)
                    ElseIf CmbType.SelectedIndex = 2 Then
                        Back = GetInvoiceType(2)
                    ElseIf CmbType.SelectedIndex = 3 Then
                        Back = 0
                    ElseIf CmbType.SelectedIndex = 4 Then
                        Back = GetInvoiceType(4)
                    End If
                    ' Back is a String, so GetInvoiceType's numeric 0 arrives as "0".
                    If Back <> "0" Then
                        MessageBox.Show(CmbType.Text & " : " & Clsmain.GetMsg("RequstedFoundNoN") & " : " & Back, Clsmain.GetMsg("HeaderRepN"))
                        TxtTypeOrderNo.Text = ""
                        TxtTypeOrderNo.Focus()
                    Else
                        Call LoadDispayInvoicesReturn()
                    End If
                End If
                Call BranchWarehouseEnbled()
            End If
        End If
    End Sub

    Private Sub TxtTypeOrderNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTypeOrderNo.TextChanged

    End Sub

    ''' <summary>
    ''' After the dialog closes, objRe(0) is opened as a file, objRe(1) becomes the warehouse and
    ''' the first character of objRe(2) is the field separator. A line with one field becomes the
    ''' note. Otherwise the line gives item code, quantity and optional price, and the item is then
    ''' added as if the add button were clicked. For example, with "," the line "A100,2.5,10" adds
    ''' A100 with quantity 2.5 and price 10.
    ''' </summary>
    Private Sub BtnInventoryDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnInventoryDevice.Click
        Dim Fr As New BasicData.FrmDeviceInventory
        Fr.ShowDialog()
        If Fr.objRe(0) <> "" Then
            Dim Data As String()
            Dim objReader1 As System.IO.StreamReader = System.IO.File.OpenText(Fr.objRe(0))
            Dim i As Integer = 1
            Dim Line As String
            Do
                Line = objReader1.ReadLine()
                ' An exception on one line is swallowed, so that line is skipped and reading
                ' continues until ReadLine returns Nothing.
                Try
                    If Not IsNothing(Line) Then
                        Data = Line.Split(CChar("" & Fr.objRe(2) & ""))
                        If Data.Length = 1 Then
                            TxtNote.Text = Data(0)
                        Else
                            CmbItemNo.Text = Data(0)
                            ' Runs the item-code Leave handler so the code is processed as if it
                            ' had been typed, before the warehouse, quantity and price are set.
                            Call CmbItemNo_Leave(sender, e)
                            CmbWarehoseName.SelectedValue = Fr.objRe(1)
                            ' Val reads only the leading number, so "2.5kg" gives 2.5 and
                            ' non-numeric text gives 0, before rounding to 3 decimals.
                            TxtQty.Text = Math.Round(Val(Data(1)), 3)
                            If Data.Length = 3 Then
                                TxtPrice.Text = Math.Round(Val(Data(2)), 4)
                            End If
                            Call BtnAddItem_Click(sender, e)
                        End If
                    End If
                Catch ex As Exception

                End Try
            Loop While Not Line Is Nothing
        End If
    End Sub

    Private Sub BtnBrowseGaid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowseGaid.Click
        Call LblGaidNo_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Totals the Quantity of grid rows whose UnitID equals ID, with Val turning blanks into 0. For
    ''' rows (unit 3, qty 2), (unit 3, qty 1.5) and (unit 4, qty 5), ID "3" gives 3.5. If an error
    ''' occurs, the sum reached so far is returned.
    ''' </summary>
    Function SumUnit(ByVal ID As String)
        Try
            SumUnit = 0
            For Each Rows As DataGridViewRow In DGVINVOICE.Rows
                If Rows.Cells("UnitID").Value = ID Then
                    SumUnit = Val(Rows.Cells("Quantity").Value) + Val(SumUnit)
                End If
            Next
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Reads every MainData row with MFrmValue 1 and sums the grid quantity for each MDCode. Only
    ''' positive totals are listed. Each new entry is placed above the earlier ones, so if "Box"
    ''' totals 3 and "Piece" totals 12, in that read order, the label shows "12 Piece" above "3
    ''' Box". The label becomes empty when no total is positive.
    ''' </summary>
    Private Sub FillGridUnit()
        Try
            Dim DTGRADE As New DataTable
            Dim ddsdsa As SqlClient.SqlDataAdapter
            Dim ddssd As SqlClient.SqlCommandBuilder
            Dim test As String = ""
            Dim GetSum As String = ""
            ddsdsa = New SqlClient.SqlDataAdapter("Select MDCode,MName from MainData where MFrmValue= 1", Inventory_Stocks.ModInventory.SqlConstring)
            ddssd = New SqlClient.SqlCommandBuilder(ddsdsa)
            DTGRADE.Clear()
            ddsdsa.Fill(DTGRADE)
            Dim i As Integer
            For i = 0 To DTGRADE.Rows.Count - 1
                GetSum = SumUnit(DTGRADE.Rows.Item(i).Item("MDCode").ToString)
                If Val(GetSum) > 0 Then
                    If test = "" Then
                        test = GetSum & " " & DTGRADE.Rows.Item(i).Item("MName").ToString
                    Else
                        test = GetSum & " " & DTGRADE.Rows.Item(i).Item("MName").ToString & vbNewLine & test
                    End If

                End If

            Next i
            LblQtyUnit.Text = test
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the search dialog in mode "1" and applies its result as the cost center unless it
    ''' returned "0". Focus returns to the combo either way.
    ''' </summary>
    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Dim Ar As New BasicData.FrmSearchData
        Ar.Frm = "1"
        Ar.ShowDialog()
        If Not Ar.NOR = "0" Then
            CmbCostCenter.SelectedValue = Ar.NOR
        End If
        CmbCostCenter.Focus()
    End Sub

    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbBranchTo.Focus()
            ' The Ctrl key opens the same cost-center search as the browse button.
            Case Keys.ControlKey
                Dim Ar As New BasicData.FrmSearchData
                Ar.Frm = "1"
                Ar.ShowDialog()
                If Not Ar.NOR = "0" Then
                    CmbCostCenter.SelectedValue = Ar.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Stores the given item number in the form-level ItemsNo.
    ''' </summary>
    Function GetItemR(ByVal ItemNoR As String)
        ItemsNo = ItemNoR
    End Function
    Private Sub CmbCarrirGoods_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCarrirGoods.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Enter moves from note to carrier, and from carrier on to save.
    ''' </summary>
    Private Sub TxtNote_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtNote.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbCarrirGoods.Focus()
        End Select
    End Sub

    Private Sub TxtNote_TextChanged(sender As Object, e As EventArgs) Handles TxtNote.TextChanged

    End Sub
End Class
