' Lets the user filter stock items by group, company, class, model, item number range, name, type,
' branch, warehouse, size, colour and available quantity, lists the matching rows of dbo.ViewItems
' in a grid, and then sets StatusItem to 'True' or 'False' on the matching Quantity rows.
' FillGridSearch builds two filter strings side by side: Comm for the grid query, and SqlUp, kept
' in a field, which ITEMSSAVERECORD appends to its update. The item numbers and name are copied
' into fields at search time and bound as parameters to both commands by AddSearchParameters, so a
' save uses the filters of the last search, not the current combo text. Option Compare Text makes
' string comparisons such as the language checks case-insensitive.
Option Compare Text
Imports System.Data.SqlClient

Public Class FrmStopAllItems
    Private Clsmain As New Classes.ClsClasses
    Private Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim CostHide As Boolean = True
    ''' <summary>
    ''' WHERE clause for the Quantity update, rebuilt on each search; item-level filters sit in an
    ''' ItemID subquery and the stock-level filters are appended directly.
    ''' </summary>
    Dim SqlUp As String = ""
    Dim SearchItemFrom As String = ""
    Dim SearchItemTo As String = ""
    Dim SearchItemName As String = ""
    Private Sub FrmStopAllItems_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillComboBoxes()
        ' Index 0 of both combos means no filter in FillGridSearch.
        CmbType.SelectedIndex = 0
        CmbQtyBalance.SelectedIndex = 0
        ' ShowBatch decides whether displayed item names carry colour and size or the batch
        ' number.
        ModBaiscData.ShowBatch = Clsmain.GetEnter2("SettingSystem", "ShowNameBatch")
    End Sub
    ''' <summary>
    ''' Item number fields switch to an English keyboard; a failure to switch is ignored.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Name searches follow the UI language; any other language leaves the keyboard as it is.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub


    ''' <summary>
    ''' Pressing Ctrl opens the search dialog in mode "4" and copies its returned number into the
    ''' field once the dialog closes.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemFromNo.Text = Frm.NOR
        End Select
    End Sub
    Private Sub CmbItemToNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemToNo.Text = Frm.NOR
        End Select
    End Sub

    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "4"
                Frm.ShowDialog()
                CmbItemName.Text = Frm.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' A returned "0" means nothing was picked, so the current selection is kept.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "10"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbGroups.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbClass_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "11"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbClass.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbModelName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbModelName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "12"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbModelName.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "13"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbCompany.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbWarehouse_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "14"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbWarehouse.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub
    Private Sub CmbBranchName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "16"
                Frm.ShowDialog()
                If Frm.NOR <> "0" Then
                    CmbBranchName.SelectedValue = Frm.NOR
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Each lookup combo is loaded from MainData or BranchsAndWarehouse and set to 0, which
    ''' FillGridSearch treats as "all"; the branch combo instead starts on the logged-in branch.
    ''' </summary>
    Sub FillComboBoxes()
        Dim sql As String
        Dim ds As DataSet
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        ds = New DataSet
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, ds, sql, "1")
        CmbGroups.SelectedValue = 0
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, ds, sql, "1")
        CmbClass.SelectedValue = 0
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(CmbModelName, ds, sql, "1")
        CmbModelName.SelectedValue = 0
        sql = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=1"
        Clsmain.filldataset(CmbWarehouse, ds, sql, "1")
        CmbWarehouse.SelectedValue = 0
        sql = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, ds, sql, "1")
        CmbBranchName.SelectedValue = ModBaiscData.BranchID
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, ds, sql, "1")
        CmbCompany.SelectedValue = 0
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=19"
        Clsmain.filldataset(CmbSize, ds, sql, "1")
        CmbSize.SelectedValue = 0
        sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=18"
        Clsmain.filldataset(CmbColor, ds, sql, "1")
        CmbColor.SelectedValue = 0

    End Sub
    Private Sub SetThisFormPermissions()
        Dim Cls As New Classes.ClsPermissions
    End Sub

    ''' <summary>
    ''' Opens the item card for the double-clicked row's ItemID as a child of the same MDI parent;
    ''' errors, such as having no current row, are swallowed.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ModBaiscData.ItemNo = DGVINVOICE.CurrentRow.Cells("ItemID").Value
            Dim Frm As New FrmItems
            Frm.MdiParent = Me.MdiParent
            Frm.GetItemNo(ModBaiscData.ItemNo)
            Frm.Show()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shows a wait form, rebuilds both filter strings from the controls, fills the grid and moves
    ''' to the last row; query errors are swallowed, so the grid keeps its cleared state.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim wait As New Classes.FrmPleaseWait
        wait.Show()
        Application.DoEvents()
        Try
            Dim ORDERBY As String = ""
            Dim WHERE1, WHERE2, WHERE3, WHERE4, WHERE7 As String
            Dim Comm As String = ""

            ' Snapshot taken before the query so that a later save binds the same values even if
            ' the fields are edited afterwards.
            SearchItemFrom = CmbItemFromNo.Text
            SearchItemTo = CmbItemToNo.Text
            SearchItemName = CmbItemName.Text

            ' The list returned by LoadTreeGroup for the selected group is placed inside an IN
            ' clause on MDCodeGroup.
            If CmbGroups.SelectedValue = "0" Then
            Else
                Dim SEL22 As String = ""
                WHERE7 = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, SEL22, 2)
                Comm = Comm & " And MDCodeGroup  in (" & WHERE7 & ") "
            End If

            If CmbCompany.SelectedValue = "0" Then
            Else
                Dim SEL22 As String = ""
                WHERE7 = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, SEL22, 6)
                Comm = Comm & " And MDCodeGroup1  in (" & WHERE7 & ") "
            End If

            If CmbClass.SelectedValue = 0 Then
            Else
                Comm = Comm & " And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If

            If CmbModelName.SelectedValue = 0 Then
            Else
                Comm = Comm & "  And MDCodeGroup5=" & CmbModelName.SelectedValue & ""
            End If

            ' Both numbers give a range; only one gives an exact match on it. E.g. From "100" with
            ' To empty adds ItemID = @ItemFrom.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                Comm = Comm & " And ItemID Between @ItemFrom and @ItemTo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                Comm = Comm & " And ItemID = @ItemFrom"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                Comm = Comm & " And ItemID = @ItemTo"
            End If
            If CmbItemName.Text.Trim <> "" Then
                ' The name is matched as a substring of either the Arabic or the English item
                ' name.
                Comm = Comm & "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If

            If CmbType.SelectedIndex = 0 Then
            Else
                ' Type index is shifted down by one, so index 2 filters TypeItems=1.
                Comm = Comm & "  And TypeItems=" & CmbType.SelectedIndex - 1 & "" & ""
            End If
            ' Snapshot of the item-level filters for the update; the filters added below go to
            ' both Comm and SqlUp, so they apply to the Quantity rows themselves.
            SqlUp = " Where ItemID in (Select ItemID from Items Where ID<>0 " & Comm & ")"

            If CmbBranchName.SelectedValue = "0" Then
            Else
                Comm = Comm & "  And BranchID=" & CmbBranchName.SelectedValue & ""
                SqlUp = SqlUp & " And BranchID=" & CmbBranchName.SelectedValue & " "
            End If

            If CmbWarehouse.SelectedValue = "0" Then
            Else
                Comm = Comm & "  And WareHouseID=" & CmbWarehouse.SelectedValue & ""
                SqlUp = SqlUp & " And WareHouseID=" & CmbWarehouse.SelectedValue & " "
            End If

            If CmbSize.SelectedValue = "0" Then
            Else
                Comm = Comm & "  And SizeID=" & CmbSize.SelectedValue & ""
                SqlUp = SqlUp & " And SizeID=" & CmbSize.SelectedValue & " "
            End If


            If CmbColor.SelectedValue = "0" Then
            Else
                Comm = Comm & "  And ColorID=" & CmbColor.SelectedValue & ""
                SqlUp = SqlUp & " And ColorID=" & CmbColor.SelectedValue & " "
            End If

            ' Index 1 keeps positive, 2 negative and 3 zero available quantities; 0 adds no
            ' condition.
            If CmbQtyBalance.SelectedIndex = 1 Then
                Comm = Comm & "  And QuantityAv > 0"
                SqlUp = SqlUp & " And QuantityAv > 0"
            ElseIf CmbQtyBalance.SelectedIndex = 2 Then
                Comm = Comm & "  And QuantityAv < 0"
                SqlUp = SqlUp & "And QuantityAv < 0 "
            ElseIf CmbQtyBalance.SelectedIndex = 3 Then
                Comm = Comm & "  And QuantityAv = 0"
                SqlUp = SqlUp & " And QuantityAv = 0 "
            End If


            Dim ITMN As String = ""
            Dim ITMU As String = ""
            Dim BWW As String = ""
            Dim GTT As String = ""
            ' The UI language picks which name, unit, group and warehouse columns are read from
            ' the view.
            If currentLanguage = "ar-Sa" Then
                If ShowBatch Then
                    ' E.g. ItemName "Shirt", ColorName "Red", SizeName "L" displays "Shirt # Red
                    ' L"; a ColorName of '0' shows the plain name.
                    ITMN = "Case When  ColorName ='0' then ItemName  else ItemName +' # '+ ColorName + ' '+ SizeName end"
                Else
                    ' A non-empty batch number is appended after " # "; an empty one shows the
                    ' plain name.
                    ITMN = "Case When  BatchNo ='' then ItemName  else ItemName +' # '+ BatchNo end"
                End If
                GTT = "Groups"
                ITMU = "Units"
            ElseIf currentLanguage = "en-Us" Then
                If ShowBatch Then
                    ITMN = "Case When  ColorNameEng ='0' then ItemNameEng  else ItemNameEng +' # '+ ColorNameEng + ' '+ SizeNameEng end"
                Else
                    ITMN = "Case When  BatchNo ='' then ItemNameEng  else ItemNameEng +' # '+ BatchNo end"
                End If
                GTT = "GroupsEng"
                ITMU = "UnitsEng"
            End If
            If currentLanguage = "ar-Sa" Then
                BWW = "WarehouseName"
            ElseIf currentLanguage = "en-Us" Then
                BWW = "WarehouseNameEng"
            End If

            ' The same ordering drives ROW_NUMBER and the final sort, so Sr counts up in display
            ' order; within one item, branch and warehouse, higher Qty comes first.
            ORDERBY = " Order by ItemID,BranchID,WareHouseID,Qty DESC"
            ' The fixed BranchID <>'' condition gives every appended filter, each starting with
            ' And, something to follow.
            Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(" & ORDERBY & ") as Sr,ItemID," & ITMN & " as ItemName," & ITMU & " as Units," & GTT & " as Groups," & BWW & " as WareHouse, QuantityAv,StatusItem from dbo.ViewItems where  BranchID <>''  " & Comm & ORDERBY & "", SqlConstring)
            AddSearchParameters(Ad.SelectCommand)
            cmd = New SqlCommandBuilder(Ad)
            ' Cleared first so rows from the previous search don't pile up in the same table.
            Tb.Clear()
            Ad.Fill(Tb, "ViewIndexOfItems")
            DGVINVOICE.DataSource = Tb.Tables("ViewIndexOfItems")
            ' Places the current cell on the last grid row.
            MoveRow()
        Catch ex As Exception
        End Try
        ' Runs whether or not the query failed, before the wait form closes.
        Clsmain.DBOperation()
        wait.Close()
    End Sub
    ''' <summary>
    ''' All three parameters are always added, even when the command text uses none of them; the
    ''' values are bound as strings.
    ''' </summary>
    Private Sub AddSearchParameters(ByVal com As SqlCommand)
        com.Parameters.AddWithValue("@ItemFrom", SearchItemFrom)
        com.Parameters.AddWithValue("@ItemTo", SearchItemTo)
        com.Parameters.AddWithValue("@ItemName", SearchItemName)
    End Sub
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F7 and F5 act only while the Show and Save buttons are enabled, so key presses follow the
    ''' same permissions as clicks. The function returns False, leaving every key to its normal
    ''' handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled Then FillGridSearch()
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled Then BTNSAVESTOPITEMS()
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Handling the event stops the grid from showing its default error dialog for bad cell values.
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

    Private Sub FrmStopAllItems_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Loads the user's permission string for the branch currently selected in the branch
        ' combo.
        ModBaiscData.PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", ModBaiscData.UserLoginID, "BranchID", CmbBranchName.SelectedValue)
        SetThisFormPermissions()
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        Call BTNSAVESTOPITEMS()
    End Sub
    ''' <summary>
    ''' Needs grid rows from a search, because the update reuses SqlUp from that search. A result of
    ''' 2 is Cancel, which aborts; with neither option checked no prompt is shown.
    ''' </summary>
    Sub BTNSAVESTOPITEMS()
        If DGVINVOICE.Rows.Count > 0 Then
            If RbStop.Checked = True Then
                Dim ROS As String = MessageBox.Show(Clsmain.GetMsg("StopItems"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If ROS = 2 Then Exit Sub
            ElseIf RbNotstop.Checked = True Then
                Dim ROS As String = MessageBox.Show(Clsmain.GetMsg("UnStopItems"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If ROS = 2 Then Exit Sub
            End If
            Call ITEMSSAVERECORD()
        Else
            MessageBox.Show(Clsmain.GetMsg("ENTREITEMN"), Clsmain.GetMsg("HeaderRepN"))
        End If
    End Sub

    ''' <summary>
    ''' Runs the status update on Quantity and refreshes the grid only when at least one row
    ''' changed, so the new StatusItem values appear. Any error is swallowed without a message.
    ''' </summary>
    Private Sub ITEMSSAVERECORD()
        Try
            Dim Y As Short
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            cn.Open()
            Dim com As New SqlCommand
            com.Connection = cn
            com.CommandType = CommandType.Text
            If RbStop.Checked = True Then
                ' SqlUp still holds the @ItemFrom, @ItemTo and @ItemName references, which
                ' AddSearchParameters supplies below.
                com.CommandText = "Update Quantity Set StatusItem='True'" & SqlUp
            ElseIf RbNotstop.Checked = True Then
                com.CommandText = "Update Quantity Set StatusItem='False'" & SqlUp
            End If
            AddSearchParameters(com)
            Y = com.ExecuteNonQuery
            If Y > 0 Then
                FillGridSearch()
            Else
            End If
            com.Dispose()
            cn.Close()
        Catch ex As Exception
        End Try
    End Sub
End Class
