' Lists orders of several kinds in one grid and lets a permitted user approve the selected one.
' FillGridSearch clears the shared DataSet and loads invoice-type documents from ViewAllInvoice.
' Then, depending on the document-type combo, it appends gift-point, loan, leave and
' exit-permission rows into the same table. It does this by aliasing their columns to the invoice
' column names and tagging them with FrmValue 17, 101, 102 or 103. That FrmValue decides which
' detail form a double-click opens and which table SAVERECORD and UpdateApprovalInvoice change.
' PermissionString must be loaded before FillComboBoxes and the save-button checks read it.
Imports System.Data.SqlClient
Public Class FrmReportOfOrdersDone
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' Holds the single table "ViewAllInvoice" that every filler writes into, so rows from all
    ''' document kinds end up in one grid source.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Reassigned by each filler; only the latest adapter is kept.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    ''' <summary>
    ''' Rebuilt for each new adapter; the local SqlCommand in UpdateApprovalInvoice hides this
    ''' field.
    ''' </summary>
    Dim cmd As SqlCommandBuilder
    Dim adjuR As String = ""

    Private Sub FrmReportOfOrdersDone_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Read before FillComboBoxes, because that method checks permission 134 against this
        ' string.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        DTFrom.Text = Clsmain.GetSetting("D")
        ' Set again below to 1, so the first load shows only rows whose approval flag is 0.
        CmbTypeApproved.SelectedIndex = 0
        FillComboBoxes()
        ' Index 0 sorts each source by its number cast to int.
        DUOrder.SelectedIndex = 0
        ' Index 0 means all document kinds: the four invoice types plus the appended gift, loan,
        ' leave and exit rows.
        CmbTypeDoc.SelectedIndex = 0
        CmbTypeApproved.SelectedIndex = 1
    End Sub
    Private Sub CmbUserName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbUserName.KeyUp
        ' Any error in the search dialog is ignored and the selection is left unchanged.
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FRMSerach As New BasicData.FrmSearchData
                FRMSerach.Frm = "24" ' Users

                FRMSerach.ShowDialog()
                ' "0" is the value checked for no selection, so only a real pick changes the user
                ' combo.
                If FRMSerach.NOR <> "0" Then
                    CmbUserName.SelectedValue = FRMSerach.NOR
                    Exit Sub
                End If

        End Select
    End Sub
    Sub FillComboBoxes()
        Dim dv As New DataSet
        Dim SQL As String
        SQL = "SELECT UserID,UserName,UserName FROM UsersData "
        Clsmain.filldataset(CmbUserName, dv, SQL, "1")
        ' Value 0 is read by FillGridSearch and FillGridSearchGiftsPoints as "all users" and adds
        ' no UserID filter; the loan, leave and exit queries never filter by user.
        CmbUserName.SelectedValue = 0

        ' Without permission 134 the combo is locked to the logged-in user, so both user-filtered
        ' queries return only that user's rows.
        If ClsPer.HasPermission(PermissionString, 134) = False Then
            CmbUserName.Enabled = False
            CmbUserName.SelectedValue = UserLoginID
        End If
    End Sub
    Private Sub SetThisFormPermissions()
        ' This local ClsPer hides the form-level field of the same name.
        Dim ClsPer As New Classes.ClsPermissions

        ' This is only the starting state; DGVINVOICE_RowPostPaint re-evaluates it on every paint
        ' from the current row's approval flag.
        Me.BtnSave.Enabled = ClsPer.HasPermission(PermissionString, 842)

    End Sub
    Public Function GetTypeAddjR(ByVal Addj As String)
        ' Stores the passed value in adjuR.
        adjuR = Addj
    End Function
    Private Sub FillGridSearch()
        Dim frm As New Classes.FrmPleaseWait
        ' DoEvents lets the wait form paint before the blocking database calls below.
        frm.Show()
        Application.DoEvents()
        Try

            Dim Str As String = ""

            ' Both numbers give a BETWEEN range and only From gives an exact match. Only To gives
            ' no number filter, because the ElseIf checks From alone.
            If (TxtFromNo.Text <> "" And TxtToNo.Text <> "") Then
                Str = "And InvoiceID  BETWEEN @FromNo AND @ToNo"
            ElseIf TxtFromNo.Text <> "" Then
                Str = "And InvoiceID  =@FromNo"
            End If
            ' The date filter is added only when both date boxes differ from the text "/  /".
            If (DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /") Then
                Str = Str & "And DateGr  BETWEEN @DateFrom AND @DateTo"
            End If
            ' The user id is written into the SQL text, while numbers and dates go through
            ' parameters.
            If CmbUserName.SelectedValue = 0 Then
            Else
                Str = Str & "  And UserID = " & CmbUserName.SelectedValue & ""
            End If
            ' Index 0 keeps all four invoice types, and 1 to 4 keep one type each. Any other index
            ' (5 to 8, used for the appended kinds) restricts this query to FrmValue=0.
            If CmbTypeDoc.SelectedIndex = 0 Then
                Str = Str & "  And FrmValue in (8,11,38,36)"
            ElseIf CmbTypeDoc.SelectedIndex = 1 Then
                Str = Str & "  And FrmValue=11"
            ElseIf CmbTypeDoc.SelectedIndex = 2 Then
                Str = Str & "  And FrmValue=8"
            ElseIf CmbTypeDoc.SelectedIndex = 3 Then
                Str = Str & "  And FrmValue=38"
            ElseIf CmbTypeDoc.SelectedIndex = 4 Then
                Str = Str & "  And FrmValue=36"
            Else
                Str = Str & "  And FrmValue=0"
            End If
            ' Index 1 keeps unapproved rows (0), index 2 keeps approved rows (1), and index 0 adds
            ' no filter.
            If (CmbTypeApproved.SelectedIndex = 1) Then
                Str = Str & "  And ApprovalsID=0"
            ElseIf (CmbTypeApproved.SelectedIndex = 2) Then
                Str = Str & "  And ApprovalsID=1"
            End If
            ' Index 0 casts to int so that "10" sorts after "9"; index 2 sorts by date and then
            ' time. Any other index leaves the order to the database.
            If DUOrder.SelectedIndex = 0 Then
                Str = Str & " Order By Cast(InvoiceID as int)"
            ElseIf DUOrder.SelectedIndex = 2 Then
                Str = Str & " Order By DateGr,TimeIN"
            End If
            Dim BrFrom As String = ""
            Dim BrTo As String = ""
            ' Only these two language codes set which branch-name columns are selected.
            If currentLanguage = "ar-Sa" Then
                BrFrom = "PCName"
                BrTo = "BranchTo"
            ElseIf currentLanguage = "en-Us" Then
                BrFrom = "PCNameEng"
                BrTo = "BranchToEng"
            End If
            ' PCName shows the destination-branch column for FrmValue 36 and the source column
            ' otherwise. TotalInv sums the detail quantities per InvoiceCode, and Note looks up
            ' the type name in MainDataDefault with MDDFrmValue=4. Rows are limited to the current
            ' BranchID and FinancialID.
            Ad = New SqlDataAdapter("Select InvoiceCode,InvoiceID,Case When FrmValue=36 then " & BrTo & " else " & BrFrom & " End as PCName, case when PayType =0 then N'" & Clsmain.GetMsg("Cash") & "'else N'" & Clsmain.GetMsg("Credit") & "' End Type,DateGr,(Select Sum(Quantity) from AllInvoicesDetails Where InvoiceCode=ViewAllInvoice.InvoiceCode) as TotalInv,NetInv,PayType,(Select MDDName  from MainDataDefault Where MDDValueNo=ViewAllInvoice.FrmValue and MDDFrmValue=4) as Note,Case When ApprovalsID=1 Then N'" & Clsmain.GetMsg("Done") & "' Else N'" & Clsmain.GetMsg("NotDone") & "' End as TypeAprov,FrmValue,ApprovalsID from dbo.ViewAllInvoice where BranchID =" & BranchID & " And FinancialID= " & FinancialID & " " & Str & " ", SqlConstring)
            ' All four parameters are added whether or not Str refers to them, and each is passed
            ' as the box's raw text.
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            cmd = New SqlCommandBuilder(Ad)
            ' Only this method clears the DataSet, so the four fillers below must run after it or
            ' their rows would pile up across searches.
            Tb.Clear()
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
            ' Each appended kind is loaded when "all" (index 0) or its own index is chosen: 5
            ' gifts, 6 loans, 7 leave, 8 exit.
            If CmbTypeDoc.SelectedIndex = 0 Or CmbTypeDoc.SelectedIndex = 5 Then
                FillGridSearchGiftsPoints()
            End If
            If CmbTypeDoc.SelectedIndex = 0 Or CmbTypeDoc.SelectedIndex = 6 Then
                FillGridSearchLoans()
            End If
            If CmbTypeDoc.SelectedIndex = 0 Or CmbTypeDoc.SelectedIndex = 7 Then
                FillGridSearchLeave()
            End If
            If CmbTypeDoc.SelectedIndex = 0 Or CmbTypeDoc.SelectedIndex = 8 Then
                FillGridSearchExit()
            End If
            ' Runs after all appends, so the selection lands on the last row of the combined
            ' table.
            MoveRow()
        Catch ex As Exception
        End Try
        ' Placed after the Try, so it and the wait-form close run even when a query throws.
        Clsmain.DBOperation()
        frm.Close()
    End Sub
    ''' <summary>
    ''' Appends gift-point rows to the table FillGridSearch just cleared. It aliases the columns to
    ''' the invoice names and sets FrmValue to 17, and Done stands in as ApprovalsID so the grid and
    ''' save logic read it the same way.
    ''' </summary>
    Private Sub FillGridSearchGiftsPoints()
        Try
            Dim Str As String = ""
            If (TxtFromNo.Text <> "" And TxtToNo.Text <> "") Then
                Str = "And InvoiceID  BETWEEN @FromNo AND @ToNo"
            ElseIf TxtFromNo.Text <> "" Then
                Str = "And InvoiceID  =@FromNo"
            End If
            If (DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /") Then
                Str = Str & "And DateGr  BETWEEN @DateFrom AND @DateTo"
            End If
            ' Same rule as the invoice query: value 0 skips the user filter.
            If CmbUserName.SelectedValue = 0 Then
            Else
                Str = Str & "  And UserID = " & CmbUserName.SelectedValue & ""
            End If
            If (CmbTypeApproved.SelectedIndex = 1) Then
                Str = Str & "  And Done=0"
            ElseIf (CmbTypeApproved.SelectedIndex = 2) Then
                Str = Str & "  And Done=1"
            End If

            If DUOrder.SelectedIndex = 0 Then
                Str = Str & " Order By Cast(InvoiceID as int)"
            ElseIf DUOrder.SelectedIndex = 2 Then
                Str = Str & " Order By DateGr"
            End If
            ' InvoiceID fills both InvoiceCode and InvoiceID. PointCount and PointDis fill the
            ' quantity and amount columns, and InvoiceID>0 gives the WHERE clause a base for the
            ' appended "And" parts.
            Ad = New SqlDataAdapter("Select InvoiceID as InvoiceCode,InvoiceID as InvoiceID,NameGif as PCName,DateGr as DateGr,PointCount as TotalInv,PointDis as NetInv,TypeGift as PayType,N'" & Clsmain.GetMsg("PointCustomer") & "' as Note,Case When Done=1 Then N'" & Clsmain.GetMsg("Done") & "' Else N'" & Clsmain.GetMsg("NotDone") & "' End as TypeAprov,17 as FrmValue,Done as ApprovalsID from dbo.CustomerGiftPoint where InvoiceID>0 " & Str & " ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            cmd = New SqlCommandBuilder(Ad)
            ' Fill merges by column name into the existing table, so each alias must match a
            ' column the invoice query created.
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Appends exit-permission rows tagged FrmValue 103. The employee name fills PCName, NoMinutes
    ''' fills TotalInv and NetInv is fixed at 0. No user filter is applied.
    ''' </summary>
    Private Sub FillGridSearchExit()
        Try
            Dim Str As String = ""
            If (TxtFromNo.Text <> "" And TxtToNo.Text <> "") Then
                Str = "And PermissionOrderNo  BETWEEN @FromNo AND @ToNo"
            ElseIf TxtFromNo.Text <> "" Then
                Str = "And PermissionOrderNo  =@FromNo"
            End If
            If (DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /") Then
                Str = Str & "And PermissionOrderDate  BETWEEN @DateFrom AND @DateTo"
            End If
            ' PermissionDone plays the approval flag, with the same 1/2 index meaning as the
            ' invoice query.
            If (CmbTypeApproved.SelectedIndex = 1) Then
                Str = Str & "  And PermissionDone=0"
            ElseIf (CmbTypeApproved.SelectedIndex = 2) Then
                Str = Str & "  And PermissionDone=1"
            End If

            If DUOrder.SelectedIndex = 0 Then
                Str = Str & " Order By Cast(PermissionOrderNo as int)"
            ElseIf DUOrder.SelectedIndex = 2 Then
                Str = Str & " Order By PermissionOrderDate"
            End If
            Dim EmpCustName As String = ""
            ' Only the two language codes pick an employee-name column.
            If currentLanguage = "ar-Sa" Then
                EmpCustName = "EmployeeNameA"
            ElseIf currentLanguage = "en-Us" Then
                EmpCustName = "EmployeeNameE"
            End If
            Ad = New SqlDataAdapter("Select EmployeeCode as InvoiceCode,PermissionOrderNo as InvoiceID," & EmpCustName & " as PCName,PermissionOrderDate as DateGr,NoMinutes as TotalInv,0 as NetInv,PermissionType as PayType,N'" & Clsmain.GetMsg("OrderExitEmp") & "' as Note,Case When PermissionDone=1 Then N'" & Clsmain.GetMsg("Done") & "' Else N'" & Clsmain.GetMsg("NotDone") & "' End as TypeAprov,103 as FrmValue,PermissionDone as ApprovalsID from dbo.View_PermissionExit where PermissionOrderNo>0 " & Str & " ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            cmd = New SqlCommandBuilder(Ad)
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Appends leave-order rows tagged FrmValue 102. CountDayLeave fills TotalInv, Amount fills
    ''' NetInv, and LeaveTypeID fills PayType.
    ''' </summary>
    Private Sub FillGridSearchLeave()
        Try
            Dim Str As String = ""
            If (TxtFromNo.Text <> "" And TxtToNo.Text <> "") Then
                Str = "And LeaveOrderNo  BETWEEN @FromNo AND @ToNo"
            ElseIf TxtFromNo.Text <> "" Then
                Str = "And LeaveOrderNo  =@FromNo"
            End If
            If (DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /") Then
                Str = Str & "And LeaveOrderDate  BETWEEN @DateFrom AND @DateTo"
            End If

            If (CmbTypeApproved.SelectedIndex = 1) Then
                Str = Str & "  And LeaveDone=0"
            ElseIf (CmbTypeApproved.SelectedIndex = 2) Then
                Str = Str & "  And LeaveDone=1"
            End If

            ' Sorts only within this appended block; rows from different sources stay in the order
            ' they were loaded.
            If DUOrder.SelectedIndex = 0 Then
                Str = Str & " Order By Cast(LeaveOrderNo as int)"
            ElseIf DUOrder.SelectedIndex = 2 Then
                Str = Str & " Order By LeaveOrderDate"
            End If
            Dim EmpCustName As String = ""
            If currentLanguage = "ar-Sa" Then
                EmpCustName = "EmployeeNameA"
            ElseIf currentLanguage = "en-Us" Then
                EmpCustName = "EmployeeNameE"
            End If
            Ad = New SqlDataAdapter("Select EmployeeCode as InvoiceCode,LeaveOrderNo as InvoiceID," & EmpCustName & " as PCName,LeaveOrderDate as DateGr,CountDayLeave as TotalInv,Amount as NetInv,LeaveTypeID as PayType,N'" & Clsmain.GetMsg("OrderLeveEmp") & "' as Note,Case When LeaveDone=1 Then N'" & Clsmain.GetMsg("Done") & "' Else N'" & Clsmain.GetMsg("NotDone") & "' End as TypeAprov,102 as FrmValue,LeaveDone as ApprovalsID from dbo.ViewLeave where LeaveOrderNo>0 " & Str & " ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            cmd = New SqlCommandBuilder(Ad)
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Appends loan-order rows tagged FrmValue 101. InstallmentIn and InstallmentAmount fill the
    ''' quantity and amount columns, and PayType is fixed at 0.
    ''' </summary>
    Private Sub FillGridSearchLoans()
        Try
            Dim Str As String = ""
            If (TxtFromNo.Text <> "" And TxtToNo.Text <> "") Then
                Str = "And LoanOrderNo  BETWEEN @FromNo AND @ToNo"
            ElseIf TxtFromNo.Text <> "" Then
                Str = "And LoanOrderNo  =@FromNo"
            End If
            If (DTFrom.Text.Trim <> "/  /" And DTTo.Text.Trim <> "/  /") Then
                Str = Str & "And LoanOrderDate  BETWEEN @DateFrom AND @DateTo"
            End If

            If (CmbTypeApproved.SelectedIndex = 1) Then
                Str = Str & "  And LoansDone=0"
            ElseIf (CmbTypeApproved.SelectedIndex = 2) Then
                Str = Str & "  And LoansDone=1"
            End If

            If DUOrder.SelectedIndex = 0 Then
                Str = Str & " Order By Cast(LoanOrderNo as int)"
            ElseIf DUOrder.SelectedIndex = 2 Then
                Str = Str & " Order By LoanOrderDate"
            End If
            Dim EmpCustName As String = ""
            If currentLanguage = "ar-Sa" Then
                EmpCustName = "EmployeeNameA"
            ElseIf currentLanguage = "en-Us" Then
                EmpCustName = "EmployeeNameE"
            End If
            Ad = New SqlDataAdapter("Select EmployeeCode as InvoiceCode,LoanOrderNo as InvoiceID," & EmpCustName & " as PCName,LoanOrderDate as DateGr,InstallmentIn as TotalInv,InstallmentAmount as NetInv,0 as PayType,N'" & Clsmain.GetMsg("OrderLoansEmp") & "' as Note,Case When LoansDone=1 Then N'" & Clsmain.GetMsg("Done") & "' Else N'" & Clsmain.GetMsg("NotDone") & "' End as TypeAprov,101 as FrmValue,LoansDone as ApprovalsID from dbo.ViewLoans where LoanOrderNo>0 " & Str & " ", SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", DTTo.Text)
            cmd = New SqlCommandBuilder(Ad)
            Ad.Fill(Tb, "ViewAllInvoice")
            DGVINVOICE.DataSource = Tb.Tables("ViewAllInvoice")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Renumbers every data row on each add, so after a fill of three rows the Sr column reads 1,
    ''' 2, 3 no matter which source a row came from.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim Sr As Integer = 1
            For Each row As DataGridViewRow In DGVINVOICE.Rows
                If row.IsNewRow Then Continue For ' Skip the new row placeholder
                row.Cells("Sr").Value = Sr
                Sr += 1
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Makes the last row current by selecting its InvoiceID cell, which also decides the row that
    ''' save and the save-button check act on.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("InvoiceID", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    '''<summary>
    ''' HOT KEY
    '''</summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' The function returns the default False, so these keys are still processed normally after
        ' the action.
        If keyData = System.Windows.Forms.Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillGridSearch()
            End If
        End If
        If keyData = System.Windows.Forms.Keys.F1 Then
            ' BtnSave's enabled state comes from RowPostPaint, so F1 works only when the current
            ' row is unapproved and permission 842 is held.
            If BtnSave.Enabled Then
                SAVERECORD()
            End If
        End If
        If keyData = Keys.Escape Then
            Close()
        End If
    End Function
    '''<summary>
    ''' This sub to displaying the records in the form
    '''</summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            ' Val turns the FrmValue text into a number, and text that is not numeric gives 0,
            ' which matches no branch.
            If DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString <> "" Then
                If Val(DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString) = 8 Then
                    Dim frm As New PointOfSales.FrmQuotations
                    If Clsmain.GetSizeWForm("Quot") <> "0" Then
                        frm.Width = Clsmain.GetSizeWForm("Quot")
                    End If
                    ' The first argument 0 is passed together with the row's number to load that
                    ' record into the form.
                    frm.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString)
                    frm.MdiParent = Me.MdiParent
                    frm.Show()
                ElseIf Val(DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString) = 11 Then
                    Dim frm As New Purchases.FrmOrderPurchase
                    frm.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString)
                    frm.MdiParent = Me.MdiParent
                    frm.Show()
                ElseIf Val(DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString) = 38 Then
                    Dim frm As New PointOfSales.FrmPreparationOrder
                    frm.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString)
                    frm.MdiParent = Me.MdiParent
                    frm.Show()
                ElseIf Val(DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString) = 36 Then
                    Dim frm As New Purchases.FrmOrderShortagesBranches
                    frm.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString)
                    frm.MdiParent = Me.MdiParent
                    frm.Show()
                ElseIf Val(DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString) = 17 Then
                    Dim frm As New PointOfSales.FrmCustomerGiftsPoints
                    frm.GetTypeAddj(0, DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString)
                    frm.MdiParent = Me.MdiParent
                    frm.Show()
                ElseIf Val(DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString) = 101 Then
                    ' The loan form is opened without passing the order number.
                    Dim frm As New BasicData.FrmLoans
                    frm.MdiParent = Me.MdiParent
                    frm.Show()
                ElseIf Val(DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString) = 102 Then
                ElseIf Val(DGVINVOICE.CurrentRow.Cells("FrmValue").Value.ToString) = 103 Then
                    ' The exit form receives the number through OrderID rather than GetTypeAddj.
                    Dim frm As New BasicData.FrmExitData
                    frm.OrderID = DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString
                    frm.MdiParent = Me.MdiParent
                    frm.Show()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Handling this event stops the grid's default data-error dialog; the body does nothing.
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
    ''' <summary>
    ''' Sets the approval flag to 1 for one record. Frm picks the table, and InvID is the
    ''' InvoiceCode for invoice types or the order number for employee orders.
    ''' </summary>
    Sub UpdateApprovalInvoice(ByVal InvID As String, ByVal Frm As String)
        Try
            Dim cn As New SqlConnection
            cn.ConnectionString = SqlConstring
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' This local cmd hides the form-level SqlCommandBuilder field.
            Dim cmd As New SqlCommand
            cmd.Connection = cn
            cmd.CommandType = CommandType.Text
            cmd.Parameters.Clear()
            Dim exint As Integer

            ' Frm is a string compared with numbers, so "8" matches 8 through implicit conversion.
            If Frm = 8 Or Frm = 11 Or Frm = 36 Or Frm = 38 Then
                ' The invoice row is matched on both InvoiceCode and FrmValue.
                cmd.CommandText = "Update AllInvoices set ApprovalsID=1 where InvoiceCode=@InvID and FrmValue=" & Frm & ""
            ElseIf Frm = 101 Then
                cmd.CommandText = "Update Loans set LoansDone=1 where LoanOrderNo=@InvID"
            ElseIf Frm = 102 Then
                cmd.CommandText = "Update LeaveOrder set LeaveDone=1 where LeaveOrderNo=@InvID"
            ElseIf Frm = 103 Then
                cmd.CommandText = "Update PermissionExit set PermissionDone=1 where PermissionOrderNo=@InvID"
            End If
            ' A Nothing InvID is sent as an empty string.
            cmd.Parameters.AddWithValue("@InvID", If(InvID, ""))
            exint = cmd.ExecuteNonQuery
            ' Logging and refreshing happen only when a row was actually changed. The log uses the
            ' current grid row's InvoiceID, not the InvID passed in.
            If exint > 0 Then
                If Frm = 8 Then
                    Clsmain.SaveAllTransfer("إعتماد عرض سعر", 40, 1, DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString, BranchID)
                ElseIf Frm = 11 Then
                    Clsmain.SaveAllTransfer("إعتماد طلب شراء", 41, 1, DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString, BranchID)
                ElseIf Frm = 36 Then
                    Clsmain.SaveAllTransfer("إعتماد نواقص فروع", 216, 1, DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString, BranchID)
                ElseIf Frm = 38 Then
                    Clsmain.SaveAllTransfer("إعتماد أمر تحضير", 222, 1, DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString, BranchID)
                End If
                ' The refresh reapplies the filters, so with the default "unapproved" filter the
                ' approved row drops out of the grid.
                FillGridSearch()
            End If
            cmd.Dispose()
            cn.Close()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TxtFromNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        ' Allows only Enter (13), code 0, Backspace (8) and numeric characters; every other key is
        ' swallowed.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 0 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub FrmReportOfOrdersDone_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Loaded here rather than in Load, so the form is visible before the search runs.
        FillGridSearch()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        ' Called after PermissionString is re-read, so the save button reflects the current
        ' permissions.
        SetThisFormPermissions()
    End Sub
    '''<summary>
    ''' This sub Will format the grid cell
    '''</summary>
    Private Sub DGVINVOICE_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGVINVOICE.CellFormatting
        Try
            ' Compares the displayed text with the same "Done" message the queries write, so the
            ' green/red colouring depends on both using GetMsg("Done").
            If DGVINVOICE.Rows(e.RowIndex).Cells("TypeAprov").Value = Clsmain.GetMsg("Done") Then
                DGVINVOICE(DGVINVOICE.Columns("TypeAprov").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Green
            Else
                DGVINVOICE(DGVINVOICE.Columns("TypeAprov").Index, DGVINVOICE.Rows(e.RowIndex).Index).Style.BackColor = Color.Red
            End If

        Catch ex As Exception


        End Try
    End Sub

    Private Sub DGVINVOICE_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVINVOICE.RowPostPaint
        ' Reads CurrentRow rather than the row being painted, so every paint sets the button from
        ' the selected row's flag.
        If DGVINVOICE.CurrentRow.Cells("ApprovalsID").Value = 0 AndAlso ClsPer.HasPermission(PermissionString, 842) Then
            BtnSave.Enabled = True
        Else
            BtnSave.Enabled = False
        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        SAVERECORD()
    End Sub
    '''<summary>
    ''' This sub  to creat approvles
    '''</summary>
    Sub SAVERECORD()
        Dim cMsg As String
        ' Shows Note, number, date and name of the current row so the user can confirm which
        ' record will be approved.
        cMsg = MessageBox.Show(Clsmain.GetMsg("ApprovedRecored") & vbCrLf & "---------------" & vbCrLf & DGVINVOICE.CurrentRow.Cells("Note").Value & vbCrLf & DGVINVOICE.CurrentRow.Cells("InvoiceID").Value & vbCrLf & DGVINVOICE.CurrentRow.Cells("DateGr").Value & vbCrLf & DGVINVOICE.CurrentRow.Cells("PCName").Value, Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
        If cMsg = vbYes Then

            ' Invoice types are approved through their InvoiceCode, because UpdateApprovalInvoice
            ' matches AllInvoices on that column.
            If DGVINVOICE.CurrentRow.Cells("FrmValue").Value = 8 Or DGVINVOICE.CurrentRow.Cells("FrmValue").Value = 11 Or DGVINVOICE.CurrentRow.Cells("FrmValue").Value = 36 Or DGVINVOICE.CurrentRow.Cells("FrmValue").Value = 38 Then
                UpdateApprovalInvoice(DGVINVOICE.CurrentRow.Cells("InvoiceCode").Value, DGVINVOICE.CurrentRow.Cells("FrmValue").Value)
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value = 101 Or DGVINVOICE.CurrentRow.Cells("FrmValue").Value = 102 Or DGVINVOICE.CurrentRow.Cells("FrmValue").Value = 103 Then
                ' For loans, leave and exit rows the InvoiceID column holds the order number
                ' through the alias in their queries.
                UpdateApprovalInvoice(DGVINVOICE.CurrentRow.Cells("InvoiceID").Value, DGVINVOICE.CurrentRow.Cells("FrmValue").Value)
            ElseIf DGVINVOICE.CurrentRow.Cells("FrmValue").Value = 17 Then
                ' Gift-point rows are not updated here; the gift form is opened with "1" and the
                ' row's number instead.
                Dim frm As New PointOfSales.FrmCustomerGiftsPoints
                frm.GetTypeAddj("1", DGVINVOICE.CurrentRow.Cells("InvoiceID").Value.ToString)
                frm.MdiParent = Me.MdiParent
                frm.Show()
            End If

        End If

    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
End Class
