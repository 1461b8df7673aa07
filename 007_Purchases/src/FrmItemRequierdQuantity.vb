' Lists stock items whose available quantity has dropped to or below their reorder point while a
' request quantity is set, filtered by the combo boxes on the form. On load the filter lists are
' filled. On first show the list is queried, and then the user's permission string is read and
' applied to the buttons. Each query result lives in the shared dataset Tb under the table
' "ViewItemsRequiredQuantity". That table is bound to the grid, gets two trailing summary rows,
' and is handed as-is to the report. The transfer buttons rebuild the same filters into the shared
' SqlOrderQty text and then open either a purchase order form or a branch shortage order form.
Imports System.Data.SqlClient
Public Class FrmItemRequierdQuantity


    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Holds the grid's table across refreshes. It is cleared before each fill, and printing reads
    ''' it directly, so printing shows whatever the last search loaded.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' A new adapter and command builder are created on every search. These fields keep only the
    ''' latest pair.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Setting read on load. A value of True makes the item display name carry color and size;
    ''' otherwise it carries the batch number.
    ''' </summary>
    Dim ShowBatch As String = ""
#Region "Form"
    Private Sub FrmItemRequierdQuantity_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillComboBoxes()
        ' Index 0 of the type and status lists adds no filter in the queries, so the first search
        ' is unrestricted on both.
        CmbType.SelectedIndex = 0
        CmbStats.SelectedIndex = 0
        ShowBatch = Clsmain.GetEnter2("SettingSystem", "ShowNameBatch")
    End Sub

    ''' <summary>
    ''' Switches the input language to English when the item number box gets focus. Any failure is
    ''' ignored.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemFromNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Pressing Ctrl opens the search dialog in mode 4 and copies its NOR result into the box. On
    ''' Error Resume Next skips any failing statement and moves on.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BrowsFrm As New BasicData.FrmSearchData
                BrowsFrm.Frm = 4
                BrowsFrm.ShowDialog()
                CmbItemFromNo.Text = BrowsFrm.NOR
        End Select
    End Sub
    ''' <summary>
    ''' Same Ctrl lookup as the item number box, but it copies the dialog's NAMER result into the
    ''' name box.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BrowsFrm As New BasicData.FrmSearchData
                BrowsFrm.Frm = 4
                BrowsFrm.ShowDialog()
                CmbItemName.Text = BrowsFrm.NAMER
        End Select
    End Sub
    ''' <summary>
    ''' Ctrl lookup in search mode 10. The choice is applied only when NOR isn't "0", so a "0"
    ''' result keeps the current selection.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BrowsFrm As New BasicData.FrmSearchData
                BrowsFrm.Frm = 10
                BrowsFrm.ShowDialog()
                If BrowsFrm.NOR <> "0" Then CmbGroups.SelectedValue = BrowsFrm.NOR
        End Select

    End Sub
    ''' <summary>
    ''' Same guarded Ctrl lookup as the group box, using search mode 11.
    ''' </summary>
    Private Sub CmbClass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BrowsFrm As New BasicData.FrmSearchData
                BrowsFrm.Frm = 11
                BrowsFrm.ShowDialog()
                If BrowsFrm.NOR <> "0" Then CmbClass.SelectedValue = BrowsFrm.NOR
        End Select

    End Sub
    ''' <summary>
    ''' Same guarded Ctrl lookup, using search mode 16 for the branch list.
    ''' </summary>
    Private Sub CmbBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BrowsFrm As New BasicData.FrmSearchData
                BrowsFrm.Frm = 16
                BrowsFrm.ShowDialog()
                If BrowsFrm.NOR <> "0" Then CmbBranchName.SelectedValue = BrowsFrm.NOR
        End Select

    End Sub
    ''' <summary>
    ''' Same guarded Ctrl lookup, using search mode 12.
    ''' </summary>
    Private Sub CmbModelName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbModelName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BrowsFrm As New BasicData.FrmSearchData
                BrowsFrm.Frm = 12
                BrowsFrm.ShowDialog()
                If BrowsFrm.NOR <> "0" Then CmbModelName.SelectedValue = BrowsFrm.NOR
        End Select

    End Sub
    ''' <summary>
    ''' Same guarded Ctrl lookup, using search mode 13.
    ''' </summary>
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BrowsFrm As New BasicData.FrmSearchData
                BrowsFrm.Frm = 13
                BrowsFrm.ShowDialog()
                If BrowsFrm.NOR <> "0" Then CmbCompany.SelectedValue = BrowsFrm.NOR
        End Select

    End Sub
    ''' <summary>
    ''' Same guarded Ctrl lookup, using search mode 14 for the warehouse list.
    ''' </summary>
    Private Sub CmbWarehouse_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbWarehouse.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BrowsFrm As New BasicData.FrmSearchData
                BrowsFrm.Frm = 14
                BrowsFrm.ShowDialog()
                If BrowsFrm.NOR <> "0" Then CmbWarehouse.SelectedValue = BrowsFrm.NOR
        End Select

    End Sub

    ''' <summary>
    ''' Fills every filter combo through filldataset, from MainData rows picked by MFrmValue or from
    ''' BranchsAndWarehouse rows picked by BWType. Most combos are then set to 0, and the search
    ''' treats that value as "no filter".
    ''' </summary>
    Public Sub FillComboBoxes()
        Dim Tm As New DataSet
        Dim SQl As String
        ' Sets up autocomplete on the item number and item name boxes.
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemName, "")
        SQl = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, Tm, SQl, "1")
        CmbGroups.SelectedValue = 0


        SQl = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=1"
        Clsmain.filldataset(CmbWarehouse, Tm, SQl, "1")
        CmbWarehouse.SelectedValue = 0
        ' When WarehousePosID isn't "0", the warehouse is fixed to it and the box is locked, so
        ' every search is limited to that warehouse.
        If WarehousePosID <> "0" Then
            CmbWarehouse.SelectedValue = WarehousePosID
            CmbWarehouse.Enabled = False
        End If

        SQl = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, Tm, SQl, "1")
        CmbClass.SelectedValue = 0

        SQl = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=15"
        Clsmain.filldataset(CmbModelName, Tm, SQl, "1")
        CmbModelName.SelectedValue = 0

        SQl = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, Tm, SQl, "1")
        CmbCompany.SelectedValue = 0

        SQl = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, Tm, SQl, "1")
        ' Defaults to the login branch rather than 0, so results are limited to that branch unless
        ' the user changes it.
        CmbBranchName.SelectedValue = BranchID


        SQl = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=19"
        Clsmain.filldataset(CmbSize, Tm, SQl, "1")
        CmbSize.SelectedValue = 0

        SQl = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=18"
        Clsmain.filldataset(CmbColor, Tm, SQl, "1")
        CmbColor.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Enables each control by checking PermissionString for a numeric permission code.
    ''' PermissionString must already be loaded, which the Shown handler does just before calling
    ''' this.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim Clspms As New Classes.ClsPermissions

        CmbBranchName.Enabled = Clspms.HasPermission(PermissionString, 403)
        BtnShow.Enabled = Clspms.HasPermission(PermissionString, 234)
        BtnPrint.Enabled = Clspms.HasPermission(PermissionString, 235)
        BtnTransfer.Enabled = Clspms.HasPermission(PermissionString, 183)
        BtnSubBranch.Enabled = Clspms.HasPermission(PermissionString, 671)
    End Sub

    ''' <summary>
    ''' Sums column T over every row of the result table and rounds to 2 places. For example, 3.456
    ''' and 2 give 5.46. An empty table yields an empty string, which Val turns into 0. Any
    ''' exception also returns 0.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewItemsRequiredQuantity").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function
    ''' <summary>
    ''' Appends a "=====" separator row and then a total row labelled by the "TotalN" message. The
    ''' total row carries the sums of RequestQuantity and Quantity. These rows belong to the table
    ''' itself, so they are printed too and count toward the grid's row total.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim NewrowBank As DataRow
            NewrowBank = Tb.Tables("ViewItemsRequiredQuantity").NewRow
            NewrowBank("Units") = "====="
            Tb.Tables("ViewItemsRequiredQuantity").Rows.Add(NewrowBank)
            NewrowBank = Tb.Tables("ViewItemsRequiredQuantity").NewRow
            NewrowBank("Units") = Clsmain.GetMsg("TotalN")
            ' The separator row added above has no value in these columns, so it does not change
            ' the sums.
            NewrowBank("RequestQuantity") = SumTotal("RequestQuantity")
            NewrowBank("Quantity") = SumTotal("Quantity")
            Tb.Tables("ViewItemsRequiredQuantity").Rows.Add(NewrowBank)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' F7 refreshes the list, F4 prints when the print button is enabled, and Escape closes the
    ''' form. The function never sets a result, so it returns False.
    ''' </summary>
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            LoadDispaySearchAddItem()
        End If

        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then BTNPRINTED()
        End If

        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Shows a wait form, and DoEvents lets it paint before the query blocks. The method then
    ''' appends an " And ..." clause for each filter that is set, runs the query into Tb, binds the
    ''' grid and adds totals. Any error is swallowed.
    ''' </summary>
    Private Sub LoadDispaySearchAddItem()
        Dim FrmLoadFrm As New Classes.FrmPleaseWait
        FrmLoadFrm.Show()
        Application.DoEvents()
        Try
            Dim Where As String = ""
            Dim WhereGroup As String = ""
            Dim TreeGro As String
            ' A value of "0" adds nothing. Otherwise the list LoadTreeGroup returns for the chosen
            ' code is placed in an IN clause.
            If CmbGroups.SelectedValue = "0" Then
            Else
                TreeGro = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                Where += " And MDCodeGroup  in (" & TreeGro & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                TreeGro = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                Where += " And MDCodeGroup1  in (" & TreeGro & ") "
            End If

            ' Both numbers filled gives a BETWEEN range. For example, a from number of "100" with
            ' an empty to number gives ItemID = @ItemFromNo, and the reverse case uses @ItemToNo.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                Where += " And ItemID Between @ItemFromNo and @ItemToNo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                Where += " And ItemID = @ItemFromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                Where += " And ItemID = @ItemToNo"
            End If

            ' Matches the text as a substring of either the Arabic or the English item name
            ' through the @ItemName parameter.
            If CmbItemName.Text.Trim <> "" Then Where += "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"

            If CmbClass.SelectedValue = "0" Then
            Else
                Where += "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
            End If

            If CmbBranchName.SelectedValue = "0" Then
            Else
                Where += "  And BranchID=" & CmbBranchName.SelectedValue & ""
            End If
            If CmbModelName.SelectedValue = 0 Then
            Else
                Where += "  And MDCodeGroup5=" & CmbModelName.SelectedValue & ""
            End If

            If CmbWarehouse.SelectedValue = "0" Then
            Else
                Where += "  And WareHouseID=" & CmbWarehouse.SelectedValue & ""
            End If
            If CmbSize.SelectedValue = "0" Then
            Else
                Where += "  And SizeID=" & CmbSize.SelectedValue & ""
            End If
            If CmbColor.SelectedValue = "0" Then
            Else
                Where += "  And ColorID=" & CmbColor.SelectedValue & ""
            End If

            ' Status index 1 selects StatsItems 0, index 2 selects StatsItems 1, and index 0 adds
            ' no filter.
            If CmbStats.SelectedIndex = 1 Then
                Where += "  And StatsItems = 0"
            ElseIf CmbStats.SelectedIndex = 2 Then
                Where += "  And StatsItems = 1"
            End If

            ' The type index is shifted down by one. For example, index 2 filters TypeItems=1.
            If CmbType.SelectedIndex = 0 Then
            Else
                Dim indx As Integer = CmbType.SelectedIndex
                Where += "  And TypeItems=" & indx - 1 & ""
            End If

            Dim ColNamebatch As String = ""
            Dim ColNameWareh As String = ""
            Dim ColNameUnit As String = ""

            ' Picks the language-specific name, unit and warehouse columns. With ShowBatch, the
            ' name gets color and size appended unless the color is '0'. Otherwise it gets the
            ' batch number unless that is empty.
            If currentLanguage = "ar-Sa" Then
                If ShowBatch = True Then
                    ColNamebatch = "Case When  ColorName ='0' then ItemName  else ItemName +' # '+ ColorName + ' '+ SizeName end"
                Else
                    ColNamebatch = "Case When  BatchNo ='' then ItemName  else ItemName +' # '+ BatchNo end"
                End If
                ColNameWareh = "WarehouseName"
                ColNameUnit = "Units"

            ElseIf currentLanguage = "en-Us" Then

                If ShowBatch = True Then
                    ColNamebatch = "Case When  ColorNameEng ='0' then ItemNameEng  else ItemNameEng +' # '+ ColorNameEng + ' '+ SizeNameEng end"
                Else
                    ColNamebatch = "Case When  BatchNo ='' then ItemNameEng  else ItemNameEng +' # '+ BatchNo end"
                End If
                ColNameWareh = "WarehouseNameEng"
                ColNameUnit = "UnitsEng"
            End If
            ' Base rule: a positive request quantity and available stock at or below the reorder
            ' point. For example, with a point of 10 and a request of 20, stock of 7 is listed but
            ' stock of 12 is not. Sr numbers the rows in ItemID order.
            Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(Order by ItemID) as Sr,ItemID," & ColNamebatch & " as ItemName," & ColNameUnit & " as Units," & ColNameWareh & " as WarehouseName,RequestQuantity,RequestPoint, QuantityAv as Quantity from ViewItems   where RequestQuantity>0 and QuantityAv<=RequestPoint " & Where & " Order by ItemID", SqlConstring)
            ' All three parameters are always added, even when the WHERE text does not use them.
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFromNo", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemToNo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            cmd = New SqlCommandBuilder(Ad)
            ' Emptying Tb first stops repeated searches from piling up old rows and old total
            ' rows.
            Tb.Clear()
            Ad.Fill(Tb, "ViewItemsRequiredQuantity")
            DGVINVOICE.DataSource = Tb.Tables("ViewItemsRequiredQuantity")
            ' Totals are appended after binding, and MoveRow then puts the current cell on the
            ' last row, the total row.
            ADDTotal()
            MoveRow()
        Catch ex As Exception
        End Try
        ' Runs after the try block, so it runs whether or not the query failed. The wait form is
        ' then closed.
        Clsmain.DBOperation()
        FrmLoadFrm.Close()
    End Sub
    Private Sub MoveRow()
        Try
            ' Selects the ItemID cell of the last grid row, if there is one.
            If DGVINVOICE.Rows.Count > 0 Then DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", DGVINVOICE.Rows.Count - 1)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the item form for the current row's ItemID as a child of the same MDI parent. Errors
    ''' are swallowed.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            Dim FrmInvoic As New BasicData.FrmItems
            FrmInvoic.MdiParent = MdiParent
            FrmInvoic.GetItemNo(DGVINVOICE.CurrentRow.Cells("ItemID").Value)
            FrmInvoic.Show()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Handling this event keeps the grid from showing its own data error dialog.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub
#End Region
#Region "Buttons & Menu"
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        LoadDispaySearchAddItem()
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Picks the Arabic or English report file by UI language. It passes the current Tb, including
    ''' the summary rows, with an empty filter string to the report class, then opens the report
    ''' viewer. The data is not queried again.
    ''' </summary>
    Public Function BTNPRINTED()
        Try
            Dim WhereStr As String = ""
            Dim RP As String = ""
            If currentLanguage = "ar-Sa" Then
                RP = Application.StartupPath & "\ItemsRequiredQuantity.rpt"
            ElseIf currentLanguage = "en-Us" Then
                RP = Application.StartupPath & "\ItemsRequiredQuantityEng.rpt"
            End If
            Dim Report As New Reports.ClsReport
            Report.SetvaluesForReport(WhereStr, Tb, RP, "ViewItemsRequiredQuantity")
            Dim Frm As New Reports.FrmMainReport
            Frm.Show()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' The list is loaded before permissions are read, and the buttons are enabled or disabled only
    ''' afterwards.
    ''' </summary>
    Private Sub FrmItemRequierdQuantity_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        LoadDispaySearchAddItem()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    Private Sub BtnTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTransfer.Click
        TrasferToOrder("O")
    End Sub
    ''' <summary>
    ''' Builds the order query for the current filters and opens the matching order form. "O" opens
    ''' a purchase order and "S" a branch shortage order; any other value opens nothing.
    ''' </summary>
    Public Function TrasferToOrder(ByVal T As String)
        Try
            ' Continues only with more than two grid rows. Two is the count that ADDTotal's
            ' separator and total rows alone would give.
            If DGVINVOICE.Rows.Count > 2 Then

            Else
                Exit Function
            End If
            ' Only a Yes answer to the confirmation goes on. Anything else leaves through the Else
            ' branch.
            If MessageBox.Show(Clsmain.GetMsg("ConN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3) = vbYes Then
                Dim Where As String = ""
                Dim TreeGro As String
                ' Same filters as the search, but the values are written into the text with single
                ' quotes doubled, because SqlOrderQty is plain text with no parameters.
                If CmbGroups.SelectedValue = "0" Then
                Else
                    TreeGro = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                    Where += " And MDCodeGroup  in (" & TreeGro & ") "
                End If
                If CmbCompany.SelectedValue = "0" Then
                Else
                    TreeGro = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                    Where += " And MDCodeGroup1  in (" & TreeGro & ") "
                End If

                If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                    Where += " And ItemID Between N'" & CmbItemFromNo.Text.Replace("'", "''") & "' and N'" & CmbItemToNo.Text.Replace("'", "''") & "'"
                ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                    Where += " And ItemID = N'" & CmbItemFromNo.Text.Replace("'", "''") & "'"
                ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                    Where += " And ItemID = N'" & CmbItemToNo.Text.Replace("'", "''") & "'"
                End If

                If CmbItemName.Text.Trim <> "" Then Where += "  And (ItemName like N'%" & CmbItemName.Text.Replace("'", "''") & "%' or ItemNameEng like N'%" & CmbItemName.Text.Replace("'", "''") & "%')"

                If CmbClass.SelectedValue = "0" Then
                Else
                    Where += "  And MDCodeGroup2=" & CmbClass.SelectedValue & ""
                End If

                If CmbBranchName.SelectedValue = "0" Then
                Else
                    Where += "  And BranchID=" & CmbBranchName.SelectedValue & ""
                End If
                If CmbModelName.SelectedValue = 0 Then
                Else
                    Where += "  And MDCodeGroup5=" & CmbModelName.SelectedValue & ""
                End If

                If CmbWarehouse.SelectedValue = "0" Then
                Else
                    Where += "  And WareHouseID=" & CmbWarehouse.SelectedValue & ""
                End If
                If CmbSize.SelectedValue = "0" Then
                Else
                    Where += "  And SizeID=" & CmbSize.SelectedValue & ""
                End If
                If CmbColor.SelectedValue = "0" Then
                Else
                    Where += "  And ColorID=" & CmbColor.SelectedValue & ""
                End If

                If CmbStats.SelectedIndex = 1 Then
                    Where += "  And StatsItems = 0"
                ElseIf CmbStats.SelectedIndex = 2 Then
                    Where += "  And StatsItems = 1"
                End If

                If CmbType.SelectedIndex = 0 Then
                Else
                    Dim indx As Integer = CmbType.SelectedIndex
                    Where += "  And TypeItems=" & indx - 1 & ""
                End If
                Dim NamebatchStr As String = ""
                If currentLanguage = "ar-Sa" Then
                    If ShowBatch = True Then
                        NamebatchStr = "Case When  ColorName ='0' then ItemName  else ItemName +' # '+ ColorName + ' '+ SizeName end"
                    Else
                        NamebatchStr = "Case When  BatchNo ='' then ItemName  else ItemName +' # '+ BatchNo end"
                    End If
                ElseIf currentLanguage = "en-Us" Then

                    If ShowBatch = True Then
                        NamebatchStr = "Case When  ColorNameEng ='0' then ItemNameEng  else ItemNameEng +' # '+ ColorNameEng + ' '+ SizeNameEng end"
                    Else
                        NamebatchStr = "Case When  BatchNo ='' then ItemNameEng  else ItemNameEng +' # '+ BatchNo end"
                    End If

                End If
                ' Selects the same items straight from ViewItems, not from the grid. Columns are
                ' mapped to order line fields: RequestQuantity becomes Quantity, PriceCost becomes
                ' Price, and PriceAverage becomes CostPrice. Bonus, totals, discount, tax and net
                ' start at 0.
                SqlOrderQty = "SELECT  ItemID," & NamebatchStr & " as CmbItemNameD,MDCodeUnit as UnitID,WareHouseID,RequestQuantity as Quantity,PriceCost as Price,Qty as QuantityFull,0 as QuantityBouns,0 as TotalDetails,0 as DiscountDetails ,0 as TaxDetails ,0 as NetDetails,PriceAverage as CostPrice,0 as OtherPrice,0 as OfferItem,'' as SerialNo,'' as NotesItem,0 as ProductItem, AmountVan as TaxPerItem,TaxCode,AmountVan,TaxCode as ItemTaxCode  from ViewItems   where RequestQuantity>0 and QuantityAv<=RequestPoint " & Where & " Order by ItemID"
                If T = "O" Then
                    Dim Frm As New FrmOrderPurchase
                    Frm.MdiParent = MdiParent
                    Frm.Show()
                ElseIf T = "S" Then
                    Dim Frm As New FrmOrderShortagesBranches
                    Frm.MdiParent = MdiParent
                    Frm.Show()
                End If
            Else
                Exit Function
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Sends the same item selection to a branch shortage order instead of a purchase order.
    ''' </summary>
    Private Sub BtnSubBranch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubBranch.Click
        TrasferToOrder("S")
    End Sub
    ''' <summary>
    ''' Sets the input language to match the UI language while the user types an item name.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
    ''' <summary>
    ''' Same Ctrl lookup as the from number box, filling the upper bound of the item number range.
    ''' </summary>
    Private Sub CmbItemToNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim BrowsFrm As New BasicData.FrmSearchData
                BrowsFrm.Frm = 4
                BrowsFrm.ShowDialog()
                CmbItemToNo.Text = BrowsFrm.NOR
        End Select
    End Sub
#End Region
End Class
