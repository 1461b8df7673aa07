' Lists the current branch's fixed assets in a grid, filtered by the form's controls, and can
' print the same data as a report. On load the filter combo boxes are filled. Showing the form,
' clicking BtnShow or pressing F7 runs FillGridSearch, which builds a WHERE fragment, fills the
' shared DataSet Tb, then calls ADDTotal and MoveRow. The grid, SumTotal, ADDTotal and BTNPRINTED
' all read Tb, so a printout reflects the last search, including the appended separator and totals
' rows. Double-clicking an asset row opens that asset's own form.
Imports System.Data.SqlClient

Public Class FrmReportOfFexidAssets
    Dim Clsmain As New Classes.ClsClasses
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""

    Private Sub FrmReportOfFexidAssets_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The start-date filter is preset from the stored setting "D".
        DTFrom.Text = Clsmain.GetSetting("D")
        FillComboBoxes()
        ' Index 0 adds no status condition in FillGridSearch; only indexes 1 and 2 filter by
        ' AssetStats.
        CmbStats.SelectedIndex = 0
    End Sub
    Sub FillComboBoxes()
        Dim dt As New DataSet
        Dim str As String
        ' Only main accounts (MainOrSub=1) that own at least one fixed asset in this branch are
        ' offered. The DataSet dt is reused for all three fills.
        str = "SELECT AccID,AccName,AccNameEng FROM TreeAccount where MainOrSub=1 and AccID in (select AccID from FxiedAssets  where BranchID=" & BranchID & ")"
        Clsmain.filldataset(CmbAccountName, dt, str, "1")
        ' A selected value of "0" is how FillGridSearch recognises "no filter" for each combo box.
        CmbAccountName.SelectedValue = 0
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=11"
        Clsmain.filldataset(CmbGroupAsset, dt, str, "1")
        CmbGroupAsset.SelectedValue = 0
        str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, dt, str, "1")
        CmbCostCenter.SelectedValue = 0
        ' When CostCenterPosID is set, the combo box is locked to it, so every search is
        ' restricted to that cost center.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub

    Public Function GetTypeAddjR(ByVal Addj As String)
        adjuR = Addj
    End Function
#Region "Fll DGV"

    Private Sub FillGridSearch()
        '--Start -----------------------------
        Dim f As New Classes.FrmPleaseWait
        ' DoEvents lets the wait form paint before the blocking query. It is closed after the Try,
        ' so it also closes when the search fails.
        f.Show()
        Application.DoEvents()
        '--End   -------------------------
        Try
            Dim str As String = ""
            Dim str2 As String = ""
            Dim prms As New List(Of SqlParameter)

            ' The chosen name column is aliased AccName, so the grid, ADDTotal and the report all
            ' use a single column name in either language.
            If currentLanguage = "ar-Sa" Then
                str2 = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                str2 = " AccNameEng"
            End If
            ' Each filter appends an " And ..." fragment that follows the BranchID condition.
            ' Typed values go into prms rather than into the text. This is the first fragment, so
            ' it assigns instead of appending.
            If TxtPlanNo.Text <> "" Then
                str = " And AssetNo  = @AssetNo"
                prms.Add(New SqlParameter("@AssetNo", TxtPlanNo.Text))
            End If
            If DTFrom.Text <> "" And DTTo.Text <> "" Then
                str &= "And PurchaseDate  BETWEEN @DateFrom AND @DateTo"
                prms.Add(New SqlParameter("@DateFrom", DTFrom.Text))
                prms.Add(New SqlParameter("@DateTo", DTTo.Text))
            End If
            ' With both bounds set, a BETWEEN range is used. With only From set, the match is
            ' exact, e.g. From "10" gives AssetCode = 10. With only To set, nothing is added.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                str &= " And AssetCode  BETWEEN @FromNo AND @ToNo"
                prms.Add(New SqlParameter("@FromNo", TxtFromNo.Text))
                prms.Add(New SqlParameter("@ToNo", TxtToNo.Text))
            ElseIf TxtFromNo.Text <> "" Then
                str &= " And AssetCode  = @FromNo"
                prms.Add(New SqlParameter("@FromNo", Val(TxtFromNo.Text)))
            End If

            If CmbAccountName.SelectedValue = "0" Then
            Else
                str = str & "  And AccID='" & CmbAccountName.SelectedValue & "'"
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                ' The string returned by LoadTreeCostCenter is placed inside IN (...), so it must
                ' be a valid list of cost-center IDs.
                Dim stri As String = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                Dim stri2 As String = " And CostCenterID  in (" & stri & ") "
                str &= stri2
            End If
            If CmbGroupAsset.SelectedValue = "0" Then
            Else
                str = str & "  And GroupNo=" & CmbGroupAsset.SelectedValue & ""
            End If
            If TxtProvider.Text.Trim = "" Then
            Else
                ' The wildcards are concatenated on the server, so the parameter holds the raw
                ' text and matches it anywhere in ProviderName.
                str = str & "  And ProviderName like N'%' + @Provider + N'%'"
                prms.Add(New SqlParameter("@Provider", TxtProvider.Text))
            End If
            If TxtNotes.Text.Trim = "" Then
            Else
                str = str & "  And Notes like N'%' + @Notes + N'%'"
                prms.Add(New SqlParameter("@Notes", TxtNotes.Text))
            End If
            ' Index 1 shows AssetStats=0, index 2 shows AssetStats=1, and index 0 shows both.
            If CmbStats.SelectedIndex = 1 Then
                str = str & "  And AssetStats=0"
            ElseIf CmbStats.SelectedIndex = 2 Then
                str = str & "  And AssetStats=1"
            End If
            ' ROW_NUMBER supplies the Sr serial column. Casting AssetCode to int in ORDER BY sorts
            ' codes numerically, so "9" comes before "10".
            Ad = New SqlClient.SqlDataAdapter("Select  ROW_NUMBER() OVER(ORDER BY AssetCode) as Sr,FxiNo as AssetCode," & str2 & " as AccName,ProviderName,AssetNo,PerDep,DatestrartDep,PurchaseDate,PurchasePrice,AssetID,AmountAdded,Location,Notes from dbo.View_FexidAsstes where  BranchID  =" & BranchID & " " & str & " Order By Cast(AssetCode as int)", SqlConstring)
            Ad.SelectCommand.Parameters.AddRange(prms.ToArray())
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing removes the previous results, including their separator and totals rows, so
            ' repeated searches do not accumulate rows.
            Tb.Clear()
            Ad.Fill(Tb, "View_FexidAsstes")
            DGVINVOICE.DataSource = Tb.Tables("View_FexidAsstes")
            ' The totals are appended after the fill, so they become the last two grid rows.
            ' MoveRow then brings the final (totals) row into view.
            ADDTotal()

            MoveRow()
        Catch ex As Exception
        End Try
        Clsmain.DBOperation()
        f.Close()
    End Sub
#End Region

#Region "Push Bottom Last ROW"
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Setting CurrentCell to the last row scrolls the grid so the totals are visible.
                DGVINVOICE.CurrentCell = Me.DGVINVOICE("AssetCode", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Sum Total"
    Public Function SumTotal(ByVal T As String) As Object
        Try
            ' The sum runs over every row in the table at the moment of the call. For example,
            ' 120.5 and 30.254 give 150.754, which rounds to 150.75. An empty column sums to
            ' DBNull, whose text "" becomes 0 through Val. A bad column name throws and returns 0.
            Return Math.Round(Val(Tb.Tables("View_FexidAsstes").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            Return 0
        End Try
    End Function

#End Region

    Private Sub ADDTotal()
        Try
            ' The separator row carries zero amounts, so it does not change the sums taken
            ' afterwards.
            Dim row As DataRow = Tb.Tables("View_FexidAsstes").NewRow
            row("AccName") = "--------------------"
            row("PurchasePrice") = 0
            row("AmountAdded") = 0
            row("AssetNo") = ""
            Tb.Tables("View_FexidAsstes").Rows.Add(row)

            row = Tb.Tables("View_FexidAsstes").NewRow
            ' Both sums are computed before this row is added, so the totals row does not count
            ' itself.
            row("AccName") = Clsmain.GetMsg("TotalN")
            row("PurchasePrice") = SumTotal("PurchasePrice")
            row("AmountAdded") = SumTotal("AmountAdded")
            Tb.Tables("View_FexidAsstes").Rows.Add(row)
        Catch ex As Exception
        End Try

    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub


    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' Enter is turned into Tab so that Enter moves between fields. The function never sets a
        ' return value, so it returns False and every key still reaches normal processing.
        If (keyData = Keys.Enter) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
        ' F7 and F4 act only while the matching button is enabled.
        If (keyData = Keys.F7) Then
            If Me.BtnShow.Enabled = True Then
                FillGridSearch()
            Else
                Exit Function
            End If
        End If

        If (keyData = Keys.F4) Then
            If Me.BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
                Exit Function
            End If
        End If
        If (keyData = Keys.Escape) Then
            Me.Close()
        End If
    End Function

    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick

        Try
            ' The separator and totals rows have no AssetID, which yields "", so double-clicking
            ' them does nothing.
            If DGVINVOICE.CurrentRow.Cells("AssetID").Value.ToString <> "" Then
                Dim frm As New FrmFxiedAsset
                ' A stored width for "Ass" other than "0" overrides the asset form's width.
                If Clsmain.GetSizeWForm("Ass") <> "0" Then
                    frm.Width = Clsmain.GetSizeWForm("Ass")
                End If
                frm.GetTypeAddjR(Clsmain.GetInvoiceRef(DGVINVOICE.CurrentRow.Cells("AssetID").Value.ToString))
                frm.MdiParent = Me.MdiParent
                frm.Show()
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Attaching any handler stops the grid from showing its default data-error dialog; nothing
    ''' else is done here.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()

    End Sub

    ''' <summary>
    ''' The report file is chosen by language. SetvaluesForReport receives Tb as currently filled,
    ''' including the separator and totals rows.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim str1 As String = ""
            Dim Rpath As String = ""
            If currentLanguage = "ar-Sa" Then
                Rpath = Application.StartupPath & "\RptFxiedAsset.rpt"
            ElseIf currentLanguage = "en-Us" Then
                Rpath = Application.StartupPath & "\RptFxiedAssetEng.rpt"
            End If
            Dim NewRpt As New Reports.ClsReport
            NewRpt.SetvaluesForReport(str1, Tb, Rpath, "View_FexidAsstes")
            Dim frm As Reports.FrmMainReport = New Reports.FrmMainReport
            frm.GetValue(2, "", "", "", "")
            frm.Show()
        Catch ex As Exception
        End Try

    End Function

    Private Sub TxtFromNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        ' Enter (13), Backspace (8) and character 0 always pass through. Any other non-digit
        ' keystroke is discarded.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 Then
            If Not IsNumeric(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TxtFromNo_TextChanged(sender As Object, e As EventArgs) Handles TxtFromNo.TextChanged
    End Sub
    Private Sub TxtAmountFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPlanNo.KeyPress

        ' Keys.D0 to Keys.D9 equal the character codes of '0' to '9'. Code 46 is '.' and Keys.Back
        ' is 8, so only digits, a dot and Backspace are accepted.
        If (Asc(e.KeyChar) >= Keys.D0 And Asc(e.KeyChar) <= Keys.D9) Then
        ElseIf (Asc(e.KeyChar) = 46) Or (Asc(e.KeyChar) = Keys.Back) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TxtAmountFrom_TextChanged(sender As Object, e As EventArgs) Handles TxtPlanNo.TextChanged
    End Sub

    ''' <summary>
    ''' Running the search once on Shown fills the grid with the default filters as soon as the form
    ''' appears.
    ''' </summary>
    Private Sub FrmReportOfFexidAssets_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        FillGridSearch()

    End Sub

    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        ' Pressing Ctrl opens the search dialog in mode "1". A returned NOR other than "0" becomes
        ' the selected cost center. Errors are skipped.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                frm.Frm = "1"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = frm.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub


    Private Sub CmbAccountName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbAccountName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim frm As New BasicData.FrmSearchData
                ' Works like the cost-center lookup, using dialog mode "28" to pick an account.
                frm.Frm = "28"
                frm.ShowDialog()
                If frm.NOR <> "0" Then
                    CmbAccountName.SelectedValue = frm.NOR
                End If
                CmbAccountName.Focus()
        End Select
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub
End Class
