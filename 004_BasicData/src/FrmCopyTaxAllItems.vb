' Lists items filtered by group, company, item number or name, type and VAT category, and applies
' one tax category, rate and exemption reason to every item checked in the grid. Load fills the
' combos, reads the default sales-tax percentage and then sets up the tax controls. FillGridSearch
' builds the filter from the controls and rebinds the grid. DeleteMulteItems validates the tax
' inputs and copies them into the fields Ty, ExReason and St. It then starts backgroundWorker1,
' which walks the checked rows and calls UpdateAllItems once per row, and the grid is reloaded
' when the run completes.
Option Compare Text
Imports System.ComponentModel
Imports System.Threading
Imports Classes
Public Class FrmCopyTaxAllItems
    Dim Clsmain As New ClsClasses
    Dim X As Boolean = True
    ''' <summary>
    ''' Tb holds the single table "ViewIndexOfItems" bound to the grid. Ad and CmdBuilder are
    ''' rebuilt on every search.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim CmdBuilder As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Has no members; an instance is passed as the worker argument and as the progress user state
    ''' only so both handlers have a typed object.
    ''' </summary>
    Public Class MyWorkerClass
    End Class
    ''' <summary>
    ''' TaxPer is the default rate read by GetSetting. St, Ty and ExReason are set on the UI thread
    ''' in DeleteMulteItems before the worker starts, and UpdateAllItems reads them for every row.
    ''' </summary>
    Dim TaxPer As String = ""
    Dim St As Integer = 0
    Dim Ty As String = ""
    Dim ExReason As String = ""
    ''' <summary>
    ''' The order matters: the combos must be filled before FillGridSearch reads their
    ''' SelectedValue, and GetSetting must run before TaxDisplay so that category S can show TaxPer.
    ''' </summary>
    Private Sub FrmCopyTaxAllItems_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("CategoriesVat", "VatNameArb", "VatCode", CmbTax)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("CategoriesVat", "VatNameEng", "VatCode", CmbTax)
        End If
        ' CmbVAT lists the rate values already stored on items, using AmountVan as both display
        ' text and value.
        Clsmain.FILLCOMBOBOX4("Items", "AmountVan", "AmountVan", CmbVAT)
        CmbType.SelectedIndex = 0
        CmbTax.SelectedIndex = 0
        FillComboBoxes()
        FillGridSearch()
        GetSetting()
        TaxDisplay()
    End Sub
    ''' <summary>
    ''' Reads only the first SettingSystem row. If there is no row or an error occurs, TaxPer stays
    ''' "" and TaxDisplay's Val turns that into 0.
    ''' </summary>
    Sub GetSetting()
        Try
            Dim sqlCon As New SqlClient.SqlConnection
            sqlCon.ConnectionString = SqlConstring
            Dim CMD As New SqlClient.SqlCommand
            CMD.Connection = sqlCon
            sqlCon.Open()
            CMD.CommandText = "SELECT * FROM  SettingSystem"
            Dim READER As SqlClient.SqlDataReader
            READER = CMD.ExecuteReader()
            If READER.Read Then
                TaxPer = Val(READER.Item("PerSalesTax"))
            End If
            CMD.Dispose()
            READER.Close()
            sqlCon.Close()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' FillGridSearch treats SelectedValue "0" on these combos as "no filter", so each combo is
    ''' reset to 0 after it is filled.
    ''' </summary>
    Sub FillComboBoxes()
        Dim SqlSelect As String
        '-----------------------------------------------------------------------------------
        Dim ds As New DataSet
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")
        '-------------------Group
        SqlSelect = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, ds, SqlSelect, "1")
        CmbGroups.SelectedValue = 0
        SqlSelect = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, ds, SqlSelect, "1")
        CmbCompany.SelectedValue = 0
        SqlSelect = "SELECT VatCode,VatNameArb,VatNameEng FROM CategoriesVat"
        Clsmain.filldataset(CmbCategoriesVat, ds, SqlSelect, "1")
        CmbCategoriesVat.SelectedValue = 0
        '---------
    End Sub

    ''' <summary>
    ''' Each active filter appends an " And ..." clause to STRSQL, which is placed after the fixed
    ''' "ItemID &lt;&gt;''" condition. The wait form is shown and DoEvents lets it paint before the
    ''' query blocks the UI.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim frrm As New FrmPleaseWait
        frrm.Show()
        Application.DoEvents()
        Try
            Dim STRSQL As String = "", SelectNameR As String = "", SelectNameV As String = "", TreeCodeItem As String = ""
            '------------------------------------------
            If CmbGroups.SelectedValue = "0" Then
            Else
                ' The text returned by LoadTreeGroup goes inside IN (...), so it must be a
                ' comma-separated list of codes under the chosen group.
                TreeCodeItem = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                STRSQL = STRSQL & " And MDCodeGroup  in (" & TreeCodeItem & ") "
            End If
            '------------------------------------------
            If CmbCompany.SelectedValue = "0" Then
            Else
                TreeCodeItem = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                STRSQL = STRSQL & " And MDCodeGroup1  in (" & TreeCodeItem & ") "
            End If
            '------------------------------------------
            If Not CmbItemNo.Text.Trim = "" Then
                ' Item number and name are bound as parameters below. Both parameters are added
                ' even when their clauses are absent, and unused parameters do not affect the
                ' query.
                STRSQL = STRSQL & " And ItemID = @ItemID"
            End If
            '------------------------------------------
            If CmbItemName.Text.Trim = "" Then
            Else
                STRSQL = STRSQL & "  And (ItemName like @ItemName or ItemNameEng like @ItemName)"
            End If
            '------------------------------------------
            If CmbType.SelectedIndex = 0 Then

            Else
                ' Index 0 means all types; any other index n maps to TypeItems n-1, e.g. index 2
                ' gives TypeItems=1.
                STRSQL = STRSQL & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If
            '------------------------------------------
            If Not CmbCategoriesVat.SelectedValue = "0" Then
                ' Single quotes in the code are doubled so the value stays inside the SQL literal.
                STRSQL = STRSQL & "  And TaxCode ='" & Replace(CStr(CmbCategoriesVat.SelectedValue), "'", "''") & "'"
            End If
            '------------------------------------------
            If CmbCategoriesVat.SelectedValue = "S" Then
                ' Only the standard category S filters by rate; e.g. CmbVAT "15" adds
                ' AmountVan=15. Val makes the inserted text numeric.
                STRSQL = STRSQL & "  And AmountVan=" & Val(CmbVAT.Text) & ""
            End If
            '---------------------------------------------------------------------
            If currentLanguage = "ar-Sa" Then
                SelectNameR = "ItemName"
                SelectNameV = "MName"
            ElseIf currentLanguage = "en-Us" Then
                SelectNameR = "ItemNameEng"
                SelectNameV = "MNameEng"
            End If

            ' Sr numbers rows in ID order. Group and unit names come from correlated lookups into
            ' MainData in the language column chosen above, and a null AmountVan is shown as 0.
            Ad = New SqlClient.SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY ID) as Sr,ItemID," & SelectNameR & " as ItemName, (Select " & SelectNameV & " from MainData  Where MDCode=Items.MDCodeGroup) AS Groups,(Select " & SelectNameV & " from MainData  Where MDCode=Items.MDCodeUnit) AS Units,isnull(dbo.Items.AmountVan,0) as AmountVan FROM Items Where  ItemID <>'' " & STRSQL & " Order By ID ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemID", CmbItemNo.Text)
            ' The name is wrapped in % for a contains match, e.g. "ab" becomes "%ab%", and it is
            ' checked against both the Arabic and English names.
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", "%" & CmbItemName.Text & "%")
            CmdBuilder = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing first stops a refill from adding rows to the previous results.
            Tb.Clear()
            Ad.Fill(Tb, "ViewIndexOfItems")
            DGVINVOICE.DataSource = Tb.Tables("ViewIndexOfItems")
            MoveRow()
            LBLCOUNT.Text = DGVINVOICE.Rows.Count
        Catch ex As Exception

        End Try
        ' Runs whether or not the fill succeeded, and the wait form is always closed.
        Clsmain.DBOperation()
        frrm.Close()
    End Sub
    ''' <summary>
    ''' Puts the current cell on the ItemID column of the last row, which scrolls the grid to the
    ''' end. An empty grid is left alone.
    ''' </summary>
    Private Sub MoveRow()

        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE("ItemID", DGVINVOICE.Rows.Count - 1)

            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CmbItemNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Ctrl opens the item search dialog in mode "4" and copies its number and name into both
    ''' fields. On Error Resume Next ignores a dialog that returns nothing usable.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemNo.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemNo.Text = Frm.NOR
                CmbItemName.Text = Frm.NAMER
        End Select
    End Sub
    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemNo.Text = Frm.NOR
                CmbItemName.Text = Frm.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' Loads the exemption reasons that belong to the given tax code and resets the selection to 0,
    ''' which DeleteMulteItems treats as "no reason chosen".
    ''' </summary>
    Sub FillCmbCategoryVat(ByVal TyID As String)
        Dim SqlSelect As String
        Dim ds As New DataSet
        SqlSelect = "SELECT ReasonCode,ReasonNameArb,ReasonNameEng FROM InvoiceTaxExemption where  TaxCode ='" & Replace(TyID, "'", "''") & "'"
        Clsmain.filldataset(CmbTaxExempReason, ds, SqlSelect, "2")
        CmbTaxExempReason.SelectedValue = 0

    End Sub
    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExit.Click
        Close()
    End Sub
    ''' <summary>
    ''' Enter is turned into Tab. F7 and F8 act only while their buttons are enabled, and BtnDelete
    ''' is disabled during a run, so F8 cannot start a second run. No value is returned, so the
    ''' result is False and the key still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            End If
        End If
        If keyData = Keys.F8 Then

            If BtnDelete.Enabled = True Then
                DeleteMulteItems()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Handling DataError stops the grid from showing its default error dialog for bad cell values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            Dim St As String = ex.ToString
        End Try
    End Sub


    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        DeleteMulteItems()
    End Sub
    ''' <summary>
    ''' Category S needs a non-zero rate, and E or Z need an exemption reason. The run starts only
    ''' if at least one row is checked, the user confirms and the worker is idle; the button stays
    ''' disabled until RunWorkerCompleted.
    ''' </summary>
    Sub DeleteMulteItems()

        Try
            If CmbTax.SelectedValue = "S" Then
                If Val(TxtTaxAmount.Text) = 0 Then
                    MessageBox.Show(Clsmain.GetMsg("SelectPerTax"), Clsmain.GetMsg("HeaderRepN"))
                    TxtTaxAmount.Focus()
                    Exit Sub
                Else
                    ' St becomes 1 on a standard-rate run and keeps that value for later runs in
                    ' this form.
                    St = 1
                End If
            End If
            If CmbTax.SelectedValue = "E" Or CmbTax.SelectedValue = "Z" Then
                If CmbTaxExempReason.SelectedValue = "0" Then
                    MessageBox.Show(Clsmain.GetMsg("SelectExempReason"), Clsmain.GetMsg("HeaderRepN"))
                    CmbTaxExempReason.Focus()
                    Exit Sub
                End If
            End If
            Ty = CmbTax.SelectedValue
            ExReason = CmbTaxExempReason.SelectedValue

            '----------------------------------------------
            If CHECKANYCOULMES() = True Then
                Dim result As String = MessageBox.Show(Clsmain.GetMsg("CopyTex"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If result = vbOK Then
                    Me.progressBar1.Visible = True
                    Dim o As New MyWorkerClass()
                    If Not backgroundWorker1.IsBusy Then
                        ' The maximum is the number of checked rows. Progress reports 0 to n-1,
                        ' e.g. 3 checked rows report 0, 1 and 2, so the value never exceeds the
                        ' maximum.
                        Me.progressBar1.Maximum = Val(CountRecord())
                        backgroundWorker1.RunWorkerAsync(o)
                        BtnDelete.Enabled = False
                    End If
                Else
                    Exit Sub
                End If
            Else
                MessageBox.Show(Clsmain.GetMsg("SelectCopyN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the worker thread. p counts the rows updated so far and is reported after each
    ''' update, so the label shows p+1.
    ''' </summary>
    Sub BtnPostDocument(obj As MyWorkerClass)
        Try
            Dim p As Long = 0
            If CHECKANYCOULMES() = True Then
                For Each rows As DataGridViewRow In DGVINVOICE.Rows
                    ' The grid's placeholder new row has no item and is skipped.
                    If rows.IsNewRow <> True Then
                        If Not IsDBNull(rows.Cells("UpdateItems").Value) = True And rows.Cells("UpdateItems").Value = True Then
                            UpdateAllItems(rows.Cells("ItemID").Value)
                            backgroundWorker1.ReportProgress(p, obj)
                            p = p + 1
                            Thread.Sleep(1)
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Each item is updated on its own connection. The rate is inserted as a number through Val,
    ''' while the tax code, reason and item ID are parameters, and a null value becomes "". Each
    ''' change is logged through SaveAllTransfer with the item number. Errors are swallowed, so one
    ''' failing item does not stop the loop.
    ''' </summary>
    Sub UpdateAllItems(ByVal ItemsNoR As String)
        Try
            Dim CONNECTION As New SqlClient.SqlConnection
            CONNECTION.ConnectionString = SqlConstring
            CONNECTION.Open()
            Dim CMD As New SqlClient.SqlCommand
            CMD.Connection = CONNECTION
            CMD.CommandType = CommandType.Text
            CMD.CommandText = "Update Items set AmountVan=" & Val(TxtTaxAmount.Text) & ",TaxCode=@TaxCode, StatsTax=" & Val(St) & " , ReasonCode=@ReasonCode where  ItemID =@ItemID"
            CMD.Parameters.AddWithValue("@TaxCode", If(Ty, ""))
            CMD.Parameters.AddWithValue("@ReasonCode", If(ExReason, ""))
            CMD.Parameters.AddWithValue("@ItemID", If(ItemsNoR, ""))
            CMD.ExecuteNonQuery()
            Clsmain.SaveAllTransfer("تعديل ضريبة الاصناف", 5, 1, ItemsNoR, "0")
            CMD.Dispose()
            CONNECTION.Close()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub BtnSelectAll_Click(sender As Object, e As EventArgs) Handles BtnSelectAll.Click
        SelectALLTrue()
    End Sub

    Private Sub BtnUnselected_Click(sender As Object, e As EventArgs) Handles BtnUnselected.Click
        SelectALLFalse()
    End Sub

    ''' <summary>
    ''' Checks the UpdateItems box on every row, which marks every listed item for the next run.
    ''' </summary>
    Private Sub SelectALLTrue()
        For Each rows As DataGridViewRow In DGVINVOICE.Rows()
            rows.Cells("UpdateItems").Value = True
        Next
    End Sub

    Private Sub SelectALLFalse()
        For Each rows As DataGridViewRow In DGVINVOICE.Rows()
            rows.Cells("UpdateItems").Value = False
        Next
    End Sub

    ''' <summary>
    ''' Returns True at the first checked row. An empty grid or one with no checked rows gives
    ''' False.
    ''' </summary>
    Public Function CHECKANYCOULMES() As Boolean
        Dim yt As Boolean = False
        For Each rows As DataGridViewRow In DGVINVOICE.Rows
            If rows.Cells("UpdateItems").Value = True Then
                yt = True
                Exit For
            End If
        Next
        Return yt
    End Function
    ''' <summary>
    ''' Counts the checked rows using an Object counter raised with Val, so the result is a number,
    ''' e.g. 0 when nothing is checked.
    ''' </summary>
    Function CountRecord()
        Dim rt As Object = 0
        For Each rows As DataGridViewRow In DGVINVOICE.Rows
            If rows.Cells("UpdateItems").Value = True Then
                rt = Val(rt) + 1
            End If
        Next
        Return rt
    End Function
    ''' <summary>
    ''' Unpacks the argument passed to RunWorkerAsync and does all the updating on the worker
    ''' thread.
    ''' </summary>
    Private Sub backgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles backgroundWorker1.DoWork
        Try
            Dim worker As MyWorkerClass = DirectCast(e.Argument(), MyWorkerClass)
            BtnPostDocument(worker)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Raised on the UI thread, so it can update the bar and the label directly.
    ''' </summary>
    Private Sub backgroundWorker1_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles backgroundWorker1.ProgressChanged
        Try
            If backgroundWorker1.CancellationPending Then
            Else
                Dim o As MyWorkerClass = DirectCast(e.UserState, MyWorkerClass)
                Me.progressBar1.Value = e.ProgressPercentage
                lblTotalRows.Text = "Rows Processed : " + (e.ProgressPercentage + 1).ToString()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Re-enables the button, hides the bar and reloads the grid so the new rates are shown.
    ''' </summary>
    Private Sub backgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) _
            Handles backgroundWorker1.RunWorkerCompleted
        BtnDelete.Enabled = True
        Me.progressBar1.Visible = False
        FillGridSearch()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Allows only the digits 48–57, the period (46) and Backspace (8). Every other key is marked
    ''' handled and discarded.
    ''' </summary>
    Private Sub TxtTaxAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTaxAmount.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        ElseIf (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Rates above 100 are reset, e.g. typing "150" turns the text into "0".
    ''' </summary>
    Private Sub TxtTaxAmount_TextChanged(sender As Object, e As EventArgs) Handles TxtTaxAmount.TextChanged
        If Val(TxtTaxAmount.Text) > 100 Then
            TxtTaxAmount.Text = 0
        End If
    End Sub

    Private Sub CmbTax_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTax.SelectedIndexChanged
        TaxDisplay()
    End Sub
    ''' <summary>
    ''' Category S enables the rate box and fills it with the default TaxPer. Any other category
    ''' disables it and sets it to 0. E and Z show the exemption-reason combo; for other categories
    ''' it is reset to 0 and hidden.
    ''' </summary>
    Sub TaxDisplay()
        Try
            If CmbTax.SelectedValue = "S" Then
                TxtTaxAmount.Text = Val(TaxPer)
                TxtTaxAmount.Enabled = True
                TxtTaxAmount.Focus()
            Else
                TxtTaxAmount.Enabled = False
                TxtTaxAmount.Text = "0"
            End If
            If CmbTax.SelectedValue = "E" Or CmbTax.SelectedValue = "Z" Then

                CmbTaxExempReason.Visible = True
                CmbTaxExempReason.Focus()
            Else
                CmbTaxExempReason.SelectedValue = 0
                CmbTaxExempReason.Visible = False
                TxtTaxAmount.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Ctrl opens the search dialog in mode "10". A returned "0" means nothing was chosen, so the
    ''' current group is kept.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "10"
                Frm.ShowDialog()
                If Not Frm.NOR = "0" Then
                    CmbGroups.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same pattern as the group search, using dialog mode "13" for the company combo.
    ''' </summary>
    Private Sub CmbCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "13"
                Frm.ShowDialog()
                If Not Frm.NOR = "0" Then
                    CmbCompany.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbCompany_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCompany.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Switches the keyboard to the layout of the current UI language, since names are typed in
    ''' that language.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub

    ''' <summary>
    ''' Matches FillGridSearch, which filters by rate only for S. For any other category the rate
    ''' combo is disabled and set to "0".
    ''' </summary>
    Private Sub CmbCategoriesVat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCategoriesVat.SelectedIndexChanged
        Try
            If CmbCategoriesVat.SelectedValue = "S" Then
                CmbVAT.Enabled = True
                CmbVAT.Focus()
            Else
                CmbVAT.Enabled = False
                CmbVAT.Text = "0"
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user picks a value, so the reason list is
    ''' loaded then and not by Load's own SelectedIndex change.
    ''' </summary>
    Private Sub CmbTax_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbTax.SelectionChangeCommitted
        FillCmbCategoryVat(CmbTax.SelectedValue)
    End Sub
End Class
