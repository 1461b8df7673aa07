' Lets the user pick one record from one of many lookup lists and hands its key and name back to
' the form that opened it. The caller sets Frm, and for some lists CutID or BranID, before showing
' the form. On load and on every keystroke in either text box, FillGridSearch builds one SELECT
' for the chosen list, filters it by the number and name boxes and binds the rows to the grid.
' Enter or a double-click copies the selected row's ID and Na into NOR and NAMER and closes the
' form, so the caller reads those fields afterwards. Option Compare Text makes every = string test
' here ignore case.
Option Compare Text
Imports System.Data.SqlClient
Public Class FrmSearchData
    ''' <summary>
    ''' Used only to switch the keyboard input language when a text box gains focus.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Kept for the life of the form: FillGridSearch clears it and refills its table "T", and that
    ''' same table stays bound to the grid after each search.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Replaced with a new adapter on every search; between calls it holds the adapter of the last
    ''' query built.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    ''' <summary>
    ''' Rebuilt around each new adapter in FillGridSearch.
    ''' </summary>
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Output read by the caller: the ID column of the picked row. It stays "0" if the form closes
    ''' with no row picked, and becomes "" when Escape closes list 4, 5 or 6.
    ''' </summary>
    Public NOR As String = "0"
    ''' <summary>
    ''' Output read by the caller: the Na column of the picked row, with the same defaults as NOR.
    ''' </summary>
    Public NAMER As String = "0"
    ''' <summary>
    ''' Input set by the caller before the form loads; FillGridSearch compares it with "0" to "33"
    ''' to choose which list to query.
    ''' </summary>
    Public Frm As String = "0"
    ''' <summary>
    ''' Input for list "7" only: the customer whose branch entries are listed. It is written
    ''' straight into the WHERE clause, so it must hold a numeric value before the form loads.
    ''' </summary>
    Public CutID As String = ""
    ''' <summary>
    ''' Checked only for being non-empty, by lists "9" and "26"; any non-empty value adds a filter
    ''' on the shared BranchID, not on BranID's own value.
    ''' </summary>
    Public BranID As String = ""
    ''' <summary>
    ''' Loads the whole list as soon as the form opens, since both boxes are still empty and no LIKE
    ''' filter is added.
    ''' </summary>
    Private Sub FrmSearchData_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillGridSearch()
    End Sub
    ''' <summary>
    ''' The pick runs inside Try, so if reading the row throws, Close is skipped and the form stays
    ''' open. The row index in e is not used; GetDataSelected reads the grid's selected row instead.
    ''' </summary>
    Private Sub DGVINVOICE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellDoubleClick
        Try
            Call GetDataSelected()
            Me.Close()
        Catch EX As Exception

        End Try
    End Sub
    Private Sub FillGridSearch()
        Try
            ' Collects extra conditions appended after each branch's fixed WHERE clause, so every
            ' fragment must start with " and ".
            Dim Sear As String = ""
            ' Column shown as Na. Only "ar-Sa" and "en-Us" (in any case, given Option Compare
            ' Text) choose a column; any other language value leaves it empty.
            Dim IDFiled As String = ""
            If Frm = "0" Then
                ' A substring match on the code: typing 12 matches 12, 112 and 120, because @No is
                ' wrapped in % on both sides.
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and MDCodeID like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (MName like N'%' + @Name + N'%' Or MNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "MName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "MNameEng"
                End If
                ' MainData holds several kinds of records told apart by MFrmValue; this list takes
                ' kind 0. ID returns the internal MDCode while No shows MDCodeID, so the key
                ' handed back need not equal the code the user sees.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY MDCodeID) as Sr,MDCode as ID,MDCodeID as No," & IDFiled & " as Na FROM    MainData   where  MFrmValue=0 " & Sear & " ORDER BY MDCodeID", SqlConstring)
            ElseIf Frm = "1" Then
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and MDCodeID like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (MName like N'%' + @Name + N'%' Or MNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "MName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "MNameEng"
                End If
                ' Kind 5 rows of the current branch, leaving out every row whose MDCode appears as
                ' PerNo on a kind 5 row of that branch. Example: if row 7 has PerNo 3, row 3 is
                ' hidden and row 7 stays listed.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY MDCodeID) as Sr,MDCode as ID,MDCodeID as No," & IDFiled & " as Na FROM    MainData   where  MBranchID=" & BranchID & " and MFrmValue=5 " & Sear & " and MDCode Not In (Select PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & " ) ORDER BY MDCodeID", SqlConstring)
            ElseIf Frm = "2" Then
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and AccID like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (AccName like N'%' + @Name + N'%' Or AccNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "AccName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "AccNameEng"
                End If
                ' Accounts with MainOrSub=1 that have at least one AccountBalance row for the
                ' current branch.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY AccID) as Sr,AccID as ID,AccID as No," & IDFiled & " as Na FROM    TreeAccount   where  MainOrSub=1 and AccID in (Select AccID from AccountBalance  where BranchID=" & BranchID & ") " & Sear & " ORDER BY AccID", SqlConstring)
            ElseIf Frm = "3" Then
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and AccID like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (AccName like N'%' + @Name + N'%' Or AccNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "AccName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "AccNameEng"
                End If
                ' Like list "2" but without the MainOrSub test: any account except AccID '0' that
                ' has a balance row in the current branch.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY AccID) as Sr,AccID as ID,AccID as No," & IDFiled & " as Na FROM    TreeAccount   where  AccID<>'0' and AccID in (Select AccID from AccountBalance  where BranchID=" & BranchID & ") " & Sear & " ORDER BY AccID", SqlConstring)
            ElseIf Frm = "4" Then
                ' The number box finds an item in three ways: a substring of ItemID, an exact unit
                ' barcode, or an exact batch number. The last two apply only within the current
                ' branch, so a scanned barcode finds its item even when the barcode is not part of
                ' ItemID.
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and (ItemID like N'%' + @No + N'%' Or ItemID In (Select ItemID from UnitsItems where BranchID= " & BranchID & " and UnitBarcode=@No) Or ItemID In (Select ItemID from Quantity where BranchID= " & BranchID & " and BatchNo=@No))"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (ItemName like N'%' + @Name + N'%' Or ItemNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "ItemName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "ItemNameEng"
                End If
                ' All items except ID 0. Both ID and No are ItemID here, so the caller gets the
                ' same code the user sees.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY ItemID) as Sr,ItemID as ID,ItemID as No," & IDFiled & " as Na FROM   Items   where  ID<>0 " & Sear & " ORDER BY ItemID", SqlConstring)
            ElseIf Frm = "5" Then
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and (ItemID like N'%' + @No + N'%' Or ItemID In (Select ItemID from UnitsItems where BranchID= " & BranchID & " and UnitBarcode=@No) Or ItemID In (Select ItemID from Quantity where BranchID= " & BranchID & " and BatchNo=@No))"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (ItemName like N'%' + @Name + N'%' Or ItemNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "ItemName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "ItemNameEng"
                End If
                ' Only items with TypeItems=4; the number and name filters match list "4".
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY ItemID) as Sr,ItemID as ID,ItemID as No," & IDFiled & " as Na FROM    Items   where  TypeItems=4 " & Sear & " ORDER BY ItemID", SqlConstring)
            ElseIf Frm = "6" Then 'MARKET 
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and (ItemID like N'%' + @No + N'%' Or ItemID In (Select ItemID from UnitsItems where BranchID= " & BranchID & " and UnitBarcode=@No) Or ItemID In (Select ItemID from Quantity where BranchID= " & BranchID & " and BatchNo=@No))"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (ItemName like N'%' + @Name + N'%' Or ItemNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "ItemName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "ItemNameEng"
                End If
                ' Only items with TypeItems=2, with the same filters as list "4".
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY ItemID) as Sr,ItemID as ID,ItemID as No," & IDFiled & " as Na FROM    Items   where TypeItems=2 " & Sear & " ORDER BY ItemID", SqlConstring)
            ElseIf Frm = "7" Then
                ' This table has one name column, so the name filter and Na do not depend on the
                ' UI language.
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and ID like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and PCName like N'%' + @Name + N'%'"
                ' Branch entries of customer CutID in the current branch. Sear is appended right
                ' after CutID with no space between them, which works because every fragment
                ' begins with " and ".
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY ID) as Sr,ID as ID,ID as No,PCName as Na FROM    CustomersBranch   where BranchID= " & BranchID & " and CustomerID=" & CutID & Sear & " ORDER BY ID", SqlConstring)
            ElseIf Frm = "8" Then
                ' Here the number box searches plate numbers and the name box searches car type,
                ' while ID still returns NoID.
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and PlantNo like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and TypeCar like N'%' + @Name + N'%'"
                ' Na joins type, plate and colour with '|', so type X, plate 123 and colour Red
                ' give "X|123|Red". Under SQL Server's default null handling, a NULL in any of the
                ' three makes the whole Na NULL, and GetDataSelected then returns it as an empty
                ' string.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY NoID) as Sr,NoID as ID,NoID as No,TypeCar + '|' + PlantNo + '|' + ColorCar as Na FROM CarsData where NoID<>0 " & Sear & " ORDER BY NoID", SqlConstring)
            ElseIf Frm = "9" Then
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and EmployeeCode like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (EmployeeNameA like N'%' + @Name + N'%' Or EmployeeNameE like N'%' + @Name + N'%')"
                ' BranID is only tested for being non-empty; the value compared is BranchID, and
                ' the + "" adds nothing to it.
                If BranID <> "" Then Sear = Sear & " and BranchID =" & BranchID + ""
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "EmployeeNameA"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "EmployeeNameE"
                End If
                ' EmployeeCode serves as both ID and No; rows with code '0' are left out.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY EmployeeCode) as Sr,EmployeeCode as ID,EmployeeCode as No," & IDFiled & " as Na FROM EmployeesDetails where EmployeeCode<>'0' " & Sear & " ORDER BY EmployeeCode", SqlConstring)
            ElseIf Frm = "10" Then
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and MDCodeID like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (MName like N'%' + @Name + N'%' Or MNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "MName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "MNameEng"
                End If
                ' MainData kind 2, all rows; list "31" shows the same kind without rows named as
                ' PerNo.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY MDCodeID) as Sr,MDCode as ID,MDCodeID as No," & IDFiled & " as Na FROM    MainData   where  MFrmValue=2 " & Sear & " ORDER BY MDCodeID", SqlConstring)
            ElseIf Frm = "11" Then 'BRANCH DEV
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and MDCodeID like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (MName like N'%' + @Name + N'%' Or MNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "MName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "MNameEng"
                End If
                ' MainData kind 17.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY MDCodeID) as Sr,MDCode as ID,MDCodeID as No," & IDFiled & " as Na FROM    MainData   where  MFrmValue=17 " & Sear & " ORDER BY MDCodeID", SqlConstring)
            ElseIf Frm = "12" Then 'POSITIONS
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and MDCodeID like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (MName like N'%' + @Name + N'%' Or MNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "MName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "MNameEng"
                End If
                ' MainData kind 15.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY MDCodeID) as Sr,MDCode as ID,MDCodeID as No," & IDFiled & " as Na FROM    MainData   where  MFrmValue=15 " & Sear & " ORDER BY MDCodeID", SqlConstring)
            ElseIf Frm = "13" Then 'NATIONALITIES
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and MDCodeID like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (MName like N'%' + @Name + N'%' Or MNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "MName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "MNameEng"
                End If
                ' MainData kind 6, all rows; list "30" shows the same kind without rows named as
                ' PerNo.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY MDCodeID) as Sr,MDCode as ID,MDCodeID as No," & IDFiled & " as Na FROM    MainData   where  MFrmValue=6 " & Sear & " ORDER BY MDCodeID", SqlConstring)
            ElseIf Frm = "14" Then

                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and WarehouseID like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (BWBrWaName like N'%' + @Name + N'%' Or BWBrWaNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "BWBrWaName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "BWBrWaNameEng"
                End If
                ' Warehouses of the current branch from ViewWarwHouseRelted; the number box
                ' searches WarehouseID and the names come from the view's BW columns.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY WarehouseID) as Sr,WarehouseID as ID,WarehouseID as No," & IDFiled & " as Na FROM    ViewWarwHouseRelted   where  BranchID= " & BranchID & " " & Sear & " ORDER BY WarehouseID", SqlConstring)
            ElseIf Frm = "15" Then
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and MDCodeID like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (MName like N'%' + @Name + N'%' Or MNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "MName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "MNameEng"
                End If
                ' MainData kind 1.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY MDCodeID) as Sr,MDCode as ID,MDCodeID as No," & IDFiled & " as Na FROM    MainData   where  MFrmValue=1 " & Sear & " ORDER BY MDCodeID", SqlConstring)
            ElseIf Frm = "16" Then 'BRANCH
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and BwCodeID like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (BWBrWaName like N'%' + @Name + N'%' Or BWBrWaNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "BWBrWaName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "BWBrWaNameEng"
                End If
                ' BranchsAndWarehouse rows with BWType=0. ID returns BWCode while No shows
                ' BwCodeID. List "25" reads the BWType=1 rows of the same table.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY BwCodeID) as Sr,BWCode as ID,BwCodeID as No," & IDFiled & " as Na FROM    BranchsAndWarehouse   where  BWType=0 " & Sear & " ORDER BY BwCodeID", SqlConstring)
            ElseIf Frm = "17" Then 'DEPARTMENT
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and DepartmentID like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (DepartmentNameA like N'%' + @Name + N'%' Or DepartmentNameE like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "DepartmentNameA"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "DepartmentNameE"
                End If
                ' All departments except DepartmentID 0.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY DepartmentID) as Sr,DepartmentID as ID,DepartmentID as No," & IDFiled & " as Na FROM   Departments   where  DepartmentID<>0 " & Sear & " ORDER BY DepartmentID", SqlConstring)
            ElseIf Frm = "18" Then 'STATUS TYPES
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and StTypeID like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (StTypeNameA like N'%' + @Name + N'%' Or StTypeNameE like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "StTypeNameA"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "StTypeNameE"
                End If
                ' All status types except StTypeID 0.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY StTypeID) as Sr,StTypeID as ID,StTypeID as No," & IDFiled & " as Na FROM   EmpStatus   where  StTypeID<>0 " & Sear & " ORDER BY StTypeID", SqlConstring)
            ElseIf Frm = "19" Then 'EMPLOYMENT
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and MDCodeID like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (MName like N'%' + @Name + N'%' Or MNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "MName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "MNameEng"
                End If
                ' MainData kind 7.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY MDCodeID) as Sr,MDCode as ID,MDCodeID as No," & IDFiled & " as Na FROM    MainData   where  MFrmValue=7 " & Sear & " ORDER BY MDCodeID", SqlConstring)
            ElseIf Frm = "20" Then
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and ProviderCustomerCode like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (PCName like N'%' + @Name + N'%' Or PCNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "PCName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "PCNameEng"
                End If
                ' ProviderCustomers of the current branch with FrmValueCust=0. ID is
                ' ProviderCustomerID but the user searches and sees ProviderCustomerCode, so the
                ' key returned can differ from the code typed.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY ProviderCustomerCode) as Sr,ProviderCustomerID as ID,ProviderCustomerCode as No," & IDFiled & " as Na FROM    ProviderCustomers   where  BranchID=" & BranchID & " and FrmValueCust=0 " & Sear & " ORDER BY ProviderCustomerCode", SqlConstring)
            ElseIf Frm = "21" Then
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and ProviderCustomerCode like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (PCName like N'%' + @Name + N'%' Or PCNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "PCName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "PCNameEng"
                End If
                ' Same as list "20" but for FrmValueCust=1.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY ProviderCustomerCode) as Sr,ProviderCustomerID as ID,ProviderCustomerCode as No," & IDFiled & " as Na FROM    ProviderCustomers   where  BranchID=" & BranchID & " and FrmValueCust=1 " & Sear & " ORDER BY ProviderCustomerCode", SqlConstring)
            ElseIf Frm = "22" Then
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and PoCustomerNo like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and PoCustomerName like N'%' + @Name + N'%' "
                ' CustomersPoints has a single name column, so the language setting is not
                ' consulted.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY PoCustomerNo) as Sr,PoCustomerNo as ID,PoCustomerNo as No,PoCustomerName as Na FROM    CustomersPoints   where PoCustomerNo<>0 " & Sear & " ORDER BY PoCustomerNo", SqlConstring)
            ElseIf Frm = "23" Then
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and ProviderCustomerCode like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (PCName like N'%' + @Name + N'%' Or PCNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "PCName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "PCNameEng"
                End If
                ' Builds exactly the same query as list "21".
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY ProviderCustomerCode) as Sr,ProviderCustomerID as ID,ProviderCustomerCode as No," & IDFiled & " as Na FROM    ProviderCustomers   where  BranchID=" & BranchID & " and FrmValueCust=1 " & Sear & " ORDER BY ProviderCustomerCode", SqlConstring)
            ElseIf Frm = "24" Then
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and UserID like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and UserName like N'%' + @Name + N'%' "
                ' Users except UserID 0, with a single name column.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY UserID) as Sr,UserID as ID,UserID as No,UserName as Na FROM    UsersData   where UserID<>0 " & Sear & " ORDER BY UserID", SqlConstring)
            ElseIf Frm = "25" Then
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and BwCodeID like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (BWBrWaName like N'%' + @Name + N'%' Or BWBrWaNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "BWBrWaName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "BWBrWaNameEng"
                End If
                ' BranchsAndWarehouse rows with BWType=1, laid out the same way as list "16".
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY BwCodeID) as Sr,BWCode as ID,BwCodeID as No," & IDFiled & " as Na FROM    BranchsAndWarehouse   where  BWType=1 " & Sear & " ORDER BY BwCodeID", SqlConstring)
            ElseIf Frm = "26" Then
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and SalesManCode like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (SalName like N'%' + @Name + N'%' Or SalNameEng like N'%' + @Name + N'%')"
                ' As in list "9", a non-empty BranID switches on a filter by the shared BranchID.
                If BranID <> "" Then Sear = Sear & " and BranchID =" & BranchID + ""
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "SalName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "SalNameEng"
                End If
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY SalesManCode) as Sr,SalesManCode as ID,SalesManCode as No," & IDFiled & " as Na FROM    SalesManInfo   where  SalesManCode<>0 " & Sear & " ORDER BY SalesManCode", SqlConstring)
            ElseIf Frm = "27" Then 'Marital
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and MDCodeID like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (MName like N'%' + @Name + N'%' Or MNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "MName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "MNameEng"
                End If
                ' MainData kind 20.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY MDCodeID) as Sr,MDCode as ID,MDCodeID as No," & IDFiled & " as Na FROM    MainData   where  MFrmValue=20 " & Sear & " ORDER BY MDCodeID", SqlConstring)
            ElseIf Frm = "28" Then
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and AccID like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (AccName like N'%' + @Name + N'%' Or AccNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "AccName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "AccNameEng"
                End If
                ' Accounts with MainOrSub=1 that appear in FxiedAssets for the current branch.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY AccID) as Sr,AccID as ID,AccID as No," & IDFiled & " as Na FROM    TreeAccount   where  MainOrSub=1 and AccID in (Select AccID from FxiedAssets  where BranchID=" & BranchID & ") " & Sear & " ORDER BY AccID", SqlConstring)
            ElseIf Frm = "29" Then
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and (ItemID like N'%' + @No + N'%' Or ItemID In (Select ItemID from UnitsItems where BranchID= " & BranchID & " and UnitBarcode=@No) Or ItemID In (Select ItemID from Quantity where BranchID= " & BranchID & " and BatchNo=@No))"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (ItemName like N'%' + @Name + N'%' Or ItemNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "ItemName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "ItemNameEng"
                End If
                ' Only items whose ItemID appears as JoinItem in ItemsJoin, with the same filters
                ' as list "4".
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY ItemID) as Sr,ItemID as ID,ItemID as No," & IDFiled & " as Na FROM   Items   where  ItemID In (Select JoinItem from ItemsJoin) " & Sear & " ORDER BY ItemID", SqlConstring)
            ElseIf Frm = "30" Then
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and MDCodeID like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (MName like N'%' + @Name + N'%' Or MNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "MName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "MNameEng"
                End If
                ' Like list "1" for kind 6 but with no branch test: kind 6 rows that no kind 6 row
                ' names as its PerNo.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY MDCodeID) as Sr,MDCode as ID,MDCodeID as No," & IDFiled & " as Na FROM    MainData   where  MFrmValue=6  " & Sear & " and MDCode Not In (Select PerNo from MainData where MFrmValue=6) ORDER BY MDCodeID", SqlConstring)
            ElseIf Frm = "31" Then
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and MDCodeID like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (MName like N'%' + @Name + N'%' Or MNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "MName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "MNameEng"
                End If
                ' The same pattern for kind 2: only kind 2 rows that no kind 2 row names as its
                ' PerNo.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY MDCodeID) as Sr,MDCode as ID,MDCodeID as No," & IDFiled & " as Na FROM    MainData   where  MFrmValue=2  " & Sear & " and MDCode Not In (Select PerNo from MainData where MFrmValue=2) ORDER BY MDCodeID", SqlConstring)
            ElseIf Frm = "32" Then 'ACCOUNTS CREDIT
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and AccID like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (AccName like N'%' + @Name + N'%' Or AccNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "AccName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "AccNameEng"
                End If
                ' Accounts with MainOrSub=1 linked to a ProviderCustomers row with FrmValueCust=0,
                ' from any branch.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY AccID) as Sr,AccID as ID,AccID as No," & IDFiled & " as Na FROM    TreeAccount   where  MainOrSub=1 and AccID in (select AccID from ProviderCustomers where FrmValueCust=0) " & Sear & " ORDER BY AccID", SqlConstring)
            ElseIf Frm = "33" Then 'ACCOUNTS DEBIT
                If TxtNo.Text.Trim <> "" Then Sear = Sear & " and AccID like N'%' + @No + N'%'"
                If TxtName.Text.Trim <> "" Then Sear = Sear & " and (AccName like N'%' + @Name + N'%' Or AccNameEng like N'%' + @Name + N'%')"
                If currentLanguage = "ar-Sa" Then
                    IDFiled = "AccName"
                ElseIf currentLanguage = "en-Us" Then
                    IDFiled = "AccNameEng"
                End If
                ' The same as list "32" for FrmValueCust=1.
                Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY AccID) as Sr,AccID as ID,AccID as No," & IDFiled & " as Na FROM    TreeAccount   where  MainOrSub=1 and AccID in (select AccID from ProviderCustomers where FrmValueCust=1) " & Sear & " ORDER BY AccID", SqlConstring)

            End If

            cmd = New SqlCommandBuilder(Ad)
            ' Clear empties the rows of every table in the DataSet but keeps table "T", so Fill
            ' reloads the same table the grid is bound to and rows from the last search do not
            ' remain.
            Tb.Clear()
            ' Both parameters are added for every list, including lists whose SQL never mentions
            ' them; any fragment added to Sear needs them to exist.
            Ad.SelectCommand.Parameters.Clear()
            ' The raw, untrimmed text is passed. For example, the box "  12" adds the filter
            ' because its trimmed text is "12", but the LIKE pattern still searches for "  12"
            ' with its spaces.
            Ad.SelectCommand.Parameters.AddWithValue("@No", TxtNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@Name", TxtName.Text)
            ' Fill opens the adapter's connection for the query and closes it again, since the
            ' adapter was built from a connection string.
            Ad.Fill(Tb, "T")
            ' The grid's columns come from the aliases Sr, ID, No and Na.
            DGVINVOICE.DataSource = Tb.Tables("T")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs before the focused control sees the key, so Escape closes the form even while a text
    ''' box or the grid has focus. Only lists "4", "5" and "6" blank NOR and NAMER; other lists keep
    ''' whatever they held, normally "0". The function returns its default value False.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If (keyData = Keys.Escape) Then
            If Frm = "4" Or Frm = "5" Or Frm = "6" Then
                NOR = ""
                NAMER = ""
            End If
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Attaching a handler, even an empty one, stops the grid from showing its default error dialog
    ''' when a cell value cannot be displayed.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' Focus is set in Shown rather than Load, because a control cannot take focus before the form
    ''' is visible.
    ''' </summary>
    Private Sub FrmSearchData_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        TxtNo.Focus()
    End Sub

    Private Sub DGVINVOICE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVINVOICE.CellContentClick

    End Sub
    ''' <summary>
    ''' Suppressing Enter on key down stops the grid from moving the selection to the next row, so
    ''' the KeyUp handler picks the row the user was on.
    ''' </summary>
    Private Sub DGVINVOICE_KeyDown(sender As Object, e As KeyEventArgs) Handles DGVINVOICE.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Enter on release picks the selected row and closes the form. The Enter that moved focus here
    ''' from TxtName is released while TxtName still has the key, so the user must press Enter a
    ''' second time to pick.
    ''' </summary>
    Private Sub DGVINVOICE_KeyUp(sender As Object, e As KeyEventArgs) Handles DGVINVOICE.KeyUp
        If e.KeyData = Keys.Enter Then
            Call GetDataSelected()
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Copies the first selected row's ID and Na into NOR and NAMER. With no rows or no selection,
    ''' both keep their earlier values, and a DBNull cell becomes an empty string through ToString.
    ''' </summary>
    Private Sub GetDataSelected()
        If DGVINVOICE.Rows.Count > 0 And DGVINVOICE.SelectedRows.Count > 0 Then
            NOR = DGVINVOICE.SelectedRows(0).Cells("ID").Value.ToString
            NAMER = DGVINVOICE.SelectedRows(0).Cells("Na").Value.ToString
        End If
    End Sub

    ''' <summary>
    ''' Codes are typed in English, so the keyboard switches to EN whenever the number box gets
    ''' focus; a failed switch is ignored.
    ''' </summary>
    Private Sub TxtNo_GotFocus(sender As Object, e As EventArgs) Handles TxtNo.GotFocus
        Try
            Call Clsmain.SetKeyboardLanguage("EN")

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Enter moves on to the name box, and On Error Resume Next ignores any error from the focus
    ''' change.
    ''' </summary>
    Private Sub TxtNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtNo.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TxtName.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' The name box follows the UI language: an Arabic keyboard for "ar-Sa", an English one for
    ''' "en-Us", and no change for any other value.
    ''' </summary>
    Private Sub TxtName_GotFocus(sender As Object, e As EventArgs) Handles TxtName.GotFocus
        Try
            If currentLanguage = "ar-Sa" Then
                Call Clsmain.SetKeyboardLanguage("AR")
            ElseIf currentLanguage = "en-Us" Then
                Call Clsmain.SetKeyboardLanguage("EN")
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter moves focus into the grid so the arrow keys and a further Enter can choose a row.
    ''' </summary>
    Private Sub TxtName_KeyUp(sender As Object, e As KeyEventArgs) Handles TxtName.KeyUp
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                Me.DGVINVOICE.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' TxtNo_TextChanged below also handles TxtName.TextChanged and runs the search, so this
    ''' handler has nothing to do.
    ''' </summary>
    Private Sub TxtName_TextChanged(sender As Object, e As EventArgs) Handles TxtName.TextChanged

    End Sub

    ''' <summary>
    ''' Handles both boxes, so each character typed or deleted in either one runs a new query
    ''' against the database and refills the grid.
    ''' </summary>
    Private Sub TxtNo_TextChanged(sender As Object, e As EventArgs) Handles TxtNo.TextChanged, TxtName.TextChanged
        FillGridSearch()
    End Sub
End Class
