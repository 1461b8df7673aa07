' Manages part of the fixed-asset form: Enter-key focus order between the input fields, Ctrl-key
' lookup dialogs, the grid of value additions for the current asset, loading of its depreciation
' details, and moving between assets through the LisNo list. The additions are held in TbA, which
' is bound to DataGridView1. BtnAddWare validates a new entry and appends it there, a cell click
' either deletes a row or copies it back into the input fields, and InsertAddedFixed writes the
' whole grid to FxiedAssetsAdded. The navigation buttons move LisNo's selection, then GetAccShow
' copies its value into TxtID, reloads through ShowAsstes, and RecordCount resets the position
' label and button states.
Imports System.Data.SqlClient
Imports Microsoft

Partial Public Class FrmFxiedAsset
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ctrl opens the search dialog with Frm "1", and any returned NOR other than "0" becomes the
    ''' selected cost center, so "0" leaves the choice unchanged. Enter moves to the notes. On Error
    ''' Resume Next skips any failing statement silently.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim objSearch As New BasicData.FrmSearchData
                objSearch.Frm = "1"
                objSearch.ShowDialog()
                If objSearch.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = objSearch.NOR
                End If
                Exit Sub

            Case Keys.Enter
                TxtNotes.Focus()
        End Select
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enter moves focus from the asset number to the asset group; together the KeyUp handlers form
    ''' a chain such as TxtAssetNo, CmbAssetGroup, TxtAccountNo.
    ''' </summary>
    Private Sub TxtAssetNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtAssetNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbAssetGroup.Focus()
        End Select
    End Sub

    Private Sub CmbAssetGroup_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbAssetGroup.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtAccountNo.Focus()
            Case Keys.ControlKey
                ' Ctrl refills the group list from MainData rows with MFrmValue 11. The selected
                ' value is read before the refill and written back after it, so a refresh does not
                ' change the user's pick.
                Dim CmdID As Integer = CmbAssetGroup.SelectedValue
                Dim SqlQuery As String
                Dim Ds As New DataSet
                SqlQuery = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=11"
                Clsmain.filldataset(CmbAssetGroup, Ds, SqlQuery, "2")
                CmbAssetGroup.SelectedValue = CmdID
        End Select
    End Sub

    Private Sub CmbAssetGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbAssetGroup.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enter on the plan number goes to the provider, and Enter on the provider goes on to the
    ''' price.
    ''' </summary>
    Private Sub TxtPlanNo_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtPlanNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtProvider.Focus()
        End Select
    End Sub

    Private Sub TxtPlanNo_TextChanged(sender As Object, e As EventArgs) Handles TxtPlanNo.TextChanged

    End Sub

    Private Sub TxtProvider_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtProvider.KeyPress

    End Sub

    Private Sub TxtProvider_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtProvider.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtPrice.Focus()
        End Select
    End Sub

    Private Sub TxtProvider_TextChanged(sender As Object, e As EventArgs) Handles TxtProvider.TextChanged

    End Sub

    ''' <summary>
    ''' Enter on the depreciation type moves to TxtPer.
    ''' </summary>
    Private Sub CmbTypeDep_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbTypeDep.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtPer.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Acts only while BtnSave is enabled. Index 0 leaves CmbType free to change. Any other index
    ''' disables CmbType and forces it to index 1; for example, picking the second depreciation type
    ''' locks CmbType at its second item.
    ''' </summary>
    Private Sub CmbTypeDep_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTypeDep.SelectedIndexChanged
        If BtnSave.Enabled = True Then
            If CmbTypeDep.SelectedIndex = 0 Then
                CmbType.Enabled = True
            Else
                CmbType.Enabled = False
                CmbType.SelectedIndex = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter on the location goes to CmbType. From CmbType, Enter skips the cost center when that
    ''' combo is disabled and lands on the notes.
    ''' </summary>
    Private Sub TxtLocation_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtLocation.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                CmbType.Focus()
        End Select
    End Sub

    Private Sub TxtLocation_TextChanged(sender As Object, e As EventArgs) Handles TxtLocation.TextChanged

    End Sub

    Private Sub CmbType_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CmbType.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                If CmbCostCenter.Enabled = False Then
                    TxtNotes.Focus()
                Else
                    CmbCostCenter.Focus()
                End If
        End Select
    End Sub

    Private Sub CmbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbType.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enter moves to the save button. Ctrl opens the details dialog with Frm "Fx", and a non-empty
    ''' Des replaces the whole notes text rather than appending to it.
    ''' </summary>
    Private Sub TxtNotes_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtNotes.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                BtnSave.Focus()
            Case Keys.ControlKey
                Dim OBJ As New BasicData.FrmDetailsDocments
                OBJ.Frm = "Fx"
                OBJ.ShowDialog()
                If OBJ.Des <> "" Then
                    TxtNotes.Text = OBJ.Des

                End If
        End Select
    End Sub

    Private Sub TxtNotes_TextChanged(sender As Object, e As EventArgs) Handles TxtNotes.TextChanged

    End Sub

    Private Sub TxtAccountNo_Load(sender As Object, e As EventArgs) Handles TxtAccountNo.Load

    End Sub

    ''' <summary>
    ''' Renumbers column S as 1, 2, 3, … over every row except the new-row placeholder each time
    ''' rows are added, so numbers stay contiguous; three data rows get 1, 2 and 3. Errors, such as
    ''' a missing S column, are ignored.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As System.Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim sn As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    row.Cells("S").Value = sn
                    sn += 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Reloads the additions grid first, then reads FxiedAssetsDetails for the asset in TxtID. SQL
    ''' multiplies each amount by SubAmountValue, so a row with SubAmountValue 0.5 and BookAmount
    ''' 1000 shows 500. Tb is cleared before Fill so earlier rows do not pile up, and the row count
    ''' goes to LblCountDepNo.
    ''' </summary>
    Sub FillDateDetails()
        Try

            FillGridFixedAdd()
            Ad = New SqlDataAdapter("SELECT AssetNo,FromDate,ToDate,(SubAmountValue*RateM) as RateM ,(SubAmountValue*AccAmount)  as AccAmount,(SubAmountValue*PerAmount) as PerAmount ,(SubAmountValue*NewAmount) as NewAmount ,(SubAmountValue*BookAmount) as BookAmount,SubAmount,Done  FROM FxiedAssetsDetails  where   AssetID=@AssetID", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@AssetID", TxtID.Text)
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb, "View_AssetsDetials")
            DGVINVOICE.DataSource = Tb.Tables("View_AssetsDetials")
            LblCountDepNo.Text = DGVINVOICE.Rows.Count

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Saves additions with replace semantics inside one transaction: all FxiedAssetsAdded rows for
    ''' this asset and branch are deleted, then one row is inserted per grid row. Commit applies
    ''' delete and inserts together, and any exception rolls all of them back, so the stored rows
    ''' stay as they were.
    ''' </summary>
    Private Sub InsertAddedFixed()
        Dim Scon As New SqlClient.SqlConnection
        Dim CmdSql As New SqlClient.SqlCommand
        Dim st As SqlTransaction

        Scon.ConnectionString = SqlConstring
        Scon.Open()
        CmdSql.Connection = Scon
        st = Scon.BeginTransaction()
        CmdSql.Transaction = st

        CmdSql.CommandType = CommandType.Text

        Dim Dr As Integer
        Try
            CmdSql.Parameters.Clear()

            CmdSql.CommandText = "DELETE FROM [FxiedAssetsAdded]   WHERE [AssetID]=@AssetID and BranchID=@BranchID "
            CmdSql.Parameters.AddWithValue("@AssetID", TxtID.Text)
            CmdSql.Parameters.AddWithValue("@BranchID", BranchID)
            Dr = CmdSql.ExecuteNonQuery()


            CmdSql.Parameters.Clear()
            ' The command object is reused for every row, so its parameters are cleared before
            ' each insert; otherwise AddWithValue would add duplicate parameter names. Val turns a
            ' non-numeric price into 0, and the two dates are stored as the cells' text.
            For Each row As DataGridViewRow In DataGridView1.Rows
                If Not row.IsNewRow Then

                    CmdSql.Parameters.Clear()
                    CmdSql.CommandText = "Insert into [FxiedAssetsAdded]  ([AssetID] ,[BranchID],[PriceAdded],[Notes],[DateAddGr],[DateAddHr]) VALUES (@AssetID,@BranchID,@PriceAdded,@Notes,@DateAddGr,@DateAddHr) "
                    CmdSql.Parameters.AddWithValue("@AssetID", TxtID.Text)
                    CmdSql.Parameters.AddWithValue("@BranchID", BranchID)
                    CmdSql.Parameters.AddWithValue("@PriceAdded", Val(row.Cells("PriceAdded").Value.ToString))
                    CmdSql.Parameters.AddWithValue("@Notes", row.Cells("Notes").Value.ToString)
                    CmdSql.Parameters.AddWithValue("@DateAddGr", row.Cells("DateAddGr").Value.ToString)
                    CmdSql.Parameters.AddWithValue("@DateAddHr", row.Cells("DateAddHr").Value.ToString)

                    Dr = CmdSql.ExecuteNonQuery()
                End If

            Next
            st.Commit()
            CmdSql.Dispose()
            Scon.Close()
        Catch ex As Exception
            st.Rollback()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when a grid row has the same price, DateAddGr and notes as the arguments; all
    ''' three must match. It starts as False, so an empty grid or an exception during the scan
    ''' yields False.
    ''' </summary>
    Function IsValisWa(ByVal i As String, i1 As String, i2 As String) As Boolean
        Try

            IsValisWa = False
            For Each row As DataGridViewRow In DataGridView1.Rows

                If row.Cells("PriceAdded").Value = i And row.Cells("DateAddGr").Value = i1 And row.Cells("Notes").Value = i2 Then

                    IsValisWa = True
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Works only while BtnSave is enabled. A new entry must pass ValidationsDataAdd and must not
    ''' duplicate an existing row. It is added to TbA in memory only, and InsertAddedFixed persists
    ''' it. The amount then resets to 0 and the note to empty, ready for the next entry.
    ''' </summary>
    Private Sub BtnAddWare_Click(sender As Object, e As EventArgs) Handles BtnAddWare.Click

        If BtnSave.Enabled = True Then
            Dim nu1 As Integer = 0

            Try

                If ValidationsDataAdd() = True Then

                    If IsValisWa(Val(TxtAddAmount.Text), DateFixedAdd.Text, TxtNoteAdded.Text) = False Then

                        Dim dr As DataRow = TbA.NewRow


                        dr("PriceAdded") = Val(TxtAddAmount.Text)
                        dr("Notes") = TxtNoteAdded.Text
                        dr("DateAddGr") = DateFixedAdd.Text


                        ' DateAddHr is derived from the same date text: CalnderID 0 uses
                        ' ConvertDateCalendarH, and any other value uses ConvertDateCalendarG.
                        If CalnderID = 0 Then
                            dr("DateAddHr") = Clsmain.ConvertDateCalendarH(DateFixedAdd.Text)
                        Else
                            dr("DateAddHr") = Clsmain.ConvertDateCalendarG(DateFixedAdd.Text)
                        End If

                        TbA.Rows.Add(dr)
                        DataGridView1.DataSource = TbA

                        TxtAddAmount.Text = 0
                        TxtNoteAdded.Text = ""

                        GetTotal()

                    End If
                End If

            Catch ex As Exception

            End Try
        End If
    End Sub


    ''' <summary>
    ''' Loads the stored additions for this asset and branch into TbA, which is cleared first so a
    ''' reload shows only database rows. It then rebinds the grid, shows the row count and calls
    ''' GetTotal.
    ''' </summary>
    Private Sub FillGridFixedAdd()

        Try
            AdA = New SqlDataAdapter("Select Notes,PriceAdded,DateAddGr,DateAddHr from FxiedAssetsAdded where AssetID=@AssetID and BranchID=@BranchID", SqlConstring)
            AdA.SelectCommand.Parameters.AddWithValue("@AssetID", TxtID.Text)
            AdA.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            cmdA = New SqlCommandBuilder(AdA)
            TbA.Clear()

            AdA.Fill(TbA)

            DataGridView1.DataSource = TbA


            LblCountAddNo.Text = DataGridView1.Rows.Count

            GetTotal()

        Catch ex As Exception

        End Try


    End Sub


    ''' <summary>
    ''' Runs three checks in order and stops at the first failure, focusing the offending field and
    ''' returning False. A blank note comes first. Next, a DateFixedAdd text lower than DtStart's
    ''' text rejects the entry; only this case shows a message. Last, an amount whose Val is 0 or
    ''' less is rejected, so "abc" and "-5" both fail.
    ''' </summary>
    Function ValidationsDataAdd() As Boolean
        ValidationsDataAdd = True

        If TxtNoteAdded.Text.Trim = "" Then
            TxtNoteAdded.Focus()
            ValidationsDataAdd = False
            Exit Function
        End If


        If DateFixedAdd.Text < DtStart.Text Then
            MessageBox.Show(Clsmain.GetMsg("DateFixedAdd"), Clsmain.GetMsg("HeaderRepN"))
            DateFixedAdd.Focus()
            ValidationsDataAdd = False
            Exit Function
        End If


        If Val(TxtAddAmount.Text) <= 0 Then
            TxtAddAmount.Focus()
            ValidationsDataAdd = False
            Exit Function
        End If
    End Function


    ''' <summary>
    ''' Enter order for a new addition: note, then amount, then date.
    ''' </summary>
    Private Sub TxtNoteAdded_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtNoteAdded.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtAddAmount.Focus()
        End Select
    End Sub

    Private Sub TxtNoteAdded_TextChanged(sender As Object, e As EventArgs) Handles TxtNoteAdded.TextChanged

    End Sub

    Private Sub TxtAddAmount_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtAddAmount.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                DateFixedAdd.Focus()
        End Select
    End Sub

    Private Sub TxtAddAmount_TextChanged(sender As Object, e As EventArgs) Handles TxtAddAmount.TextChanged

    End Sub

    ''' <summary>
    ''' Acts only while BtnSave is enabled. A click in the DeleteW column removes that row from the
    ''' bound grid and calls GetTotal. A click in any other column copies the row's amount, note and
    ''' date back into the input fields. Exceptions, such as a header click with RowIndex -1, are
    ''' swallowed.
    ''' </summary>
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If BtnSave.Enabled = True Then
            Try


                Dim ss = ""
                If e.ColumnIndex = DataGridView1.CurrentRow.Cells("DeleteW").ColumnIndex Then
                    ss = e.RowIndex.ToString()
                    DataGridView1.Rows.RemoveAt(ss)
                    ss = ""


                    GetTotal()
                Else
                    TxtAddAmount.Text = DataGridView1.CurrentRow.Cells("PriceAdded").Value
                    TxtNoteAdded.Text = DataGridView1.CurrentRow.Cells("Notes").Value
                    DateFixedAdd.Text = DataGridView1.CurrentRow.Cells("DateAddGr").Value

                End If

            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Disables or enables all four navigation buttons together; RecordCount sets them one by one
    ''' instead.
    ''' </summary>
    Private Sub BTNCONTRALFALSE()
        BtnNext.Enabled = False
        BtnLast.Enabled = False
        BtnPrevious.Enabled = False
        BtnFirst.Enabled = False
    End Sub
    Private Sub BTNCONTRALTRUE()
        BtnNext.Enabled = True
        BtnLast.Enabled = True
        BtnPrevious.Enabled = True
        BtnFirst.Enabled = True
    End Sub
    ''' <summary>
    ''' Shared by all navigation paths: the caller sets LisNo's index first. This copies the
    ''' selected value into TxtID, reloads the asset through ShowAsstes and refreshes the position
    ''' display.
    ''' </summary>
    Sub GetAccShow()
        Try
            TxtID.Text = LisNo.SelectedValue
            ShowAsstes()
            RecordCount()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' First uses index 0, Previous and Next step by one, and Last uses Count - 1. None checks
    ''' bounds; RecordCount disables the buttons whose step would leave the list.
    ''' </summary>
    Private Sub BTNFIRSTRECORD()
        LisNo.SelectedIndex = 0
        GetAccShow()
    End Sub
    Private Sub BTNPREVIETRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex - 1
        GetAccShow()
    End Sub
    Private Sub BTNNEXTRECORD()
        LisNo.SelectedIndex = LisNo.SelectedIndex + 1
        GetAccShow()
    End Sub
    Private Sub BTNLASTRECORD()
        LisNo.SelectedIndex = LisNo.Items.Count - 1
        GetAccShow()
    End Sub

    Private Sub BtnPrevious_Click(sender As Object, e As EventArgs) Handles BtnPrevious.Click
        BTNPREVIETRECORD()
    End Sub

    Private Sub BtnNext_Click(sender As Object, e As EventArgs) Handles BtnNext.Click
        BTNNEXTRECORD()
    End Sub

    Private Sub BtnLast_Click(sender As Object, e As EventArgs) Handles BtnLast.Click
        BTNLASTRECORD()
    End Sub

    ''' <summary>
    ''' Shows position and total, such as position 3 for index 2 in a list of 5. StartB is true only
    ''' above index 0, and EndB only below the last index. An empty list gives index -1, so both
    ''' flags stay false, all four buttons are disabled and CLEARDATA runs.
    ''' </summary>
    Private Sub RecordCount()
        Try

            Dim Cts As Integer
            Dim NY As Integer
            Dim EndB As Boolean = False
            Dim StartB As Boolean = False

            Cts = LisNo.Items.Count
            NY = LisNo.SelectedIndex + 1
            RECORDSLABEL.Text = Clsmain.GetMsg("FromN") & NY.ToString & Clsmain.GetMsg("ToN") & Cts.ToString

            If LisNo.SelectedIndex > 0 Then
                StartB = True
            End If

            If LisNo.SelectedIndex < LisNo.Items.Count - 1 Then
                EndB = True
            End If

            BtnFirst.Enabled = StartB
            BtnPrevious.Enabled = StartB
            BtnNext.Enabled = EndB
            BtnLast.Enabled = EndB

            If Cts = 0 Then
                CLEARDATA()
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub BtnFirst_Click(sender As Object, e As EventArgs) Handles BtnFirst.Click
        BTNFIRSTRECORD()
    End Sub

    ''' <summary>
    ''' Browse reuses the label's click handler, passing the same sender and arguments.
    ''' </summary>
    Private Sub BtnBrowseGaid_Click(sender As Object, e As EventArgs) Handles BtnBrowseGaid.Click
        LblGaidNo_Click(sender, e)
    End Sub


End Class
