' Shows and edits opening debit and credit balances per account for one branch and the current
' financial period, held in AccountBalance. FillGridSearch builds a filtered query, fills the
' shared DataSet Tb and binds it to the grid. In view mode it appends total rows; in edit mode it
' loads only MainOrSub=1 accounts. Edited rows are flagged in column E, and saving sends each
' flagged row through UpdateBalance, which writes it and adds the change to each ancestor found by
' GetMainNo. Maintenance zeroes MainOrSub=0 balances, nets all balances, then re-adds MainOrSub=1
' balances upward through UpdateOpenBalance. BtnSave.Enabled is what tells the grid code it is in
' edit mode.
Imports System.Data.SqlClient
Imports BasicData
Imports Classes
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions

Public Class FrmOpeningBalance
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions
    Dim X As Boolean = True
    ''' <summary>
    ''' Shared by the view query, the maintenance reload and printing: FillGridSearch fills table
    ''' ViewChartOfAccount and LoadOpenBalance fills OpeBa, and each Clear empties both tables.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Set by the caller before the form is shown; when not empty, Load switches to the MainOrSub=1
    ''' report and preselects that account by its name.
    ''' </summary>
    Public AccRID As String = ""

    ''' <summary>
    ''' Load only prepares the controls; the grid is first filled in the Shown handler, after the
    ''' combos, branch permissions and number formats are in place.
    ''' </summary>
    Private Sub FrmOeningBalance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If currentLanguage = "ar-Sa" Then Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDName", "MDDValueNo", "MDDFrmValue", "2", CmbMainFinalAccount)
        If currentLanguage = "en-Us" Then Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDNameEng", "MDDValueNo", "MDDFrmValue", "2", CmbMainFinalAccount)


        CmbOrder.SelectedIndex = 0
        CmbTypeRport.SelectedIndex = 0
        FillComboBoxes()
        ' Called directly because setting CmbBranchName.SelectedValue in code does not raise
        ' SelectionChangeCommitted, and that handler is what loads the permission string and the
        ' account list.
        CmbBranchName_SelectionChangeCommitted(sender, e)

        ' With AccRID given, report type index 2 later adds MainOrSub=1 to the filter, and the
        ' account is chosen by matching its name text in the language in use.
        If AccRID <> "" Then
            CmbTypeRport.SelectedIndex = 2
            CmbLevel.SelectedIndex = 0
            If currentLanguage = "ar-Sa" Then CmbAccountName.Text = Clsmain.GetEnter4("TreeAccount", "AccName", "AccID", AccRID)
            If currentLanguage = "en-Us" Then CmbAccountName.Text = Clsmain.GetEnter4("TreeAccount", "AccNameEng", "AccID", AccRID)

        End If

        GetSetting()
    End Sub


    ''' <summary>
    ''' Reads the first SettingSystem row into shared globals and sets the number format of both
    ''' amount columns. The decimal count is the length of PriceDeci minus two: a value such as
    ''' 0.000 has length 5, giving 3 decimals and format N3. When no row exists the formats stay as
    ''' they were, and an error skips the remaining steps.
    ''' </summary>
    Public Sub GetSetting()
        Try
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            Dim Cmd As New SqlCommand
            Cmd.Connection = cn
            cn.Open()
            Cmd.CommandText = "SELECT * FROM  SettingSystem"
            Dim Rd As SqlDataReader
            Rd = Cmd.ExecuteReader()
            If Rd.Read Then
                CalnderID = Val(Rd("TypeCalendarNo"))
                Price3 = Rd("PriceDeci")
                Price3D = Val(Len(Price3)) - 2
                Price3T = "##,##" & Price3
                DGVINVOICE.Columns("StartDebit").DefaultCellStyle.Format = "N" & Price3D
                DGVINVOICE.Columns("StartCredit").DefaultCellStyle.Format = "N" & Price3D
            End If
            Cmd.Dispose()
            Rd.Close()
            cn.Close()
        Catch ex As Exception

        End Try
    End Sub
    ' FillComboBox
    Public Sub FillComboBoxes()
        ' The level list holds each distinct nonzero LevelAccount, and index 1 is preselected so
        ' FillGridSearch uses it as the upper level bound. The branch combo starts on the global
        ' BranchID.
        Dim strSQL As String
        Dim ds As New DataSet

        strSQL = "SELECT Distinct LevelAccount,LevelAccount,LevelAccount FROM TreeAccount where LevelAccount<>0"
        Clsmain.filldataset(CmbLevel, ds, strSQL, "11")
        CmbLevel.SelectedIndex = 1

        Dim ds4 As New DataSet
        strSQL = "SELECT MDDValueNo,MDDName,MDDNameEng FROM MainDataDefault where MDDFrmValue=2"
        Clsmain.filldataset(CmbFininName, ds4, strSQL, "10")
        ' FillGridSearch skips the MainFinalAccount condition when this combo's value reads -1.
        CmbFininName.SelectedValue = -1
        If currentLanguage = "ar-Sa" Then Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", "0", CmbBranchName)
        If currentLanguage = "en-Us" Then Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", "0", CmbBranchName)
        CmbBranchName.SelectedValue = BranchID
    End Sub


    ''' <summary>
    ''' Lists MainData rows with MFrmValue=5 for the global BranchID, leaving out any code that
    ''' another row of the same branch names in PerNo. The branch combo's own choice is not used
    ''' here.
    ''' </summary>
    Public Sub FillCostCenter()
        Dim Strs As String
        Dim DS As New DataSet

        Strs = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " )"
        Clsmain.filldataset(CmbCostCenter, DS, Strs, "2")
        CmbCostCenter.SelectedValue = 0
    End Sub


    ''' <summary>
    ''' Enables each control from a fixed permission code checked against PermissionString, which
    ''' the branch handler reloads for the chosen branch.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        CmbBranchName.Enabled = ClsPer.HasPermission(PermissionString, 376)
        BtnShow.Enabled = ClsPer.HasPermission(PermissionString, 260)
        BtnPrint.Enabled = ClsPer.HasPermission(PermissionString, 261)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 289)
    End Sub
    ''' <summary>
    ''' Enters edit mode. A user without code 581 must pass the PIN dialog, and the method exits
    ''' when the dialog's P reads 0. The final-account and level combos are reset to fixed
    ''' positions. BtnEnableFalse must then run before FillGridSearch, because the query reads
    ''' BtnSave.Enabled to load only MainOrSub=1 rows and skip the total rows.
    ''' </summary>
    Public Sub BTNUPDATERECORD()
        If Not ClsPer.HasPermission(PermissionString, 581) Then
            Dim frm As New FrmConfimPasswordPIN
            frm.ShowDialog()
            If frm.P = 0 Then
                Exit Sub
            End If
        End If
        CmbFininName.SelectedIndex = 3
        CmbLevel.SelectedIndex = 0
        X = True


        BtnEnableFalse()
        FillGridSearch()
    End Sub

    ''' <summary>
    ''' Returns to view mode. Permissions are applied again, then the save, undo, edit, print and
    ''' maintenance states are set, the amount columns are locked, and every E flag is cleared so
    ''' nothing stays marked for saving.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        SetThisFormPermissions()
        BtnSave.Enabled = False
        BtnEdit.Enabled = True
        BtnPrint.Enabled = True
        BtnMantOpen.Enabled = True
        BtnUndo.Enabled = False

        DGVINVOICE.Columns("StartDebit").ReadOnly = True
        DGVINVOICE.Columns("StartCredit").ReadOnly = True
        For i As Integer = 0 To DGVINVOICE.Rows.Count - 1
            DGVINVOICE.Rows(i).Cells("E").Value = 0
        Next
    End Sub


    ''' <summary>
    ''' Switches to edit mode. The branch combo is locked so that the branch in each row's
    ''' BranchIDR, in the balance subqueries and in the save log stays the same until save or undo.
    ''' The amount columns are opened for typing.
    ''' </summary>
    Private Sub BtnEnableFalse()
        BtnSave.Enabled = True
        BtnEdit.Enabled = False
        BtnPrint.Enabled = False
        BtnMantOpen.Enabled = False
        BtnUndo.Enabled = True
        CmbBranchName.Enabled = False

        DGVINVOICE.Columns("StartDebit").ReadOnly = False
        DGVINVOICE.Columns("StartCredit").ReadOnly = False
        For i As Integer = 0 To DGVINVOICE.Rows.Count - 1
            DGVINVOICE.Rows(i).Cells("E").Value = 0
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from TreeAccount for the chosen branch and the current FinancialID.
    ''' Filters collects AND conditions and ends with ORDER BY, so any new condition must be added
    ''' before the order step. Errors are swallowed. Afterwards FillData copies final-account values
    ''' into the combo column and MoveRow jumps to the last row.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim frm As New FrmPleaseWait
        frm.Show()
        ' DoEvents lets the wait form paint before the query blocks the UI thread.
        System.Windows.Forms.Application.DoEvents()
        Try
            Dim AccName As String = ""

            If currentLanguage = "ar-Sa" Then AccName = " AccName"
            If currentLanguage = "en-Us" Then AccName = " AccNameEng"

            Dim Filters As String = ""
            If CmbFininName.SelectedValue = -1 Then
            Else
                ' A value of 3 becomes MainFinalAccount in (0,1); any other value is matched
                ' exactly.
                If CmbFininName.SelectedValue <> 3 Then Filters = Filters & "  And MainFinalAccount=" & CmbFininName.SelectedValue & "" Else Filters = Filters & "  And MainFinalAccount in (0,1)"
            End If

            ' Report type index 1 keeps MainOrSub=0 rows, index 2 keeps MainOrSub=1 rows, and
            ' index 0 adds no condition.
            If CmbTypeRport.SelectedIndex = 1 Then Filters = Filters & "  And MainOrSub=0 " Else If CmbTypeRport.SelectedIndex = 2 Then Filters = Filters & "  And MainOrSub=1 "
            If CmbAccountName.SelectedValue <> "0" Then
                Dim RepGur1 As String
                ' LoadTreeDate returns the text placed inside the IN list, built from the chosen
                ' level and account.
                RepGur1 = Clsmain.LoadTreeDate(CmbLevel.Text, CmbAccountName.SelectedValue, "")
                Filters &= " And AccID  in (" & RepGur1 & ")"
            End If
            If CmbLevel.SelectedValue = "0" Then
            Else
                ' The bound is inclusive: a level of 3 keeps LevelAccount 0 through 3.
                Filters = Filters & "  And LevelAccount between  0 and " & CmbLevel.Text & ""
            End If
            If CmbOrder.SelectedIndex = 0 Then
                Filters &= " Order By AccID"
            Else If CmbOrder.SelectedIndex = 1 Then
                Filters &= " Order By " & AccName
            End If
            If BtnSave.Enabled = True Then
                ' Edit mode adds MainOrSub=1 here, so only those rows can be edited. E starts at 0
                ' on every row, and BranchIDR carries the branch chosen now, which the save passes
                ' on for each row.
                Ad = New SqlDataAdapter("Select  AccID," & AccName & " as AccName,MainFinalAccount," & GetBalance("SDB") & " As StartDebit , " & GetBalance("SCB") & " As StartCredit, " & CmbBranchName.SelectedValue & " As BranchIDR, LevelAccount, 0 As E, MainOrSub from TreeAccount where  AccID <>'0' and MainOrSub =1 " & Filters & " ", SqlConstring)
            Else
                Ad = New SqlDataAdapter("Select  AccID," & AccName & " as AccName,MainFinalAccount," & GetBalance("SDB") & " AS StartDebit , " & GetBalance("SCB") & " AS StartCredit, " & CmbBranchName.SelectedValue & " As BranchIDR, LevelAccount, 0 As E, MainOrSub from TreeAccount where  AccID <>'0' " & Filters & " ", SqlConstring)
            End If
            cmd = New SqlCommandBuilder(Ad)
            ' Clear empties every table of Tb, so neither old accounts nor old total rows carry
            ' into the new fill.
            Tb.Clear()
            Ad.Fill(Tb, "ViewChartOfAccount")
            DGVINVOICE.DataSource = Tb.Tables("ViewChartOfAccount")
            ' Total rows are added only in view mode; in edit mode they would appear as editable
            ' rows with no AccID.
            If BtnSave.Enabled = False Then
                ADDTotal()
            End If
            FillData()
            MoveRow()
        Catch ex As Exception
        End Try
        Clsmain.DBOperation()
        frm.Close()
    End Sub

    ''' <summary>
    ''' Returns SQL text, not a number: a subquery correlated on TreeAccount.AccID that sums the
    ''' AccountBalance rows of the current FinancialID and chosen branch, rounded to 3 places, with
    ''' isnull giving 0 when no row exists. SDB sums StartDebit and SCB sums StartCredit; no value
    ''' is assigned for other codes.
    ''' </summary>
    Function GetBalance(T As String)
        If T = "SDB" Then
            GetBalance = "isnull((Select Round(SUM(StartDebit),3) from AccountBalance where FinancialID=" & FinancialID & " And AccID=TreeAccount.AccID And BranchID=" & CmbBranchName.SelectedValue & " ),0)"
        ElseIf T = "SCB" Then
            GetBalance = "isnull((Select Round(SUM(StartCredit),3) from AccountBalance where FinancialID=" & FinancialID & " And AccID=TreeAccount.AccID And BranchID=" & CmbBranchName.SelectedValue & " ),0)"
        End If
    End Function


    ''' <summary>
    ''' Puts the current cell on the last row, which in view mode is the difference row, so the grid
    ''' scrolls to the totals. An empty grid is left alone.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("AccID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Adds up one amount column over the loaded rows. Report type index 2 sums MainOrSub=1 rows.
    ''' Otherwise, with no account chosen, it sums LevelAccount=1 rows, because UpdateBalance
    ''' carries every change up into the ancestors and lower levels would be counted twice. With an
    ''' account chosen, it sums that one row. The result is rounded to 2 places, an empty sum
    ''' becomes 0 through Val, and an error returns 0.
    ''' </summary>
    Function SumTotal(T As String)
        Try
            If CmbTypeRport.SelectedIndex = 2 Then
                SumTotal = Math.Round(Microsoft.VisualBasic.Val(Tb.Tables("ViewChartOfAccount").Compute("Sum(" & T & ")", "MainOrSub=1").ToString), 2)
            Else
                If CmbAccountName.SelectedValue = "0" Then
                    SumTotal = Math.Round(Microsoft.VisualBasic.Val(Tb.Tables("ViewChartOfAccount").Compute("Sum(" & T & ")", "LevelAccount=1").ToString), 2)
                Else
                    SumTotal = Math.Round(Microsoft.VisualBasic.Val(Tb.Tables("ViewChartOfAccount").Compute("Sum(" & T & ")", "AccID='" & CmbAccountName.SelectedValue & "'").ToString), 2)
                End If
            End If
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function

    ''' <summary>
    ''' Appends three rows to the bound table: a dash separator, the totals, and the difference.
    ''' RowsAdded stops numbering at the separator text. The difference goes to the smaller side:
    ''' totals of 1000 debit and 800 credit give a difference row of 0 debit and 200 credit, and
    ''' equal totals give 0 on both sides.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim SumSellingPrice As String = SumTotal("StartDebit")
            Dim SumSellingPrice2 As String = SumTotal("StartCredit")
            Dim newRowX As DataRow = Tb.Tables("ViewChartOfAccount").NewRow()
            newRowX("AccName") = "----------"
            newRowX("StartDebit") = 0
            newRowX("StartCredit") = 0
            newRowX("LevelAccount") = 0
            Tb.Tables("ViewChartOfAccount").Rows.Add(newRowX)
            Dim newRow As DataRow = Tb.Tables("ViewChartOfAccount").NewRow()
            newRow("AccName") = Clsmain.GetMsg("TotalN")
            newRow("StartDebit") = Math.Round(Microsoft.VisualBasic.Val(SumSellingPrice), 3)
            newRow("StartCredit") = Math.Round(Microsoft.VisualBasic.Val(SumSellingPrice2), 3)
            Tb.Tables("ViewChartOfAccount").Rows.Add(newRow)


            Dim newRow2 As DataRow = Tb.Tables("ViewChartOfAccount").NewRow()
            newRow2("AccName") = Clsmain.GetMsg("Defi")
            If Microsoft.VisualBasic.Val(SumSellingPrice) > Microsoft.VisualBasic.Val(SumSellingPrice2) Then
                newRow2("StartDebit") = 0
                newRow2("StartCredit") = Math.Round(Microsoft.VisualBasic.Val(SumSellingPrice) - Microsoft.VisualBasic.Val(SumSellingPrice2), 3)
            Else
                newRow2("StartDebit") = Math.Round(Microsoft.VisualBasic.Val(SumSellingPrice2) - Microsoft.VisualBasic.Val(SumSellingPrice), 3)
                newRow2("StartCredit") = 0
            End If
            Tb.Tables("ViewChartOfAccount").Rows.Add(newRow2)
        Catch ex As Exception
        End Try
    End Sub


    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Maps keys to the buttons, each acting only while its button is enabled: Enter moves on as
    ''' Tab does, F7 shows, F4 prints, F6 undoes, F3 edits, F5 saves and Escape closes. The function
    ''' returns the default False, so each key also goes on to normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean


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

        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNUNDORECORD()
            Else

            End If
        End If

        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BTNUPDATERECORD()
            Else

            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                ' Moving focus off the grid ends any cell edit in progress, so the typed amount is
                ' in the row before the save loop reads it.
                BtnShow.Focus()
                UPDATARECORDBALANCECARDACCOUNT()
            Else

            End If
        End If

        If keyData = Keys.Escape Then
            If BtnExit.Enabled = True Then
                Me.Close()
            Else

            End If
        End If

    End Function

    ''' <summary>
    ''' In edit mode any change marks the current row with E = 1, and only rows marked that way are
    ''' written by the save.
    ''' </summary>
    Private Sub DGVINVOICE_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellValueChanged

        Try
            If BtnSave.Enabled = True Then
                If Not DGVINVOICE Is Nothing AndAlso Not DGVINVOICE.CurrentRow Is Nothing Then
                    DGVINVOICE.CurrentRow.Cells("E").Value = 1
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handling DataError stops the grid from showing its default error dialog for values that do
    ''' not fit a column.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError

        Try
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillGridSearch()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Chooses the report file in the startup folder by language, then hands the whole DataSet with
    ''' table ViewChartOfAccount to the report class before opening the viewer. In view mode the
    ''' printed rows include the total rows.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim Rpath As String = ""
            If currentLanguage = "ar-Sa" Then Rpath = Application.StartupPath & "\CardAccountStartBalance.rpt"
            If currentLanguage = "en-Us" Then Rpath = Application.StartupPath & "\CardAccountStartBalanceEng.rpt"
            Dim cls As New Reports.ClsReport
            cls.SetvaluesForReport("", Tb, Rpath, "ViewChartOfAccount")
            Dim frm As New Reports.FrmMainReport
            frm.Show()
        Catch ex As Exception
        End Try
    End Function


    ''' <summary>
    ''' Copies each row's MainFinalAccount into the CmbMainFinalAccount column, whose items Load
    ''' filled from MainDataDefault. It must run after every rebind because a new DataSource
    ''' rebuilds the rows.
    ''' </summary>
    Private Sub FillData()
        For Each dgvr As DataGridViewRow In DGVINVOICE.Rows
            If Not dgvr.IsNewRow Then
                dgvr.Cells("CmbMainFinalAccount").Value = dgvr.Cells("MainFinalAccount").Value
            End If
        Next
    End Sub

    ''' <summary>
    ''' The first fill runs on Shown, after Load has set the combos, branch and settings that the
    ''' query reads.
    ''' </summary>
    Private Sub FrmOeningBalance_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        FillGridSearch()
    End Sub


    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BTNUPDATERECORD()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        UPDATARECORDBALANCECARDACCOUNT()

    End Sub
    ''' <summary>
    ''' Saves each row flagged E = 1. Its amounts, rounded to 3 places, go to UpdateBalance with the
    ''' row's own AccID and BranchIDR, and then a transfer log entry is written with the branch
    ''' combo value. Afterwards view mode is restored and the grid is reloaded, which clears the
    ''' flags.
    ''' </summary>
    Private Sub UPDATARECORDBALANCECARDACCOUNT()
        For Each dgvr As DataGridViewRow In DGVINVOICE.Rows
            If Not dgvr.IsNewRow Then
                If dgvr.Cells("E").Value.ToString = "1" Then
                    UpdateBalance(Math.Round(Val(dgvr.Cells("StartDebit").Value.ToString), 3), Math.Round(Val(dgvr.Cells("StartCredit").Value.ToString), 3), dgvr.Cells("AccID").Value.ToString, dgvr.Cells("BranchIDR").Value.ToString)
                    Clsmain.SaveAllTransfer("تعديل الرصيد الافتتاحي للحسابات", 54, 1, dgvr.Cells("AccID").Value.ToString, CmbBranchName.SelectedValue)
                End If
            End If
        Next

        BTNENABLEDTRUE()
        Beep()
        FillGridSearch()
    End Sub
    ''' <summary>
    ''' Writes an account's new opening balance and carries the change up the tree. On the first
    ''' pass the difference from the stored value is kept and the account row is set to the new
    ''' amounts. Each later pass takes the parent from GetMainNo and sets it to its stored amount
    ''' plus that difference. Example: moving from 100 to 150 debit keeps +50, so a parent at 400
    ''' becomes 450 and a grandparent at 1000 becomes 1050.
    ''' </summary>
    Function UpdateBalance(SDebit As String, SCredit As String, AccID As String, BranID As String)
        Dim MainNo As String = 0
        Dim Debug As Integer = 0
        Dim SDebit2 As String = 0
        Dim SCredit2 As String = 0
        Dim Accid2 As String = AccID
        While Debug = 0
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cmd.CommandType = CommandType.Text
            Dim RIA1 As Integer
            Try
                cmd.Parameters.Clear()
                ' Accid2 equals AccID only on the first pass. Later passes reuse SDebit and
                ' SCredit for the ancestor's new totals, while SDebit2 and SCredit2 keep the
                ' difference.
                If Accid2 = AccID Then
                    SDebit2 = Val(SDebit) - Val(Clsmain.GetBalance(Accid2, "StartDebit", BranID))
                    SCredit2 = Val(SCredit) - Val(Clsmain.GetBalance(Accid2, "StartCredit", BranID))
                Else
                    SDebit = Val(SDebit2) + Val(Clsmain.GetBalance(Accid2, "StartDebit", BranID))
                    SCredit = Val(SCredit2) + Val(Clsmain.GetBalance(Accid2, "StartCredit", BranID))
                End If
                cmd.CommandText = "Update  AccountBalance  Set [StartDebit]=@StartDebit ,[StartCredit]=@StartCredit  where AccID= @AccID  and BranchID= @BranchID and FinancialID=@FinancialID"
                ' The row receives absolute amounts: the typed value on the first pass, and the
                ' ancestor's new total after that.
                cmd.Parameters.AddWithValue("@StartDebit", Val(SDebit))
                cmd.Parameters.AddWithValue("@StartCredit", Val(SCredit))
                cmd.Parameters.AddWithValue("@AccID", Accid2)
                cmd.Parameters.AddWithValue("@BranchID", BranID)
                cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
                RIA1 = cmd.ExecuteNonQuery()


                MainNo = Clsmain.GetMainNo(Accid2)
                ' No row exists yet for this account, branch and period, so one is inserted with
                ' BalanceDebit, BalanceCredit and VirualBalance at 0 and with its parent number.
                If RIA1 = 0 Then
                    Try
                        cmd.Parameters.Clear()
                        cmd.CommandText = "INSERT INTO AccountBalance ([AccID] ,[FinancialID] ,[BranchID] ,[StartDebit] ,[StartCredit],[BalanceDebit] ,[BalanceCredit],[MainAccountNo],[VirualBalance])VALUES(@AccID,@FinancialID,@BranchID,@StartDebit,@StartCredit,0,0,@MainNo,0)"
                        cmd.Parameters.AddWithValue("@AccID", Accid2)
                        cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
                        cmd.Parameters.AddWithValue("@BranchID", BranID)
                        cmd.Parameters.AddWithValue("@StartDebit", Val(SDebit))
                        cmd.Parameters.AddWithValue("@StartCredit", Val(SCredit))
                        cmd.Parameters.AddWithValue("@MainNo", MainNo)
                        RIA1 = cmd.ExecuteNonQuery()

                    Catch ex As Exception

                    End Try

                End If
                ' The climb continues only after a row was written. MainNo 0 marks the top of the
                ' tree, and a pass that writes nothing also ends the loop.
                If RIA1 > 0 Then
                    Accid2 = MainNo
                    If Accid2 = 0 Then
                        Debug = 1
                    Else
                        Debug = 0
                    End If
                End If
                If RIA1 = 0 Then
                    Debug = 1
                End If

            Catch ex As Exception

            End Try
            cmd.Dispose()
            cn.Close()
        End While
    End Function

    ''' <summary>
    ''' Colours rows by LevelAccount 1 to 5 and leaves other levels with the default style. The Sr
    ''' column is painted dark blue with white text. Errors during formatting are ignored.
    ''' </summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting

        Try

            If Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value) = 1 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Brown
            ElseIf Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value) = 2 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.LightCyan
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.Navy

            ElseIf Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value) = 3 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.MistyRose

            ElseIf Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value) = 4 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.MintCream
            ElseIf Val(DGVINVOICE.Rows(e.RowIndex).Cells("LevelAccount").Value) = 5 Then
                DGVINVOICE.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Lavender
            End If

            DGVINVOICE.Item(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.FromArgb(11, 67, 123)
            DGVINVOICE.Item(DGVINVOICE.Columns("Sr").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.ForeColor = Color.White
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Runs when the user picks a branch and once from Load. It reloads PermissionString for the
    ''' logged-in user and this branch, reapplies permissions, and then lists accounts. For a branch
    ''' other than 0, only accounts with an AccountBalance row in that branch appear. Users of type
    ''' 0 get the maintenance button enabled.
    ''' </summary>
    Private Sub CmbBranchName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBranchName.SelectionChangeCommitted
        Try

            PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", CmbBranchName.SelectedValue)
            SetThisFormPermissions()
            Dim strford As String = ""
            Dim dso As New DataSet
            If CmbBranchName.SelectedValue <> 0 Then
                strford &= " And AccID in (select AccID from AccountBalance  where BranchID=" & CmbBranchName.SelectedValue & ")"
            End If

            Dim STR2 As String
            STR2 = "SELECT AccID,AccName,AccNameEng FROM TreeAccount where AccID<>'0'" & strford
            Clsmain.filldataset(CmbAccountName, dso, STR2, "1")
            CmbAccountName.SelectedValue = 0
            If Clsmain.GetEnter4("UsersData", "TypeUser", "UserID", UserLoginID) = 0 Then
                BtnMantOpen.Enabled = True
            End If


            FillCostCenter()

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Loads the MainOrSub=1 balances of the chosen branch from ViewChartOfAccount into table OpeBa
    ''' and binds it, so that SaveOpenBalance can walk those rows. It runs after DeleteOpenBalnce,
    ''' so the values read are already netted.
    ''' </summary>
    Private Sub LoadOpenBalance()
        Try
            Dim StrSearch As String = ""
            Dim AccName As String = ""
            If currentLanguage = "ar-Sa" Then AccName = " AccName"
            If currentLanguage = "en-Us" Then AccName = " AccNameEng"
            If CmbOrder.SelectedIndex = 0 Then
                StrSearch &= " Order By AccID"
            Else If CmbOrder.SelectedIndex = 1 Then
                StrSearch &= " Order By " & AccName
            End If


            Ad = New SqlDataAdapter("Select AccID," & AccName & " as AccName,MainFinalAccount,Round(StartDebit,3) as StartDebit, Round(StartCredit,3) as StartCredit,BranchID as BranchIDR,LevelAccount,0 as E,MainOrSub from dbo.ViewChartOfAccount where   BranchID=@BranchID and MainOrSub=1 ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
            cmd = New SqlCommandBuilder(Ad)
            Tb.Clear()
            Ad.Fill(Tb, "OpeBa")
            DGVINVOICE.DataSource = Tb.Tables("OpeBa")
            FillData()

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' After a Yes, rebuilds opening balances for the chosen branch. MainOrSub=0 balances are
    ''' zeroed and all balances netted, MainOrSub=1 balances are reloaded and each is added to its
    ''' ancestors, and then the normal view is loaded again. Zeroing must come first, or ancestors
    ''' would keep their old amount plus the re-added children.
    ''' </summary>
    Private Sub BtnMantOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMantOpen.Click

        Dim Res As String
        Res = MessageBox.Show(Clsmain.GetMsg("MentenOpenBal") & vbNewLine & Clsmain.GetMsg("MenteOpenBalWait"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Res = vbYes Then
            DeleteOpenBalnce()
            LoadOpenBalance()
            SaveOpenBalance()
            MessageBox.Show(Clsmain.GetMsg("MenteOpenBalFinish"), Clsmain.GetMsg("HeaderRepN"))
            FillGridSearch()
        End If
    End Sub

    ''' <summary>
    ''' Zeroes the opening amounts of MainOrSub=0 accounts for this branch and period, rounds this
    ''' branch's amounts to 3 places, and then nets debit against credit. The three netting
    ''' statements carry no branch or period condition, so they act on every AccountBalance row.
    ''' Example: 300 debit and 120 credit become 180 debit and 0 credit, and equal sides both become
    ''' 0.
    ''' </summary>
    Sub DeleteOpenBalnce()
        Try
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            Dim Cmd As New SqlCommand
            Cmd.Connection = cn
            cn.Open()
            Cmd.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
            Cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
            Cmd.CommandText = "Update  AccountBalance set StartDebit=0,StartCredit=0 where BranchID=@BranchID  and FinancialID=@FinancialID  And  AccID in (Select AccID from  TreeAccount where MainOrSub=0) "
            Cmd.ExecuteNonQuery()

            Cmd.CommandText = "Update  AccountBalance set StartDebit=Round(StartDebit,3),StartCredit=Round(StartCredit,3) where BranchID=@BranchID  And FinancialID=@FinancialID"
            Cmd.ExecuteNonQuery()


            ' Credit-heavy rows run first; their debit is 0 afterwards, so the next statement
            ' cannot match them again.
            Cmd.CommandText = "Update  AccountBalance set StartCredit =StartCredit-StartDebit,StartDebit=0  where StartCredit>StartDebit "
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Update  AccountBalance set StartDebit =StartDebit-StartCredit,StartCredit=0  where StartDebit>StartCredit "
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "Update  AccountBalance set StartDebit =0,StartCredit=0  where StartDebit =StartCredit "
            Cmd.ExecuteNonQuery()
            Cmd.Dispose()
            cn.Close()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Passes each grid row's AccID and amounts to UpdateOpenBalance; at this point the grid holds
    ''' table OpeBa, loaded just before.
    ''' </summary>
    Private Sub SaveOpenBalance()
        For Each dgvr As DataGridViewRow In DGVINVOICE.Rows
            UpdateOpenBalance(dgvr.Cells("AccID").Value, Val(dgvr.Cells("StartDebit").Value), Val(dgvr.Cells("StartCredit").Value))
        Next
    End Sub

    ''' <summary>
    ''' Adds one MainOrSub=1 balance to each of its ancestors. The first pass, on the account
    ''' itself, issues no update, so with RIA1 at 0 it tries the insert inside its own Try. Each
    ''' later pass sets the ancestor to its stored amount plus Debit and Credit. Example: after
    ''' zeroing, children holding 200 and 50 debit leave their parent at 250.
    ''' </summary>
    Function UpdateOpenBalance(AccID As String, Debit As String, Credit As String)
        Dim MainNo As String = 0
        Dim Accid2 As String = AccID
        Dim Debug As Integer = 0
        Dim RIA1 As Integer = 0
        While Debug = 0
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cmd.CommandType = CommandType.Text
            Try


                If Accid2 <> AccID Then
                    cmd.CommandText = " Update  [dbo].[AccountBalance] Set [StartCredit]=@StartCredit ,[StartDebit]=@StartDebit  Where AccID=@AccID  and BranchID=@BranchID and FinancialID=@FinancialID "
                    ' The ancestor's stored amount is read fresh on each call, so successive
                    ' children accumulate into it.
                    cmd.Parameters.AddWithValue("@StartCredit", Val(Clsmain.GetBalance(Accid2, "StartCredit", CmbBranchName.SelectedValue)) + Val(Credit))
                    cmd.Parameters.AddWithValue("@StartDebit", Val(Clsmain.GetBalance(Accid2, "StartDebit", CmbBranchName.SelectedValue)) + Val(Debit))
                    cmd.Parameters.AddWithValue("@AccID", Accid2)
                    cmd.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
                    cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
                    RIA1 = cmd.ExecuteNonQuery()
                End If

                MainNo = Clsmain.GetMainNo(Accid2)
                If RIA1 = 0 Then
                    Try
                        cmd.Parameters.Clear()
                        cmd.CommandText = "INSERT INTO AccountBalance ([AccID] ,[FinancialID] ,[BranchID] ,[StartDebit] ,[StartCredit],[BalanceDebit] ,[BalanceCredit],[MainAccountNo],[VirualBalance])   VALUES(@AccID,@FinancialID,@BranchID,@StartDebit,@StartCredit,0,0,@MainNo,0)"
                        cmd.Parameters.AddWithValue("@AccID", Accid2)
                        cmd.Parameters.AddWithValue("@FinancialID", FinancialID)
                        cmd.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
                        cmd.Parameters.AddWithValue("@StartDebit", Val(Clsmain.GetBalance(Accid2, "StartDebit", CmbBranchName.SelectedValue)) + Val(Debit))
                        cmd.Parameters.AddWithValue("@StartCredit", Val(Clsmain.GetBalance(Accid2, "StartCredit", CmbBranchName.SelectedValue)) + Val(Credit))
                        cmd.Parameters.AddWithValue("@MainNo", MainNo)
                        RIA1 = cmd.ExecuteNonQuery()

                    Catch ex As Exception

                    End Try


                End If
                ' Unlike UpdateBalance, the walk moves to MainNo whether or not a row was written,
                ' and it stops at MainNo 0.
                Accid2 = MainNo

                If Accid2 = 0 Then
                    Debug = 1
                Else
                    Debug = 0
                End If

            Catch ex As Exception

            End Try

            cmd.Dispose()
            cn.Close()
        End While
    End Function


    ''' <summary>
    ''' Pressing Ctrl opens the search form with Frm set to 3 and applies the chosen account. A
    ''' returned NOR of "0" leaves the selection unchanged.
    ''' </summary>
    Private Sub CmbAccountName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbAccountName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim sf As New BasicData.FrmSearchData
                sf.Frm = "3"
                sf.ShowDialog()
                If Not sf.NOR = "0" Then

                    CmbAccountName.SelectedValue = sf.NOR
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Runs the same Ctrl search with Frm set to 1 for this combo, which keeps focus afterwards.
    ''' </summary>
    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim sf As New BasicData.FrmSearchData
                sf.Frm = "1"
                sf.ShowDialog()
                If Not sf.NOR = "0" Then

                    CmbCostCenter.SelectedValue = sf.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Runs the Ctrl search with Frm set to 16. Setting SelectedValue in code does not raise
    ''' SelectionChangeCommitted, so the branch handler does not run from here.
    ''' </summary>
    Private Sub CmbBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbBranchName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim sf As New BasicData.FrmSearchData
                sf.Frm = "16"
                sf.ShowDialog()
                If Not sf.NOR = "0" Then

                    CmbBranchName.SelectedValue = sf.NOR
                End If
        End Select
    End Sub

    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNUNDORECORD()

    End Sub
    ''' <summary>
    ''' After a Yes, drops unsaved edits by returning to view mode and reloading from the database.
    ''' A No keeps edit mode as it is.
    ''' </summary>
    Private Sub BTNUNDORECORD()
        Dim res As String = MessageBox.Show(Clsmain.GetMsg("UndoDocNo"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If res = vbYes Then
            BTNENABLEDTRUE()
            Beep()
            FillGridSearch()
        End If
    End Sub


    ''' <summary>
    ''' Renumbers Sr from 1 over the data rows each time rows are added, stopping at the dash
    ''' separator so the total and difference rows get no number. A fill of 500 accounts is numbered
    ''' 1 to 500.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try


            Dim i As Integer = 1
            For Each dgv As DataGridViewRow In Me.DGVINVOICE.Rows
                If Not dgv.IsNewRow Then
                    If dgv.Cells("AccName").Value = "----------" Then
                        Exit For
                    End If
                    dgv.Cells("Sr").Value = i
                    i += 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub

    Private Sub CmbBranchName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbBranchName.SelectedIndexChanged
    
    End Sub


End Class
