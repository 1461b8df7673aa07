' Lets the user filter the item list by group, company, item number range, name, status, type and
' stock balances, then delete the checked rows of the result in bulk. Load sets every filter combo
' to its first entry, fills the group and company lists and runs FillGridSearch once.
' DeleteMulteItems asks for confirmation and starts backgroundWorker1, whose DoWork calls
' BtnPostDocument to walk the checked rows and call DeleteAllItems for each one. ProgressChanged
' advances the bar, and RunWorkerCompleted re-enables deletion and re-runs the search so deleted
' items drop out. Option Compare Text makes string tests such as the currentLanguage checks ignore
' case.
Option Compare Text

Imports System.Data.SqlClient
Imports Classes

Public Class FrmDeleteMulteItems
    ''' <summary>
    ''' Shared helper instance used by every method here for combo filling, messages, keyboard
    ''' layout, group lookups and logging.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    Dim X As Boolean = True
#Region "Form Load"
    Private Sub FrmDeleteMulteItems_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Index 0 on these four combos means no filter: FillGridSearch adds no condition for
        ' CmbStats, CmbType or either quantity combo when it is at index 0.
        CmbStats.SelectedIndex = 0
        CmbQtyActuelBalance.SelectedIndex = 0
        CmbQtyOpenBalance.SelectedIndex = 0
        CmbType.SelectedIndex = 0
        Call FillComboBoxes()
        Call FillGridSearch()
    End Sub
    Sub FillComboBoxes()
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")

        Dim Sql As String
        Dim TbUnit As New DataSet
        ' Groups come from MainData rows with MFrmValue 2 and companies from rows with MFrmValue
        ' 6. Setting SelectedValue to 0 matches the "0" test that FillGridSearch uses to skip the
        ' group or company filter.
        Sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, TbUnit, Sql, 1)
        CmbGroups.SelectedValue = 0

        Dim TbFirma As New DataSet
        Sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, TbFirma, Sql, 1)
        CmbCompany.SelectedValue = 0
    End Sub
#End Region

#Region "Data Fill"
    ''' <summary>
    ''' Kept at form level so every search refills the same DataSet, which is cleared before each
    ''' fill.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim Tb As New DataSet

    ''' <summary>
    ''' Builds the extra WHERE conditions in Group from each filter control, then runs one SELECT
    ''' and binds the result to DGVINVOICE. A wait form stays open for the duration, and DoEvents
    ''' lets it paint before the query blocks the UI thread.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim FrmPleaseWait As New FrmPleaseWait
        FrmPleaseWait.Show()
        Application.DoEvents()
        Try
            Dim Group As String = ""
            Dim GroupsR As String
            Dim valueitem1 As String

            If CmbGroups.SelectedValue = "0" Then
            Else
                ' The string LoadTreeGroup returns is placed as-is inside IN (...), so it has to
                ' be a comma-separated list of codes.
                GroupsR = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                Group &= " And MDCodeGroup  in (" & GroupsR & ") "
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                valueitem1 = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                Group &= " And MDCodeGroup1  in (" & valueitem1 & ") "
            End If

            ' When both ends are given, BETWEEN is used. When only one end is given, that value
            ' must match exactly. For example, From "100" with To empty produces ItemID = @FromNo.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                Group &= " And ItemID Between @FromNo and @ToNo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                Group &= " And ItemID = @FromNo"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                Group &= " And ItemID = @ToNo"
            End If

            If CmbItemName.Text.Trim <> "" Then
                Group &= "  And (ItemName like @ItemName or ItemNameEng like @ItemName)"
            End If

            If CmbStats.SelectedIndex = 1 Then
                Group &= "  And StatsItems = 0"
            ElseIf CmbStats.SelectedIndex = 2 Then
                Group &= "  And StatsItems = 1"
            End If

            ' TypeItems is the combo index minus one: index 1 filters TypeItems=0 and index 3
            ' filters TypeItems=2.
            If CmbType.SelectedIndex = 0 Then
            Else
                Group &= "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If

            ' The subquery sums QuantityAv over the item's Quantity rows. An item with no such
            ' rows gets a NULL sum, which fails all three comparisons, so it is excluded whenever
            ' indexes 1 to 3 are chosen.
            If CmbQtyActuelBalance.SelectedIndex = 1 Then
                Group &= "  And (Select Sum(QuantityAv) from Quantity Where ItemID=Items.ItemID) > 0"
            ElseIf CmbQtyActuelBalance.SelectedIndex = 2 Then
                Group &= "  And (Select Sum(QuantityAv) from Quantity Where ItemID=Items.ItemID) < 0"
            ElseIf CmbQtyActuelBalance.SelectedIndex = 3 Then
                Group &= "  And (Select Sum(QuantityAv) from Quantity Where ItemID=Items.ItemID) = 0"
            End If

            ' This is the same test on the summed QuantityIn column, the opening quantity.
            If CmbQtyOpenBalance.SelectedIndex = 1 Then
                Group &= "  And (Select Sum(QuantityIn) from Quantity Where ItemID=Items.ItemID) > 0"
            ElseIf CmbQtyOpenBalance.SelectedIndex = 2 Then
                Group &= "  And (Select Sum(QuantityIn) from Quantity Where ItemID=Items.ItemID) < 0"
            ElseIf CmbQtyOpenBalance.SelectedIndex = 3 Then
                Group &= "  And (Select Sum(QuantityIn) from Quantity Where ItemID=Items.ItemID) = 0"
            End If

            Dim itemNameColumn As String = "", MINMAME As String = "", Groups As String = ""
            ' Picks the Arabic or English column for the item name, group name and unit name.
            If currentLanguage = "ar-Sa" Then
                itemNameColumn = "dbo.Items.ItemName"
                MINMAME = "MainData_1.MName"
                Groups = "MainData.MName"
            ElseIf currentLanguage = "en-Us" Then
                itemNameColumn = "dbo.Items.ItemNameEng"
                MINMAME = "MainData_1.MNameEng"
                Groups = "MainData.MNameEng"
            End If

            ' SR numbers the rows in ID order. Groups comes from MainData_1 joined on MDCodeGroup,
            ' and Units from MainData joined on MDCodeUnit, so the inner joins drop items whose
            ' unit or group row is missing. QuantityAv is rounded to 2 places and shown as 0 when
            ' the item has no Quantity rows.
            Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY ID) as SR,dbo.Items.ItemID," & itemNameColumn & " as ItemName, " & MINMAME & " AS Groups, " & Groups & " AS Units,isnull(Round((Select Sum(QuantityAv) from Quantity Where ItemID=Items.ItemID),2),0) as QuantityAv " _
                         & "FROM         dbo.Items INNER JOIN    dbo.MainData ON dbo.Items.MDCodeUnit = dbo.MainData.MDCode INNER JOIN    dbo.MainData AS MainData_1 ON dbo.Items.MDCodeGroup = MainData_1.MDCode " _
                                    & "where  ItemID <>'' " & Group & " order by ID ", SqlConstring)
            ' All three parameters are always added. A parameter that the built text does not
            ' reference is simply not used by the query.
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", "%" & CmbItemName.Text & "%")
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing first keeps rows from piling up across repeated searches.
            Tb.Clear()
            Ad.Fill(Tb, "ViewIndexOfItems")
            Me.DGVINVOICE.DataSource = Tb.Tables("ViewIndexOfItems")
            Call MoveRow()
            LBLCOUNT.Text = DGVINVOICE.Rows.Count
        Catch ex As Exception
        End Try
        ' Runs after the Try block whether or not the query succeeded, and the wait form is then
        ' closed.
        Clsmain.DBOperation()
        FrmPleaseWait.Close()
    End Sub

    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Moves the current cell to the last row's ItemID cell, which scrolls the grid to
                ' the end.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("ItemID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Search Group And Item"

    ''' <summary>
    ''' Item numbers are typed with an English keyboard layout.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(sender As Object, e As EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search dialog in mode "4" and copies the chosen number (NOR) into
    ''' the box.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New FrmSearchData
                FrmSearchData.Frm = "4"
                FrmSearchData.ShowDialog()
                CmbItemFromNo.Text = FrmSearchData.NOR
        End Select
    End Sub

    Private Sub CmbItemToNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New FrmSearchData
                FrmSearchData.Frm = "4"
                FrmSearchData.ShowDialog()
                CmbItemToNo.Text = FrmSearchData.NOR
        End Select
    End Sub

    Private Sub CmbGroups_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New FrmSearchData
                FrmSearchData.Frm = "10"
                FrmSearchData.ShowDialog()
                ' A returned NOR of "0" leaves the current selection unchanged.
                If FrmSearchData.NOR <> "0" Then
                    CmbGroups.SelectedValue = FrmSearchData.NOR
                End If
        End Select
    End Sub

    Private Sub CmbCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New FrmSearchData
                FrmSearchData.Frm = "13"
                FrmSearchData.ShowDialog()
                If FrmSearchData.NOR <> "0" Then
                    CmbCompany.SelectedValue = FrmSearchData.NOR
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Matches the keyboard layout to the interface language for typing names.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(sender As Object, e As EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub

    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmSearchData As New FrmSearchData
                FrmSearchData.Frm = "4"
                FrmSearchData.ShowDialog()
                ' Takes the chosen item's name (NAMER) rather than its number.
                CmbItemName.Text = FrmSearchData.NAMER
        End Select
    End Sub

#End Region

#Region "My Subs And Function"
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Enter is turned into Tab so focus moves to the next field. F7 and F8 act only while their
    ''' buttons are enabled, so F8 cannot start a second delete while BtnDelete is disabled during a
    ''' run.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                Call FillGridSearch()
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

    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        Call FillGridSearch()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Call DeleteMulteItems()
    End Sub


    Sub DeleteMulteItems()
        Try
            If CHECKANYCOULMES() = True Then
                Dim retValue As String = MessageBox.Show(Clsmain.GetMsg("DeleteAllN") & vbNewLine & Clsmain.GetMsg("NotesDeleteItems"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                If retValue = vbOK Then
                    Me.progressBar1.Visible = True
                    ' The worker object is only passed through as state to DoWork and
                    ' ProgressChanged.
                    Dim workerClass As New FrmCopyTaxAllItems.MyWorkerClass()
                    ' The IsBusy check stops a second run. The bar maximum is the number of
                    ' checked rows, so with 3 checked rows the maximum is 3 and progress reports
                    ' 0, 1 and 2.
                    If Me.backgroundWorker1.IsBusy <> True Then
                        Me.progressBar1.Maximum = Val(CountRecord)
                        Me.backgroundWorker1.RunWorkerAsync(workerClass)
                        Me.BtnDelete.Enabled = False
                    End If
                Else
                    Exit Sub
                End If
            Else
                MessageBox.Show(Clsmain.GetMsg("SelectDeleteN"), Clsmain.GetMsg("HeaderRepN"))
                Exit Sub
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the worker thread from DoWork. It checks the DeleteItems column again and deletes
    ''' each checked row's ItemID, reporting the zero-based counter before incrementing it.
    ''' </summary>
    Public Sub BtnPostDocument(obj As FrmCopyTaxAllItems.MyWorkerClass)
        Try
            Dim counter As Long = 0
            If CHECKANYCOULMES() = True Then
                For Each itm As DataGridViewRow In DGVINVOICE.Rows
                    If Not itm.IsNewRow Then
                        ' Checkbox cells that have never been touched hold DBNull, which is why
                        ' that value is tested before comparing with True.
                        If Not IsDBNull(itm.Cells("DeleteItems").Value) And itm.Cells("DeleteItems").Value = True Then
                            Call DeleteAllItems(itm.Cells("ItemID").Value)
                            Me.backgroundWorker1.ReportProgress(counter, obj)
                            counter += 1
                            System.Threading.Thread.Sleep(1)
                        End If
                    End If
                Next
            End If


        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Opens its own connection for each item, deletes the Items row and then any ItemsJoin rows
    ''' whose JoinItem equals the item, and records the deletion through SaveAllTransfer. A Nothing
    ''' item number is sent as an empty string.
    ''' </summary>
    Sub DeleteAllItems(ItemsNoR As String)
        Try
            Dim conn As New SqlConnection
            conn.ConnectionString = SqlConstring
            conn.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = conn
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@ItemID", If(ItemsNoR, ""))
            cmd.CommandText = "Delete from Items  where  ItemID =@ItemID"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "Delete ItemsJoin where JoinItem=@ItemID"
            cmd.ExecuteNonQuery()
            Clsmain.SaveAllTransfer("حذف صنف", 5, 2, ItemsNoR, 0)
            cmd.Dispose()
            conn.Close()
        Catch ex As Exception
        End Try
    End Sub


#End Region

    Private Sub BtnSelectAll_Click(sender As Object, e As EventArgs) Handles BtnSelectAll.Click
        SelectALLTrue()
    End Sub

    Private Sub BtnUnselected_Click(sender As Object, e As EventArgs) Handles BtnUnselected.Click
        SelectALLFalse()
    End Sub

    ''' <summary>
    ''' Checks every grid row so that the next delete includes all shown items.
    ''' </summary>
    Private Sub SelectALLTrue()
        For Each itm As DataGridViewRow In DGVINVOICE.Rows
            itm.Cells("DeleteItems").Value = True
        Next
    End Sub

    Private Sub SelectALLFalse()
        For Each itm As DataGridViewRow In DGVINVOICE.Rows
            itm.Cells("DeleteItems").Value = False
        Next
    End Sub

    ''' <summary>
    ''' Stops at the first checked row. Both the delete prompt and BtnPostDocument depend on this
    ''' check.
    ''' </summary>
    Public Function CHECKANYCOULMES() As Boolean
        Dim flag As Boolean = False
        For Each itm As DataGridViewRow In DGVINVOICE.Rows
            If itm.Cells("DeleteItems").Value = True Then
                flag = True
                Exit For
            End If
        Next
        Return flag
    End Function

    ''' <summary>
    ''' Counts checked rows as a number held in an Object. Val converts it before it sets the
    ''' progress bar maximum.
    ''' </summary>
    Public Function CountRecord()
        Dim flag As Object = 0
        For Each itm As DataGridViewRow In DGVINVOICE.Rows
            If itm.Cells("DeleteItems").Value = True Then
                flag = Val(flag) + 1
            End If
        Next
        Return flag
    End Function

#Region "BackgroundWorker1"

    Private Sub backgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles backgroundWorker1.DoWork
        Try
            ' Do some time-consuming work on this thread.
            Dim worker As FrmCopyTaxAllItems.MyWorkerClass = CType(e.Argument, FrmCopyTaxAllItems.MyWorkerClass)
            BtnPostDocument(worker)
        Catch ex As Exception
        End Try
    End Sub 'backgroundWorker1_DoWork

    Private Sub backgroundWorker1_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles backgroundWorker1.ProgressChanged
        Try
            ' Progress reports that arrive after a cancellation request are ignored.
            If Not Me.backgroundWorker1.CancellationPending Then
                Dim e1 As FrmCopyTaxAllItems.MyWorkerClass = CType(e.UserState, FrmCopyTaxAllItems.MyWorkerClass)
                Me.progressBar1.Value = e.ProgressPercentage
                ' One is added because the reported counter starts at 0, so the label shows 1
                ' after the first deletion.
                Me.lblTotalRows.Text = "Rows Processed : " & (e.ProgressPercentage + 1).ToString()
            End If
        Catch ex As Exception
        End Try
    End Sub 'backgroundWorker1_ProgressChanged

    ''' <summary>
    ''' Re-enables deletion, hides the bar and re-runs the search so the deleted items vanish from
    ''' the grid.
    ''' </summary>
    Private Sub backgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles backgroundWorker1.RunWorkerCompleted
        Me.BtnDelete.Enabled = True
        Me.progressBar1.Visible = False
        FillGridSearch()
    End Sub 'backgroundWorker1_RunWorkerCompleted

#End Region

    Private Sub CmbItemName_TextChanged(sender As Object, e As EventArgs) Handles CmbItemName.TextChanged

    End Sub
End Class
