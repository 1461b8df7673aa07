' Builds a filtered, sorted list of purchase invoices for the current branch and financial period
' and shows it in a grid, followed by a separator row and a totals row. The same dataset can then
' be sent to a report viewer. On load the permission string is read and the filter combos are
' filled and defaulted. Once the form is shown, FillGridSearch runs and then the show and print
' buttons are enabled by permission. FillGridSearch turns the filter controls into a WHERE tail
' plus parameters, fills the shared Tb, appends the summary rows through ADDTotal and selects the
' last row. BTNPRINTED hands that same Tb, summary rows included, to the report, so printing
' reflects the last search.
Imports System.Data.SqlClient
Imports Classes
Imports Reports
Public Class FrmReportOfPurchasesInvoices
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Shared result set: FillGridSearch fills it, SumTotal and ADDTotal read and extend it, and
    ''' BTNPRINTED passes it to the report.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""
    Private Sub FrmReportOfPurchaseInvoices_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Loads this user's permission string for the branch into the shared PermissionString,
        ' which FillComboBoxes and SetThisFormPermissions test, so it has to be read before
        ' FillComboBoxes runs.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbTypeInvoice.SelectedIndex = 0
        ' Index 5 makes FillGridSearch order by DateGr then TimeIN.
        DUOrder.SelectedIndex = 5
        CmbPayments.SelectedIndex = 0
        FillComboBoxes()
    End Sub

    ''' <summary>
    ''' Each combo is filled through Clsmain.filldataset and then set to value 0, which
    ''' FillGridSearch treats as "no filter" for that field.
    ''' </summary>
    Sub FillComboBoxes()
        Dim str As String
        Dim Tb As New DataSet
        ' Funds are MainData rows with MFrmValue 0 for this branch; cost centers below use
        ' MFrmValue 5.
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MBranchID=" & BranchID & " AND MFrmValue=0"
        Clsmain.filldataset(CmbFund, Tb, str, "1")
        CmbFund.SelectedValue = 0
        ''''''''''''''''''''''''''''''''''''''''''''
        str = "SELECT UserID,UserName,UserName FROM UsersData "

        Clsmain.filldataset(CmbUserName, Tb, str, "1")
        CmbUserName.SelectedValue = 0
        ' Without permission 134 the user combo is locked to the logged-in user, so the search
        ' only returns that user's invoices.
        If Not ClsPer.HasPermission(PermissionString, 134) Then
            CmbUserName.Enabled = False
            CmbUserName.SelectedValue = UserLoginID
        End If
        ''''''''''''''''''''''''''''''''''''''''''''
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""

        Clsmain.filldataset(CmbCostCenter, Tb, str, "1")
        CmbCostCenter.SelectedValue = 0
        ' A CostCenterPosID other than "0" pins the combo to that cost center and disables it.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search dialog in mode "1". A returned NOR of "0" leaves the
    ''' selection unchanged, and On Error Resume Next skips any failure in the dialog or the
    ''' assignment.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim F As New BasicData.FrmSearchData
                F.Frm = "1"
                F.ShowDialog()
                If F.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = F.NOR
                End If


                CmbCostCenter.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Same lookup as for cost centers but in dialog mode "24", and focus is not moved back
    ''' afterwards.
    ''' </summary>
    Private Sub CmbUserName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbUserName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim F As New BasicData.FrmSearchData
                F.Frm = "24"
                F.ShowDialog()
                If F.NOR <> "0" Then
                    CmbUserName.SelectedValue = F.NOR
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Runs from Shown after the first FillGridSearch, so the initial search happens even without
    ''' permission 252. Later searches and prints are gated through these buttons and ProcessCmdKey.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        BtnShow.Enabled = ClsPer.HasPermission(PermissionString, 252)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 253)
    End Sub
    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj

    End Function


    ''' <summary>
    ''' Collects filter clauses in str2 and their values in SqlParams, keeps the ORDER BY in str for
    ''' the row number, then fills Tb and adds the summary rows.
    ''' </summary>
    Private Sub FillGridSearch()


        ' DoEvents lets the wait form paint before the blocking query runs.
        Dim f = New Classes.FrmPleaseWait
        f.Show()
        Application.DoEvents()

        Try

            Dim str As String = ""
            Dim str2 As String = ""
            Dim SqlParams As New List(Of SqlParameter)
            ' Both numbers give a range, From alone gives an exact match, and To alone is ignored.
            ' For example, From 10 with an empty To gives InvoiceID = 10.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                str2 = "And InvoiceID  BETWEEN @FromNo AND @ToNo"
                SqlParams.Add(New SqlParameter("@FromNo", TxtFromNo.Text))
                SqlParams.Add(New SqlParameter("@ToNo", TxtToNo.Text))
            Else
                If TxtFromNo.Text <> "" Then
                    str2 = "And InvoiceID  =@FromNo"
                    SqlParams.Add(New SqlParameter("@FromNo", CLng(Val(TxtFromNo.Text))))
                End If
            End If

            ' The date filter applies only when neither box's trimmed text is the bare "/  /"
            ' mask.
            If DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /" Then
                str2 = str2 & "And DateGr  BETWEEN @DateFrom AND @DateTo"
                SqlParams.Add(New SqlParameter("@DateFrom", DTFrom.Text))
                SqlParams.Add(New SqlParameter("@DateTo", DTTo.Text))
            End If


            If CmbCostCenter.SelectedValue = "0" Then
            Else
                ' The returned value is placed inside an IN list, so it must be a comma-separated
                ' list of cost-center IDs.
                Dim varr = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                Dim str1a = " And CostCenterID  in (" & varr & ") "

                str2 = str2 & str1a
            End If

            ' Always added, so only view rows with FrmValue 12 are returned, whatever the other
            ' filters are.
            str2 = str2 & "  And FrmValue=12"

            If TxtProviderName.Text.Trim = "" Then
            Else

                ' The name is compared with LIKE against both the Arabic and English names and
                ' passed as typed. Text without wildcards therefore matches only a whole name.
                str2 = str2 & "  And (PCName like @ProvName OR PCNameEng like @ProvName)"
                SqlParams.Add(New SqlParameter("@ProvName", TxtProviderName.Text))

            End If

            If TxtProvNo.Text = "" Then
            Else

                str2 = str2 & "  And ProvInvNo =@ProvNo"
                SqlParams.Add(New SqlParameter("@ProvNo", TxtProvNo.Text))

            End If
            ''''
            If CmbFund.SelectedValue = "0" Then
            Else
                str2 = str2 & "  And CashierID =" & CmbFund.SelectedValue & ""
            End If

            ''
            If CmbTypeInvoice.SelectedIndex = 1 Then
                str2 = str2 & "  And PayType=0"

            ElseIf CmbTypeInvoice.SelectedIndex = 2 Then
                str2 = str2 & "  And PayType=1"
            End If

            ''
            If CmbUserName.SelectedValue = 0 Then
            Else
                str2 = str2 & "  And UserID = " & CmbUserName.SelectedValue & ""
            End If

            ''
            If CmbPayments.SelectedIndex = 1 Then
                str2 = str2 & "  And QutationID=0"
            ElseIf CmbPayments.SelectedIndex = 2 Then
                str2 = str2 & "  And QutationID=1"
            ElseIf CmbPayments.SelectedIndex = 3 Then
                str2 = str2 & "  And QutationID=2"
            End If

            ' Each choice is appended to the query and also kept in str for ROW_NUMBER() OVER, so
            ' the Sr column counts rows in the same order the grid shows. Index 4 casts InvoiceID
            ' to int for the final order but not for the numbering.
            If DUOrder.SelectedIndex = 0 Then
                str2 = str2 + " Order By ProvInvNo"
                str = " Order By ProvInvNo"
            ElseIf DUOrder.SelectedIndex = 1 Then
                If currentLanguage = "ar-Sa" Then
                    str2 = str2 + " Order By PCName"
                    str = " Order By PCName"
                ElseIf currentLanguage = "en-Us" Then
                    str2 = str2 + " Order By PCNameEng"
                    str = " Order By PCNameEng"
                End If
            ElseIf DUOrder.SelectedIndex = 2 Then
                str2 = str2 + " ORDER BY NetInv  DESC "
                str = " ORDER BY NetInv  DESC "
            ElseIf DUOrder.SelectedIndex = 3 Then
                str2 = str2 + " Order By NetInv ASC"
                str = " Order By NetInv ASC"
            ElseIf DUOrder.SelectedIndex = 4 Then
                str2 = str2 + " Order By Cast(InvoiceID as int)"
                str = " Order By InvoiceID"
            ElseIf DUOrder.SelectedIndex = 5 Then
                str2 = str2 + " Order By DateGr,TimeIN"
                str = " Order By DateGr,TimeIN"

            ElseIf DUOrder.SelectedIndex = 6 Then
                str2 = str2 + " Order By ProvInvNo"
                str = " Order By ProvInvNo"
            ElseIf DUOrder.SelectedIndex = 7 Then
                str2 = str2 + " Order By ProvInvDate"
                str = " Order By ProvInvDate"
            End If
            ' Picks the name column for the UI language and aliases it PCName, so the grid,
            ' ADDTotal and the report all read a single column name.
            Dim temp As String = ""
            If currentLanguage = "ar-Sa" Then
                temp = "PCName"

            ElseIf currentLanguage = "en-Us" Then
                temp = "PCNameEng"
            End If

            ' Branch and financial period are always filtered. The Type column shows the localized
            ' Cash text for PayType 0 and Credit for any other value.
            Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(" & str & ") as Sr,InvoiceCode,InvNo as InvoiceID," & temp & " as PCName,Note,PayType, case when PayType =0 then N'" & Clsmain.GetMsg("Cash") & "'else N'" & Clsmain.GetMsg("Credit") & "' End Type,DateGr,TotalInv,DiscountInv,TaxAmount,NetInv from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & str2 & " ", SqlConstring)
            Ad.SelectCommand.Parameters.AddRange(SqlParams.ToArray())

            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first removes the previous result and its summary rows before the new fill.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            ' ADDTotal must follow the fill so the sums cover only fetched rows, and MoveRow comes
            ' last so the totals row is selected.
            ADDTotal()
            MoveRow()
        Catch ex As Exception
        End Try
        ' Runs after the Try block whether or not the query succeeded.
        Clsmain.DBOperation()
        f.Close()
    End Sub
    ''' <summary>
    ''' Sums a column of the filled table with DataTable.Compute, passes the result through Val and
    ''' rounds it to two places; for example, 10.456 and 5 give 15.46. Any error, such as a missing
    ''' table, returns 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewAllInvoice").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    ''' <summary>
    ''' Selects the last row, which after ADDTotal is the totals row.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Adds a separator row of "=" text with zero amounts, then a totals row. The separator's zeros
    ''' keep it out of the sums computed afterwards. Both rows are added to Tb, so they also appear
    ''' in the printed report.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim NewRow As DataRow
            NewRow = Tb.Tables("ViewAllInvoice").NewRow
            NewRow("PCName") = "===================="
            NewRow("DateGr") = "======="
            NewRow("Type") = "====="
            NewRow("DiscountInv") = 0
            NewRow("TotalInv") = 0
            NewRow("NetInv") = 0
            NewRow("InvoiceID") = 0
            NewRow("TaxAmount") = 0
            Tb.Tables("ViewAllInvoice").Rows.Add(NewRow)
            NewRow = Tb.Tables("ViewAllInvoice").NewRow
            NewRow("PCName") = Clsmain.GetMsg("TotalN")
            NewRow("TotalInv") = SumTotal("TotalInv")
            NewRow("DiscountInv") = SumTotal("DiscountInv")
            NewRow("NetInv") = SumTotal("NetInv")
            NewRow("TaxAmount") = SumTotal("TaxAmount")
            Tb.Tables("ViewAllInvoice").Rows.Add(NewRow)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' F7 searches and F4 prints, each only while its button is enabled; Escape closes the form.
    ''' </summary>
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As Message, _
    ByVal keyData As Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            Else
            End If

        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If

        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Opens the clicked invoice in the purchase invoice form, converting the grid's InvoiceID
    ''' (InvNo) through GetInvoiceRef. The totals row has a null InvoiceID, whose text is empty, so
    ''' it opens nothing. A stored width other than "0" resizes the form.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                Dim F As New FrmPurchaseInvoices
                If Clsmain.GetSizeWForm("Purch") <> "0" Then
                    F.Width = Clsmain.GetSizeWForm("Purch")
                End If
                F.GetTypeAddj(0, Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString))
                F.MdiParent = Me.MdiParent
                F.Show()
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Handling this event keeps the grid from showing its default error dialog for bad cell
    ''' values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try


        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Chooses the report file and title text by UI language and passes Tb to the report under the
    ''' table name ViewAllInvoice. No new query runs, so the output matches the last search.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim stock = ""
            Dim str As String = ""
            Dim nRpt As String = ""
            If currentLanguage = "ar-Sa" Then
                nRpt = Application.StartupPath & "\ReportOfPurchases.rpt"
                str = " كشف فواتير المشتريات من تاريخ : " & DTFrom.Text & " إلى تاريخ :" & DTTo.Text & ""

            ElseIf currentLanguage = "en-Us" Then
                nRpt = Application.StartupPath & "\ReportOfPurchasesEng.rpt"
                str = " Report Of Purchase Invoice From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""

            End If
            Dim Ds As New ClsReport
            Ds.SetvaluesForReport(stock, Tb, nRpt, "ViewAllInvoice")
            Dim FS As New FrmMainReport
            FS.GetValue(2, str, "", "", "")
            FS.Show()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Shared by the three number boxes: only digits, Enter, Backspace and character 0 get through,
    ''' and every other key is discarded.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress, TxtProvNo.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso _
                   Asc(e.KeyChar) <> Keys.Back AndAlso _
                   Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TxtFromNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub


    ''' <summary>
    ''' The first search runs when the form appears, before the button permissions are applied.
    ''' </summary>
    Private Sub FrmReportOfPurchasesInvoices_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        FillGridSearch()
        SetThisFormPermissions()
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub
End Class
