' Lets the user filter item records by group, company, class, model, item number range, name,
' unit, type, status and tax category, shows the matches from ViewItemsData in the DGVINVOICE
' grid, and can send the same rows to a report viewer. Load fills the filter combo boxes and sets
' default choices. Shown reads the user's permission string and enables BtnShow from it. BtnShow,
' or F7 while BtnShow is enabled, runs FillGridSearch, which builds the WHERE and ORDER BY text,
' refills the shared DataSet Tb and selects the last row. BTNPRINTED reads that same Tb, so a
' print always reflects the most recent search.
Imports Classes
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Public Class FrmReportOfItemsData
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the last search result under the table name ViewIndexOfItems. FillGridSearch clears
    ''' and refills it, and BTNPRINTED hands it to the report.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Passed unchanged to the report form's GetValueHi. Nothing in this form sets it to anything
    ''' other than True.
    ''' </summary>
    Dim CostHide As Boolean = True
    '---------------------------------------------------------------------------------
    Private Sub FrmReportOfItemsData_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillComboBoxes()
        ' Index 1 makes FillGridSearch order by the item name column for the current language,
        ' descending. Index 0 on CmbType and CmbStats adds no type or status condition.
        CmbOrder.SelectedIndex = 1
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        ShowBatch = Clsmain.GetEnter2("SettingSystem", "ShowNameBatch")
    End Sub


    ''' <summary>
    ''' Both item number boxes switch the keyboard to EN on focus. Any failure is swallowed, so
    ''' gaining focus never raises an error.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The keyboard follows the UI language. Any culture other than the two listed leaves the
    ''' keyboard unchanged.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        Dim currentLanguage As String
        currentLanguage = ModInventory.currentLanguage
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub

    ''' <summary>
    ''' Pressing Control opens the search dialog modally with Frm "4" and copies its NOR into the
    ''' From box. Because of On Error Resume Next, a failing step is skipped and the rest still
    ''' runs. Enter does nothing.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BL As New BasicData.FrmSearchData
                BL.Frm = "4"
                BL.ShowDialog()
                CmbItemFromNo.Text = BL.NOR
            Case Keys.Enter

        End Select
    End Sub
    ''' <summary>
    ''' Same as the From box, but the returned NOR goes into the To box.
    ''' </summary>
    Private Sub CmbItemToNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BL As New BasicData.FrmSearchData
                BL.Frm = "4"
                BL.ShowDialog()
                CmbItemToNo.Text = BL.NOR
            Case Keys.Enter

        End Select
    End Sub
    ''' <summary>
    ''' Copies NAMER instead of NOR, so the name filter gets the chosen item's name text.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BL As New BasicData.FrmSearchData
                BL.Frm = "4"
                BL.ShowDialog()
                CmbItemName.Text = BL.NAMER
            Case Keys.Enter

        End Select
    End Sub
    ''' <summary>
    ''' A returned NOR of "0" leaves the current group selection as it was. Any other value selects
    ''' that code in the combo.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BL As New BasicData.FrmSearchData
                BL.Frm = "10"
                BL.ShowDialog()
                If BL.NOR <> "0" Then
                    CmbGroups.SelectedValue = BL.NOR
                End If
            Case Keys.Enter

        End Select
    End Sub
    ''' <summary>
    ''' Same pattern as the groups box, using Frm "11" for the class combo.
    ''' </summary>
    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BL As New BasicData.FrmSearchData
                BL.Frm = "11"
                BL.ShowDialog()
                If BL.NOR <> "0" Then
                    CmbClass.SelectedValue = BL.NOR
                End If
            Case Keys.Enter

        End Select
    End Sub
    ''' <summary>
    ''' Same pattern, using Frm "12" for the model combo.
    ''' </summary>
    Private Sub CmbModelName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbModelName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BL As New BasicData.FrmSearchData
                BL.Frm = "12"
                BL.ShowDialog()
                If BL.NOR <> "0" Then
                    CmbModelName.SelectedValue = BL.NOR
                End If
            Case Keys.Enter

        End Select
    End Sub
    ''' <summary>
    ''' Same pattern, using Frm "13" for the company combo.
    ''' </summary>
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BL As New BasicData.FrmSearchData
                BL.Frm = "13"
                BL.ShowDialog()
                If BL.NOR <> "0" Then
                    CmbCompany.SelectedValue = BL.NOR
                End If
            Case Keys.Enter

        End Select
    End Sub
    ''' <summary>
    ''' Same pattern, using Frm "15" for the unit combo.
    ''' </summary>
    Private Sub CmbUnitName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUnit.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BL As New BasicData.FrmSearchData
                BL.Frm = "15"
                BL.ShowDialog()
                If BL.NOR <> "0" Then
                    CmbUnit.SelectedValue = BL.NOR
                End If
            Case Keys.Enter

        End Select
    End Sub
    ''' <summary>
    ''' Each lookup loads code and name columns filtered by one MFrmValue into a combo through
    ''' filldataset, and all of them reuse one DataSet. Each combo is then set to value 0, which
    ''' FillGridSearch treats as "no filter".
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim SqlSt As String
        Dim ds As DataSet
        ' Sets up autocomplete on the two item number boxes and the item name box.
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")

        ds = New DataSet
        SqlSt = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=1"
        Clsmain.filldataset(CmbUnit, ds, SqlSt, "1")
        CmbUnit.SelectedValue = 0

        SqlSt = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, ds, SqlSt, "1")
        CmbGroups.SelectedValue = 0

        SqlSt = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, ds, SqlSt, "1")
        CmbClass.SelectedValue = 0

        SqlSt = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(CmbModelName, ds, SqlSt, "1")
        CmbModelName.SelectedValue = 0

        SqlSt = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, ds, SqlSt, "1")
        CmbCompany.SelectedValue = 0

        ' Unlike the other lists, CmbVan draws from CategoriesVat. FillGridSearch adds a TaxCode
        ' condition only when its value is not "0".
        SqlSt = "SELECT VatCode,VatNameArb,VatNameEng FROM CategoriesVat"
        Clsmain.filldataset(CmbVan, ds, SqlSt, "1")
        CmbVan.SelectedValue = 0
    End Sub
    '---------------------------------------------------------------------------------
    Private Sub SetThisFormPermissions()
        Dim Perms As New ClsPermissions
        ' BtnShow depends on permission 236. ProcessCmdKey checks BtnShow.Enabled before running a
        ' search, so F7 follows the same permission.
        BtnShow.Enabled = Perms.HasPermission(PermissionString, 236)
    End Sub


    ''' <summary>
    ''' Opens FrmItems as a child of the same MDI parent for the double-clicked row's ItemID. Any
    ''' failure, such as having no current row, exits silently.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value

            Dim frmItem = New BasicData.FrmItems
            frmItem.MdiParent = Me.MdiParent
            frmItem.GetItemNo(ItemNo)
            frmItem.Show()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub FillGridSearch()
        ' The wait form is shown and DoEvents runs so the form can paint before the query blocks
        ' the UI thread.
        Dim FP As New FrmPleaseWait
        FP.Show()
        Application.DoEvents()
        ' Each condition begins with " And " and is appended after "Where ID<>0", so any mix of
        ' filters stays valid. Errors are swallowed, but the wait form is still closed after the
        ' Try.
        Try
            Dim SqlOrder As String = ""
            Dim Sqlwhere As String = ""
            '--------------------------------------------------------------------------
            Dim code As String
            ' A value of "0" means no group filter. Otherwise the code list returned by
            ' LoadTreeGroup (level argument 2) goes inside IN (...).
            If CmbGroups.SelectedValue = "0" Then
            Else
                code = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                Sqlwhere = Sqlwhere & " And MDCodeGroup  in (" & code & ") "
            End If
            '--------------------------------------------------------------------------
            If CmbCompany.SelectedValue = "0" Then
            Else
                ' Same as the group filter, but uses MDCodeGroup1 and level argument 6.
                code = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                Sqlwhere = Sqlwhere & " And MDCodeGroup1  in (" & code & ") "
            End If
            '--------------------------------------------------------------------------
            If CmbClass.SelectedValue = 0 Then
            Else
                Sqlwhere = Sqlwhere & "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If
            '--------------------------------------------------------------------------
            If CmbModelName.SelectedValue = 0 Then
            Else
                Sqlwhere = Sqlwhere & "  And MDCodeGroup5=" & CmbModelName.SelectedValue & ""
            End If
            '--------------------------------------------------------------------------
            If Not CmbItemFromNo.Text.Trim = "" And Not CmbItemToNo.Text.Trim = "" Then
                Sqlwhere = Sqlwhere & " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf Not CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim = "" Then
                Sqlwhere = Sqlwhere & " And ItemID = @ItemFromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And Not CmbItemToNo.Text.Trim = "" Then
                Sqlwhere = Sqlwhere & " And ItemID = @ItemToNo"
            End If
            '--------------------------------------------------------------------------
            If Not CmbItemName.Text.Trim = "" Then
                Sqlwhere = Sqlwhere & "  And (ItemName like @ItemName or ItemNameEng like @ItemName)"
            End If
            '--------------------------------------------------------------------------
            If CmbUnit.SelectedValue = "0" Then
            Else
                Sqlwhere = Sqlwhere & "  And MDCodeUnit='" & CmbUnit.SelectedValue & "'"
            End If
            '--------------------------------------------------------------------------
            If CmbType.SelectedIndex = 0 Then
            Else
                ' The index is shifted by one: index 1 gives TypeItems=0, index 2 gives
                ' TypeItems=1, and index 0 means all types.
                Sqlwhere = Sqlwhere & "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If
            '--------------------------------------------------------------------------
            If CmbStats.SelectedIndex = 1 Then
                Sqlwhere = Sqlwhere & "  And StatsItems = 0"
            ElseIf CmbStats.SelectedIndex = 2 Then
                Sqlwhere = Sqlwhere & "  And StatsItems = 1"
            End If
            '--------------------------------------------------------------------------
            If CmbVan.SelectedValue <> "0" Then
                Sqlwhere = Sqlwhere & "  And TaxCode ='" & CmbVan.SelectedValue & "'"
            End If

            Dim ItemName, GroupsName, Units, CompanyName, ClassesName, ModelName As String
            ItemName = "" : GroupsName = "" : Units = "" : CompanyName = "" : ClassesName = "" : ModelName = ""
            ' The language decides which view columns are read. Their aliases are fixed, so the
            ' grid and the report see the same column names in both languages.
            If currentLanguage = "ar-Sa" Then
                ItemName = "ItemName"
                GroupsName = "GroupNameArb"
                Units = "UnitNameArb"
                CompanyName = "CompanyNameArb"
                ClassesName = "ClassNameArb"
                ModelName = "ModelNameArb"

            ElseIf currentLanguage = "en-Us" Then
                ItemName = "ItemNameEng"
                GroupsName = "GroupNameEng"
                Units = "UnitNameEng"
                CompanyName = "CompanyNameEng"
                ClassesName = "ClassNameEng"
                ModelName = "ModelNameEng"
            End If
            ' The same ORDER BY text is used inside ROW_NUMBER() OVER and at the end of the query,
            ' so Sr numbers the rows 1 to n in the order they are shown.
            If CmbOrder.SelectedIndex = 0 Then
                SqlOrder = " Order by ItemID DESC"
            ElseIf CmbOrder.SelectedIndex = 1 Then
                SqlOrder = " Order by " & ItemName & " DESC"
            ElseIf CmbOrder.SelectedIndex = 2 Then
                SqlOrder = " Order by  " & GroupsName & " DESC"
            ElseIf CmbOrder.SelectedIndex = 3 Then
                SqlOrder = " Order by  " & CompanyName & " DESC"
            ElseIf CmbOrder.SelectedIndex = 4 Then
                SqlOrder = " Order by  " & ClassesName & " DESC"
            ElseIf CmbOrder.SelectedIndex = 5 Then
                SqlOrder = " Order by  " & ModelName & " DESC"
            End If
            '--------------------------------------------------------------------------
            Ad = New SqlClient.SqlDataAdapter("Select ROW_NUMBER() OVER(" & SqlOrder & ") as Sr,ItemID," & ItemName & " As ItemName," & CompanyName & " As CompanyName," & ClassesName & " As ClassesName," & GroupsName & " as GroupsName," & ModelName & " As ModelName," & Units & " As Units from dbo.ViewItemsData Where ID<>0 " & Sqlwhere & "" & SqlOrder & "", SqlConstring)
            ' All three parameters are always added, including ones the built WHERE text may not
            ' reference.
            Ad.SelectCommand.Parameters.Add("@ItemFromNo", SqlDbType.NVarChar).Value = CmbItemFromNo.Text
            Ad.SelectCommand.Parameters.Add("@ItemToNo", SqlDbType.NVarChar).Value = CmbItemToNo.Text
            Ad.SelectCommand.Parameters.Add("@ItemName", SqlDbType.NVarChar).Value = "%" & CmbItemName.Text & "%"
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' The old rows are cleared before Fill so results from earlier searches do not pile up
            ' in the table.
            Tb.Clear()
            Ad.Fill(Tb, "ViewIndexOfItems")
            DGVINVOICE.DataSource = Tb.Tables("ViewIndexOfItems")
            ' Selects the last row once the grid is bound.
            MoveRow()
        Catch ex As Exception
        End Try
        '----------------------------------------------------------------------------
        Clsmain.DBOperation()
        FP.Close()
    End Sub
    Private Sub MoveRow()
        Try
            ' Moves the current cell to the ItemID cell of the final grid row. Errors, such as a
            ' missing ItemID column, are ignored.
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' F7 searches only while BtnShow is enabled. Escape closes the form.
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then FillGridSearch()
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog for bad cell
    ''' values.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs)
        BTNPRINTED()
    End Sub
    '---------------------------------------------------------------------------------
    Function BTNPRINTED()
        ' Does nothing when the grid is empty. It picks the Arabic or English .rpt file from the
        ' startup folder, passes Tb and its table name to SetvaluesForReport, then opens
        ' FrmMainReport with "2", "" and CostHide.
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                Dim PrintedBalance As String = ""
                Dim DSRep As New Reports.DSReport
                Dim ReportName As String = ""

                If currentLanguage = "ar-Sa" Then
                    ReportName = Application.StartupPath & "\InventoryIndexOfItems.rpt"

                ElseIf currentLanguage = "en-Us" Then
                    ReportName = Application.StartupPath & "\InventoryIndexOfItemsEng.rpt"
                End If


                Dim GetData As New Reports.ClsReport
                GetData.SetvaluesForReport(PrintedBalance, Tb, ReportName, "ViewIndexOfItems")

                Dim frm As New Reports.FrmMainReport
                frm.GetValueHi("2", "", CostHide)
                frm.Show()
            End If

        Catch ex As Exception

        End Try
    End Function
    '---------------------------------------------------------------------------------


    Private Sub FrmReportOfItemsData_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Runs after Load has filled the combos. It reads the permission string for the logged-in
        ' user and branch, then applies it to BtnShow.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
    End Sub

End Class
