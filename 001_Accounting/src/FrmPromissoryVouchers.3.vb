' Sets up a promissory voucher form. On load it colours the form, shows the branch code and fills
' the account combo boxes in Arabic or English. It then loads system settings and the local
' currency into shared variables and fills the cost center list. English mode also mirrors each
' panel's controls from right to left. Closing the form asks for confirmation while saving is
' still possible.
Imports Classes
Imports System.Data.SqlClient
Partial Public Class FrmPromissoryVouchers
    Inherits System.Windows.Forms.Form

    Private Sub FrmPromissoryVouchers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BGCOLOR()

        LblBrCode.Text = BranchCodeNo

        ' Only "ar-Sa" and "en-Us" fill the combos; any other language string leaves them empty.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX10("ViewChartOfAccount", "AccName", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, AccountName)

            Clsmain.FILLCOMBOBOX8("MainData", "MName", "MAccID", "MFrmValue", "0", "MBranchID", BranchID, "Order by MAccID", CmbAccountName)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX10("ViewChartOfAccount", "AccNameEng", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, AccountName)

            Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MAccID", "MFrmValue", "0", "MBranchID", BranchID, "Order by MAccID", CmbAccountName)
            ' Mirroring runs only for English, so the Arabic layout stays as designed.
            flipflop()
        End If

        GetSetting()
        GetCyrrency()
        FillComboBoxes()
    End Sub
    Sub FillComboBoxes()
        Dim Sql As String
        Dim DsCostCenter As New DataSet
        'CmbCostCenter
        Sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & ")"
        Clsmain.filldataset(CmbCostCenter, DsCostCenter, Sql, "2")
        ' Starts the combo on value 0 rather than on the first listed cost center.
        CmbCostCenter.SelectedValue = 0

    End Sub
    Sub GetSetting()
        Try
            Dim myconnection As New SqlConnection
            myconnection.ConnectionString = SqlConstring

            Dim mycmd As New SqlCommand

            mycmd.Connection = myconnection
            myconnection.Open()
            mycmd.CommandText = "SELECT * FROM  SettingSystem"
            Dim DRR As SqlDataReader = mycmd.ExecuteReader()
            ' Only the first SettingSystem row is read; if the table is empty, the shared settings
            ' keep their previous values.
            If DRR.Read Then
                CalnderID = Val(DRR.Item("TypeCalendarNo"))
                PostDayNo = Val(DRR.Item("DayNoEditInvoice").ToString)
                PerAm = Val(DRR.Item("PerSalesTax"))
                ChangeUserNo = DRR.Item("ChangeUserDoc")
                SelectCostCenterID = DRR.Item("ChCostCenter")
            End If
            mycmd.Dispose()
            DRR.Close()
            myconnection.Close()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Reads the first local currency row (LocalOrForiegn = 0); unlike GetSetting, errors here are
    ''' not caught.
    ''' </summary>
    Sub GetCyrrency()
        Dim myconnection As New SqlConnection
        myconnection.ConnectionString = SqlConstring

        Dim mycmd As New SqlCommand

        mycmd.Connection = myconnection
        myconnection.Open()
        mycmd.CommandText = "SELECT * FROM  Currency where LocalOrForiegn=0"
        Dim DRR As SqlDataReader = mycmd.ExecuteReader()
        If DRR.Read Then

            ' The language chooses between the Arabic and "Eng" name, part and code columns.
            If currentLanguage = "ar-Sa" Then
                CurrName = DRR.Item("CurrencyName")
                PartCurr = DRR.Item("CurrencyPart")
                CurrCode = DRR.Item("CurrencyCode")
            ElseIf currentLanguage = "en-Us" Then
                CurrName = DRR.Item("CurrencyNameEng")
                PartCurr = DRR.Item("CurrencyPartEng")
                CurrCode = DRR.Item("CurrencyCodeEng")
            End If

        End If
        mycmd.Dispose()
        DRR.Close()
        myconnection.Close()

    End Sub
    Sub BGCOLOR()
        Try
            Dim colorConverter As New ColorConverter

            ' Reads the colour name stored under ID 15; a bad or missing name is swallowed and the
            ' default BackColor remains.
            Me.BackColor = colorConverter.ConvertFromString(Clsmain.GetEnter4("SettingColor", "NameColor", "ID", "15"))

        Catch ex As Exception

        End Try
    End Sub
    Private Sub FillData()
        For Each DataGridView2Row As DataGridViewRow In DGVINVOICE.Rows
            ' The placeholder new row has no committed values, so it is skipped.
            If DataGridView2Row.IsNewRow Then Continue For
            ' The AccountName column gets the raw ToAccID value.
            DataGridView2Row.Cells("AccountName").Value = DataGridView2Row.Cells("ToAccID").Value
        Next

    End Sub
    Sub flipflop()
        Dim ctl As Control
        For Each ctl In Me.Controls
            If TypeOf ctl Is Panel Then
                For Each childCtl As Control In ctl.Controls
                    With childCtl
                        ' Example: panel width 500, child Left 20 and Width 100 gives a new Left
                        ' of 500 - 120 = 380, the same gap from the right edge.
                        .Location = New Point(Val(ctl.Width - (childCtl.Left + childCtl.Width)), childCtl.Top)
                    End With
                Next
            End If
        Next
    End Sub

    Private Sub FrmPromissoryVouchers_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only while BtnSave is enabled; Yes closes the form and any other
        ' answer cancels the close.
        If BtnSave.Enabled Then
            Dim result As String = MessageBox.Show(Clsmain.GetMsg("CloseFormN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If result = DialogResult.Yes Then

            Else
                e.Cancel = True
            End If
        End If


    End Sub

End Class
