' A report form that totals invoice detail rows from ViewAllInvoice_InvoiceDetails for FrmValue 12
' and 13 over a date range, and groups them by one of six keys chosen in DUPeriod. Load fills the
' filter combos and Shown runs the first query. LoadDispaySearchAddItem builds a WHERE fragment
' from the filters and picks one of twelve SQL strings (six groupings, each with or without tax).
' It fills the shared DataSet Tb, then ForEachItems derives the net columns and ADDTotal appends a
' separator row and a totals row. The print and chart functions hand that same Tb to a report, so
' they show whatever the last query left in it, including the appended rows.
Imports Classes
Imports BasicData

''' <summary>
''' Relies on globals not declared here (BranchID, FinancialID, currentLanguage, ProID,
''' PermissionString, SqlConstring, CostCenterPosID, UserLoginID), which must be set before the form
''' is used.
''' </summary>
Public Class FrmMovementsPurchaseInvoiceClass
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Holds the table "ViewMovementsItems" across runs; each query clears and refills it, and both
    ''' report functions read it directly.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Replaced on every run; if DUPeriod's index matches no branch, the adapter from an earlier
    ''' run stays in use.
    ''' </summary>
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Initial DUPeriod index, applied in Load, so a caller must set it before showing the form to
    ''' open on a different grouping.
    ''' </summary>
    Public TR As Integer = 0


    ''' <summary>
    ''' DTFrom starts from the stored setting "D", and CmbType index 0 means no TypeItems filter.
    ''' FillComboBoxes must run before the ProID block, because that block writes into
    ''' CmbCustomerName after its list has been loaded.
    ''' </summary>
    Private Sub FrmMovementsPurchaseInvoiceClass_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTFrom.Text = Clsmain.GetSetting("D")
        CmbType.SelectedIndex = 0
        DUPeriod.SelectedIndex = TR
        FillComboBoxes()
        ' ProID is set through Account and cleared again in Shown, so a customer is preselected
        ' only when Account is called before this form loads. The lookup column follows the UI
        ' language, and any other language value leaves the combo text unchanged.
        If ProID <> "" Then
            If currentLanguage = "ar-Sa" Then
                CmbCustomerName.Text = Clsmain.GetEnter8("ProviderCustomers", "PCName", "ProviderCustomerID", ProID, "FrmValueCust", "1", "BranchID", BranchID)
            ElseIf currentLanguage = "en-Us" Then
                CmbCustomerName.Text = Clsmain.GetEnter8("ProviderCustomers", "PCNameEng", "ProviderCustomerID", ProID, "FrmValueCust", "1", "BranchID", BranchID)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Pressing Ctrl opens the search dialog modally and copies its NOR result into the text. On
    ''' Error Resume Next makes a failed search leave the field as it was.
    ''' </summary>
    Private Sub CmbItemFromNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemFromNo.KeyUp
        On Error Resume Next

        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FSearch As New FrmSearchData
                FSearch.Frm = "4"
                FSearch.ShowDialog()
                CmbItemFromNo.Text = FSearch.NOR
        End Select
    End Sub

    Private Sub CmbItemToNo_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemToNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FSearch As New FrmSearchData
                FSearch.Frm = "4"
                FSearch.ShowDialog()
                CmbItemToNo.Text = FSearch.NOR
        End Select
    End Sub

    ''' <summary>
    ''' Same pattern as the item number fields, but it copies the name (NAMER) rather than the
    ''' number, because the query matches this field with LIKE against ItemName and ItemNameEng.
    ''' </summary>
    Private Sub CmbItemName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbItemName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FSearch As New FrmSearchData
                FSearch.Frm = "4"
                FSearch.ShowDialog()
                CmbItemName.Text = FSearch.NAMER
        End Select
    End Sub

    ''' <summary>
    ''' The dialog returns "0" when it yields nothing usable, so the guard keeps the current
    ''' selection instead of forcing the combo to value 0.
    ''' </summary>
    Private Sub CmbGroups_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbGroups.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FSearch As New FrmSearchData
                FSearch.Frm = "10"
                FSearch.ShowDialog()
                If FSearch.NOR <> "0" Then CmbGroups.SelectedValue = FSearch.NOR
        End Select
    End Sub

    Private Sub CmbClass_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbClass.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FSearch As New FrmSearchData
                FSearch.Frm = "11"
                FSearch.ShowDialog()
                If FSearch.NOR <> "0" Then CmbClass.SelectedValue = FSearch.NOR
        End Select
    End Sub

    Private Sub CmbCompany_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCompany.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FSearch As New FrmSearchData
                FSearch.Frm = "13"
                FSearch.ShowDialog()
                If FSearch.NOR <> "0" Then CmbCompany.SelectedValue = FSearch.NOR
        End Select
    End Sub

    Private Sub CmbCostCenter_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCostCenter.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FSearch As New FrmSearchData
                FSearch.Frm = "1"
                FSearch.ShowDialog()
                If FSearch.NOR <> "0" Then CmbCostCenter.SelectedValue = FSearch.NOR
        End Select
    End Sub

    Private Sub CmbCustomerName_KeyUp(sender As Object, e As KeyEventArgs) Handles CmbCustomerName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FSearch As New FrmSearchData
                FSearch.Frm = "21"
                FSearch.ShowDialog()
                If FSearch.NOR <> "0" Then CmbCustomerName.SelectedValue = FSearch.NOR
        End Select
    End Sub

    ''' <summary>
    ''' Each combo gets its code column as the value and both name columns from one shared DataSet.
    ''' Setting SelectedValue to 0 afterwards puts each filter in the state that
    ''' LoadDispaySearchAddItem reads as no filter.
    ''' </summary>
    Sub FillComboBoxes()
        Dim TbCmb As New DataSet
        Dim Str As String
        ' Gives the two item-number combos and the item-name combo autocomplete lists for typed
        ' entry.
        Clsmain.SetAutoComplete(CmbItemFromNo, CmbItemToNo, CmbItemName, "")
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=6"
        Clsmain.filldataset(CmbCompany, TbCmb, Str, "1")
        CmbCompany.SelectedValue = 0
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=17"
        Clsmain.filldataset(CmbClass, TbCmb, Str, "1")
        CmbClass.SelectedValue = 0
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=2"
        Clsmain.filldataset(CmbGroups, TbCmb, Str, "1")
        CmbGroups.SelectedValue = 0
        ' The customer list is limited to the current branch and FrmValueCust=1, the same
        ' condition that Load's GetEnter8 lookup uses for ProID.
        Str = "SELECT ProviderCustomerID,PCName,PCNameEng FROM ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=1"
        Clsmain.filldataset(CmbCustomerName, TbCmb, Str, "1")
        CmbCustomerName.SelectedValue = 0
        Str = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, TbCmb, Str, "2")
        CmbCostCenter.SelectedValue = 0
        ' When a fixed cost center is configured, the combo is locked to it, so every query then
        ' filters on that cost center's tree and the user cannot clear it.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If
    End Sub

    ''' <summary>
    ''' HasPermission tests PermissionString for codes 256 and 257. PermissionString is only loaded
    ''' in Shown, so this must run after that assignment.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        'Set the permissions of the form according to user permission setup
        Dim cls As New Classes.ClsPermissions
        BtnShow.Enabled = cls.HasPermission(PermissionString, 256)
        BtnPrint.Enabled = cls.HasPermission(PermissionString, 257)
    End Sub

    ''' <summary>
    ''' F7 reruns the query, F1 opens the chart, F4 prints only while BtnPrint is enabled, and Esc
    ''' closes the form. The function returns no value, so it gives back the default False and the
    ''' key still goes on to normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = System.Windows.Forms.Keys.F7 Then
            LoadDispaySearchAddItem()
        ElseIf keyData = System.Windows.Forms.Keys.F1 Then
            BTNPRINTCHART()
        ElseIf keyData = System.Windows.Forms.Keys.F4 Then
            If BtnPrint.Enabled = True Then BTNPRINTED()
        ElseIf keyData = System.Windows.Forms.Keys.Escape Then
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Runs the whole report. It builds StrWhere from the filters, creates an adapter for the
    ''' selected grouping and tax mode, binds all parameters, fills Tb, then derives the net
    ''' columns, appends the totals and moves to the last row. Any exception is swallowed, leaving
    ''' the grid as it was. The wait form and DBOperation still run afterwards because they sit
    ''' outside the Try.
    ''' </summary>
    Private Sub LoadDispaySearchAddItem()
        Dim wait As New FrmPleaseWait
        wait.Show()
        ' DoEvents lets the wait form paint before the blocking query starts.
        Application.DoEvents()
        Try
            Dim ComboGroups As String = ""
            Dim StrWhere As String
            StrWhere = ""
            ' A selected group expands through LoadTreeGroup into a list placed inside IN (...),
            ' so items in subgroups of the chosen group are included too. Company filtering (tree
            ' type 6) works the same way on MDCodeGroup1.
            If CmbGroups.SelectedValue = "0" Then
            Else
                ComboGroups = Clsmain.LoadTreeGroup(CmbGroups.SelectedValue, "", 2)
                StrWhere &= " And  MDCodeGroup  in (" & ComboGroups & ")"
            End If
            If CmbCompany.SelectedValue = "0" Then
            Else
                ComboGroups = Clsmain.LoadTreeGroup(CmbCompany.SelectedValue, "", 6)
                StrWhere &= " And MDCodeGroup1  in (" & ComboGroups & ") "
            End If

            If CmbClass.SelectedValue = 0 Then
            Else
                StrWhere &= "  And MDCodeGroup2=@ClassID"
            End If

            ' Both bounds give an inclusive BETWEEN; a single bound matches that ItemID exactly.
            ' For example, From=100 with To empty gives ItemID = 100, not ItemID >= 100.
            If CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim <> "" Then
                StrWhere &= " And ItemID Between @ItemFrom and @ItemTo"
            ElseIf CmbItemFromNo.Text.Trim <> "" And CmbItemToNo.Text.Trim = "" Then
                StrWhere &= " And ItemID = @ItemFrom"
            ElseIf CmbItemFromNo.Text.Trim = "" And CmbItemToNo.Text.Trim <> "" Then
                StrWhere &= " And ItemID = @ItemTo"
            End If
            If CmbItemName.Text.Trim <> "" Then
                StrWhere &= "  And (ItemName like N'%' + @ItemName + N'%' or ItemNameEng like N'%' + @ItemName + N'%')"
            End If
            If CmbCustomerName.SelectedValue = "0" Then
            Else
                StrWhere &= "  And PrCuID=@PrCuID"
            End If
            ' Index 0 means all types; any other index maps to TypeItems = index - 1, so index 2
            ' filters TypeItems=1.
            If CmbType.SelectedIndex = 0 Then
            Else
                StrWhere &= "  And TypeItems=" & CmbType.SelectedIndex - 1 & ""
            End If
            ' The cost center filter expands through LoadTreeCostCenter into an IN list, so child
            ' cost centers are included like the group filters.
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim ComboString As String
                ComboString = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                Dim CostCondations As String = " And CostCenterID  in (" & ComboString & ") "
                StrWhere &= CostCondations
            End If
            'Load Data
            Dim Bname As String = ""
            Dim StrNAMEITEM As String = ""
            Dim STRNAMEWAREHOUSE As String = ""
            Dim STRNAMECUSTOMER As String = ""
            ' Picks the language-specific name columns used for the group label in ToDate. Every
            ' SQL branch below depends on these strings being set.
            If currentLanguage = "ar-Sa" Then
                Bname = "MName"
                StrNAMEITEM = "ItemName"
                STRNAMEWAREHOUSE = "BWBrWaName"
                STRNAMECUSTOMER = "PCName"
            ElseIf currentLanguage = "en-Us" Then
                Bname = "MNameEng"
                StrNAMEITEM = "ItemNameEng"
                STRNAMEWAREHOUSE = "BWBrWaNameEng"
                STRNAMECUSTOMER = "PCNameEng"
            End If
            ' DUPeriod picks the grouping: 0 by MDCodeGroup, 1 by MDCodeGroup2, 2 by MDCodeGroup1,
            ' 3 by ItemID, 4 by WarehouseID and 5 by PrCuID. ChAddTax picks NetDetails (checked)
            ' or NetDetails-TaxDetails (unchecked). The twelve strings differ only in those two
            ' points.
            If DUPeriod.SelectedIndex = 0 Then
                If ChAddTax.Checked = True Then
                    ' FromDate is an empty placeholder and ToDate carries the group's name through
                    ' a correlated subquery. The four amounts split by FrmValue (12 or 13) and
                    ' PayType (0 or 1). NCACIN, NCRCIN and NETTotal come back as 0.00 only so the
                    ' columns exist for ForEachItems to fill. Quantity is
                    ' (Quantity+QuantityBouns)*QuantityFull, negated for FrmValue 13: 4 plus 1
                    ' bonus at QuantityFull 6 gives 30, or -30 on a 13 row.
                    Ad = New SqlClient.SqlDataAdapter("SELECT '' as FromDate,(Select " & Bname & " from MainData where MDCode=ViewAllInvoice_InvoiceDetails.MDCodeGroup) as ToDate,Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & StrWhere & " Group By MDCodeGroup", SqlConstring)
                Else
                    Ad = New SqlClient.SqlDataAdapter("SELECT '' as FromDate,(Select  " & Bname & " from MainData where MDCode=ViewAllInvoice_InvoiceDetails.MDCodeGroup) as ToDate ,Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & StrWhere & " Group By MDCodeGroup", SqlConstring)
                End If
            ElseIf DUPeriod.SelectedIndex = 1 Then
                If ChAddTax.Checked = True Then
                    Ad = New SqlClient.SqlDataAdapter("SELECT '' as FromDate,(Select  " & Bname & " from MainData where MDCode=ViewAllInvoice_InvoiceDetails.MDCodeGroup2) as ToDate ,Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & StrWhere & " Group By MDCodeGroup2", SqlConstring)
                Else
                    Ad = New SqlClient.SqlDataAdapter("SELECT '' as FromDate,(Select  " & Bname & " from MainData where MDCode=ViewAllInvoice_InvoiceDetails.MDCodeGroup2) as ToDate ,Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & StrWhere & " Group By MDCodeGroup2", SqlConstring)
                End If
            ElseIf DUPeriod.SelectedIndex = 2 Then
                If ChAddTax.Checked = True Then
                    Ad = New SqlClient.SqlDataAdapter("SELECT '' as FromDate,(Select  " & Bname & " from MainData where MDCode=ViewAllInvoice_InvoiceDetails.MDCodeGroup1) as ToDate ,Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & StrWhere & " Group By MDCodeGroup1", SqlConstring)
                Else
                    Ad = New SqlClient.SqlDataAdapter("SELECT '' as FromDate,(Select  " & Bname & " from MainData where MDCode=ViewAllInvoice_InvoiceDetails.MDCodeGroup1) as ToDate ,Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & StrWhere & " Group By MDCodeGroup1", SqlConstring)
                End If
            ElseIf DUPeriod.SelectedIndex = 3 Then
                If ChAddTax.Checked = True Then
                    Ad = New SqlClient.SqlDataAdapter("SELECT '' as FromDate,(Select " & StrNAMEITEM & "  from Items where ItemID=ViewAllInvoice_InvoiceDetails.ItemID) as ToDate ,Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & StrWhere & " Group By ItemID", SqlConstring)
                Else
                    Ad = New SqlClient.SqlDataAdapter("SELECT '' as FromDate,(Select " & StrNAMEITEM & "  from Items where ItemID=ViewAllInvoice_InvoiceDetails.ItemID) as ToDate ,Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & StrWhere & " Group By ItemID", SqlConstring)
                End If
            ElseIf DUPeriod.SelectedIndex = 4 Then
                If ChAddTax.Checked = True Then
                    Ad = New SqlClient.SqlDataAdapter("SELECT '' as FromDate,(Select " & STRNAMEWAREHOUSE & "  from BranchsAndWarehouse where BWCode=ViewAllInvoice_InvoiceDetails.WarehouseID) as ToDate ,Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & StrWhere & " Group By WarehouseID", SqlConstring)
                Else
                    Ad = New SqlClient.SqlDataAdapter("SELECT '' as FromDate,(Select " & STRNAMEWAREHOUSE & "  from BranchsAndWarehouse where BWCode=ViewAllInvoice_InvoiceDetails.WarehouseID) as ToDate ,Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & StrWhere & " Group By WarehouseID", SqlConstring)
                End If
            ElseIf DUPeriod.SelectedIndex = 5 Then
                If ChAddTax.Checked = True Then
                    Ad = New SqlClient.SqlDataAdapter("SELECT '' as FromDate,(Select " & STRNAMECUSTOMER & "  from ProviderCustomers where ProviderCustomerID=ViewAllInvoice_InvoiceDetails.PrCuID) as ToDate ,Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & StrWhere & " Group By PrCuID", SqlConstring)
                Else
                    Ad = New SqlClient.SqlDataAdapter("SELECT '' as FromDate,(Select " & STRNAMECUSTOMER & "  from ProviderCustomers where ProviderCustomerID=ViewAllInvoice_InvoiceDetails.PrCuID) as ToDate ,Round(sum(Case when FrmValue=12 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CASIN,Round(sum(Case when FrmValue=12 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRSIN,Round(sum(Case when FrmValue=13 And PayType=0 then NetDetails-TaxDetails else 0 end),2) AS CSRSIN,Round(sum(Case when FrmValue=13 And PayType=1 then NetDetails-TaxDetails else 0 end),2) AS CRRSIN, 0.00 AS NCACIN ,0.00 AS  NCRCIN, 0.00 NETTotal, Round(sum(CASE WHEN FrmValue = 13 THEN (- 1 * (Quantity + QuantityBouns)*(QuantityFull)) ELSE (Quantity + QuantityBouns)*(QuantityFull) END),2) AS Quantity  FROM ViewAllInvoice_InvoiceDetails where DateGr  BETWEEN @DateFrom AND @DateTo and BranchID=" & BranchID & " and FinancialID=" & FinancialID & " and FrmValue in (12,13) " & StrWhere & " Group By PrCuID", SqlConstring)
                End If
            End If
            ' All seven parameters are added every time, whether or not StrWhere refers to them,
            ' so any placeholder the WHERE fragment contains always has a value. A null class or
            ' customer selection is sent as DBNull.
            Ad.SelectCommand.Parameters.Clear()
            Ad.SelectCommand.Parameters.AddWithValue("@DateFrom", If(DTFrom.Text, ""))
            Ad.SelectCommand.Parameters.AddWithValue("@DateTo", If(DTTo.Text, ""))
            Ad.SelectCommand.Parameters.AddWithValue("@ItemFrom", CmbItemFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemTo", CmbItemToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ItemName", CmbItemName.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ClassID", If(CmbClass.SelectedValue, DBNull.Value))
            Ad.SelectCommand.Parameters.AddWithValue("@PrCuID", If(CmbCustomerName.SelectedValue, DBNull.Value))
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing first keeps the rows, separator and totals of the previous run from piling
            ' up in the same table.
            Tb.Clear()
            Ad.Fill(Tb, ("ViewMovementsItems"))
            ' The grid is bound to the table before the derived columns and extra rows are added,
            ' so those later changes show through the binding.
            DGVINVOICE.DataSource = (Tb.Tables("ViewMovementsItems"))
            ' The order is required. The net columns must be filled before ADDTotal sums them, and
            ' MoveRow must come after ADDTotal so the last row is the totals row.
            ForEachItems()
            ADDTotal()
            MoveRow()
        Catch ex As Exception
        End Try
        Clsmain.DBOperation()
        wait.Close()
    End Sub
    ''' <summary>
    ''' For each fetched row it computes NCACIN = CASIN - CSRSIN and NCRCIN = CRSIN - CRRSIN, then
    ''' NETTotal = NCACIN + NCRCIN, each rounded to 2 places. For example, 500 - 120 = 380 and 300 -
    ''' 50 = 250, giving 630. NETTotal reads the two values just written, so the lines must stay in
    ''' this order.
    ''' </summary>
    Sub ForEachItems()
        For i As Integer = 0 To Tb.Tables("ViewMovementsItems").Rows.Count - 1
            Tb.Tables("ViewMovementsItems").Rows(i)("NCACIN") = Math.Round(Val(Tb.Tables("ViewMovementsItems").Rows(i)("CASIN")) - Val(Tb.Tables("ViewMovementsItems").Rows(i)("CSRSIN")), 2)
            Tb.Tables("ViewMovementsItems").Rows(i)("NCRCIN") = Math.Round(Val(Tb.Tables("ViewMovementsItems").Rows(i)("CRSIN")) - Val(Tb.Tables("ViewMovementsItems").Rows(i)("CRRSIN")), 2)
            Tb.Tables("ViewMovementsItems").Rows(i)("NETTotal") = Math.Round(Val(Tb.Tables("ViewMovementsItems").Rows(i)("NCACIN")) + Val(Tb.Tables("ViewMovementsItems").Rows(i)("NCRCIN")), 2)
        Next
    End Sub
    ''' <summary>
    ''' Makes the last grid row current, which after ADDTotal is the totals row, so the grid scrolls
    ''' to the totals. Errors, such as a missing FromDate column, are ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("FromDate", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sums one column over the whole table. On an empty table Compute returns DBNull, which
    ''' ToString turns into an empty string that Val reads as 0. Any other failure also returns 0.
    ''' The return type is left undeclared, so it is Object.
    ''' </summary>
    Function SumTotal(ByVal T As String)
        Try
            SumTotal = Math.Round(Val(Tb.Tables("ViewMovementsItems").Compute("Sum(" & T & ")", String.Empty).ToString), 2)
        Catch ex As Exception
            SumTotal = 0
        End Try
    End Function

    ''' <summary>
    ''' The separator row is added before the totals are computed and holds zeros in every numeric
    ''' column, so it cannot change the sums. The totals row leaves FromDate unset and labels ToDate
    ''' with the "TotalN" message.
    ''' </summary>
    Private Sub ADDTotal()
        Try
            Dim RNew As DataRow
            RNew = Tb.Tables("ViewMovementsItems").NewRow
            RNew("FromDate") = "========="
            RNew("ToDate") = "========="
            RNew("Quantity") = 0
            RNew("CASIN") = 0
            RNew("CRSIN") = 0
            RNew("CSRSIN") = 0
            RNew("CRRSIN") = 0
            RNew("NCACIN") = 0
            RNew("NCRCIN") = 0
            RNew("NETTotal") = 0
            Tb.Tables("ViewMovementsItems").Rows.Add(RNew)

            RNew = Tb.Tables("ViewMovementsItems").NewRow
            RNew("ToDate") = Clsmain.GetMsg("TotalN")
            RNew("CASIN") = SumTotal("CASIN")
            RNew("CRSIN") = SumTotal("CRSIN")
            RNew("CSRSIN") = SumTotal("CSRSIN")
            RNew("CRRSIN") = SumTotal("CRRSIN")
            RNew("NCACIN") = SumTotal("NCACIN")
            RNew("NCRCIN") = SumTotal("NCRCIN")
            RNew("NETTotal") = SumTotal("NETTotal")
            ' Quantity sums the signed per-group quantities, so FrmValue 13 rows reduce the total.
            RNew("Quantity") = SumTotal("Quantity")

            Tb.Tables("ViewMovementsItems").Rows.Add(RNew)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        LoadDispaySearchAddItem()
    End Sub

    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    ''' <summary>
    ''' Chooses the Arabic or English report file from the startup folder and builds a title from
    ''' the grouping text and both dates. It then gives Tb's "ViewMovementsItems" table to the
    ''' report viewer. Errors, such as a missing file, are swallowed, and the function returns no
    ''' value.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim Rpath As String = ""
            Dim TitleReport As String = ""
            If currentLanguage = "ar-Sa" Then
                Rpath = Application.StartupPath & "\ReportPurchasesMovementClass.rpt"
                TitleReport = "كشف حركة المشتريات " & DUPeriod.Text & " من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                Rpath = Application.StartupPath & "\ReportPurchasesMovementClassEng.rpt"
                TitleReport = "Report Of Movement Purchases " & DUPeriod.Text & " From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim Rcls As New Reports.ClsReport()
            Rcls.SetvaluesForReport("", Tb, Rpath, "ViewMovementsItems")
            Dim Frmain As New Reports.FrmMainReport()
            Frmain.GetValue(2, TitleReport, "", "", "")
            Frmain.Show()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Works like BTNPRINTED but loads the chart report files, and it too feeds the current Tb,
    ''' including the separator and totals rows.
    ''' </summary>
    Function BTNPRINTCHART()
        Try
            Dim TitleReport As String = ""
            If currentLanguage = "ar-Sa" Then
                TitleReport = "كشف حركة المشتريات " & DUPeriod.Text & " من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
            ElseIf currentLanguage = "en-Us" Then
                TitleReport = "Report Of Movement Purchases " & DUPeriod.Text & " From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
            End If
            Dim Wheredates As String = ""
            Dim WhereCashOrNot As String = ""
            Dim Rpath As String = ""
            If currentLanguage = "ar-Sa" Then
                Rpath = Application.StartupPath & "\MovementSalesChart.rpt"
            ElseIf currentLanguage = "en-Us" Then
                Rpath = Application.StartupPath & "\MovementSalesChartEng.rpt"
            End If
            Dim Rcls As New Reports.ClsReport()
            Rcls.SetvaluesForReport("", Tb, Rpath, "ViewMovementsItems")
            Dim Frmain As New Reports.FrmMainReport()
            Frmain.GetValue(2, TitleReport, "", "", "")
            Frmain.Show()
        Catch ex As Exception
        End Try
    End Function

    Private Sub BtnChart_Click(sender As Object, e As EventArgs) Handles BtnChart.Click
        BTNPRINTCHART()
    End Sub

    ''' <summary>
    ''' The first query runs here, not in Load, so the form is visible behind the wait window.
    ''' Permissions are loaded and applied after that query, and ProID is cleared so the customer
    ''' preselection is not reused.
    ''' </summary>
    Private Sub FrmMovementsPurchaseInvoiceClass_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        LoadDispaySearchAddItem()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        ProID = ""
    End Sub

    ''' <summary>
    ''' Only stores AccR in the global ProID for the next Load to use; it returns no value.
    ''' </summary>
    Public Function Account(ByVal AccR As String)
        ProID = AccR
    End Function

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub

    ''' <summary>
    ''' Item numbers are typed with an English keyboard layout; failures to switch are ignored.
    ''' </summary>
    Private Sub CmbItemFromNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemFromNo.GotFocus, CmbItemToNo.GotFocus
        Try
            Clsmain.SetKeyboardLanguage("EN")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The name field follows the UI language because the query matches both Arabic and English
    ''' name columns.
    ''' </summary>
    Private Sub CmbItemName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemName.GotFocus
        If currentLanguage = "ar-Sa" Then
            Clsmain.SetKeyboardLanguage("AR")
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.SetKeyboardLanguage("EN")
        End If
    End Sub

    ''' <summary>
    ''' Only retitles the form with the chosen grouping; the grid keeps its old grouping until the
    ''' query is run again.
    ''' </summary>
    Private Sub DUPeriod_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DUPeriod.SelectedIndexChanged
        If currentLanguage = "ar-Sa" Then
            Me.Text = " كشف حركة مشتريات الاصناف " & DUPeriod.Text
        ElseIf currentLanguage = "en-Us" Then
            Me.Text = " Report Of Movement Purchases Items " & DUPeriod.Text
        End If
    End Sub

    Private Sub CmbCustomerName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCustomerName.SelectedIndexChanged

    End Sub
End Class
