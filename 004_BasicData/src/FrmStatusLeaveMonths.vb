' Shows a month-by-day attendance grid for the employees of one branch and department, and can
' print it as a report. Load fills the branch and department combos and sets the month picker's
' format. Shown then calls FillGrid, which runs the LeaveMonthly stored procedure into the shared
' Tb dataset and recolours the day cells. BTNPRINTED hands that same Tb to the report, so a print
' shows whatever the last FillGrid loaded. Option Compare Text makes the string tests below
' case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports Classes
Imports Reports
Public Class FrmStatusLeaveMonths
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the table "EmployeesStats". FillGrid fills it, and both the grid colouring and the
    ''' report read it.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Private Sub FrmStatusLeaveMonths_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' A setting of "0" puts the year first, as yyyy/MM. Any other value puts the month
            ' first, as MM/yyyy. FillGrid sends this same text to the database.
            CalnderID = Clsmain.GetEnter2("SettingSystemHR", "TypeCalendarNo")
            If CalnderID = "0" Then
                DtOrder.CustomFormat = "yyyy/MM"
            Else
                DtOrder.CustomFormat = "MM/yyyy"
            End If

            Dim Str As String = ""
            Dim Tb1 As New DataSet
            Str = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
            Clsmain.filldataset(CmbBranchName, Tb1, Str, "1")
            ' Both combos are loaded into the same Tb1 with the same last argument, "1". The
            ' branch combo starts on the global BranchID and the department combo on 0.
            CmbBranchName.SelectedValue = BranchID


            Str = "SELECT DepartmentID,DepartmentNameA,DepartmentNameE FROM Departments"
            Clsmain.filldataset(CmbJobDepartment, Tb1, Str, "1")
            CmbJobDepartment.SelectedValue = 0
        Catch ex As Exception

        End Try
    End Sub


    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

        ' Enter becomes Tab so focus moves to the next field. F4, F7 and Esc act only while their
        ' matching button is enabled, so disabling a button also blocks its shortcut.
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        If keyData = Keys.F4 Then
            If BtnPrint.Enabled Then
                BTNPRINTED()
            Else
            End If
        End If

        If keyData = Keys.F7 Then
            If BtnDetails.Enabled Then
                FillGrid()
            Else
            End If
        End If

        If keyData = Keys.Escape Then
            If BtnExit.Enabled Then
                Me.Close()
            Else

            End If
        End If

    End Function


    Private Sub FillGrid()

        Dim FrmP As New FrmPleaseWait
        ' DoEvents lets the wait form paint before the blocking database call runs.
        FrmP.Show()
        Application.DoEvents()

        Try
            ' The chosen month text and the calendar setting are passed to GetAnyDays. The result
            ' is sent to the procedure as @DNo.
            Dim DNOX As String = Clsmain.GetAnyDays(DtOrder.Text, CalnderID)
            Dim Cnnstring As String
            Cnnstring = SqlConstring
            Dim SQLConnection1 As New SqlConnection
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
            Dim DataAdapter1 As SqlClient.SqlDataAdapter


            SQLConnection1.ConnectionString = Cnnstring
            SQLConnection1.Open()
            cmd = SQLConnection1.CreateCommand()
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "LeaveMonthly"
            cmd.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
            ' A trailing "/" is added, so a yyyy/MM value reaches @DateRes as yyyy/MM/.
            cmd.Parameters.AddWithValue("@DateRes", DtOrder.Text & "/")
            cmd.Parameters.AddWithValue("@DNo", DNOX)
            cmd.Parameters.AddWithValue("@DepID", CmbJobDepartment.SelectedValue)

            DataAdapter1 = New SqlClient.SqlDataAdapter(cmd.CommandText, SQLConnection1)
            DataAdapter1.SelectCommand = cmd

            ' Fill adds rows to any that already exist, so the table is cleared first or each
            ' refresh would pile up rows.
            Tb.Clear()
            DataAdapter1.Fill(Tb, "EmployeesStats")
            DGData.DataSource = Tb.Tables("EmployeesStats")
            SQLConnection1.Close()
            ' This must run straight after binding, because it replaces the numeric day codes with
            ' symbols.
            Call GetImageSsColumes()

        Catch ex As Exception

        End Try

        ' Runs after the Try block, so it happens and the wait form closes even when the query
        ' throws.
        Clsmain.DBOperation()
        FrmP.Close()

    End Sub

    ''' <summary>
    ''' The grid must have columns Day1 to Day31. Code 1 becomes a green "/", 2 a red "X", 3 a blue
    ''' "@" and 4 an orange "#". Any other value, such as 0 or empty, becomes "!" with no colour
    ''' change. For example, a cell holding 2 ends up IndianRed and shows X.
    ''' </summary>
    Sub GetImageSsColumes()
        For i As Integer = 0 To Tb.Tables("EmployeesStats").Rows.Count - 1
            Dim X As Integer
            For X = 1 To 31
                If DGData.Rows(i).Cells("Day" & X & "").Value = 1 Then
                    DGData(DGData.Columns("Day" & X & "").Index, i).Style.BackColor = Color.LimeGreen
                    DGData(DGData.Columns("Day" & X & "").Index, i).Value = "/"
                ElseIf DGData.Rows(i).Cells("Day" & X & "").Value = 2 Then
                    DGData(DGData.Columns("Day" & X & "").Index, i).Style.BackColor = Color.IndianRed
                    DGData(DGData.Columns("Day" & X & "").Index, i).Value = "X"
                ElseIf DGData.Rows(i).Cells("Day" & X & "").Value = 3 Then
                    DGData(DGData.Columns("Day" & X & "").Index, i).Style.BackColor = Color.PowderBlue
                    DGData(DGData.Columns("Day" & X & "").Index, i).Value = "@"
                ElseIf DGData.Rows(i).Cells("Day" & X & "").Value = 4 Then
                    DGData(DGData.Columns("Day" & X & "").Index, i).Style.BackColor = Color.Orange
                    DGData(DGData.Columns("Day" & X & "").Index, i).Value = "#"
                Else
                    DGData(DGData.Columns("Day" & X & "").Index, i).Value = "!"
                End If
            Next
        Next
    End Sub

    Public Function BTNPRINTED()
        Try
            Dim CaptionName As String = ""
            Dim Rpx As New DSReport
            Dim TxBank As String = ""
            Dim Rptpy As String = ""

            ' Because of Option Compare Text, "AR-SA" also matches. If the language matches
            ' neither value, Rptpy stays empty.
            If currentLanguage = "ar-Sa" Then
                Rptpy = Application.StartupPath & "\RbtReportStatusMonthes.rpt"
                CaptionName = "تقرير مراقبة حركة دوام الموظفين لشهر : " & DtOrder.Text
            ElseIf currentLanguage = "en-Us" Then
                Rptpy = Application.StartupPath & "\RbtReportStatusMonthesEng.rpt"
                CaptionName = "Monitor Movements Employees For The Month : " & DtOrder.Text
            End If


            Dim iReport As New ClsReport
            iReport.SetvaluesForReport(TxBank, Tb, Rptpy, "EmployeesStats")
            Dim Frm As New FrmMainReport
            ' The report gets the caption built above, which includes the month text exactly as
            ' shown in the picker.
            Frm.GetValue(2, CaptionName, "", "", "")
            Frm.Show()

        Catch ex As Exception

        End Try
    End Function

    Private Sub FrmStatusLeaveMonths_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' This runs after Load, so both combos already have selections when the first query runs.
        FillGrid()
    End Sub

    Private Sub BtnDetails_Click(sender As Object, e As EventArgs) Handles BtnDetails.Click
        FillGrid()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Label89_Click(sender As Object, e As EventArgs) Handles Label89.Click
    End Sub

    Private Sub CmbBranchName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbBranchName.KeyUp
        ' Pressing Ctrl opens the lookup form in mode "16". Its result is applied unless it
        ' returns "0". On Error Resume Next ignores any failure, such as a value the combo does
        ' not contain.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                Frm.Frm = "16"
                Frm.ShowDialog()
                If Not Frm.NOR = "0" Then
                    CmbBranchName.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub CmbJobDepartment_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbJobDepartment.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim Frm As New FrmSearchData
                ' The department lookup works the same way but uses mode "17".
                Frm.Frm = "17"
                Frm.ShowDialog()
                If Not Frm.NOR = "0" Then
                    CmbJobDepartment.SelectedValue = Frm.NOR
                End If
        End Select
    End Sub

    Private Sub DGDataColumnHeaderMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGData.ColumnHeaderMouseDoubleClick
        Try
            ' Double-clicking a column header switches the grid between filling the form and its
            ' designed size.
            If Me.DGData.Dock = DockStyle.Fill Then
                Me.DGData.Dock = DockStyle.None
            Else
                Me.DGData.Dock = DockStyle.Fill
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub CmbJobDepartment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbJobDepartment.SelectedIndexChanged

    End Sub
End Class
