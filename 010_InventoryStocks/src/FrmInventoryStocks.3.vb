' Prepares the inventory stocks form on load by filling the item, unit, warehouse and cost-center
' lists, then reading system settings that set the grid's number formats. Load picks display
' columns by current language, and GetSetting formats grid columns by name, so those columns must
' already exist.
Imports System.Data.SqlClient

Partial Public Class FrmInventoryStocks
    Inherits System.Windows.Forms.Form

    Private Sub FrmInventoryStocks_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LblBrCode.Text = BranchCodeNo

        ' Only "ar-Sa" and "en-Us" are matched; any other language value leaves the item, unit and
        ' warehouse lists unfilled.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX4("Items", "ItemName", "ItemID", CmbItemNameD)
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MName", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CmbWare)


        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX4("Items", "ItemNameEng", "ItemID", CmbItemNameD)
            Clsmain.FILLCOMBOBOX4("ViewUnitItems", "MNameEng", "MDCode", CmbUnitD)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CmbWare)
            flipflop()

        End If
        DGVINVOICE.Dock = DockStyle.Fill
        FillComboBoxes()
        GetSetting()
    End Sub
    Sub FillComboBoxes()
        Dim DS As DataSet = New DataSet
        Dim Sql As String
        ' Keeps this branch's form-value-5 entries whose code no row of that same set lists as
        ' PerNo.
        Sql = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & ")"
        Clsmain.filldataset(CmbCostCenter, DS, Sql, "2")
        CmbCostCenter.SelectedValue = 0
    End Sub

    Sub GetSetting()
        Try
            Dim SqlConn As New SqlConnection
            SqlConn.ConnectionString = SqlConstring
            Dim sqlcomm As New SqlCommand()
            sqlcomm.Connection = SqlConn
            SqlConn.Open()

            sqlcomm.CommandText = "SELECT * FROM  SettingSystem"
            Dim Dr As SqlDataReader = sqlcomm.ExecuteReader
            If Dr.Read Then
                CalnderID = Dr("TypeCalendarNo")
                ' Val turns a blank or non-numeric day count into 0 before it is stored as text.
                PostDayNo = CStr(Val(Dr("DayNoEditInvoice").ToString))
                ChangeUserNo = Dr("ChangeUserDoc")
                SelectCostCenterID = Dr("ChCostCenter")

                Price3 = Dr("PriceDeci")
                ' Decimal places are the price pattern's length minus two, so "0.000" (length 5)
                ' gives 3 and the grid uses "N3".
                Price3D = Val(Len(Price3)) - 2

            End If

            sqlcomm.Dispose()
            Dr.Close()
            SqlConn.Close()
            Me.DGVINVOICE.Columns("Price").DefaultCellStyle.Format = "N" & CStr(Price3D)
            Me.DGVINVOICE.Columns("NetDetails").DefaultCellStyle.Format = "N" & CStr(Price3D)
        Catch ex As Exception

        End Try
    End Sub

End Class
