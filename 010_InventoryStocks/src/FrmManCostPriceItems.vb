' Recomputes a weighted average cost for each item in one branch and FinancialID from invoice
' lines and opening stock. It shows that cost beside the stored average and the last price, and
' can write the chosen prices back to UnitsItems. FillGridAccount builds one SELECT whose columns
' are correlated subqueries produced by GetSum, and fills the form-level Tb dataset. SumQty then
' derives CostPriceNew, the optional hide filter drops rows, and ADDTotal appends a separator row
' and a totals row. UPDATARECORDBALANCECARDACCOUNT walks the grid rows down to that separator,
' updates each item according to CmbTypeMan, and then reloads the grid. The four checkboxes feed
' both the item filter and GetSum, so they take effect only on the next load.
Imports System.Data.SqlClient

Imports Inventory_Stocks.ModInventory
Public Class FrmManCostPriceItems
    Dim Clsmain As New Classes.ClsClasses
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Shared by FillGridAccount, SumQty, SumTotal, ADDTotal and RowsAdded through its
    ''' PurchaseCosyPrice table. FillComboBoxes declares its own local Tb, so filling the combos
    ''' never touches this one.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' A new adapter is built on every FillGridAccount call, because the query text changes with
    ''' the filters.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Builds a WHERE fragment W and an ORDER BY fragment OD from the controls, then runs the
    ''' query. The post-processing order matters: SumQty must run before the hide filter, which
    ''' compares against CostPriceNew. ADDTotal must run after it, so the totals cover only the rows
    ''' that remain.
    ''' </summary>
    Private Sub FillGridAccount()
        Dim Frm As New Classes.FrmPleaseWait
        Frm.Show()
        ' DoEvents lets the wait form paint before the blocking query. The form is closed after
        ' the Try block, so it also closes when an error is caught.
        Application.DoEvents()
        Try
            Dim W As String = ""
            Dim OD As String = ""
            ' The base FrmValue list, extended by one code per checked option. GetSum("LP")
            ' rebuilds the same list separately, so the two must be changed together.
            Dim CodeGroup As String = "12,13"
            ' A selected value of "0" means no filter. Otherwise the text returned by
            ' LoadTreeGroup is spliced into an IN list, so it has to be a comma-separated list of
            ' codes.
            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim NOGREC As String
                Dim NM As String = ""
                NOGREC = Clsmain.LoadTreeGroup(CStr(CmbGroups.SelectedValue), NM, 2)
                W = W + " And MDCodeGroup  in (" & NOGREC & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim NOGREC As String
                Dim NM As String = ""
                NOGREC = Clsmain.LoadTreeGroup(CStr(CmbCompany.SelectedValue), NM, 6)
                W = W + " And MDCodeGroup1  in (" & NOGREC & ") "
            End If
            ' The class filter is numeric, and the selected value is written straight into the SQL
            ' text.
            If CmbClass.SelectedValue = 0 Then
            Else
                W = W & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If

            ' With both bounds filled the filter is a BETWEEN; with only one filled it is an
            ' equality on that bound. All three parameters are added further down whatever the
            ' case, and the text decides which ones the query uses.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                W = W & " And ItemID Between @ItemFrom and @ItemTo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                W = W & " And ItemID = @ItemFrom"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                W = W & " And ItemID = @ItemTo"
            End If
            If CmbItemName.Text.Trim <> "" Then
                ' Matches the text as a substring of either name column, whatever the UI language.
                W = W & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If
            ' Index 0 means all types; any other index maps to TypeItems = index - 1, so index 2
            ' filters TypeItems=1.
            If CmbType.SelectedIndex = 0 Then
            Else
                W = W & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If
            ' Index 0 adds no filter, index 1 keeps StatsItems 0 and index 2 keeps StatsItems 1.
            If CmbStats.SelectedIndex = 1 Then
                W = W + "  And StatsItems = 0"
            ElseIf CmbStats.SelectedIndex = 2 Then
                W = W + "  And StatsItems = 1"
            End If
            If ChKReceiveBranach.Checked = True Then
                CodeGroup = CodeGroup & ",6"
            End If
            If ChKReceiveProduction.Checked = True Then
                CodeGroup = CodeGroup & ",24"
            End If
            If ChKAddIncome.Checked = True Then
                CodeGroup = CodeGroup & ",3"
            End If
            ' Keeps only items that have at least one detail line on an invoice of this branch and
            ' FinancialID whose FrmValue is in CodeGroup. With only ChKAddIncome checked, for
            ' example, the list is 12,13,3.
            W = W & " And  ItemID In (Select ItemID from  AllInvoicesDetails where  InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" _
                & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and FrmValue in (" & CodeGroup & ")))"

            ' Index 0 sorts by ItemID, and index 1 sorts by the name column of the current UI
            ' language.
            If CmbOrder.SelectedIndex = 0 Then
                OD = " Order by ItemID"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    OD = " Order by ItemName"
                ElseIf currentLanguage = "en-Us" Then
                    OD = " Order by ItemNameEng"
                End If
            End If


            ' The chosen name column is aliased as ItemName, so the grid binding stays the same in
            ' both languages.
            Dim ItemNm As String = ""
            If currentLanguage = "ar-Sa" Then
                ItemNm = "ItemName"
            ElseIf currentLanguage = "en-Us" Then
                ItemNm = "ItemNameEng"
            End If
            ' Each computed column is a correlated subquery that GetSum builds for the current
            ' item. Qty is QP - RQP + QRB + QRP + QINS, and Amount is NP - RNP + NRB + NRP + NINS,
            ' where unchecked options contribute 0. CostPriceNew is a 0.00 placeholder that SumQty
            ' fills in. CostPriceOld is the largest UnitPriceAverage for the item's MDCodeUnit in
            ' the branch, or 0 when there is none. "ID<>0" lets every filter fragment start with
            ' And, and MDCodeUnit is in the GROUP BY because the subquery refers to it.
            Ad = New SqlDataAdapter("Select ItemID," & ItemNm & " as ItemName,Round(" & GetSum("OQ") & ",3) as QuantityIn," _
                                    & "Round(" & GetSum("OC") & ",4) as UnitPriceCostOpen, Round(" & GetSum("QP") _
                                    & "-" & GetSum("RQP") & "+" & GetSum("QRB") & "+" & GetSum("QRP") & "+" & GetSum("QINS") & ",3) as Qty," _
                                    & "Round(" & GetSum("NP") & "-" & GetSum("RNP") & "+" & GetSum("NRB") & "+" & GetSum("NRP") & "+" & GetSum("NINS") & ",4) as Amount," _
                                    & "Round(" & GetSum("EX") & ",4) as AmountExp,0.00 as CostPriceNew,Round(" & GetSum("LP") & ",4) as LastPrice,Round((isnull((select max(UnitPriceAverage) from " _
                                    & "UnitsItems where UnitsItems.ItemID=Items.ItemID and UnitsItems.UnitID=Items.MDCodeUnit and UnitsItems.BranchID=" & CmbBranchName.SelectedValue & "),0)),4) as CostPriceOld " & _
                                    " from Items where  ID<>0" & W & " Group By ItemID," & ItemNm & ",MDCodeUnit" & OD & "", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFrom", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemTo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)


            cmd = New SqlCommandBuilder(Ad)
            ' Clears the rows left by the previous load while keeping the table, so repeated loads
            ' don't pile up rows.
            Tb.Clear()
            Ad.Fill(Tb, "PurchaseCosyPrice")
            SumQty()
            ' Index 1 hides items whose stored average already equals the new cost, and index 2
            ' hides those whose stored average equals the last price. Rows loaded by Fill are
            ' Unchanged, so Delete only marks them and the indexes stay valid during the loop.
            ' AcceptChanges then removes them for good.
            If CmbHideItems.SelectedIndex = 1 Then
                For I As Integer = 0 To Tb.Tables("PurchaseCosyPrice").Rows.Count() - 1
                    If Val(Tb.Tables("PurchaseCosyPrice").Rows(I).Item("CostPriceOld")) = Val(Tb.Tables("PurchaseCosyPrice").Rows(I).Item("CostPriceNew")) Then
                        Tb.Tables("PurchaseCosyPrice").Rows(I).BeginEdit()
                        Tb.Tables("PurchaseCosyPrice").Rows(I).Delete()
                    End If
                Next
                Tb.Tables("PurchaseCosyPrice").AcceptChanges()
            ElseIf CmbHideItems.SelectedIndex = 2 Then
                For I As Integer = 0 To Tb.Tables("PurchaseCosyPrice").Rows.Count() - 1
                    If Val(Tb.Tables("PurchaseCosyPrice").Rows(I).Item("CostPriceOld")) = Val(Tb.Tables("PurchaseCosyPrice").Rows(I).Item("LastPrice")) Then
                        Tb.Tables("PurchaseCosyPrice").Rows(I).BeginEdit()
                        Tb.Tables("PurchaseCosyPrice").Rows(I).Delete()
                    End If
                Next
                Tb.Tables("PurchaseCosyPrice").AcceptChanges()


            End If
            ' Binds only after filtering, so the grid never shows the hidden rows.
            DGVINVOICE.DataSource = Tb.Tables("PurchaseCosyPrice")

            ' The separator and totals rows go into the bound table itself, so they appear as the
            ' last grid rows.
            ADDTotal()

            MoveRow()
        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        Frm.Close()
    End Sub
    ''' <summary>
    ''' Moves the current cell to the ItemID cell of the last grid row, which brings the bottom of
    ''' the grid into view. Any error is ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sums column T over every row present in the table, rounds to 2 decimals and returns 0 on any
    ''' error. An empty table gives DBNull, whose text is empty, and Val turns that into 0. The
    ''' separator row holds 0 and the totals row is not yet added, so neither changes the sum. For
    ''' example, values 12.3456 and 1 give 13.35.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("PurchaseCosyPrice").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    ''' <summary>
    ''' CostPriceNew = (Amount + UnitPriceCostOpen + AmountExp) / (Qty + QuantityIn), rounded to 4
    ''' decimals, and 0 when the divisor is 0. UnitPriceCostOpen here already holds a total value
    ''' (see OC), which is why it is added rather than multiplied. Example: Amount 500, opening
    ''' value 100, expenses 20, Qty 50 and QuantityIn 10 give 620/60 = 10.3333.
    ''' </summary>
    Sub SumQty()
        For i As Integer = 0 To Tb.Tables("PurchaseCosyPrice").Rows.Count() - 1
            If Val(Tb.Tables("PurchaseCosyPrice").Rows(i).Item("Qty")) + Val(Tb.Tables("PurchaseCosyPrice").Rows(i).Item("QuantityIn")) = 0 Then
                Tb.Tables("PurchaseCosyPrice").Rows(i).Item("CostPriceNew") = 0
            Else
                Tb.Tables("PurchaseCosyPrice").Rows(i).Item("CostPriceNew") = Math.Round((Val(Tb.Tables("PurchaseCosyPrice").Rows(i).Item("Amount")) + Val(Tb.Tables("PurchaseCosyPrice").Rows(i).Item("UnitPriceCostOpen")) + Val(Tb.Tables("PurchaseCosyPrice").Rows(i).Item("AmountExp"))) / (Val(Tb.Tables("PurchaseCosyPrice").Rows(i).Item("Qty")) + Val(Tb.Tables("PurchaseCosyPrice").Rows(i).Item("QuantityIn"))), 4)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Returns SQL text for a scalar subquery tied to Items.ItemID, chosen by key. Quantity keys
    ''' sum (Quantity+QuantityBouns)*QuantityFull, and amount keys sum NetDetails minus TaxDetails
    ''' or plain NetDetails. Keys tied to an unchecked option return 0, which becomes "0" when
    ''' concatenated, so the Qty and Amount expressions stay well formed.
    ''' </summary>
    Function GetSum(ByVal NoR As String)
        If NoR = "QP" Then
            GetSum = "isnull((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from " _
          & " AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" _
          & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and  FrmValue =12)),0)"
        ElseIf NoR = "RQP" Then
            ' Same as QP except for FrmValue 13. The caller subtracts it in both Qty and Amount
            ' (through RNP).
            GetSum = "isnull((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from " _
         & " AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" _
         & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and  FrmValue =13)),0)"

        ElseIf NoR = "QRB" Then
            ' The FrmValue 6 lines count only when ChKReceiveBranach is checked, matching the item
            ' filter in FillGridAccount.
            If ChKReceiveBranach.Checked = True Then
                GetSum = "isnull((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from " _
         & " AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" _
         & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and  FrmValue =6)),0)"
            Else
                GetSum = 0
            End If
        ElseIf NoR = "NP" Then
            ' NP and RNP subtract TaxDetails, while NRB, NINS and NRP sum NetDetails as they are.
            GetSum = "isnull((Select Round(isnull(SUM(NetDetails-TaxDetails),0),4) from " _
          & " AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" _
          & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and  FrmValue =12)),0)"
        ElseIf NoR = "RNP" Then
            GetSum = "isnull((Select Round(isnull(SUM(NetDetails-TaxDetails),0),4) from " _
         & " AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" _
         & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and  FrmValue =13)),0)"
        ElseIf NoR = "NRB" Then
            If ChKReceiveBranach.Checked = True Then
                GetSum = "isnull((Select Round(isnull(SUM(NetDetails),0),4) from " _
        & " AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" _
        & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and  FrmValue =6)),0)"
            Else
                GetSum = 0
            End If

        ElseIf NoR = "LP" Then
            ' Must give the same list as the CodeGroup built in FillGridAccount.
            Dim CodeGroup As String = "12,13"
            If ChKReceiveBranach.Checked = True Then
                CodeGroup = CodeGroup & ",6"
            End If
            If ChKReceiveProduction.Checked = True Then
                CodeGroup = CodeGroup & ",24"
            End If
            If ChKAddIncome.Checked = True Then
                CodeGroup = CodeGroup & ",3"
            End If
            ' Takes the detail line with the highest ID for the item among the matching invoices,
            ' and divides its Price by QuantityFull to get a per-base-unit price. A Price of 120
            ' with QuantityFull 12 gives 10.
            GetSum = "isnull((Select Round(Price/QuantityFull,4)  from AllInvoicesDetails " _
               & " where  AllInvoicesDetails.ItemID=Items.ItemID and ID=(Select Max(ID) from AllInvoicesDetails as " _
               & "AllInvoicesDetails1 Where AllInvoicesDetails1.ItemID=AllInvoicesDetails.ItemID and AllInvoicesDetails1.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" _
                & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and  FrmValue  In (" & CodeGroup & ")))),0)"
        ElseIf NoR = "EX" Then
            If ChKAddExpenssPurchase.Checked = True Then
                ' Spreads each invoice's Amount over its lines in proportion to their share of the
                ' net before tax. Amount 50, invoice net 1000 and a line net of 200 give 10. Rows
                ' with a zero Amount or a zero divisor are excluded, and only FrmValue 12 is used.
                GetSum = "isnull((Select Round(SUM((isnull(Amount,0)/(NetInv-TaxAmount))*(NetDetails-TaxDetails)),4) from " _
              & " ViewAllInvoice_InvoiceDetails where ViewAllInvoice_InvoiceDetails.ItemID=Items.ItemID and BranchID=" _
              & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and FrmValue =12 and Amount<>0 and (NetInv-TaxAmount)<>0),0)"
            Else
                GetSum = "0.00"
            End If

        ElseIf NoR = "OQ" Then
            ' Opening quantity for the branch, with no FinancialID condition.
            GetSum = "isnull((Select isnull(SUM(QuantityIn),0) from " _
           & " Quantity where Quantity.ItemID=Items.ItemID and Quantity.BranchID=" _
           & CmbBranchName.SelectedValue & "),0)"
        ElseIf NoR = "OC" Then
            ' Opening value: QuantityIn*UnitPriceCostOpen summed from ViewItems, for the branch
            ' only.
            GetSum = "isnull((Select isnull(SUM(QuantityIn*UnitPriceCostOpen),0) from " _
                              & " ViewItems where ViewItems.ItemID=Items.ItemID and ViewItems.BranchID=" _
                              & CmbBranchName.SelectedValue & "),0)"
        ElseIf NoR = "QINS" Then
            If ChKAddIncome.Checked = True Then
                GetSum = "isnull((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from " _
              & " AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" _
              & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and  FrmValue =3)),0)"
            Else
                GetSum = 0
            End If

        ElseIf NoR = "NINS" Then
            If ChKAddIncome.Checked = True Then
                GetSum = "isnull((Select Round(isnull(SUM(NetDetails),0),4) from " _
                         & " AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" _
                         & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and  FrmValue =3)),0)"
            Else
                GetSum = 0
            End If


        ElseIf NoR = "QRP" Then
            If ChKReceiveProduction.Checked = True Then
                GetSum = "isnull((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from " _
              & " AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" _
              & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and  FrmValue =24)),0)"
            Else
                GetSum = 0
            End If
        ElseIf NoR = "NRP" Then
            If ChKReceiveProduction.Checked = True Then
                GetSum = "isnull((Select Round(isnull(SUM(NetDetails),0),4) from " _
                          & " AllInvoicesDetails where AllInvoicesDetails.ItemID=Items.ItemID and AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=" _
                          & CmbBranchName.SelectedValue & " and FinancialID=" & FinancialID & " and  FrmValue =24 )),0)"
            Else
                GetSum = 0
            End If


        End If

    End Function
    ''' <summary>
    ''' Appends a separator row and then a totals row. The exact "=======" text in ItemName is what
    ''' RowsAdded and UPDATARECORDBALANCECARDACCOUNT stop at, so it must stay identical. Any error
    ''' skips the remaining rows without a message.
    ''' </summary>
    Private Sub ADDTotal()


        Try
            Dim NDRR As DataRow = Tb.Tables("PurchaseCosyPrice").NewRow()
            NDRR("ItemID") = "====="
            NDRR("ItemName") = "======="
            NDRR("Qty") = 0
            NDRR("Amount") = 0
            NDRR("CostPriceNew") = 0
            NDRR("LastPrice") = 0
            NDRR("CostPriceOld") = 0
            NDRR("AmountExp") = 0
            Tb.Tables("PurchaseCosyPrice").Rows.Add(NDRR)

            NDRR = Tb.Tables("PurchaseCosyPrice").NewRow()
            ' The totals row has no ItemID. Its CostPriceNew, LastPrice and CostPriceOld cells are
            ' plain sums of per-item unit prices.
            NDRR("ItemName") = Clsmain.GetMsg("TotalN")
            NDRR("Qty") = SumTotal("Qty")

            NDRR("Amount") = SumTotal("Amount")
            NDRR("CostPriceNew") = SumTotal("CostPriceNew")
            NDRR("LastPrice") = SumTotal("LastPrice")
            NDRR("CostPriceOld") = SumTotal("CostPriceOld")
            NDRR("AmountExp") = SumTotal("AmountExp")

            NDRR("QuantityIn") = SumTotal("QuantityIn")
            NDRR("UnitPriceCostOpen") = SumTotal("UnitPriceCostOpen")

            Tb.Tables("PurchaseCosyPrice").Rows.Add(NDRR)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens FrmMovementItems as an MDI child after setting ItemNo to the clicked row's ItemID. The
    ''' totals row's ItemID is null, so its text is empty and nothing opens.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If Me.DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString() <> "" Then
                ItemNo = Me.DGVINVOICE.CurrentRow.Cells("ItemID").Value.ToString()
                Dim Frm As New FrmMovementItems
                Frm.MdiParent = Me.MdiParent
                Frm.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills the branch list with names in the current language and selects the working BranchID.
    ''' It sets default indices, with CmbOrder 1 meaning sort by name, then loads the filter combos
    ''' and the number formats.
    ''' </summary>
    Private Sub FrmManCostPriceItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        If currentLanguage = "ar-Sa" Then

            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", _
                                    "BWBrWaName", _
                                    "BWCode", _
                                    "BWType", _
                                    "0", _
                                    CmbBranchName)

        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", _
                                        "BWBrWaNameEng", _
                                        "BWCode", _
                                        "BWType", _
                                        "0", _
                                        CmbBranchName)
        End If

        CmbBranchName.SelectedValue = BranchID

        CmbTypeMan.SelectedIndex = 0
        CmbHideItems.SelectedIndex = 0
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        CmbOrder.SelectedIndex = 1
        FillComboBoxes()
        GetSetting()
    End Sub
    ''' <summary>
    ''' Reads the first SettingSystem row and derives the decimal count from the text length of
    ''' PriceDeci minus 2. A value written as 0.000 has length 5, so Price3D becomes 3 and the money
    ''' columns use "N3". Errors leave the formats unchanged.
    ''' </summary>
    Public Sub GetSetting()
        Try
            Dim SqlConnection1 As New SqlClient.SqlConnection
            SqlConnection1.ConnectionString = SqlConstring
            Dim myCommand As New SqlClient.SqlCommand
            myCommand.Connection = SqlConnection1
            SqlConnection1.Open()
            myCommand.CommandText = "SELECT PriceDeci,QtyDeci FROM  SettingSystem"
            Dim dr As SqlClient.SqlDataReader
            dr = myCommand.ExecuteReader
            If dr.Read Then
                Price3 = dr("PriceDeci")


                Price3D = Val(Len(Price3)) - 2
            End If
            myCommand.Dispose()
            dr.Close()
            SqlConnection1.Close()



            DGVINVOICE.Columns("Amount").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("AmountExp").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("CostPriceNew").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("LastPrice").DefaultCellStyle.Format = "N" & Price3D
            DGVINVOICE.Columns("CostPriceOld").DefaultCellStyle.Format = "N" & Price3D

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sets up autocompletion for the three item inputs, then loads the group, class and company
    ''' lists from MainData by MFrmValue. Each list starts at value 0, which FillGridAccount reads
    ''' as no filter.
    ''' </summary>
    Sub FillComboBoxes()
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")

        Dim Tb As New DataSet
        Dim SQl As String

        SQl = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Tb, SQl, "1")
        CmbGroups.SelectedValue = 0


        Dim Tb2 As New DataSet
        SQl = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Tb, SQl, "1")
        CmbClass.SelectedValue = 0


        Dim Tb6 As New DataSet
        SQl = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Tb6, SQl, "1")
        CmbCompany.SelectedValue = 0

    End Sub

    ''' <summary>
    ''' The Ctrl key opens the item search dialog and copies its NOR result into the from-number
    ''' box. The to-number handler below works the same way, and the item name handler takes NAMER
    ''' instead.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                Me.CmbItemFromNo.Text = Frm.NOR
        End Select

    End Sub

    Private Sub CmbItemToNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                Me.CmbItemToNo.Text = Frm.NOR

        End Select
    End Sub

    ''' <summary>
    ''' The branch, group, class and company handlers assign only when NOR is not "0". Closing the
    ''' search without a choice therefore keeps the current selection.
    ''' </summary>
    Private Sub CmbBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "16"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbBranchName.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                Me.CmbItemName.Text = Frm.NAMER
        End Select
    End Sub

    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "10"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbGroups.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "11"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbClass.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New BasicData.FrmSearchData
                Frm.Frm = "13"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCompany.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Enter is turned into Tab, F7 loads and F9 updates (each only while its button is enabled),
    ''' and Escape closes the form. The function returns False, so the key is still processed
    ''' normally afterwards.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = (Keys.F7) Then
            If BtnShow.Enabled = True Then
                FillGridAccount()
            Else
            End If
        End If
        If keyData = (Keys.F9) Then
            If BtnManten.Enabled = True Then
                UPDATARECORDBALANCECARDACCOUNT()
            Else
            End If
        End If
        If keyData = (Keys.Escape) Then
            Me.Close()
        End If

    End Function

    ''' <summary>
    ''' Colours the CostPriceOld cell one way when the stored average equals the new cost and
    ''' another way when they differ. This shows at a glance which items an update would change.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If Val(DGVINVOICE.Rows(e.RowIndex).Cells("CostPriceNew").Value) = Val(DGVINVOICE.Rows(e.RowIndex).Cells("CostPriceOld").Value) Then
                DGVINVOICE.Item(DGVINVOICE.Columns("CostPriceOld").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 192, 192)
            Else
                DGVINVOICE.Item(DGVINVOICE.Columns("CostPriceOld").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(255, 255, 128)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridAccount()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    ''' <summary>
    ''' Asks for confirmation with No as the default; a No answer returns before any connection is
    ''' opened. Each item's UPDATE commits on its own. If one throws, the loop stops, earlier items
    ''' keep their new prices, and the grid is not reloaded.
    ''' </summary>
    Private Sub UPDATARECORDBALANCECARDACCOUNT()


        Dim result As String = MessageBox.Show(Clsmain.GetMsg("UpdatePriceItems"), _
                                               Clsmain.GetMsg("HeaderRepN"), _
                                               MessageBoxButtons.YesNo, _
                                               MessageBoxIcon.Information, _
                                               MessageBoxDefaultButton.Button2)


        If result = vbNo Then
            Return
        End If

        Dim SqlConnection As New SqlClient.SqlConnection
        SqlConnection.ConnectionString = SqlConstring

        If SqlConnection.State = ConnectionState.Closed Then

            SqlConnection.Open()

        End If

        Dim Com2 As New SqlClient.SqlCommand
        Com2.Connection = SqlConnection
        Com2.CommandType = CommandType.Text
        Try
            For Each row As DataGridViewRow In DGVINVOICE.Rows


                If Not row.IsNewRow Then

                    ' Stops at the separator, so neither it nor the totals row is written.
                    If row.Cells("ItemName").Value.ToString() = "=======" Then
                        Exit For
                    End If
                    Com2.Parameters.Clear()
                    Com2.Parameters.AddWithValue("@ItemID", row.Cells("ItemID").Value.ToString())
                    Com2.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)

                    ' Index 0 sets both UnitPriceCost (from LastPrice) and UnitPriceAverage (from
                    ' CostPriceNew). Index 1 sets only the average, and index 2 sets only the
                    ' cost. Each value is multiplied by the Qty of every UnitsItems row of the
                    ' item in the branch. For example, 10.3333 on a unit with Qty 12 stores
                    ' 123.9996.
                    If CmbTypeMan.SelectedIndex = 0 Then
                        Com2.CommandText = "Update  UnitsItems set [UnitPriceCost]=Round(" & Val(row.Cells("LastPrice").Value.ToString()) _
                        & "*Qty,4) ,[UnitPriceAverage]=Round(" & Val(row.Cells("CostPriceNew").Value.ToString()) & "*Qty,4)  where ItemID= @ItemID" _
                        & " and BranchID=@BranchID"

                    ElseIf CmbTypeMan.SelectedIndex = 1 Then
                        Com2.CommandText = "Update  UnitsItems set [UnitPriceAverage]=Round(" & Val(row.Cells("CostPriceNew").Value.ToString()) & "*Qty,4)  where ItemID= @ItemID" _
                        & " and BranchID=@BranchID"
                    ElseIf CmbTypeMan.SelectedIndex = 2 Then
                        Com2.CommandText = "Update  UnitsItems set [UnitPriceCost]=Round(" & Val(row.Cells("LastPrice").Value.ToString()) _
                        & "*Qty,4)  where ItemID= @ItemID" _
                         & " and BranchID=@BranchID"

                    End If

                    Com2.ExecuteNonQuery()
                    ' Logs one entry for each updated item, with the item and the branch.
                    Clsmain.SaveAllTransfer("تحديث أسعار الاصناف", 14, 1, row.Cells("ItemID").Value.ToString(), CmbBranchName.SelectedValue)
                End If
            Next
            ' Reloading refreshes CostPriceOld from the new values and reapplies the hide filter.
            FillGridAccount()
        Catch ex As Exception
        End Try


        Com2.Dispose()
        SqlConnection.Close()
    End Sub

    Private Sub FrmManCostPriceItems_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Me.Scroll

    End Sub

    Private Sub FrmManCostPriceItems_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown


    End Sub

    ''' <summary>
    ''' Renumbers the S column from 1 over every data row up to the separator on each add. The
    ''' separator and totals rows therefore get no number.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Dim I As Integer = 1
        For Each row As DataGridViewRow In Me.DGVINVOICE.Rows


            If Not row.IsNewRow Then
                If row.Cells("ItemName").Value = "=======" Then
                    Exit For
                End If
                row.Cells("S").Value = I
                I = I + 1
            End If

        Next
    End Sub

    Private Sub BtnManten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnManten.Click
        UPDATARECORDBALANCECARDACCOUNT()
    End Sub

    ''' <summary>
    ''' Only shows or hides the column; AmountExp values change on the next load, because GetSum
    ''' reads this checkbox.
    ''' </summary>
    Private Sub ChKAddExpenssPurchase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChKAddExpenssPurchase.CheckedChanged
        If ChKAddExpenssPurchase.Checked = True Then
            DGVINVOICE.Columns("AmountExp").Visible = True
        Else
            DGVINVOICE.Columns("AmountExp").Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Item number inputs switch the keyboard to English, while the name input follows the UI
    ''' language.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemToNo.GotFocus, CmbItemFromNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub

End Class
