' Builds a per-category activity table: for each record code it counts AllTransUser log rows for
' NameButton values 0, 1 and 2 and the current row count of that category's source table, then
' shows them in grid D2 and can print them. FillGridSearch clears the shared DataSet Tb, seeds
' table "CountsData" from MainDataDefault, binds it to D2 and calls ADDTotalSend. ADDTotalSend
' appends one row per code, filling it through GetCountSend and GetCount. BTNPRINTED hands the
' same Tb to the report classes, so printing shows whatever the last refresh loaded. Refresh runs
' when the form is first shown, on BtnDetails or on F7; printing runs on BtnPrint or F4.
Option Compare Text
Imports System.Data.SqlClient
Imports Reports
Imports Classes

''' <summary>
''' Each refresh fully rebuilds the grid from the database, and no edits are written back from this
''' form.
''' </summary>
Public Class FrmCountAllData
    ''' <summary>
    ''' Supplies the localized category captions through GetMsg and the DBOperation call made after
    ''' every refresh.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses()
    ''' <summary>
    ''' Holds the single table "CountsData", which D2 binds to and BTNPRINTED passes to the report,
    ''' so both always show the same rows.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Replaced on every refresh, so each one fills from a fresh adapter and command builder.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim SqlConFrom As String = ""
    Private Sub FrmCountAllData_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' The please-wait form is shown first and DoEvents lets it paint before the long run of
    ''' blocking queries, because every count below runs on the UI thread.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim FormFrmPleaseWait As New FrmPleaseWait
        FormFrmPleaseWait.Show()
        Application.DoEvents()
        Try
            Dim SqlS As String = ""
            ' Only the two exact culture names are handled; because of Option Compare Text the
            ' match ignores case. Any other value leaves SqlS empty, the seed query then fails to
            ' parse, and the Catch skips binding and the added rows.
            If currentLanguage = "ar-Sa" Then
                SqlS = "MDDName"
            ElseIf currentLanguage = "en-Us" Then
                SqlS = "MDDNameEng"
            End If
            ' Clearing the DataSet removes the rows of every table but keeps the schema, so a
            ' repeated refresh does not stack a second set of rows under the first.
            Tb.Clear()
            ' The seed query returns the localized name column from MainDataDefault rows with
            ' MDDFrmValue 100, with zero counts and an empty Frm. This also fixes the column names
            ' and types that ADDTotalSend fills afterwards.
            Ad = New SqlDataAdapter("Select " & SqlS & " as TypeName1,0 AS AddRow1 ,0 AS EditRow1,0 AS DeleteRow1,0 as CountRow1,'' as Frm from MainDataDefault where MDDFrmValue=100 ", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            ' Fill appends into the existing "CountsData" table, which is empty after the Clear
            ' above.
            Ad.Fill(Tb, "CountsData")
            ' Binding happens before the category rows are added, so each Rows.Add in ADDTotalSend
            ' reaches the grid at once and raises D2.RowsAdded.
            D2.DataSource = Tb.Tables("CountsData")
            ' Computed rows follow the seed rows. For example, with 2 seed rows the grid ends with
            ' 2 plus 35 rows.
            ADDTotalSend()
        Catch ex As Exception
        End Try
        ' Runs after the Try block, so it executes even when loading failed, and the wait form is
        ' closed in every case.
        Clsmain.DBOperation()
        FormFrmPleaseWait.Close()
    End Sub
    ''' <summary>
    ''' Counts AllTransUser log rows for one category code and one NameButton value. ADDTotalSend
    ''' passes 0, 1 and 2 for its AddRow1, EditRow1 and DeleteRow1 columns. Each call opens and
    ''' closes its own connection.
    ''' </summary>
    Function GetCountSend(ByVal Value As String, ByVal NoB As Integer) As Integer
        Try
            ' Assigning the function name sets the fallback result, which stays 0 when the reader
            ' returns no row.
            GetCountSend = 0
            Dim Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Cn.Open()
            Dim Cm As New SqlCommand
            Cm.Connection = Cn
            Dim Doc As Short = 0
            ' Each code selects one TypeForm filter. Because Option Compare Text is set, the
            ' comparisons ignore case, so "cls" also matches "ClS". A code that matches no branch
            ' leaves CommandText empty; ExecuteReader then throws and the Catch returns 0.
            If Value = "WR" Then
                ' Every query keeps rows whose BranchID is 0 or the current branch, so entries
                ' stored with branch 0 are counted for every branch. NoB is inserted as text
                ' because it is an Integer.
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=1 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "GR" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=95 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "ClS" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=2 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "UN" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=3 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "CO" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=4 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "US" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=6 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "IT" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=5 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "AC" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=9 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "BR" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=0 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "BA" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=8 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "EM" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=7 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "PR" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=10 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "CU" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=12 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "SU" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=11 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "SAI" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=16 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "RSAI" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=17 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "PUI" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=18 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "RPUI" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=19 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "RIC" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=33 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "PAY" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=32 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "DIS" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=34 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "POR" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=217 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "GID" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=35 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "INS" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm=15 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "TR" Then
                ' Four codes, TR, EDI, OUT and COMS, cover two TypeForm values each. For example,
                ' GetCountSend("TR", 1) counts log rows with TypeForm 27 or 28, BranchID 0 or
                ' current, and NameButton 1.
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm IN (27,28) and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "EDI" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm IN (30,29) and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "OUT" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm IN (31,37) and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "COCE" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm = 50 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "GCU" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm = 62 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "CC" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm = 61 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "GAS" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm = 85 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "AS" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm = 86 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "QSAI" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm = 40 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "PPUI" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm = 41 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "PLNP" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm = 99 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "PRO" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm = 92 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "RPRO" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm = 93 and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            ElseIf Value = "COMS" Then
                Cm.CommandText = "Select count(*) as D from AllTransUser where  TypeForm IN (97,98) and BranchID in (0,@BranchID) and NameButton=" & NoB & ""
            End If
            ' The parameter is added once after the branch is chosen, because every query text
            ' above uses @BranchID.
            Cm.Parameters.AddWithValue("@BranchID", BranchID)
            Dim Dr As SqlDataReader = Cm.ExecuteReader
            If Dr.Read() Then
                ' count(*) always returns one row. Val turns its text into a Double, which is
                ' narrowed into the Integer result.
                GetCountSend = Val(Dr(0).ToString())
            End If
            Dr.Close()
            Cn.Close()
            Return GetCountSend
        Catch as1 As Exception
            ' Any failure, whether connection, SQL or an unknown code, yields 0, so that grid cell
            ' simply shows zero.
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Returns the current total for a category, taken from a different table per code rather than
    ''' from the log. The connection, fallback and reader handling are the same as in GetCountSend.
    ''' </summary>
    Function GetCount(ByVal Value As String) As Integer
        Try
            GetCount = 0
            Dim Cn As New SqlConnection
            Cn.ConnectionString = SqlConstring
            Cn.Open()
            Dim Cm As New SqlCommand
            Cm.Connection = Cn
            Dim Doc As Short = 0
            ' The warehouse and branch codes share BranchsAndWarehouse and differ only by BWType,
            ' 1 or 0. Many other master-data codes share MainData and differ only by MFrmValue.
            If Value = "WR" Then
                Cm.CommandText = "Select count(*) as D from BranchsAndWarehouse where BWType=1 "
            ElseIf Value = "GR" Then
                Cm.CommandText = "Select count(*) as D from MainData where MFrmValue=17"
            ElseIf Value = "ClS" Then
                Cm.CommandText = "Select count(*) as D from MainData where MFrmValue=2"
            ElseIf Value = "UN" Then
                Cm.CommandText = "Select count(*) as D from MainData where MFrmValue=1"
            ElseIf Value = "CO" Then
                Cm.CommandText = "Select count(*) as D from MainData where MFrmValue=6"
            ElseIf Value = "US" Then
                ' The users, items, accounts, employees and currency counts have no branch filter,
                ' so they cover every branch.
                Cm.CommandText = "Select count(*) as D from UsersData"
            ElseIf Value = "IT" Then
                Cm.CommandText = "Select count(*) as D from Items"
            ElseIf Value = "AC" Then
                Cm.CommandText = "Select count(*) as D from TreeAccount"
            ElseIf Value = "BR" Then
                Cm.CommandText = "Select count(*) as D from BranchsAndWarehouse where BWType=0 "
            ElseIf Value = "BA" Then
                Cm.CommandText = "Select count(*) as D from MainData where MFrmValue=0"
            ElseIf Value = "EM" Then
                Cm.CommandText = "Select count(*) as D from EmployeesDetails"
            ElseIf Value = "PR" Then
                ' Suppliers and customers share ProviderCustomers, split by FrmValueCust 1 or 0,
                ' and use the same branch-0-or-current rule as the log counts.
                Cm.CommandText = "Select count(*) as D from ProviderCustomers where  FrmValueCust=1 and BranchID in (0,@BranchID) "
            ElseIf Value = "CU" Then
                Cm.CommandText = "Select count(*) as D from ProviderCustomers where  FrmValueCust=0 and BranchID in (0,@BranchID) "
            ElseIf Value = "SU" Then
                ' Rows with SalesManCode 0 are excluded from the count.
                Cm.CommandText = "Select count(*) as D from SalesManInfo where SalesManCode<>0 and BranchID in (0,@BranchID) "
            ElseIf Value = "SAI" Then
                Cm.CommandText = "Select count(*) as D from AllInvoices where FrmValue=9 and BranchID in (0,@BranchID) "
            ElseIf Value = "RSAI" Then
                Cm.CommandText = "Select count(*) as D from AllInvoices where FrmValue=10 and BranchID in (0,@BranchID) "
            ElseIf Value = "PUI" Then
                Cm.CommandText = "Select count(*) as D from AllInvoices where FrmValue=12 and BranchID in (0,@BranchID) "
            ElseIf Value = "RPUI" Then
                Cm.CommandText = "Select count(*) as D from AllInvoices where FrmValue=13 and BranchID in (0,@BranchID) "
            ElseIf Value = "RIC" Then
                Cm.CommandText = "Select count(*) as D from AllVouchers where FrmValueVoucher=1 and BranchID in (0,@BranchID) "
            ElseIf Value = "PAY" Then
                Cm.CommandText = "Select count(*) as D from AllVouchers where FrmValueVoucher=0 and BranchID in (0,@BranchID) "
            ElseIf Value = "DIS" Then
                Cm.CommandText = "Select count(*) as D from AllVouchers where FrmValueVoucher=2 and BranchID in (0,@BranchID) "
            ElseIf Value = "POR" Then
                Cm.CommandText = "Select count(*) as D from AllVouchers where FrmValueVoucher=3 and BranchID in (0,@BranchID) "
            ElseIf Value = "GID" Then
                ' Counts every MoveGaid row for branch 0 or the current branch, with no type
                ' filter.
                Cm.CommandText = "Select count(*) as D from MoveGaid where BranchID in (0,@BranchID) "
            ElseIf Value = "INS" Then
                Cm.CommandText = "Select count(*) as D from AllInvoices where FrmValue=7 and BranchID in (0,@BranchID) "
            ElseIf Value = "TR" Then
                Cm.CommandText = "Select count(*) as D from AllInvoices where FrmValue in (5,6) and BranchID in (0,@BranchID) "
            ElseIf Value = "EDI" Then
                Cm.CommandText = "Select count(*) as D from AllInvoices where FrmValue in (1,2) and BranchID in (0,@BranchID) "
            ElseIf Value = "OUT" Then
                Cm.CommandText = "Select count(*) as D from AllInvoices where FrmValue in (3,4) and BranchID in (0,@BranchID) "
            ElseIf Value = "COMS" Then
                Cm.CommandText = "Select count(*) as D from AllInvoices where FrmValue in (25,26) and BranchID in (0,@BranchID) "
            ElseIf Value = "COCE" Then
                Cm.CommandText = "Select count(*) as D from MainData where MFrmValue=5"
            ElseIf Value = "GCU" Then
                Cm.CommandText = "Select count(*) as D from MainData where MFrmValue=7"
            ElseIf Value = "CC" Then
                Cm.CommandText = "Select count(*) as D from Currency"
            ElseIf Value = "GAS" Then
                Cm.CommandText = "Select count(*) as D from MainData where MFrmValue=11"
            ElseIf Value = "AS" Then
                ' Unlike the other branch filters, this one is an exact match, so asset rows
                ' stored with BranchID 0 are not counted.
                Cm.CommandText = "Select count(*) as D from FxiedAssets where BranchID=@BranchID"
            ElseIf Value = "QSAI" Then
                Cm.CommandText = "Select count(*) as D from AllInvoices where FrmValue in (8) and BranchID in (0,@BranchID) "
            ElseIf Value = "PPUI" Then
                Cm.CommandText = "Select count(*) as D from AllInvoices where FrmValue in (11) and BranchID in (0,@BranchID) "
            ElseIf Value = "PLNP" Then
                Cm.CommandText = "Select count(*) as D from AllInvoices where FrmValue in (27) and BranchID in (0,@BranchID) "
            ElseIf Value = "PRO" Then
                Cm.CommandText = "Select count(*) as D from AllInvoices where FrmValue in (23) and BranchID in (0,@BranchID) "
            ElseIf Value = "RPRO" Then
                Cm.CommandText = "Select count(*) as D from AllInvoices where FrmValue in (24) and BranchID in (0,@BranchID) "
            End If
            ' The parameter is added for every code, including the queries that never reference
            ' @BranchID. Those queries ignore it and count across all branches.
            Cm.Parameters.AddWithValue("@BranchID", BranchID)

            Dim Dr As SqlDataReader = Cm.ExecuteReader
            If Dr.Read() Then
                GetCount = Val(Dr(0).ToString())
            End If
            Dr.Close()
            Cn.Close()
            Return GetCount
        Catch as1 As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Appends 35 category rows in a fixed display order. Each row takes one caption from GetMsg,
    ''' three GetCountSend values and one GetCount value, so a refresh makes 140 separate database
    ''' round trips.
    ''' </summary>
    Private Sub ADDTotalSend()
        Try
            ' NewRow takes the schema the seed query created. The row shows nowhere until Rows.Add
            ' is called.
            Dim dr As DataRow = Tb.Tables("CountsData").NewRow
            ' The caption key is looked up through Clsmain, so the text follows the user's
            ' language instead of the seed query's name column.
            dr("TypeName1") = Clsmain.GetMsg("BranchRecord")
            ' The same code must be passed to all four count calls and stored in Frm. A mismatch
            ' would mix counts from two categories in one row.
            dr("AddRow1") = GetCountSend("BR", 0)
            dr("EditRow1") = GetCountSend("BR", 1)
            dr("DeleteRow1") = GetCountSend("BR", 2)
            dr("CountRow1") = GetCount("BR")
            ' Frm keeps the category code with the row, so the printed table can tell the
            ' categories apart.
            dr("Frm") = "BR"
            ' A single Try covers the whole sequence. If anything throws here, rows already added
            ' stay in the grid and the later categories are missing.
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("WarehouseRecord")
            dr("AddRow1") = GetCountSend("WR", 0)
            dr("EditRow1") = GetCountSend("WR", 1)
            dr("DeleteRow1") = GetCountSend("WR", 2)
            dr("CountRow1") = GetCount("WR")
            dr("Frm") = "WR"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("UserRecord")
            dr("AddRow1") = GetCountSend("US", 0)
            dr("EditRow1") = GetCountSend("US", 1)
            dr("DeleteRow1") = GetCountSend("US", 2)
            dr("CountRow1") = GetCount("US")
            dr("Frm") = "US"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("SalesmanRecord")
            dr("AddRow1") = GetCountSend("SU", 0)
            dr("EditRow1") = GetCountSend("SU", 1)
            dr("DeleteRow1") = GetCountSend("SU", 2)
            dr("CountRow1") = GetCount("SU")
            dr("Frm") = "SU"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("SupplierRecord")
            dr("AddRow1") = GetCountSend("PR", 0)
            dr("EditRow1") = GetCountSend("PR", 1)
            dr("DeleteRow1") = GetCountSend("PR", 2)
            dr("CountRow1") = GetCount("PR")
            dr("Frm") = "PR"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("CustomerRecord")
            dr("AddRow1") = GetCountSend("CU", 0)
            dr("EditRow1") = GetCountSend("CU", 1)
            dr("DeleteRow1") = GetCountSend("CU", 2)
            dr("CountRow1") = GetCount("CU")
            dr("Frm") = "CU"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("UnitRecord")
            dr("AddRow1") = GetCountSend("UN", 0)
            dr("EditRow1") = GetCountSend("UN", 1)
            dr("DeleteRow1") = GetCountSend("UN", 2)
            dr("CountRow1") = GetCount("UN")
            dr("Frm") = "UN"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("ClassRecord")
            dr("AddRow1") = GetCountSend("ClS", 0)
            dr("EditRow1") = GetCountSend("ClS", 1)
            dr("DeleteRow1") = GetCountSend("ClS", 2)
            dr("CountRow1") = GetCount("ClS")
            dr("Frm") = "ClS"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("GroupsRecord")
            dr("AddRow1") = GetCountSend("GR", 0)
            dr("EditRow1") = GetCountSend("GR", 1)
            dr("DeleteRow1") = GetCountSend("GR", 2)
            dr("CountRow1") = GetCount("GR")
            dr("Frm") = "GR"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("CompanyRecord")
            dr("AddRow1") = GetCountSend("CO", 0)
            dr("EditRow1") = GetCountSend("CO", 1)
            dr("DeleteRow1") = GetCountSend("CO", 2)
            dr("CountRow1") = GetCount("CO")
            dr("Frm") = "CO"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("CashierRecord")
            dr("AddRow1") = GetCountSend("BA", 0)
            dr("EditRow1") = GetCountSend("BA", 1)
            dr("DeleteRow1") = GetCountSend("BA", 2)
            dr("CountRow1") = GetCount("BA")
            dr("Frm") = "BA"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("EmployeeRecord")
            dr("AddRow1") = GetCountSend("EM", 0)
            dr("EditRow1") = GetCountSend("EM", 1)
            dr("DeleteRow1") = GetCountSend("EM", 2)
            dr("CountRow1") = GetCount("EM")
            dr("Frm") = "EM"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("CostCenterRecord")
            dr("AddRow1") = GetCountSend("COCE", 0)
            dr("EditRow1") = GetCountSend("COCE", 1)
            dr("DeleteRow1") = GetCountSend("COCE", 2)
            dr("CountRow1") = GetCount("COCE")
            dr("Frm") = "COCE"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("ItemsRecord")
            dr("AddRow1") = GetCountSend("IT", 0)
            dr("EditRow1") = GetCountSend("IT", 1)
            dr("DeleteRow1") = GetCountSend("IT", 2)
            dr("CountRow1") = GetCount("IT")
            dr("Frm") = "IT"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("TreeAccRecord")
            dr("AddRow1") = GetCountSend("AC", 0)
            dr("EditRow1") = GetCountSend("AC", 1)
            dr("DeleteRow1") = GetCountSend("AC", 2)
            dr("CountRow1") = GetCount("AC")
            dr("Frm") = "AC"
            Tb.Tables("CountsData").Rows.Add(dr)
            ' The AS row uses GetCount's exact-branch asset query, so its total can be lower than
            ' its log counts, which also include branch-0 entries.
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("AssetsRecord")
            dr("AddRow1") = GetCountSend("AS", 0)
            dr("EditRow1") = GetCountSend("AS", 1)
            dr("DeleteRow1") = GetCountSend("AS", 2)
            dr("CountRow1") = GetCount("AS")
            dr("Frm") = "AS"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("PurchasesOrderRecord")
            dr("AddRow1") = GetCountSend("PPUI", 0)
            dr("EditRow1") = GetCountSend("PPUI", 1)
            dr("DeleteRow1") = GetCountSend("PPUI", 2)
            dr("CountRow1") = GetCount("PPUI")
            dr("Frm") = "PPUI"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("PurchasesInvoiceRecord")
            dr("AddRow1") = GetCountSend("PUI", 0)
            dr("EditRow1") = GetCountSend("PUI", 1)
            dr("DeleteRow1") = GetCountSend("PUI", 2)
            dr("CountRow1") = GetCount("PUI")
            dr("Frm") = "PUI"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("PurchasesReturnInvoiceRecord")
            dr("AddRow1") = GetCountSend("RPUI", 0)
            dr("EditRow1") = GetCountSend("RPUI", 1)
            dr("DeleteRow1") = GetCountSend("RPUI", 2)
            dr("CountRow1") = GetCount("RPUI")
            dr("Frm") = "RPUI"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("QuotationInvoiceRecord")
            dr("AddRow1") = GetCountSend("QSAI", 0)
            dr("EditRow1") = GetCountSend("QSAI", 1)
            dr("DeleteRow1") = GetCountSend("QSAI", 2)
            dr("CountRow1") = GetCount("QSAI")
            dr("Frm") = "QSAI"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("SalesInvoiceRecord")
            dr("AddRow1") = GetCountSend("SAI", 0)
            dr("EditRow1") = GetCountSend("SAI", 1)
            dr("DeleteRow1") = GetCountSend("SAI", 2)
            dr("CountRow1") = GetCount("SAI")
            dr("Frm") = "SAI"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("ReturnSalesInvoiceRecord")
            dr("AddRow1") = GetCountSend("RSAI", 0)
            dr("EditRow1") = GetCountSend("RSAI", 1)
            dr("DeleteRow1") = GetCountSend("RSAI", 2)
            dr("CountRow1") = GetCount("RSAI")
            dr("Frm") = "RSAI"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("ReceiptRecord")
            dr("AddRow1") = GetCountSend("RIC", 0)
            dr("EditRow1") = GetCountSend("RIC", 1)
            dr("DeleteRow1") = GetCountSend("RIC", 2)
            dr("CountRow1") = GetCount("RIC")
            dr("Frm") = "RIC"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("PaymentRecord")
            dr("AddRow1") = GetCountSend("PAY", 0)
            dr("EditRow1") = GetCountSend("PAY", 1)
            dr("DeleteRow1") = GetCountSend("PAY", 2)
            dr("CountRow1") = GetCount("PAY")
            dr("Frm") = "PAY"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("DiscountRecord")
            dr("AddRow1") = GetCountSend("DIS", 0)
            dr("EditRow1") = GetCountSend("DIS", 1)
            dr("DeleteRow1") = GetCountSend("DIS", 2)
            dr("CountRow1") = GetCount("DIS")
            dr("Frm") = "DIS"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("PromissoryRecord")
            dr("AddRow1") = GetCountSend("POR", 0)
            dr("EditRow1") = GetCountSend("POR", 1)
            dr("DeleteRow1") = GetCountSend("POR", 2)
            dr("CountRow1") = GetCount("POR")
            dr("Frm") = "POR"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("GaidEntryRecord")
            dr("AddRow1") = GetCountSend("GID", 0)
            dr("EditRow1") = GetCountSend("GID", 1)
            dr("DeleteRow1") = GetCountSend("GID", 2)
            dr("CountRow1") = GetCount("GID")
            dr("Frm") = "GID"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("InventoryStockRecord")
            dr("AddRow1") = GetCountSend("INS", 0)
            dr("EditRow1") = GetCountSend("INS", 1)
            dr("DeleteRow1") = GetCountSend("INS", 2)
            dr("CountRow1") = GetCount("INS")
            dr("Frm") = "INS"
            Tb.Tables("CountsData").Rows.Add(dr)
            ' The TR, OUT, EDI and COMS rows each combine two TypeForm values in the log counts
            ' and two FrmValue values in GetCount.
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("TransferReceiveRecord")
            dr("AddRow1") = GetCountSend("TR", 0)
            dr("EditRow1") = GetCountSend("TR", 1)
            dr("DeleteRow1") = GetCountSend("TR", 2)
            dr("CountRow1") = GetCount("TR")
            dr("Frm") = "TR"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("IncomingOutComingRecord")
            dr("AddRow1") = GetCountSend("OUT", 0)
            dr("EditRow1") = GetCountSend("OUT", 1)
            dr("DeleteRow1") = GetCountSend("OUT", 2)
            dr("CountRow1") = GetCount("OUT")
            dr("Frm") = "OUT"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("EditStockRecord")
            dr("AddRow1") = GetCountSend("EDI", 0)
            dr("EditRow1") = GetCountSend("EDI", 1)
            dr("DeleteRow1") = GetCountSend("EDI", 2)
            dr("CountRow1") = GetCount("EDI")
            dr("Frm") = "EDI"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("ComplexStockRecord")
            dr("AddRow1") = GetCountSend("COMS", 0)
            dr("EditRow1") = GetCountSend("COMS", 1)
            dr("DeleteRow1") = GetCountSend("COMS", 2)
            dr("CountRow1") = GetCount("COMS")
            dr("Frm") = "COMS"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("PlanProductionRecord")
            dr("AddRow1") = GetCountSend("PLNP", 0)
            dr("EditRow1") = GetCountSend("PLNP", 1)
            dr("DeleteRow1") = GetCountSend("PLNP", 2)
            dr("CountRow1") = GetCount("PLNP")
            dr("Frm") = "PLNP"
            Tb.Tables("CountsData").Rows.Add(dr)
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("ProductionRecord")
            dr("AddRow1") = GetCountSend("PRO", 0)
            dr("EditRow1") = GetCountSend("PRO", 1)
            dr("DeleteRow1") = GetCountSend("PRO", 2)
            dr("CountRow1") = GetCount("PRO")
            dr("Frm") = "PRO"
            Tb.Tables("CountsData").Rows.Add(dr)
            ' This is the last appended row, so with this order RPRO ends up at the bottom of the
            ' grid.
            dr = Tb.Tables("CountsData").NewRow
            dr("TypeName1") = Clsmain.GetMsg("ReceiveProductionRecord")
            dr("AddRow1") = GetCountSend("RPRO", 0)
            dr("EditRow1") = GetCountSend("RPRO", 1)
            dr("DeleteRow1") = GetCountSend("RPRO", 2)
            dr("CountRow1") = GetCount("RPRO")
            dr("Frm") = "RPRO"
            Tb.Tables("CountsData").Rows.Add(dr)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Adds three shortcuts. F7 and F4 run only while their buttons are enabled, so disabling a
    ''' button also disables its key. The function has no Return statement, so it yields False, and
    ''' every key, including these three, still reaches normal processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnDetails.Enabled = True Then
                FillGridSearch()
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            End If
        End If
        ' Escape closes the form directly, without checking any state.
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Chooses the report file by language from the application's startup folder, passes Tb with
    ''' table name "CountsData" and an empty filter to ClsReport, and then opens FrmMainReport.
    ''' </summary>
    Function BTNPRINTED()
        Try
            Dim ReportName As String = ""
            Dim filter As String = ""
            Dim PrintInPrinter As String = ""
            ' As in FillGridSearch, any other language leaves ReportName empty, and that empty
            ' path is what gets passed to the report.
            If currentLanguage = "ar-Sa" Then
                ReportName = Application.StartupPath & "\RptCountsData.rpt"
            ElseIf currentLanguage = "en-Us" Then
                ReportName = Application.StartupPath & "\RptCountsDataEng.rpt"
            End If
            Dim ObjRep As New ClsReport
            ' The report values are set before the viewer form is created and shown. No query runs
            ' here, so the print reflects the last refresh, or an empty table if none has run.
            ObjRep.SetvaluesForReport(filter, Tb, ReportName, "CountsData")
            Dim ObjFrm As New FrmMainReport
            ObjFrm.Show()
        Catch ex As Exception
        End Try
    End Function
    Private Sub BtnDetails_Click(sender As Object, e As EventArgs) Handles BtnDetails.Click
        FillGridSearch()
    End Sub
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub
    ''' <summary>
    ''' Draws each TypeName1 cell as a colored bar scaled from the row's CountRow1 value.
    ''' </summary>
    Private Sub DataGridView1_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles D2.CellPainting
        Try
            Dim Fcolor As Color = Color.Green
            ' CurrentRow is Nothing until rows exist, so nothing is custom-drawn before the first
            ' data arrives.
            If D2 IsNot Nothing Then
                If D2.CurrentRow IsNot Nothing Then
                    ' Only the TypeName1 column is affected. Its index is read through the current
                    ' row's cell.
                    If e.ColumnIndex = D2.CurrentRow.Cells("TypeName1").ColumnIndex Then
                        ' For the header row e.RowIndex is -1, so D2.Rows(-1) throws here, before
                        ' Handled is set, and the Catch lets the header paint normally.
                        If Val(D2.Rows(e.RowIndex).Cells("CountRow1").Value) > 100000 Then
                            Fcolor = Color.Red
                        End If
                        ' Setting Handled suppresses the default cell painting, so the cell shows
                        ' only what PintaDegradado draws.
                        e.Handled = True
                        ' The third argument is CountRow1 divided by 10000 and rounded by CInt,
                        ' which rounds halves to even. For example, 250000 gives 25, 15000 gives
                        ' 2, 25000 gives 2 and 4000 gives 0. Counts above 100000 switch the color
                        ' from green to red.
                        Bar.PintaDegradado(Fcolor, e, CInt(CInt(D2.Rows(e.RowIndex).Cells("CountRow1").Value) / 10000), 10000, Color.Orange)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub D2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles D2.CellContentClick
    End Sub
    ''' <summary>
    ''' Renumbers column "S" from 1 over every row except the new-row placeholder, each time rows
    ''' are added. Because ADDTotalSend adds rows one at a time, the whole grid is renumbered once
    ''' per added row.
    ''' </summary>
    Private Sub D2_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles D2.RowsAdded
        Try
            Dim Num As Integer = 1
            For Each row As DataGridViewRow In D2.Rows
                If Not row.IsNewRow Then
                    ' The numbering follows the grid's current row order, so a re-sort shows stale
                    ' numbers until the next add.
                    row.Cells("S").Value = Num
                    Num += 1
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loading here rather than in Load lets the form appear first, with the wait form over it,
    ''' before the queries run.
    ''' </summary>
    Private Sub FrmCountAllData_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        FillGridSearch()
    End Sub
End Class
