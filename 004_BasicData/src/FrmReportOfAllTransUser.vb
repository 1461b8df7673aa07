' Shows a log of user actions read from ViewAllTranUser and can print it. The log is filtered by
' date range, form type, document number, user, branch and action category. Load sets the defaults
' and fills the combo boxes. Shown runs the first search and then applies permissions. The Details
' button and F7 call FillGridSearch again, and F4 or Print passes the shared DataSet Tb to the
' report viewer. FillGridSearch builds its WHERE clause and its parameters in two separate passes,
' and CellFormatting colours each before/after pair of columns in the grid. Option Compare Text
' makes string comparisons such as currentLanguage = "ar-Sa" ignore case.
Option Compare Text
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports BasicData.ModBaiscData
Imports Classes
Imports Reports
Imports System.Data.DataTable
Imports System.Data.OleDb
Public Class FrmReportOfAllTransUser
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Shared result set: FillGridSearch fills it and binds the grid to it, and BTNPRINTED passes
    ''' it to the report, so printing always shows the last search.
    ''' </summary>
    Dim Tb As DataSet = New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Public FrmTypeID As String = "0"
    ''' <summary>
    ''' Copied into TxtDocNo on load, so a caller can open the report already filtered to one
    ''' document number.
    ''' </summary>
    Public FrmInINo As String = ""
    Private Sub FrmReportOfAllTransUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 0 of CmbType adds no category filter, and index 2 of CmbOrderBy orders by
        ' DateCreate; see FillGridSearch.
        CmbType.SelectedIndex = 0
        CmbOrderBy.SelectedIndex = 2

        FillComboBoxes()
        ' Runs after the combos are filled so the layout is mirrored once the form is loaded.
        flipflop()
        If FrmTypeID <> "0" Then
            DTFrom.Text = Clsmain.GetEnter2("FinancialYear", "BeginingFYGr")

        Else
            DTFrom.Text = Clsmain.GetSetting("D")

        End If
        Me.TxtDocNo.Text = Me.FrmInINo
    End Sub

    ''' <summary>
    ''' Shows or hides the six before/after columns together. The names must match the columns
    ''' selected in FillGridSearch, otherwise Columns(...) throws.
    ''' </summary>
    Sub ShowDetails()
        If ChShowDetials.Checked = True Then
            DGVINVOICE.Columns("BeforAmountDoc").Visible = True
            DGVINVOICE.Columns("BeforDateDoc").Visible = True

            DGVINVOICE.Columns("BeforCountReDoc").Visible = True

            DGVINVOICE.Columns("AfterAmountDoc").Visible = True
            DGVINVOICE.Columns("AfterDateDoc").Visible = True

            DGVINVOICE.Columns("AfterCountReDoc").Visible = True
        Else
            DGVINVOICE.Columns("BeforAmountDoc").Visible = False
            DGVINVOICE.Columns("BeforDateDoc").Visible = False

            DGVINVOICE.Columns("BeforCountReDoc").Visible = False

            DGVINVOICE.Columns("AfterAmountDoc").Visible = False
            DGVINVOICE.Columns("AfterDateDoc").Visible = False

            DGVINVOICE.Columns("AfterCountReDoc").Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Mirrors controls horizontally, only at the third level: the children of containers that sit
    ''' inside the form's top-level controls. Each one gets Left = parent width - (Left + Width);
    ''' for example, a 100-wide control at Left 20 in a 500-wide parent moves to 380. Top-level
    ''' controls and their direct children keep their positions.
    ''' </summary>
    Sub flipflop()


        For Each cntrl As Control In Me.Controls
            Dim cntr As Control = cntrl
            cntr = Nothing

            For Each cntrl1 As Control In cntrl.Controls


                For Each cntrl2 As Control In cntrl1.Controls
                    With cntrl2
                        .Location = New Point(Val(cntrl1.Width - (cntrl2.Left + cntrl2.Width)), cntrl2.Top)

                    End With
                Next cntrl2
            Next cntrl1
        Next cntrl
    End Sub

    Sub FillComboBoxes()
        Dim strSql As String
        Dim Ds As New DataSet

        strSql = "SELECT UserID,UserName,UserName FROM UsersData "
        ' UserName appears twice in the select list to fill the display columns that filldataset
        ' expects. SelectedValue 0 means "all users" to FillGridSearch.
        Clsmain.filldataset(CmbUserName, Ds, strSql, "1")
        CmbUserName.SelectedValue = 0
        Dim DS3 As New DataSet
        strSql = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, DS3, strSql, "1")
        ' Defaults to the logged-in branch. Unless permission 474 is granted,
        ' SetThisFormPermissions locks the combo on this value.
        CmbBranchName.SelectedValue = BranchID

    End Sub
    Private Sub FillGridSearch()
        ' The wait form is shown and DoEvents lets it paint before the blocking query starts.
        Dim Fwait As New FrmPleaseWait()
        Fwait.Show()
        Application.DoEvents()

        Try
            Dim StrSql As String = ""
            ' The date range is always applied, with DTFrom/DTTo text passed as parameters. The
            ' other clauses are only appended with a leading And.
            StrSql = "" & " DateCreate  BETWEEN @DateFrom AND @DateTo"
            If FrmTypeID <> "0" Then
                StrSql = StrSql & " And TypeForm = @TypeForm "
            End If
            If TxtDocNo.Text <> "" Then
                StrSql = StrSql & "  And No=@DocNo"
            End If

            ' A value of 0 in either combo means no filter. The same test is repeated when adding
            ' parameters below, and the two must stay in step or the query refers to an undeclared
            ' parameter.
            If CmbUserName.SelectedValue = 0 Then
            Else
                StrSql = StrSql & "  And UserID = @UserID"
            End If
            If CmbBranchName.SelectedValue = 0 Then
            Else
                StrSql = StrSql & "  And BranchID = @BranchID"
            End If
            
            ' Maps the category index to NameButton/TypeForm conditions. Indexes 1 and 4 both need
            ' NameButton = 0 and are split by TypeForm: index 1 excludes -1, index 4 takes only
            ' -1.
            If CmbType.SelectedIndex = 0 Then

            ElseIf CmbType.SelectedIndex = 1 Then
                StrSql = StrSql & "  And NameButton = 0 and TypeForm<>-1"
            ElseIf CmbType.SelectedIndex = 2 Then
                StrSql = StrSql & "  And NameButton = 1"
            ElseIf CmbType.SelectedIndex = 3 Then
                StrSql = StrSql & "  And NameButton = 2"
            ElseIf CmbType.SelectedIndex = 4 Then
                StrSql = StrSql & "  And NameButton = 0 and TypeForm=-1"

            End If
            ' The same ORDER BY goes into ROW_NUMBER's OVER() for Sr and at the end of the query,
            ' so the numbering follows the row order. For any index other than 0–2, OrderBy stays
            ' empty and SQL Server rejects ROW_NUMBER without ORDER BY.
            Dim OrderBy As String = ""
            If CmbOrderBy.SelectedIndex = 0 Then
                OrderBy = " Order By No"
            ElseIf CmbOrderBy.SelectedIndex = 1 Then
                OrderBy = " Order By UserName DESC"
            ElseIf CmbOrderBy.SelectedIndex = 2 Then
                OrderBy = " Order By DateCreate"
            End If

            Ad = New SqlDataAdapter("Select ROW_NUMBER() OVER(" & OrderBy & ") as Sr,ID,UserName,DateCreate,TimeCreate,No,DisForm,PcName,BeforAmountDoc,BeforDateDoc,BeforCountReDoc,AfterAmountDoc,AfterDateDoc,AfterCountReDoc" & _
                                        " from ViewAllTranUser where " & StrSql & OrderBy & " ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            If FrmTypeID <> "0" Then
                Ad.SelectCommand.Parameters.AddWithValue("@TypeForm", FrmTypeID)
            End If
            If TxtDocNo.Text <> "" Then
                Ad.SelectCommand.Parameters.AddWithValue("@DocNo", TxtDocNo.Text)
            End If
            If CmbUserName.SelectedValue = 0 Then
            Else
                Ad.SelectCommand.Parameters.AddWithValue("@UserID", CmbUserName.SelectedValue)
            End If
            If CmbBranchName.SelectedValue = 0 Then
            Else
                Ad.SelectCommand.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
            End If
            ' Takes the adapter's current parameters and connection string; it is rebuilt on each
            ' search.
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing keeps Fill from appending to the previous rows. Because this runs before
            ' Fill, a failing query leaves the grid empty, and the empty Catch hides the error.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllTranUser")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllTranUser")
            MoveRow()
        Catch ex As Exception

        End Try

        ' Runs after the Try block, so the wait form closes whether or not the query succeeded.
        Clsmain.DBOperation()
        Fwait.Close()
    End Sub

    ''' <summary>
    ''' For each before/after pair, both cells turn PaleGreen when equal and Gold when different.
    ''' For example, BeforAmountDoc 150 and AfterAmountDoc 120 colour both Gold. A pair is left
    ''' uncoloured when BeforAmountDoc, AfterDateDoc or BeforCountReDoc is DBNull, and any exception
    ''' is swallowed per cell.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            If IsDBNull(DGVINVOICE.Rows(e.RowIndex).Cells("BeforAmountDoc").Value) = True Then
            Else

                If DGVINVOICE.Rows(e.RowIndex).Cells("BeforAmountDoc").Value = DGVINVOICE.Rows(e.RowIndex).Cells("AfterAmountDoc").Value Then
                    DGVINVOICE.Item(DGVINVOICE.Columns("BeforAmountDoc").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.PaleGreen
                    DGVINVOICE.Item(DGVINVOICE.Columns("AfterAmountDoc").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.PaleGreen


                ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("BeforAmountDoc").Value <> DGVINVOICE.Rows(e.RowIndex).Cells("AfterAmountDoc").Value Then
                    DGVINVOICE.Item(DGVINVOICE.Columns("BeforAmountDoc").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Gold
                    DGVINVOICE.Item(DGVINVOICE.Columns("AfterAmountDoc").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Gold

                End If
            End If
            If IsDBNull(DGVINVOICE.Rows(e.RowIndex).Cells("AfterDateDoc").Value) = True Then

            Else
                If DGVINVOICE.Rows(e.RowIndex).Cells("BeforDateDoc").Value = DGVINVOICE.Rows(e.RowIndex).Cells("AfterDateDoc").Value Then
                    DGVINVOICE.Item(DGVINVOICE.Columns("BeforDateDoc").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.PaleGreen
                    DGVINVOICE.Item(DGVINVOICE.Columns("AfterDateDoc").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.PaleGreen


                ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("BeforDateDoc").Value <> DGVINVOICE.Rows(e.RowIndex).Cells("AfterDateDoc").Value Then
                    DGVINVOICE.Item(DGVINVOICE.Columns("BeforDateDoc").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Gold
                    DGVINVOICE.Item(DGVINVOICE.Columns("AfterDateDoc").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Gold


                End If
            End If
            If IsDBNull(DGVINVOICE.Rows(e.RowIndex).Cells("BeforCountReDoc").Value) = True Then
            Else
                If DGVINVOICE.Rows(e.RowIndex).Cells("BeforCountReDoc").Value = DGVINVOICE.Rows(e.RowIndex).Cells("AfterCountReDoc").Value Then
                    DGVINVOICE.Item(DGVINVOICE.Columns("BeforCountReDoc").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.PaleGreen
                    DGVINVOICE.Item(DGVINVOICE.Columns("AfterCountReDoc").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.PaleGreen


                ElseIf DGVINVOICE.Rows(e.RowIndex).Cells("BeforCountReDoc").Value <> DGVINVOICE.Rows(e.RowIndex).Cells("AfterCountReDoc").Value Then
                    DGVINVOICE.Item(DGVINVOICE.Columns("BeforCountReDoc").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Gold
                    DGVINVOICE.Item(DGVINVOICE.Columns("AfterCountReDoc").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Gold

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Selects the UserName cell of the last row, which scrolls the grid to the end of the results.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("UserName", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' F7 searches and F4 prints only while their buttons are enabled, and Escape closes the form.
    ''' The function returns the default False, so every key still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean


        If (keyData = Keys.F7) Then
            If Me.BtnDetails.Enabled Then
                FillGridSearch()
            Else

            End If
        End If
        If keyData = Keys.F4 Then
            If Me.BtnPrint.Enabled Then
                BTNPRINTED()
            Else
            End If
        End If
        If (keyData = Keys.Escape) Then
            Me.Close()
        End If

    End Function
    ''' <summary>
    ''' Compares names without case. If a matching MDI child exists, it is brought to the front and
    ''' True is returned.
    ''' </summary>
    Private Function NOtOpen(ByVal frm As String) As Boolean
        NOtOpen = False
        For Each FF As Form In Me.MdiChildren
            If UCase(FF.Name) = UCase(frm) Then
                NOtOpen = True
                FF.Show()
                FF.BringToFront()
                Exit For
            End If
        Next
    End Function

    Private Sub DGVINVOICE_ColumnHeaderCellChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles DGVINVOICE.ColumnHeaderCellChanged

    End Sub

    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try


    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Chooses the Arabic or English report file from currentLanguage. For any other language Rpath
    ''' stays empty, and that empty path is still passed to the report. Errors are swallowed.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim rptDoc As New DSReport
            Dim Rpath As String = ""
            If currentLanguage = "ar-Sa" Then
                Rpath = Application.StartupPath & "\RptAllTransUser.rpt"
            ElseIf currentLanguage = "en-Us" Then
                Rpath = Application.StartupPath & "\RptAllTransUserEng.rpt"
            End If

            Dim RC As New ClsReport()
            RC.SetvaluesForReport("", Tb, Rpath, "ViewAllTranUser")
            Dim frmObj As New Reports.FrmMainReport()
            frmObj.Show()


        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' The first search runs here, not on Load, so the wait form appears over a visible form.
    ''' Permissions are loaded for the current user and branch afterwards.
    ''' </summary>
    Private Sub FrmReportOfAllTransUser_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        FillGridSearch()

        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", ModBaiscData.BranchID)

        SetThisFormPermissions()
    End Sub
    Private Sub SetThisFormPermissions()
        Dim CP As New ClsPermissions  ' Permissions class object
        ' Without permission 474 the branch combo is disabled, so searches stay on the branch
        ' chosen in FillComboBoxes.
        CmbBranchName.Enabled = CP.HasPermission(PermissionString, 474)
    End Sub

    Private Sub BtnDetails_Click(sender As Object, e As EventArgs) Handles BtnDetails.Click
        FillGridSearch()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    Private Sub PPurchases_Load(sender As Object, e As EventArgs)

    End Sub

    Private Sub CmbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbType.SelectedIndexChanged
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search dialog in mode "16". A returned NOR other than "0" selects
    ''' that branch. On Error Resume Next hides any failure in the assignment.
    ''' </summary>
    Private Sub CmbBranchName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)

            Case (Keys.ControlKey)
                Dim SearchTree As New FrmSearchData()
                SearchTree.Frm = "16"
                SearchTree.ShowDialog()
                If SearchTree.NOR <> "0" Then
                    CmbBranchName.SelectedValue = SearchTree.NOR
                End If

        End Select

    End Sub

    Private Sub CmbBranchName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbBranchName.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Same lookup as for branches, using mode "24" to pick a user.
    ''' </summary>
    Private Sub CmbUserName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbUserName.KeyUp
        On Error Resume Next
        Select Case (e.KeyCode)

            Case (Keys.ControlKey)
                Dim SearchTree As New FrmSearchData()
                SearchTree.Frm = "24"
                SearchTree.ShowDialog()
                If SearchTree.NOR <> "0" Then
                    Me.CmbUserName.SelectedValue = SearchTree.NOR
                End If

        End Select

    End Sub


    Private Sub CmbUserName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbUserName.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Double-clicking a column header toggles the grid between filling the form and its designed
    ''' size.
    ''' </summary>
    Private Sub DGVINVOICE_ColumnHeaderMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGVINVOICE.ColumnHeaderMouseDoubleClick
        Try
            If DGVINVOICE.Dock = DockStyle.Fill Then
                DGVINVOICE.Dock = DockStyle.None
            Else
                DGVINVOICE.Dock = DockStyle.Fill
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Numbers Sr as 1..n over every non-new row each time rows are added. With three rows, Sr
    ''' becomes 1, 2, 3, replacing the ROW_NUMBER values from the query.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try


            Dim i As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If Not row.IsNewRow Then
                    row.Cells("Sr").Value = i
                    i = i + 1
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Keeps the detail columns in step with the checkbox; ShowDetails is called only from here.
    ''' </summary>
    Private Sub ChShowDetials_CheckedChanged(sender As Object, e As EventArgs) Handles ChShowDetials.CheckedChanged
        ShowDetails()
    End Sub



End Class
