' Sets up the customer form on load by filling its lookup lists, reading the user's branch
' permissions and running the first search, and shows one customer's branches in the grid. Text
' comparison makes the language checks case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports Classes
Imports PointOfSales
Imports Accounting
Imports Inventory_Stocks
Imports Reports
Imports BarcodeLib.Barcode
Imports Purchases

Partial Public Class FrmCustomers
    Inherits System.Windows.Forms.Form

    Private Sub FrmCustomers_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Arabic keeps the layout as it is; only English calls flipflop.
        If ModBaiscData.currentLanguage = "ar-Sa" Then
        ElseIf ModBaiscData.currentLanguage = "en-Us" Then
            flipflop()
        End If

        FillCountry()
        FillCity()
        FillCombox()
        FilltypeDefi()
        CmbSearch.SelectedIndex = 1


        CmbStatsCu.SelectedIndex = 0
        FillCom()
        ' Both permission strings are read for the logged-in user and current branch before
        ' SetThisFormPermissions runs.
        ModBaiscData.PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", ModBaiscData.UserLoginID, "BranchID", ModBaiscData.BranchID)
        ModBaiscData.PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", ModBaiscData.UserLoginID, "BranchID", ModBaiscData.BranchID)
        BTNENABLEDTRUE()
        SetThisFormPermissions()
        ArchiveFiles()
        ' Invoked directly once the defaults above are set.
        LisBSearch_SelectedIndexChanged(sender, e)

    End Sub
    Private Sub FillBranchCustomer()
        Try

            Dim AllU As String = ""
            Ad = New SqlDataAdapter("SELECT ROW_NUMBER() OVER(ORDER BY ID) as Sr,PCName,PCPerson,Mobile FROM CustomersBranch where  CustomerID=@CustomerID ", ModBaiscData.SqlConstring)
            Ad.SelectCommand.Parameters.AddWithValue("@CustomerID", TxtCustomerID.Text)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing the shared dataset drops old rows before refilling; any error is swallowed
            ' silently.
            Tb.Clear()
            Ad.Fill(Tb, "CusB")
            DGVINVOICE.DataSource = Tb.Tables("CusB")
        Catch ex As Exception

        End Try

    End Sub
End Class
