' Lists expense-invoice rows from View_ExpenssInvoice for the current branch and financial year,
' filtered by the criteria on the form, then prints them or opens a chosen invoice. FillGridSearch
' builds a WHERE fragment in MPath from each control, fills the form-level DataSet Tb into table
' "ViewAllInvoice", appends a separator and a total row through ADDTotal, and binds the table to
' the grid. BTNPRINTED hands that same Tb to the report, and double-clicking a row opens the
' purchase or sales invoice form, depending on the document type. The caller sets adjuR before
' Load runs to pick the default document type, and Shown triggers the first search.
Imports System.Data.SqlClient
Public Class FrmReportOfPurchase_SalesInvoices_Details
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Shared results set: FillGridSearch fills table "ViewAllInvoice", and SumTotal, ADDTotal and
    ''' BTNPRINTED all read that same table.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Read only in Load: "0" selects the first document type, "1" the second, and any other value
    ''' leaves CmbTypeDoc as the designer set it.
    ''' </summary>
    Public adjuR As String = "0"
    Private Sub FrmReportOfPurchase_SalesInvoices_Details_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        DTFrom.Text = Clsmain.GetSetting("D")
        CmbTypeInvoice.SelectedIndex = 0
        ' Combos are filled before any search can run, because FillGridSearch reads their
        ' SelectedValue.
        FillComboBoxes()

        ' Index 0 sorts by amount descending.
        DUOrder.SelectedIndex = 0

        If adjuR = "0" Then
            CmbTypeDoc.SelectedIndex = 0
        ElseIf adjuR = "1" Then
            CmbTypeDoc.SelectedIndex = 1
        End If
    End Sub
    ''' <summary>
    ''' Pressing Ctrl opens the search dialog; a returned NOR of "0" means nothing was picked, so
    ''' the current selection is kept.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim FRMSEARCH As New BasicData.FrmSearchData
                FRMSEARCH.Frm = "26"
                FRMSEARCH.ShowDialog()
                If FRMSEARCH.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = FRMSEARCH.NOR
                End If

        End Select

    End Sub
    ''' <summary>
    ''' Loads the four lookup combos through filldataset, using a local Tb that shadows the form's
    ''' results set so lookup tables never mix with search rows. Setting SelectedValue to 0 matches
    ''' the value that FillGridSearch treats as no filter.
    ''' </summary>
    Sub FillComboBoxes()
        Dim strSql As String
        Dim Tb As New DataSet

        strSql = "SELECT MAccID,MName,MNameEng FROM MainData where MBranchID=" & BranchID & " AND MFrmValue=0"
        Clsmain.filldataset(CmbFund, Tb, strSql, "1")
        CmbFund.SelectedValue = 0

        strSql = "SELECT AccID,AccName,AccNameEng FROM TreeAccount where AccID in (Select AccPurchasesID from MainAccPurExp) and AccID<>'0'"
        Clsmain.filldataset(CmbExp, Tb, strSql, "1")
        CmbExp.SelectedValue = 0

        strSql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Tb, strSql, "1")
        CmbCostCenter.SelectedValue = 0
        ' When a fixed cost centre is set, the combo is locked to it, so every search is limited
        ' to that centre's id list.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If

        strSql = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, Tb, strSql, "1")
        CmbNameSalesman.SelectedValue = 0
        ' A fixed salesman locks the combo the same way, so the salesman filter cannot be cleared.
        If SalesmanPosID <> "0" Then
            CmbNameSalesman.Enabled = False
            CmbNameSalesman.SelectedValue = SalesmanPosID
        End If

    End Sub
    ''' <summary>
    ''' Each control adds one "And ..." condition to MPath, and a blank or 0 value adds nothing.
    ''' Free text goes through @ parameters, while combo ids and the amount are concatenated as
    ''' values. The ORDER BY clause is appended last because it must follow every condition.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim Frm As New Classes.FrmPleaseWait
        Frm.Show()
        ' DoEvents lets the wait form paint before the query blocks the UI thread.
        System.Windows.Forms.Application.DoEvents()
        Try
            Dim MPath As String = ""


            Dim ExpField As String = ""
            Dim FundField As String = ""
            Dim Cus As String = ""
            ' Picks the Arabic or English name columns used in the select list below.
            If currentLanguage = "ar-Sa" Then
                ExpField = " AccExpName"
                FundField = " AccFund"
                Cus = "PCName"
            ElseIf currentLanguage = "en-Us" Then
                ExpField = " AccExpNameEng"
                FundField = " AccFundEng"
                Cus = "PCNameEng"
            End If


            'حسب رقم الاذن 
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                ' Both boxes filled gives an inclusive range, e.g. From 10 To 20 matches 10
                ' through 20. From alone gives an exact match, and To alone adds no condition.
                MPath &= "And InvoiceID  BETWEEN @FromNo AND @ToNo"
            ElseIf TxtFromNo.Text <> "" Then
                MPath &= "And InvoiceID  =@FromNo"
            End If


            'حسب تاريخ بداية
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                ' Applied only when both masked dates are filled in; "/  /" is the text of an
                ' empty mask.
                MPath &= "And DateGr  BETWEEN @DateFrom AND @DateTo"
            End If

            'Invoice  Or Rertun
            If CmbTypeDoc.SelectedIndex = 0 Then
                MPath &= "  And FrmValue=12"
            Else
                MPath &= "  And FrmValue=9"
            End If


            'Salesman
            If CmbNameSalesman.SelectedValue = 0 Then
            Else
                ' A SelectedValue of 0 means any salesman.
                MPath &= "  And SalesManCode= " & CmbNameSalesman.SelectedValue & ""
            End If


            If TxtCusProvName.Text.Trim = "" Then
            Else
                ' Substring match against either the Arabic or the English name, with the typed
                ' text passed as @CusName.
                MPath &= "  And (PCName like N'%' + @CusName + '%' Or PCNameEng like N'%' + @CusName + '%')"
            End If

            If CmbFund.SelectedValue = "0" Then
            Else
                MPath &= "  And AccID =" & CmbFund.SelectedValue & ""
            End If


            If CmbExp.SelectedValue = "0" Then
            Else
                MPath &= "  And AccIDExp =" & CmbExp.SelectedValue & ""
            End If

            ' Index 0 adds no pay-type condition; index 1 maps to PayType 0 and index 2 to PayType
            ' 1.
            If CmbTypeInvoice.SelectedIndex = 1 Then
                MPath &= "  And PayType=0"
            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                MPath &= "  And PayType=1"
            End If

            ' Exact amount match; a blank or zero entry disables the condition, so an amount of
            ' exactly 0 cannot be searched for.
            If Not Val(TxtBalanceFrom.Text) = 0 Then
                MPath &= "  And Amount  = " & Val(TxtBalanceFrom.Text) & ""
            End If

            ''مركز تكلفة
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim cdd As String
                ' LoadTreeCostCenter builds the comma-separated id list that the IN clause
                ' matches.
                cdd = " And CostCenterID  in (" & Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "") & ") "
                MPath &= cdd
            End If


            ' Index 2 casts InvoiceID to int so the sort is numeric, e.g. 9 before 10, rather than
            ' text order.
            If DUOrder.SelectedIndex = 0 Then
                MPath &= " ORDER BY Amount  DESC "
            ElseIf DUOrder.SelectedIndex = 1 Then
                MPath &= " Order By Amount ASC"
            ElseIf DUOrder.SelectedIndex = 2 Then
                MPath &= " Order By Cast(InvoiceID as int)  "
            ElseIf DUOrder.SelectedIndex = 3 Then
                MPath &= " Order By DateGr"
            End If
            ' With ChAddTax checked, TotalInv includes TaxAmountExp, e.g. Amount 100 plus tax 15
            ' shows 115. The amount filter above still compares plain Amount.
            If ChAddTax.Checked Then
                ' The aliases PCName, CustomerName, SalName, InvoiceID and TotalInv are the column
                ' names the grid, ADDTotal and the report rely on. When Customer is non-empty,
                ' PCName becomes "name | Customer".
                Ad = New SqlDataAdapter("Select InvoiceCode,InvNo as InvoiceID, DateGr,Case When Customer ='' then " & Cus & " else " & Cus & " + ' | ' + Customer End as PCName," & FundField & " as CustomerName ," & ExpField & " as SalName,  Amount+TaxAmountExp As TotalInv from View_ExpenssInvoice where BranchID= " & BranchID & "  and FinancialID=" & FinancialID & MPath & " ", SqlConstring)

            Else
                Ad = New SqlDataAdapter("Select InvoiceCode,InvNo as InvoiceID, DateGr,Case When Customer ='' then " & Cus & " else " & Cus & " + ' | ' + Customer End as PCName," & FundField & " as CustomerName ," & ExpField & " as SalName,  Amount As TotalInv from View_ExpenssInvoice where BranchID= " & BranchID & "  and FinancialID=" & FinancialID & MPath & " ", SqlConstring)

            End If
            ' All five parameters are always added, even when MPath uses none of them.
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@CusName", TxtCusProvName.Text)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first stops the previous search's rows and total rows from staying in the
            ' table.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")

            ' Totals are appended after binding, and MoveRow then selects the last row, which is
            ' the total row.
            ADDTotal()
            MoveRow()

        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        Frm.Close()

    End Sub
    ''' <summary>
    ''' Renumbers Sr from 1 over all rows on every add, so the separator and total rows get numbers
    ''' too.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows

                If row.IsNewRow = False Then
                    row.Cells("Sr").Value = i
                    i += 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Moves the current cell to the InvoiceID cell of the last row.
                DGVINVOICE.CurrentCell = DGVINVOICE("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim FRMSEARCH As New BasicData.FrmSearchData
                FRMSEARCH.Frm = "1"
                FRMSEARCH.ShowDialog()
                If FRMSEARCH.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = FRMSEARCH.NOR
                End If
                CmbCostCenter.Focus()

        End Select
    End Sub
    ''' <summary>
    ''' Sums column T over the whole table and rounds to 2 decimals. An empty table gives DBNull,
    ''' whose text Val turns into 0, and any error also returns 0.
    ''' </summary>
    Public Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString()), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    ''' <summary>
    ''' The separator row is added with TotalInv 0 before the sum is taken, so it does not change
    ''' the total. The total row leaves InvoiceID empty, which makes the double-click handler ignore
    ''' it.
    ''' </summary>
    Private Sub ADDTotal()
        Try

            Dim row As System.Data.DataRow
            row = Tb.Tables("ViewAllInvoice").NewRow
            row("PCName") = "======================="
            row("DateGr") = "=========="
            row("TotalInv") = 0
            row("InvoiceID") = 0
            Tb.Tables("ViewAllInvoice").Rows.Add(row)


            row = Tb.Tables("ViewAllInvoice").NewRow
            row("PCName") = Clsmain.GetMsg("TotalN")
            row("TotalInv") = SumTotal("TotalInv")
            Tb.Tables("ViewAllInvoice").Rows.Add(row)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 searches and F4 prints only while their buttons are enabled, and Escape closes the form.
    ''' The function never sets a result, so it returns False and keys continue to normal
    ''' processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
                Exit Function
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' A row with an empty InvoiceID, such as the total row, does nothing. Document type 0 opens
    ''' the purchase invoice form and any other type opens the sales form. A saved width other than
    ''' "0" is applied, and GetInvoiceRef turns the grid number into the reference the form loads.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try

            If Not DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString = "" Then
                If CmbTypeDoc.SelectedIndex = 0 Then
                    Dim frm As New FrmPurchaseInvoices
                    If Clsmain.GetSizeWForm("Purch") <> "0" Then
                        frm.Width = Clsmain.GetSizeWForm("Purch")
                    End If
                    frm.GetTypeAddj("0", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                    frm.MdiParent = Me.MdiParent
                    frm.Show()
                Else
                    Dim frm As New PointOfSales.FrmSalesInvoices
                    If Clsmain.GetSizeWForm("Sales") <> "0" Then
                        frm.Width = Clsmain.GetSizeWForm("Sales")
                    End If
                    frm.GetTypeAddj("0", Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                    frm.MdiParent = Me.MdiParent
                    frm.Show()
                End If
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
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Chooses the report file and heading by language, then passes the already filled Tb, so the
    ''' printout shows exactly the grid rows, including the separator and total rows. MPath is
    ''' passed empty.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim MPath As String = ""
            Dim RptPath As String = ""
            Dim RptHed As String = ""

            If currentLanguage = "ar-Sa" Then
                RptPath = System.Windows.Forms.Application.StartupPath & "\ReportOfSalesExpreeDetials.rpt"
                RptHed = " كشف مصروفات الفواتير تفصيلي من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                RptPath = System.Windows.Forms.Application.StartupPath & "\ReportOfSalesExpreeDetialsEng.rpt"
                RptHed = " Report Of Invoices Expenses From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If

            Dim ClsReport As New Reports.ClsReport
            ClsReport.SetvaluesForReport(MPath, Tb, RptPath, "ViewAllInvoice")
            Dim FrmReport As New Reports.FrmMainReport
            FrmReport.GetValue(2, RptHed, "", "", "")
            FrmReport.Show()

        Catch ex As Exception

        End Try
    End Function
    Private Sub TxtFromNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        ' Allows digits plus Enter (13), NUL (0) and Backspace (8); every other key is swallowed.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub FrmReportOfPurchase_SalesInvoices_Details_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Runs the first search only once the form is visible, so the wait form appears over it.
        FillGridSearch()
    End Sub
    Private Sub CmbExp_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbExp.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey

                Dim FRMSEARCH As New BasicData.FrmSearchData
                FRMSEARCH.Frm = "2"
                FRMSEARCH.ShowDialog()
                If FRMSEARCH.NOR <> "0" Then
                    CmbExp.SelectedValue = FRMSEARCH.NOR
                End If

        End Select
    End Sub
    Private Sub CmbExp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbExp.SelectedIndexChanged
    End Sub
    Private Sub TxtFromNo_TextChanged(sender As Object, e As EventArgs) Handles TxtFromNo.TextChanged
    End Sub
    Private Sub TxtBalanceFrom_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBalanceFrom.KeyPress
        ' Allows digits 48–57, '.' (46) and Backspace (8); Val later reads the text as a number.
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        Else
            If (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
            Else
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub TxtBalanceFrom_TextChanged(sender As Object, e As EventArgs) Handles TxtBalanceFrom.TextChanged
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Type 0 hides the salesman filter. Showing it resets the value to 0, so a salesman left over
    ''' from before does not narrow the next search.
    ''' </summary>
    Private Sub CmbTypeDoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTypeDoc.SelectedIndexChanged
        If CmbTypeDoc.SelectedIndex = 0 Then
            Label12.Visible = False
            CmbNameSalesman.Visible = False
        Else
            Label12.Visible = True
            CmbNameSalesman.Visible = True
            CmbNameSalesman.SelectedValue = 0
        End If
    End Sub
End Class
