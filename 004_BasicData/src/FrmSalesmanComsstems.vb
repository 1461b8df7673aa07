' Lets the user set per-item commissions for one salesman in the current branch. The left grid
' (DGVINVOICER, backed by Tb) lists items filtered by group, company, item-number range and name.
' The right grid (DGVINVOICE, backed by Tb1) holds that salesman's commission rows. Clicking rows
' records the pending selection in RecordIndexIn and RecordIndexDe, the add buttons copy items
' into Tb1 with the entered amount and type, and saving replaces the stored rows in one
' transaction. Option Compare Text makes string comparisons such as the currentLanguage checks
' case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports Classes


Public Class FrmSalesmanComsstems
    Dim ClsPer As New ClsPermissions
    Dim Clsmain As New ClsClasses
    Dim X As Boolean = True
    ''' <summary>
    ''' Item search results shown in DGVINVOICER; cleared and refilled by FillGridSearch.
    ''' </summary>
    Dim Tb As New DataTable
    ''' <summary>
    ''' Commission rows shown in DGVINVOICE. BtnAddItem, EditItems and SaveRecordItems read and
    ''' write its ItemID, ItemName, AmountCom, TypeComNa and TypeCom columns.
    ''' </summary>
    Dim Tb1 As New DataTable
    ''' <summary>
    ''' Shared by both fill methods and reassigned on each call, so it only refers to the most
    ''' recent query.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Row index, as text, of the last clicked commission row; used by BtnDeleteOne_Click.
    ''' </summary>
    Dim RecordIndexDe As String = ""
    ''' <summary>
    ''' Item ID, not a row index, of the last clicked search row. Empty means BtnAddItem adds every
    ''' search row.
    ''' </summary>
    Dim RecordIndexIn As String = ""
    ''' <summary>
    ''' Set by the caller before the form loads; FillComboBoxes preselects this salesman.
    ''' </summary>
    Public SalesmanID As String = ""


    ''' <summary>
    ''' Setting CmbTypeCom first raises its SelectedIndexChanged, which sets the "%" label and a
    ''' zero amount. The permission string must be loaded before SetThisFormPermissions reads it.
    ''' </summary>
    Private Sub FrmSalesmanComsstems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CmbTypeCom.SelectedIndex = 0
        FillComboBoxes()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
    End Sub
    Private Sub SetThisFormPermissions()
        ' Handlers that turn BtnSave on call this right after, so permission 857 still decides
        ' whether saving is possible.
        BtnSave.Enabled = ClsPer.HasPermission(PermissionString, 857)
    End Sub
    Sub FillComboBoxes()
        Dim D2 As New DataSet
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        Dim SqlText As String
        SqlText = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, D2, SqlText, "1")
        ' A value of "0" means no group filter in FillGridSearch; the company combo below follows
        ' the same rule.
        CmbGroups.SelectedValue = 0
        SqlText = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, D2, SqlText, "1")
        CmbCompany.SelectedValue = 0
        SqlText = "SELECT SalesManCode,SalName,SalNameEng FROM SalesManInfo where BranchID=" & BranchID & ""
        Clsmain.filldataset(CmbNameSalesman, D2, SqlText, "4")
        ' Changing the selection can raise CmbNameSalesman_SelectedIndexChanged, which loads this
        ' salesman's saved commissions.
        CmbNameSalesman.SelectedValue = SalesmanID
    End Sub
    ''' <summary>
    ''' Ctrl opens the salesman search dialog. A returned NOR of "0" leaves the current selection
    ''' unchanged, and On Error Resume Next ignores any failure.
    ''' </summary>
    Private Sub CmbNameSalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameSalesman.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                If CmbNameSalesman.Enabled = False Then Exit Sub
                Dim F As New FrmSearchData
                F.Frm = "26"
                F.ShowDialog()
                If F.NOR <> "0" Then
                    CmbNameSalesman.SelectedValue = F.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Builds the item query from the filters, binds it to the left grid, then reloads the
    ''' commission grid so the name filter applies to both. Any exception is swallowed, which leaves
    ''' the grids as they were.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim frmwait As New FrmPleaseWait()
        Try
            Dim wherestmnt As String = ""
            Dim DisplayFiledEn As String = ""
            Dim DisplayFiled As String = ""
            Dim Str As String
            If CmbGroups.SelectedValue = "0" Then
            Else
                ' LoadTreeGroup's result is pasted into an IN list, so the filter covers whatever
                ' codes it returns for the chosen group.
                Str = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                wherestmnt += " And MDCodeGroup  in (" & Str & ") "
            End If

            If CmbCompany.SelectedValue = "0" Then
            Else
                Str = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                wherestmnt += " And MDCodeGroup1  in (" & Str & ") "
            End If
            ' Both numbers give a range; one alone gives an exact match. For example, From "100"
            ' with an empty To adds "ItemID = @FromNo".
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                wherestmnt += " And ItemID Between @FromNo and @ToNo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                wherestmnt += " And ItemID = @FromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                wherestmnt += " And ItemID = @ToNo"
            End If
            If CmbItemName.Text.Trim <> "" Then
                wherestmnt += "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If

            ' Picks the item and unit name columns that match the interface language.
            If currentLanguage = "ar-Sa" Then
                DisplayFiledEn = "ItemName"
                DisplayFiled = "MName"
            ElseIf currentLanguage = "en-Us" Then
                DisplayFiledEn = "ItemNameEng"
                DisplayFiled = "MNameEng"
            End If

            ' The fixed condition ItemID <> '' lets every added filter begin with "And".
            ' ROW_NUMBER fills the Sr1 serial column, and the subquery turns the unit code into a
            ' name.
            Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY ID) as Sr1,ItemID as ItemID1," & DisplayFiledEn & " as ItemName1, (Select " & DisplayFiled & " from MainData  Where MDCode=Items.MDCodeUnit) AS Unit1 FROM Items Where  ItemID <>'' " & wherestmnt & " Order By ID ", SqlConstring)
            ' All three parameters are always added, even when the clause does not use them.
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first keeps rows from piling up across searches.
            Tb.Clear()
            Ad.Fill(Tb)
            DGVINVOICER.DataSource = Tb

            FillGridCommission()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads the selected salesman's commission rows for this branch, optionally filtered by item
    ''' name.
    ''' </summary>
    Private Sub FillGridCommission()
        Try
            Dim wherestmnt As String = ""
            Dim DisplayFiledEn As String = ""
            Dim DisplayFiled As String = ""
            If CmbItemName.Text.Trim <> "" Then
                wherestmnt += "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If
            If currentLanguage = "ar-Sa" Then
                DisplayFiledEn = "ItemName"
                DisplayFiled = "MName"
            ElseIf currentLanguage = "en-Us" Then
                DisplayFiledEn = "ItemNameEng"
                DisplayFiled = "MNameEng"
            End If

            ' Sr is a placeholder that DGVINVOICE_RowsAdded overwrites. TypeCom 0 is shown as "%"
            ' and any other value as "*", the same symbols Label39 uses.
            Ad = New SqlDataAdapter("SELECT 0 as Sr,ItemID," & DisplayFiledEn & " as ItemName, Amount as AmountCom,Case when  TypeCom=0 then N'%' Else '*' End as TypeComNa,TypeCom  FROM View_SalesmanCommItems Where  SalesmanID =@SalesmanID and BranchID=@BranchID" & wherestmnt & " Order By ID ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@SalesmanID", Convert.ToString(CmbNameSalesman.SelectedValue))
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            cmd = New SqlCommandBuilder(Ad)
            Tb1.Clear()
            Ad.Fill(Tb1)
            DGVINVOICE.DataSource = Tb1
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Renumbers the Sr column from 1 each time rows are added; three rows become 1, 2, 3. The
    ''' new-row placeholder is skipped.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim i As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then row.Cells("Sr").Value = i
                i = i + 1
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Item numbers are typed with the English keyboard layout.
    ''' </summary>
    Private Sub CmbItemNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemFromNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Ctrl opens the item search dialog and puts the chosen item number into the From box.
    ''' </summary>
    Private Sub CmbItemNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim F As New FrmSearchData
                F.Frm = "4"
                F.ShowDialog()
                CmbItemFromNo.Text = F.NOR
        End Select
    End Sub
    ''' <summary>
    ''' Same search dialog as the item-number boxes, but it fills in the chosen item's name (NAMER).
    ''' </summary>
    Private Sub CmbItemName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim F As New FrmSearchData
                F.Frm = "4"
                F.ShowDialog()
                CmbItemName.Text = F.NAMER
        End Select
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Enter moves focus as Tab does. F7 and F8 act like Show and Save, but only while those
    ''' buttons are enabled. The function returns False, so normal key processing still runs.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then SendKeys.Send("{TAB}")
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            End If
        End If
        If keyData = Keys.F8 Then
            If BtnSave.Enabled = True Then
                SaveRecordItems()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Handling this event stops the grid's default error dialog when a cell value cannot be shown
    ''' or converted.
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
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        SaveRecordItems()
    End Sub
    ''' <summary>
    ''' Adding requires a selected salesman and a nonzero amount. Val turns unparseable text into 0,
    ''' so it is rejected too.
    ''' </summary>
    Function Validations() As Boolean
        Dim Info As Boolean = True

        If CmbNameSalesman.SelectedValue = 0 Then
            MessageBox.Show(Clsmain.GetMsg("SelectSalesmanN"), Clsmain.GetMsg("HeaderRepN"))
            CmbNameSalesman.Focus()
            Return False
        ElseIf Val(TxtTaxAmount.Text) = 0 Then
            MessageBox.Show(Clsmain.GetMsg("SelectCommissoin"), Clsmain.GetMsg("HeaderRepN"))
            TxtTaxAmount.Focus()
            Return False
        Else
        End If
        Return Info
    End Function
    ''' <summary>
    ''' Returns the row index, as text, of the first commission row whose ItemID equals It, or "" if
    ''' there is none. For example, a match on the third row gives "2".
    ''' </summary>
    Public Function IsValis(ByVal It As String) As String
        Try
            IsValis = ""
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.Cells("ItemID").Value = It Then
                    IsValis = row.Cells("ItemID").RowIndex.ToString()
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Overwrites an existing commission row with the current amount and type; setting CurrentCell
    ''' brings that row into view.
    ''' </summary>
    Public Function EditItems(ByVal ROW As Integer, ByVal ItemID As String, ByVal ItemName As String)

        DGVINVOICE.CurrentCell = DGVINVOICE(1, ROW)
        DGVINVOICE.Rows(ROW).Cells("ItemID").Value = ItemID
        DGVINVOICE.Rows(ROW).Cells("ItemName").Value = ItemName
        DGVINVOICE.Rows(ROW).Cells("AmountCom").Value = Val(TxtTaxAmount.Text)
        DGVINVOICE.Rows(ROW).Cells("TypeComNa").Value = Label39.Text
        DGVINVOICE.Rows(ROW).Cells("TypeCom").Value = CmbTypeCom.SelectedIndex
        Return Nothing

    End Function
    ''' <summary>
    ''' One item is handled when RecordIndexIn is set; otherwise every search row is. An item
    ''' already in Tb1 is updated in place, so each item appears at most once.
    ''' </summary>
    Private Sub BtnAddItem()
        Try
            If Validations() = True Then
                If RecordIndexIn <> "" Then
                    If IsValis(RecordIndexIn) = "" Then
                        Dim dr As DataRow
                        dr = Tb1.NewRow
                        dr.Item("ItemID") = RecordIndexIn
                        ' Takes the name from the current search row, which the click that set
                        ' RecordIndexIn made current.
                        dr.Item("ItemName") = DGVINVOICER.CurrentRow.Cells("ItemName1").Value
                        dr.Item("AmountCom") = Val(TxtTaxAmount.Text)
                        dr.Item("TypeComNa") = Label39.Text
                        dr.Item("TypeCom") = CmbTypeCom.SelectedIndex
                        Tb1.Rows.Add(dr)
                        DGVINVOICE.DataSource = Tb1
                    Else
                        EditItems(IsValis(RecordIndexIn), RecordIndexIn, DGVINVOICER.CurrentRow.Cells("ItemName1").Value)
                    End If

                Else
                    For Each row As DataGridViewRow In DGVINVOICER.Rows
                        If row.IsNewRow Then Continue For
                        If IsValis(row.Cells("ItemID1").Value.ToString) = "" Then
                            Dim dr As DataRow
                            dr = Tb1.NewRow
                            dr.Item("ItemID") = row.Cells("ItemID1").Value.ToString
                            dr.Item("ItemName") = row.Cells("ItemName1").Value.ToString
                            dr.Item("AmountCom") = Val(TxtTaxAmount.Text)
                            dr.Item("TypeComNa") = Label39.Text
                            dr.Item("TypeCom") = CmbTypeCom.SelectedIndex
                            Tb1.Rows.Add(dr)
                        Else
                            EditItems(IsValis(row.Cells("ItemID1").Value.ToString), row.Cells("ItemID1").Value.ToString, row.Cells("ItemName1").Value.ToString)
                        End If
                    Next
                    DGVINVOICE.DataSource = Tb1
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Deletes all of this salesman's stored rows for the branch, then inserts each grid row, all
    ''' in one transaction. If any step fails, the rollback keeps the previously saved rows.
    ''' </summary>
    Private Sub SaveRecordItems()
        Dim i As Integer
        Dim SqlConn As New SqlConnection()
        Dim SqlScriptt As String
        SqlConn.ConnectionString = SqlConstring
        SqlConn.Open()
        Dim sqlTrans As SqlTransaction
        Dim SqlCmd As New SqlCommand()
        SqlCmd.Connection = SqlConn
        sqlTrans = SqlConn.BeginTransaction
        SqlCmd.Transaction = sqlTrans
        SqlCmd.CommandType = CommandType.Text
        Try
            SqlCmd.Parameters.Clear()
            SqlScriptt = "DELETE FROM [SalesmanCommItems]   WHERE [SalesmanID]=@SalesmanID and BranchID=@BranchID "
            SqlCmd.CommandText = SqlScriptt
            SqlCmd.Parameters.AddWithValue("@SalesmanID", Convert.ToString(CmbNameSalesman.SelectedValue))
            SqlCmd.Parameters.AddWithValue("@BranchID", BranchID)
            i = SqlCmd.ExecuteNonQuery()
            SqlCmd.Parameters.Clear()
            ' The loop reads the grid, not Tb1, so rows removed through the grid are not saved.
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.IsNewRow Then Continue For
                Dim Sql As String
                Sql = "Insert into [SalesmanCommItems]  ([BranchID] ,[SalesmanID],[ItemID],[Amount],[TypeCom])" &
                            " VALUES (@BranchID,@SalesmanID,@ItemID,@Amount,@TypeCom) "
                SqlCmd.CommandText = Sql
                ' Parameters are cleared for each row, so every insert carries only its own
                ' values.
                SqlCmd.Parameters.Clear()
                SqlCmd.Parameters.AddWithValue("@BranchID", BranchID)
                SqlCmd.Parameters.AddWithValue("@SalesmanID", Convert.ToString(CmbNameSalesman.SelectedValue))
                SqlCmd.Parameters.AddWithValue("@ItemID", row.Cells("ItemID").Value.ToString())
                ' Val keeps a non-numeric cell from stopping the save; it is stored as 0.
                SqlCmd.Parameters.AddWithValue("@Amount", Val(row.Cells("AmountCom").Value.ToString()))
                SqlCmd.Parameters.AddWithValue("@TypeCom", Val(row.Cells("TypeCom").Value.ToString()))
                i = SqlCmd.ExecuteNonQuery()
            Next
            ' Save stays off after a successful commit until another edit re-enables it.
            BtnSave.Enabled = False
            sqlTrans.Commit()
            SqlCmd.Dispose()
            SqlConn.Close()
        Catch ex As Exception
            sqlTrans.Rollback()
        End Try
    End Sub
    ''' <summary>
    ''' Does nothing until a search row has been clicked. RecordIndexIn is cleared afterward, so the
    ''' next Add One needs a fresh click.
    ''' </summary>
    Private Sub BtnAddOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddOne.Click
        If RecordIndexIn = "" Then
            Exit Sub
        Else
            BtnAddItem()
            RecordIndexIn = ""
        End If
    End Sub

    ''' <summary>
    ''' Removes the clicked commission row from the grid only; the database changes on the next
    ''' save.
    ''' </summary>
    Private Sub BtnDeleteOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteOne.Click
        If RecordIndexDe = "" Then
            Exit Sub
        Else
            DGVINVOICE.Rows.RemoveAt(RecordIndexDe)
            RecordIndexDe = ""
        End If
    End Sub

    ''' <summary>
    ''' Accepts only digits (48–57), the decimal point (46) and backspace (8); any other key is
    ''' discarded.
    ''' </summary>
    Private Sub TxtTaxAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTaxAmount.KeyPress
        If (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then
        Else
            If (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then
            Else
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' A percentage (type index 0) is capped at 100, so typing 150 becomes 100. A fixed amount has
    ''' no cap.
    ''' </summary>
    Private Sub TxtTaxAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTaxAmount.TextChanged
        If CmbTypeCom.SelectedIndex = 0 Then
            If Val(TxtTaxAmount.Text) > 100 Then
                TxtTaxAmount.Text = 100
            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Ctrl opens the group search dialog; a returned "0" keeps the current group.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                If CmbGroups.Enabled = False Then Exit Sub
                Dim F As New FrmSearchData
                F.Frm = "10"
                F.ShowDialog()
                If F.NOR <> "0" Then
                    CmbGroups.SelectedValue = F.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Ctrl opens the company search dialog; a returned "0" keeps the current company.
    ''' </summary>
    Private Sub CmbCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                If CmbCompany.Enabled = False Then Exit Sub
                Dim F As New FrmSearchData
                F.Frm = "13"
                F.ShowDialog()
                If F.NOR <> "0" Then
                    CmbCompany.SelectedValue = F.NOR
                End If
        End Select
    End Sub

    Private Sub CmbCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCompany.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Switches the keyboard layout to match the interface language, since names may be typed in
    ''' either language.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub
    ''' <summary>
    ''' The label symbol follows the type. Resetting the amount to 0 makes Validations block adding
    ''' until a new value is entered.
    ''' </summary>
    Private Sub CmbTypeCom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTypeCom.SelectedIndexChanged
        If CmbTypeCom.SelectedIndex = 0 Then
            Label39.Text = "%"
        Else
            Label39.Text = "*"
        End If
        TxtTaxAmount.Text = 0
    End Sub

    ''' <summary>
    ''' Reloads the saved commissions for the new salesman, replacing any unsaved changes in the
    ''' grid.
    ''' </summary>
    Private Sub CmbNameSalesman_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbNameSalesman.SelectedIndexChanged
        FillGridCommission()
    End Sub

    ''' <summary>
    ''' Clearing RecordIndexIn sends BtnAddItem down the branch that adds every search row.
    ''' </summary>
    Private Sub BtnAddMult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddMult.Click
        RecordIndexIn = ""
        BtnAddItem()
        BtnSave.Enabled = True
        SetThisFormPermissions()
    End Sub
    ''' <summary>
    ''' Empties the commission table locally; saving afterward deletes all stored rows for this
    ''' salesman.
    ''' </summary>
    Private Sub BtnDeleteMlut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteMlut.Click
        Tb1.Clear()
        RecordIndexDe = ""
        BtnSave.Enabled = True
        SetThisFormPermissions()
    End Sub


    ''' <summary>
    ''' Stores the clicked row's item ID for Add One.
    ''' </summary>
    Private Sub DGVINVOICER_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICER.CellClick
        RecordIndexIn = DGVINVOICER.CurrentRow.Cells("ItemID1").Value
        BtnSave.Enabled = True
        SetThisFormPermissions()
    End Sub


    ''' <summary>
    ''' Stores the clicked row's index for Delete One.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        RecordIndexDe = e.RowIndex.ToString
        BtnSave.Enabled = True
        SetThisFormPermissions()
    End Sub

    Private Sub CmbItemFromNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemFromNo.TextChanged

    End Sub

    Private Sub CmbItemToNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbItemToNo.TextChanged

    End Sub

    ''' <summary>
    ''' Ctrl opens the item search dialog and puts the chosen item number into the To box.
    ''' </summary>
    Private Sub CmbItemToNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim F As New FrmSearchData
                F.Frm = "4"
                F.ShowDialog()
                CmbItemToNo.Text = F.NOR
        End Select
    End Sub
End Class
