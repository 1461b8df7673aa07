' The Load handler sets up the receipt voucher form in order: it paints the background, then fills
' the type, account and cost-center combo boxes from the name columns for the current language. It
' then reads system settings and the first matching currency row into shared variables, and
' finally resets the type selection. GetSetting and GetCyrrency each open their own connection,
' read at most one row and close it. FillData copies each grid row's stored IDs into its
' AccountName and CostCenter cells.
Imports System.Data.SqlClient
Partial Public Class FrmReceiptVouchersComposite
    Inherits System.Windows.Forms.Form

    Private Sub FrmReceiptVouchersComposite_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The colour is applied before any data is loaded.
        Call BGCOLOR()

        LblBrCode.Text = ModAccounting.BranchCodeNo
        ' Only "ar-Sa" and "en-Us" are handled. Any other value leaves these combo boxes unfilled.
        ' Both branches use the same filters and differ only in which name column is shown.
        If currentLanguage = "ar-Sa" Then
            FILLCOMBOBOX6("MainDataDefault", "MDDName", "MDDValueNo", "MDDFrmValue", "1", "Order by MDDValueNo", CmbType)
            ' All three account lists use the same view and filter, so each offers the same
            ' accounts for the current BranchID and FinancialID.
            FILLCOMBOBOX10("ViewChartOfAccount", "AccName", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, AccountName)
            FILLCOMBOBOX10("ViewChartOfAccount", "AccName", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, CmbAccountNameFrom)
            FILLCOMBOBOX10("ViewChartOfAccount", "AccName", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, CmbAccountNameTo)
            FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", "5", CostCenter)
        ElseIf currentLanguage = "en-Us" Then

            FILLCOMBOBOX6("MainDataDefault", "MDDNameEng", "MDDValueNo", "MDDFrmValue", "1", "Order by MDDValueNo", CmbType)
            FILLCOMBOBOX10("ViewChartOfAccount", "AccNameEng", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, AccountName)
            FILLCOMBOBOX10("ViewChartOfAccount", "AccNameEng", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, CmbAccountNameFrom)
            FILLCOMBOBOX10("ViewChartOfAccount", "AccNameEng", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, CmbAccountNameTo)
            FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", "5", CostCenter)
            Call flipflop()
        End If
        ' Settings and currency are read after the combo boxes are filled.
        Call GetSetting()
        Call FillComboBoxes()
        Call GetCyrrency()
        CmbType.SelectedValue = 0
    End Sub

    Public Sub GetSetting()
        ' Any exception is swallowed, so the shared settings keep their earlier values.
        Try
            Dim ConGetSetting As New SqlClient.SqlConnection
            ConGetSetting.ConnectionString = SqlConstring
            Dim cmdGetSetting As New SqlClient.SqlCommand()
            Dim drGetSetting As SqlClient.SqlDataReader
            cmdGetSetting.Connection = ConGetSetting
            ConGetSetting.Open()
            cmdGetSetting.CommandText = "SELECT * FROM  SettingSystem"
            drGetSetting = cmdGetSetting.ExecuteReader
            ' Only the first row of SettingSystem is used. If the table is empty, nothing is
            ' assigned.
            If drGetSetting.Read Then
                ' Val turns non-numeric text into 0, so a bad value such as "abc" yields 0.
                CalnderID = Val(drGetSetting!TypeCalendarNo)
                PostDayNo = Val(drGetSetting!DayNoEditInvoice.ToString)
                PerAm = Val(drGetSetting!PerSalesTax)
                ChangeUserNo = drGetSetting!ChangeUserDoc
                SelectCostCenterID = drGetSetting!ChCostCenter
            End If
            cmdGetSetting.Dispose()
            drGetSetting.Close()
            ConGetSetting.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' There is no Try here, so a connection or query error propagates to the Load handler.
    ''' </summary>
    Public Sub GetCyrrency()
        Dim ConMainCurr As New SqlClient.SqlConnection
        ConMainCurr.ConnectionString = SqlConstring
        Dim cmdMainCurr As New SqlClient.SqlCommand()
        Dim drMainCurr As SqlClient.SqlDataReader
        cmdMainCurr.Connection = ConMainCurr
        ConMainCurr.Open()
        ' Only rows with LocalOrForiegn = 0 qualify, and only the first one read is used.
        cmdMainCurr.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        drMainCurr = cmdMainCurr.ExecuteReader
        If drMainCurr.Read Then
            If currentLanguage = "ar-Sa" Then
                CurrName = drMainCurr!CurrencyName
                PartCurr = drMainCurr!CurrencyPart
                CurrCode = drMainCurr!CurrencyCode
            ElseIf currentLanguage = "en-Us" Then
                CurrName = drMainCurr!CurrencyNameEng
                PartCurr = drMainCurr!CurrencyPartEng
                CurrCode = drMainCurr!CurrencyCodeEng
            End If
        End If
        cmdMainCurr.Dispose()
        drMainCurr.Close()
        ConMainCurr.Close()
    End Sub
    Public Sub BGCOLOR()
        Try
            Dim cc As New System.Drawing.ColorConverter
            ' If the stored value is not a colour ConvertFromString understands, the exception is
            ' caught and the form keeps its current colour.
            Me.BackColor = CType(cc.ConvertFromString(GetEnter4("SettingColor", "NameColor", "ID", "12")), System.Drawing.Color)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FillData()
        For Each row As DataGridViewRow In DGVINVOICE.Rows
            ' The grid's placeholder row for new entries is skipped.
            If Not row.IsNewRow Then
                row.Cells("AccountName").Value = row.Cells("ToAccID").Value
                row.Cells("CostCenter").Value = row.Cells("CostCenterID").Value

            End If
        Next
    End Sub
End Class
