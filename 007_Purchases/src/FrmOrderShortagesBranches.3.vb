' Sets up a branch shortage order form on load by filling its unit, branch, warehouse and
' cost-center lists, reading system settings and enabling item autocomplete. The current language
' picks the Arabic or English name columns, and in English the panel contents are mirrored
' horizontally after the lists are filled. GetSetting stores the calendar, user-change and
' cost-center choices read from the settings table.
Partial Public Class FrmOrderShortagesBranches
    Inherits System.Windows.Forms.Form

    Private Sub FrmOrderShortagesBranches_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LblBrCode.Text = BranchCodeNo ' الفرع

        ' Only the exact strings "ar-Sa" and "en-Us" match; with any other value these three lists
        ' stay empty and no mirroring happens.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MName", "MDCode", "MFrmValue", 1, CmbUnitD)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 0, CmbNameBranch) 'باقي الفروع
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaName", "BWCode", "BWType", 1, CmbWare) 'المخازن
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("MainData", "MNameEng", "MDCode", "MFrmValue", 1, CmbUnitD)
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 0, CmbNameBranch) 'باقي الفروع
            Clsmain.FILLCOMBOBOX6("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", "BWType", 1, CmbWare) 'المخازن
            flipflop()
        End If
        GetSetting() ''''''إعدادات النظام
        'البحث التلقائي في الاصناف'''''''''''''''
        Clsmain.SetAutoComplete(CmbItemNo, CmbItemName, "")
        FillWarehouse()


        FillComboBoxes() '''''''''------------------------- مراكز التكلفة-------------------'''''''''
    End Sub

    Sub FillComboBoxes() '''''''''------------------------- مراكز التكلفة-------------------'''''''''
        Dim ds As New DataSet
        Dim quer As String
        'اخذ البيان من جدول المراقز الربئسية مراكز التكلفة'''''''''''''''''
        quer = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " )"
        Clsmain.filldataset(CmbCostCenter, ds, quer, "2")
        CmbCostCenter.SelectedValue = 0


    End Sub


    Sub GetSetting() ''''''إعدادات النظام
        Dim MyConnection1 As New SqlClient.SqlConnection
        MyConnection1.ConnectionString = SqlConstring
        Dim MyCommand1 As New SqlClient.SqlCommand
        MyCommand1.Connection = MyConnection1

        MyConnection1.Open()
        MyCommand1.CommandText = "SELECT * FROM  SettingSystem"
        Dim MyDataReader1 As SqlClient.SqlDataReader = MyCommand1.ExecuteReader

        ' Only the first settings row is read; with no rows the three settings keep their earlier
        ' values.
        If MyDataReader1.Read Then
            ' Val turns a non-numeric calendar value into 0.
            CalnderID = CInt(Val(MyDataReader1("TypeCalendarNo")))
            ChangeUserNo = CStr(MyDataReader1("ChangeUserDoc"))
            SelectCostCenterID = CStr(MyDataReader1("ChCostCenter"))

        End If
        MyCommand1.Dispose()
        MyDataReader1.Close()
        MyConnection1.Close()
    End Sub

    Public Sub flipflop()
        Dim ctrl, cctrl As Control
        ' Only controls directly inside panels on the form move; controls outside panels stay put.
        For Each ctrl In Me.Controls
            cctrl = ctrl
            cctrl = Nothing
            If TypeOf (ctrl) Is Panel Then
                For Each childCtrl As Control In ctrl.Controls
                    With childCtrl
                        ' New left is the panel width minus the child's right edge: width 500,
                        ' left 20, width 100 gives left 380.
                        .Location = New Point(CInt(Val(ctrl.Width - (childCtrl.Left + childCtrl.Width))), childCtrl.Top)
                    End With

                Next
            End If
        Next
    End Sub

End Class
