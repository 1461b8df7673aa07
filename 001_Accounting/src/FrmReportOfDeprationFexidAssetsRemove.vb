' Lists the branch's fixed assets with their purchase price, depreciation, book value, disposal
' amount and gain or loss. The list can be filtered by asset number range, account, cost center,
' group and status. The form fills its combo boxes on load and runs the search once it is shown.
' After that, the Show button and F7 call FillGridSearch, which refills the shared DataSet Tb and
' appends a separator row and a totals row. Printing passes that same Tb, with both added rows, to
' the report form. Double-clicking an asset row opens that asset in FrmFxiedAsset.
Imports System.Data.SqlClient
Public Class FrmReportOfDeprationFexidAssetsRemove
    Private Clsmain As New Classes.ClsClasses()
    ''' <summary>
    ''' Tb is shared by the grid fill, the totals and printing; its table "View_FexidAsstesDep" is
    ''' cleared and refilled on each search.
    ''' </summary>
    Dim Tb As New DataSet
    Private Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""
#Region "Form Events"
    Private Sub FrmReportOfDeprationFexidAssetsRemove_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The start date is taken from the value GetSetting returns for key "D".
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        ' Index 2 makes the first search keep only rows with AssetStats=1, through the status
        ' filter in FillGridSearch.
        CmbStats.SelectedIndex = 2
    End Sub
    Public Sub FillComboBoxes()
        Dim TheView As String = ""
        Dim Ds As New DataSet
        ' Only leaf accounts (MainOrSub=1) that own at least one asset in this branch are offered.
        TheView = "SELECT AccID,AccName,AccNameEng FROM TreeAccount where MainOrSub=1 and AccID in (select AccID from FxiedAssets  where BranchID=" & BranchID & ")"
        Clsmain.filldataset(CmbAccountName, Ds, TheView, "1")
        ' A selected value of 0 is read by FillGridSearch as "no filter" for each of the three
        ' combos.
        CmbAccountName.SelectedValue = 0
        TheView = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=11"
        Clsmain.filldataset(CmbGroupAsset, Ds, TheView, "1")
        CmbGroupAsset.SelectedValue = 0
        TheView = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, Ds, TheView, "1")
        CmbCostCenter.SelectedValue = 0
        ' When a cost center is set for the position, the combo is locked to it, so every search
        ' is limited to that center.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub
    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function
#End Region
#Region "Fill DGV"
    ''' <summary>
    ''' Appends one " And ..." clause per active filter to SqlQuery, then runs a single select on
    ''' View_FexidAsstes for the branch. An exception skips the rest of the fill, but DBOperation
    ''' still runs and the wait form is still closed.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim FrmThread As New Classes.FrmPleaseWait
        FrmThread.Show()
        ' DoEvents lets the wait form paint before the blocking query starts.
        Application.DoEvents()
        Try
            Dim SqlQuery As String = ""
            Dim FildAccName As String = ""
            Dim TrueAccount As String
            Dim BetAccount As String
            Dim BetAmount As String
            If currentLanguage = "ar-Sa" Then
                FildAccName = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                FildAccName = " AccNameEng"
            End If
            ' Both bounds give a BETWEEN range (From 5, To 12 gives codes 5 to 12). Only From
            ' gives an exact match on 5. Only To adds no number filter.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                SqlQuery += " And AssetCode  BETWEEN @FromNo AND @ToNo"

            ElseIf TxtFromNo.Text <> "" Then
                SqlQuery += " And AssetCode  =CAST(@FromNo AS int)"

            End If
            If CmbAccountName.SelectedValue = "0" Then

            Else
                SqlQuery += "  And AccID='" & CmbAccountName.SelectedValue & "'"
            End If
            If CmbCostCenter.SelectedValue = "0" Then

            Else
                Dim StrCostCenterID As String
                Dim strNumbers As String
                ' Whatever LoadTreeCostCenter returns is placed inside IN (...), so the filter
                ' covers every id in that result.
                StrCostCenterID = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                strNumbers = " And CostCenterID  in (" & StrCostCenterID & ") "
                SqlQuery &= strNumbers
            End If
            If CmbGroupAsset.SelectedValue = "0" Then

            Else
                SqlQuery += "  And GroupNo=" & CmbGroupAsset.SelectedValue & ""
            End If
            ' Index 0 adds no status filter, index 1 keeps AssetStats=0 and index 2 keeps
            ' AssetStats=1.
            If CmbStats.SelectedIndex = 1 Then
                SqlQuery += "  And AssetStats=0"
            ElseIf CmbStats.SelectedIndex = 2 Then
                SqlQuery += "  And AssetStats=1"

            End If


            ' TrueAccount is the opening balance (credit minus debit) of the asset's depreciation
            ' account AccDeID for this branch and financial year, or 0 when there is no row.
            TrueAccount = "isnull((select (StartCredit-StartDebit) as D from AccountBalance where AccountBalance.AccID=View_FexidAsstes.AccDeID  and AccountBalance.BranchID =" & BranchID & " and FinancialID=" & FinancialID & "),0)"
            ' BetAccount sums only the depreciation entries whose ToDate falls between the two
            ' dates on the form.
            BetAccount = "isnull((select Sum(AccAmount*SubAmountValue) as D from View_FexidAssetsDepration where View_FexidAssetsDepration.AssetID=View_FexidAsstes.AssetID and View_FexidAssetsDepration.ToDate BETWEEN @DateFrom AND @DateTo and  View_FexidAssetsDepration.BranchID  =" & BranchID & "),0)"
            ' BetAmount adds every addition recorded for the asset, whatever its date.
            BetAmount = "isnull((select Sum(PriceAdded) as D from FxiedAssetsAdded where FxiedAssetsAdded.AssetID=View_FexidAsstes.AssetID and FxiedAssetsAdded.BranchID  =" & BranchID & "),0)"

            ' Price = PurchasePrice + additions, DepCurrent = opening + period depreciation,
            ' BookingNet = price − DepCurrent, and DeProfit = AmountRemove − BookingNet. For
            ' example, price 1000, additions 200, opening 300, period 100 and removal 900 give
            ' 1200, 400, 800 and 100. Sorting casts AssetCode to int, so codes must be numeric.
            Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(ORDER BY AssetCode) as Sr,FxiNo as AssetCode," & FildAccName & " as AccName,(PurchasePrice+" & BetAmount & ") as PurchasePrice,PerDep,DatestrartDep,DateRemove,(" & TrueAccount & "+" & BetAccount & ") as DepCurrent,Round(PurchasePrice+" & BetAmount & "-" & TrueAccount & "-" & BetAccount & ",2) as BookingNet,AmountRemove,Round(" & TrueAccount & "+" & BetAccount & "+AmountRemove-PurchasePrice-" & BetAmount & ",2) as DeProfit ,AssetID from dbo.View_FexidAsstes where  BranchID  =" & BranchID & " " & SqlQuery & " Order By Cast(AssetCode as int) ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            ' If(...) passes an empty string when the date text is Nothing.
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", If(DTFrom.Text, ""))
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", If(DTTo.Text, ""))
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing also drops the separator and totals rows from the previous search before
            ' the new fill.
            Tb.Clear()
            Ad.Fill(Tb, "View_FexidAsstesDep")
            DGVINVOICE.DataSource = Tb.Tables("View_FexidAsstesDep")
            ' The totals go into the table itself, so both the grid and the printed report show
            ' them.
            ADDTotal()
            ' Moves the current cell to the last row, which is the totals row after ADDTotal.
            MoveRow()

        Catch ex As Exception

        End Try
        Clsmain.DBOperation()
        FrmThread.Close()
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("AssetCode", DGVINVOICE.Rows.Count - 1)

            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Function SumTotal(ByVal T As String) As Object
        Try
            ' Compute sums the column over all rows present. An all-null sum becomes an empty
            ' string, which Val turns into 0, and any error also returns 0.
            SumTotal = Math.Round(Val(Tb.Tables("View_FexidAsstesDep").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try

    End Function
    Private Sub ADDTotal()
        Try
            ' The separator is added first with every amount set to 0, so the sums taken for the
            ' totals row right after are not changed by it.
            Dim drTotal As DataRow = Tb.Tables("View_FexidAsstesDep").NewRow()
            drTotal("AccName") = "--------------------"
            drTotal("PurchasePrice") = 0
            drTotal("AmountRemove") = 0
            drTotal("DeProfit") = 0
            drTotal("DepCurrent") = 0
            drTotal("BookingNet") = 0

            Tb.Tables("View_FexidAsstesDep").Rows.Add(drTotal)
            drTotal = Tb.Tables("View_FexidAsstesDep").NewRow()
            drTotal("AccName") = Clsmain.GetMsg("TotalN")
            drTotal("PurchasePrice") = SumTotal("PurchasePrice")
            drTotal("AmountRemove") = SumTotal("AmountRemove")
            drTotal("DeProfit") = SumTotal("DeProfit")
            drTotal("DepCurrent") = SumTotal("DepCurrent")
            drTotal("BookingNet") = SumTotal("BookingNet")

            Tb.Tables("View_FexidAsstesDep").Rows.Add(drTotal)
        Catch ex As Exception

        End Try
    End Sub

#End Region
#Region "Botoms"
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter is turned into Tab for field-to-field movement. F7 and F4 act only while their buttons
    ''' are enabled, so they follow the same rules as clicking.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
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
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' The separator and totals rows have no AssetID, so their value becomes an empty
            ' string and double-clicking them opens nothing.
            If DGVINVOICE.CurrentRow.Cells("AssetID").Value.ToString <> "" Then
                Dim FrmAddNewAss As New FrmFxiedAsset
                ' A result of "0" from GetSizeWForm means no stored width, so the form keeps its
                ' designed width.
                If Clsmain.GetSizeWForm("Ass") <> "0" Then
                    FrmAddNewAss.Width = Clsmain.GetSizeWForm("Ass")
                End If
                ' The reference is passed before Show, so the asset form has it when it loads.
                FrmAddNewAss.GetTypeAddjR(Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("AssetID").Value.ToString))
                FrmAddNewAss.MdiParent = Me.MdiParent
                FrmAddNewAss.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            Dim oo As String
            oo = ex.ToString

        End Try

    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    Public Function BTNPRINTED()
        Try
            ' The report is built from Tb, not the grid, so it includes the separator and totals
            ' rows of the last search.
            If DGVINVOICE.Rows.Count > 0 Then
                Dim rptDocument As String = ""
                Dim RptPath As String = ""
                Dim TitleRep As String = ""
                If currentLanguage = "ar-Sa" Then
                    ' The report file is picked by UI language from the application folder,
                    ' together with a matching title that shows the date range.
                    RptPath = Application.StartupPath & "\RptFxiedAssetRemove.rpt"
                    TitleRep = "كشف إستبعادات الاصول الثابتة من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""

                ElseIf currentLanguage = "en-Us" Then
                    RptPath = Application.StartupPath & "\RptFxiedAssetRemoveEng.rpt"
                    TitleRep = "Report Of Excluded Fixed Assets From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                End If

                Dim ObjRpt As New Reports.ClsReport()

                ObjRpt.SetvaluesForReport("", Tb, RptPath, "View_FexidAsstesDep")

                Dim FrmRpt As New Reports.FrmMainReport()

                FrmRpt.GetValue(2, TitleRep, "", "", "")
                FrmRpt.Show()
            End If
        Catch ex As Exception

        End Try
    End Function

#End Region


    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        ' Lets through Enter (13), NUL (0), Backspace (8) and digits; every other key is
        ' discarded.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFromNo.TextChanged

    End Sub

    ''' <summary>
    ''' Accepts digits (48–57), the period (46) and Backspace (8), and discards anything else.
    ''' </summary>
    Private Sub TxtAmountFrom_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        Else
            If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            Else
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub FrmReportOfDeprationFexidAssetsRemove_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The first search runs here, after Load has set the dates, the combos and the default
        ' status.
        FillGridSearch()
    End Sub

    Private Sub CmbCostCenter_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        ' Any error from the dialog or from setting the value is ignored, and execution continues.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                FrmSearch.Frm = "1"
                FrmSearch.ShowDialog()
                ' NOR is compared with "0", which is taken as nothing picked, so the current
                ' selection is kept.
                If FrmSearch.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = FrmSearch.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub

    Private Sub CmbAccountName_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbAccountName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearch As New BasicData.FrmSearchData
                ' Same lookup as the cost center one, but the dialog is opened with Frm "28" and
                ' the result goes to the account combo.
                FrmSearch.Frm = "28"
                FrmSearch.ShowDialog()
                If FrmSearch.NOR <> "0" Then
                    CmbAccountName.SelectedValue = FrmSearch.NOR
                End If
                CmbAccountName.Focus()
        End Select
    End Sub

    Private Sub CmbAccountName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAccountName.SelectedIndexChanged

    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
