' Loads the item form: fills the warehouse and VAT lists in Arabic or English, runs the VAT
' handler, loads further lists, archive files and settings, blanks the barcode picture and selects
' the first currency.
Option Compare Text
Imports BasicData.ModBaiscData
Imports PointOfSales.ModPointOfSales
Imports ExtendedControls.File_Control
Imports ExtendedControls.Folder_Control
Imports Classes
Imports Microsoft.VisualBasic.CompilerServices
Partial Public Class FrmItems
    Inherits System.Windows.Forms.Form

    Private Sub FrmItems_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Option Compare Text makes these checks case-insensitive, and any other language leaves
        ' both lists unfilled.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaName", "WarehouseID", "BranchID", BranchID, CmbWarehouseNAme)

            Clsmain.FILLCOMBOBOX4("CategoriesVat", "VatNameArb", "VatCode", CmbCategoriesVat)
        ElseIf currentLanguage = "en-Us" Then
            flipflop()
            Clsmain.FILLCOMBOBOX6("ViewWarwHouseRelted", "BWBrWaNameEng", "WarehouseID", "BranchID", BranchID, CmbWarehouseNAme)

            Clsmain.FILLCOMBOBOX4("CategoriesVat", "VatNameEng", "VatCode", CmbCategoriesVat)
        End If


        CmbCategoriesVat_SelectionChangeCommitted(sender, e)
        FillCom()

        ArchiveFiles()

        GetSetting()

        ' A 1x1 bitmap in the form's back colour makes the barcode box look blank.
        Dim objBitmap As New Bitmap(1, 1)
        objBitmap.SetPixel(0, 0, Me.BackColor)

        barcode.Image = objBitmap

        CmbCurrency.SelectedIndex = 0


    End Sub


End Class
