' Sets up the receipt voucher form when it loads. It loads company details for the branch, fills
' the type and account lists in the active language, and builds the company header in
' NameComPrint. It then runs the other setup routines and sets the type selection to 0.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Partial Public Class FrmReceiptVouchers
    Inherits System.Windows.Forms.Form

    Private Sub FrmReceiptVouchers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BGCOLOR()
        LblBrCode.Text = BranchCodeNo
        ' This must run before either language branch, since the header text is built from the
        ' ClsCom fields this call loads.
        ClsCom.GetCompanyInfo(BranchID)

        ' Only these two exact values are handled; any other language skips both branches, leaving
        ' the three lists unfilled and NameComPrint unchanged.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDName", "MDDValueNo", "MDDFrmValue", "1", "Order by MDDValueNo", CmbType)
            Clsmain.FILLCOMBOBOX8("MainData", "MName", "MAccID", "MFrmValue", "0", "MBranchID", BranchID, "Order by MAccID", CmbAccountName)
            Clsmain.FILLCOMBOBOX10("ViewChartOfAccount", "AccName", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, CmbAccountNameD)

            NameComPrint = ClsCom.CompNameArb + vbNewLine + ClsCom.ComBranchNameArb + vbNewLine + ClsCom.ComBranchAddress + vbNewLine + "رقم السجل الضريبي : " + ClsCom.CompVatNo + vbNewLine + "رقم السجل التجاري : " + ClsCom.CompCRNNo

        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainDataDefault", "MDDNameEng", "MDDValueNo", "MDDFrmValue", "1", "Order by MDDValueNo", CmbType)
            Clsmain.FILLCOMBOBOX8("MainData", "MNameEng", "MAccID", "MFrmValue", "0", "MBranchID", BranchID, "Order by MAccID", CmbAccountName)
            Clsmain.FILLCOMBOBOX10("ViewChartOfAccount", "AccNameEng", "AccID", "MainOrSub", "1", "BranchID", BranchID, "FinancialID", FinancialID, CmbAccountNameD)

            NameComPrint = ClsCom.CompNameEng + vbNewLine + ClsCom.ComBranchNameEng + vbNewLine + ClsCom.ComBranchAddress + vbNewLine + "VAT No : " + ClsCom.CompVatNo + vbNewLine + "CRN No : " + ClsCom.CompCRNNo
            ' Called only in the English branch.
            Flipflop()
        End If
        GetSetting()
        FillComboBoxes()
        GetCyrrency()

        ' Runs last, so the value 0 is applied to an already filled CmbType.
        CmbType.SelectedValue = 0
    End Sub

End Class
