' Shows a print-options dialog for one employee and hands the results back through public fields
' once the form closes. The caller sets EmpID and TypeFrm before showing it. Load uses TypeFrm to
' choose a lookup query that fills the type combo. Printing, by button or F4, turns the report
' choice into PrintOpID and builds SqlTypefrm from the selected type and the checked date range.
' Undo or Escape clears PrintOpID instead. Option Compare Text makes every string = here
' case-insensitive, so a TypeFrm of "frmcon" still matches "FrmCon".
Option Compare Text
Public Class FrmOptionsPrintSearch
    Private Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Must be set before Load, because Load uses it to look up the employee name for the title.
    ''' </summary>
    Public EmpID As String = ""
    ''' <summary>
    ''' After closing, holds "" for cancel or "1", "3" or "2" for the chosen report entry.
    ''' </summary>
    Public PrintOpID As String = ""
    ''' <summary>
    ''' Each clause starts with " and ", and the clauses are concatenated with no leading WHERE.
    ''' </summary>
    Public SqlTypefrm As String = ""
    ''' <summary>
    ''' Picks both the lookup table in Load and the filter columns in BTNPRINTRECORD. A value that
    ''' matches no branch leaves sql empty and adds no filter.
    ''' </summary>
    Public TypeFrm As String = ""
    Private Sub FrmOptionsPrintSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim ds As New DataSet
        Dim sql As String = ""

        If currentLanguage = "ar-Sa" Then
            Me.Text = "خيارات الطباعه / " & Clsmain.GetEnter6("EmployeesDetails", "EmployeeNameA", "BranchID", BranchID, "EmployeeCode", EmpID)
        Else
            Me.Text = "Print Option / " & Clsmain.GetEnter6("EmployeesDetails", "EmployeeNameE", "BranchID", BranchID, "EmployeeCode", EmpID)
        End If
        ' Starts on the first report entry, so printing without touching the combo gives PrintOpID
        ' "1".
        CmbTypeReport.SelectedIndex = 0
        If TypeFrm = "FrmCon" Then
            sql = "SELECT ContractTypeID,ContractTypeNameA,ContractTypeNameE FROM ContractType"
        ElseIf TypeFrm = "FrmPas" Then
            sql = "SELECT ID,PassportA,PassportE FROM PassportType"
            ' Passport reports hide the date pickers. BTNPRINTRECORD still reads their Checked
            ' state in the FrmPas branch.
            DTFrom.Visible = False
            DTTo.Visible = False
        ElseIf TypeFrm = "FrmLeav" Then
            sql = "SELECT LeaveTypeID,LeaveTypeNameAr,LeaveTypeNameEn FROM LeaveType"
        ElseIf TypeFrm = "FrmOver" Or TypeFrm = "FrmExit" Or TypeFrm = "FrmAbes" Or TypeFrm = "FrmLoan" Or TypeFrm = "FrmTic" Or TypeFrm = "FrmPorSal" Or TypeFrm = "FrmPorJob" Then
            ' These forms still load leave types into the combo, but the user cannot change the
            ' selection.
            CmTypeLeave.Enabled = False
            sql = "SELECT LeaveTypeID,LeaveTypeNameAr,LeaveTypeNameEn FROM LeaveType"
        ElseIf TypeFrm = "FrmBouns" Then
            sql = "SELECT BonusTypeID,BonusTypeNameA,BonusTypeNameE FROM BonusTypes"
        ElseIf TypeFrm = "FrmDisO" Or TypeFrm = "FrmDisIn" Then
            sql = "SELECT DeductionTypeID,DeductionTypeNameA,DeductionTypeNameE FROM DeductionType"
        ElseIf TypeFrm = "FrmOhda" Then
            sql = "SELECT OhdaTypeID,OhdaTypeNameA,OhdaTypeNameE FROM TypeOhda"
        End If
        ' The same combo, CmTypeLeave, serves every form type. Only the query differs, and it is
        ' passed as "" when TypeFrm matched no branch.
        Clsmain.filldataset(CmTypeLeave, ds, sql, "1")

    End Sub

    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        PrintOpID = ""
        Me.Close()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTRECORD()
    End Sub

    Sub BTNPRINTRECORD()
        ' The mapping is not in order: index 1 gives "3" and index 2 gives "2". An index outside 0
        ' to 2 leaves PrintOpID unchanged.
        If CmbTypeReport.SelectedIndex = 0 Then
            PrintOpID = "1"
        ElseIf CmbTypeReport.SelectedIndex = 1 Then
            PrintOpID = "3"
        ElseIf CmbTypeReport.SelectedIndex = 2 Then
            PrintOpID = "2"
        End If
        'contract Query
        If TypeFrm = "FrmCon" Then
            ' A SelectedValue of 0 means no type filter. The type clause replaces SqlTypefrm with
            ' =, and the date clause then appends to it. For example, type 5 with both dates
            ' checked gives " and ContractType=5 and ContractStart  BETWEEN '<from>' AND '<to>'".
            If CmTypeLeave.SelectedValue <> 0 Then
                SqlTypefrm = " and ContractType=" & CmTypeLeave.SelectedValue & ""
            End If
            ' Both pickers must be checked. Their Text goes in as quoted literals, so the dates
            ' follow the pickers' display format.
            If DTFrom.Checked = True And DTTo.Checked = True Then
                SqlTypefrm = SqlTypefrm & " and ContractStart  BETWEEN '" & DTFrom.Text & "' AND '" & DTTo.Text & "'"
            End If
            'Passport Query
        ElseIf TypeFrm = "FrmPas" Then
            If CmTypeLeave.SelectedValue <> 0 Then
                SqlTypefrm = " and TypeID=" & CmTypeLeave.SelectedValue & ""
            End If
            If DTFrom.Checked = True And DTTo.Checked = True Then
                ' Passport records are filtered on their issue date.
                SqlTypefrm = SqlTypefrm & " and IssuPassportDate  BETWEEN '" & DTFrom.Text & "' AND '" & DTTo.Text & "'"
            End If
            'Leave Query
        ElseIf TypeFrm = "FrmLeav" Then
            If CmTypeLeave.SelectedValue <> 0 Then
                SqlTypefrm = " and LeaveTypeID=" & CmTypeLeave.SelectedValue & ""
            End If
            If DTFrom.Checked = True And DTTo.Checked = True Then
                SqlTypefrm = SqlTypefrm & " and LeaveOrderDate  BETWEEN '" & DTFrom.Text & "' AND '" & DTTo.Text & "'"
            End If
            'OverTime Query
        ElseIf TypeFrm = "FrmOver" Then
            If CmTypeLeave.SelectedValue <> 0 Then
                ' For overtime, the combo value is compared with AccFundID rather than a type
                ' column.
                SqlTypefrm = " and AccFundID=" & CmTypeLeave.SelectedValue & ""
            End If
            If DTFrom.Checked = True And DTTo.Checked = True Then
                SqlTypefrm = SqlTypefrm & " and OverTimeOrderDate  BETWEEN '" & DTFrom.Text & "' AND '" & DTTo.Text & "'"
            End If
            'Absence Query
        ElseIf TypeFrm = "FrmAbes" Then
            If CmTypeLeave.SelectedValue <> 0 Then
                SqlTypefrm = " and TypeID=" & CmTypeLeave.SelectedValue & ""
            End If
            If DTFrom.Checked = True And DTTo.Checked = True Then
                SqlTypefrm = SqlTypefrm & " and AbsenceOrderStartDate  BETWEEN '" & DTFrom.Text & "' AND '" & DTTo.Text & "'"
            End If
            'Exit Permission Query
        ElseIf TypeFrm = "FrmExit" Then
            If CmTypeLeave.SelectedValue <> 0 Then
                SqlTypefrm = " and PermissionType=" & CmTypeLeave.SelectedValue & ""
            End If
            If DTFrom.Checked = True And DTTo.Checked = True Then
                SqlTypefrm = SqlTypefrm & " and PermissionOrderDate  BETWEEN '" & DTFrom.Text & "' AND '" & DTTo.Text & "'"
            End If
            'Loan Query
        ElseIf TypeFrm = "FrmLoan" Then
            If CmTypeLeave.SelectedValue <> 0 Then
                ' Loans, like overtime, filter the combo value against AccFundID.
                SqlTypefrm = " and AccFundID=" & CmTypeLeave.SelectedValue & ""
            End If
            If DTFrom.Checked = True And DTTo.Checked = True Then
                SqlTypefrm = SqlTypefrm & " and LoanOrderDate  BETWEEN '" & DTFrom.Text & "' AND '" & DTTo.Text & "'"
            End If
            'Bouns Query
        ElseIf TypeFrm = "FrmBouns" Then
            If CmTypeLeave.SelectedValue <> 0 Then
                SqlTypefrm = " and BonusTypeID=" & CmTypeLeave.SelectedValue & ""
            End If
            If DTFrom.Checked = True And DTTo.Checked = True Then
                SqlTypefrm = SqlTypefrm & " and BonusOrderDate  BETWEEN '" & DTFrom.Text & "' AND '" & DTTo.Text & "'"
            End If
            'DeductionO Query
        ElseIf TypeFrm = "FrmDisO" Then
            If CmTypeLeave.SelectedValue <> 0 Then
                SqlTypefrm = " and DeductionType=" & CmTypeLeave.SelectedValue & ""
            End If
            If DTFrom.Checked = True And DTTo.Checked = True Then
                SqlTypefrm = SqlTypefrm & " and DeductionOrderDate  BETWEEN '" & DTFrom.Text & "' AND '" & DTTo.Text & "'"
            End If
            'DeductionI Query
        ElseIf TypeFrm = "FrmDisIn" Then
            If CmTypeLeave.SelectedValue <> 0 Then
                ' Both deduction forms filter on DeductionType but use different date columns:
                ' DeductionOrderDate here and DisOrderDate in this branch.
                SqlTypefrm = " and DeductionType=" & CmTypeLeave.SelectedValue & ""
            End If
            If DTFrom.Checked = True And DTTo.Checked = True Then
                SqlTypefrm = SqlTypefrm & " and DisOrderDate  BETWEEN '" & DTFrom.Text & "' AND '" & DTTo.Text & "'"
            End If
            'ohda Query
        ElseIf TypeFrm = "FrmOhda" Then
            If CmTypeLeave.SelectedValue <> 0 Then
                SqlTypefrm = " and TypeOhdaID=" & CmTypeLeave.SelectedValue & ""
            End If
            If DTFrom.Checked = True And DTTo.Checked = True Then
                SqlTypefrm = SqlTypefrm & " and OhdaOrderDate  BETWEEN '" & DTFrom.Text & "' AND '" & DTTo.Text & "'"
            End If
            'Tic Query
        ElseIf TypeFrm = "FrmTic" Then
            If CmTypeLeave.SelectedValue <> 0 Then
                ' For tickets, the combo value is compared with the order number column
                ' TicOrderNo.
                SqlTypefrm = " and TicOrderNo=" & CmTypeLeave.SelectedValue & ""
            End If
            If DTFrom.Checked = True And DTTo.Checked = True Then
                SqlTypefrm = SqlTypefrm & " and TicOrderDate  BETWEEN '" & DTFrom.Text & "' AND '" & DTTo.Text & "'"
            End If
            'Porseal Query
        ElseIf TypeFrm = "FrmPorSal" Then
            If CmTypeLeave.SelectedValue <> 0 Then
                ' FrmPorSal and FrmPorJob build identical clauses on OrderNo and OrderDate.
                SqlTypefrm = " and OrderNo=" & CmTypeLeave.SelectedValue & ""
            End If
            If DTFrom.Checked = True And DTTo.Checked = True Then
                SqlTypefrm = SqlTypefrm & " and OrderDate  BETWEEN '" & DTFrom.Text & "' AND '" & DTTo.Text & "'"
            End If
            'Porjob Query
        ElseIf TypeFrm = "FrmPorJob" Then
            If CmTypeLeave.SelectedValue <> 0 Then
                SqlTypefrm = " and OrderNo=" & CmTypeLeave.SelectedValue & ""
            End If
            If DTFrom.Checked = True And DTTo.Checked = True Then
                SqlTypefrm = SqlTypefrm & " and OrderDate  BETWEEN '" & DTFrom.Text & "' AND '" & DTTo.Text & "'"
            End If
        End If

        ' Closes for every TypeFrm, after PrintOpID and SqlTypefrm have been set.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds keyboard shortcuts for the whole form. Escape and F4 act only while their matching
    ''' button is enabled. No return value is assigned, so the function returns False and the key is
    ''' also processed normally.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, _
                ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Enter Then
            ' Enter queues a Tab keystroke so focus moves to the next control.
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            If BtnUndo.Enabled = True Then
                ' Same effect as BtnUndo_Click: PrintOpID becomes "" before closing.
                PrintOpID = ""
                Me.Close()
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                ' Same path as BtnPrint_Click.
                BTNPRINTRECORD()
            End If
        End If
    End Function
End Class
