' Builds a dashboard of alert counters, one per clickable text box, each showing how many records
' need attention for the current branch, financial year and optional warehouse or cost center. On
' load, the form reads the user's permission string, then Arams reads day offsets from
' SettingSystem and fills every box through count queries. GetOrder adds several pending-approval
' counts into one number. Clicking a box opens the matching detail report as a sibling MDI child,
' but only if the permission string grants that report's permission number.
Imports System.Data.SqlClient
Imports Classes
Imports Purchases
Imports Accounting
Imports PointOfSales
Imports Inventory_Stocks
Public Class FrmArams
    Dim Clsmain As New ClsClasses
    Dim ClsPer As New ClsPermissions

    Private Sub FrmArams_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' PermissionString must be loaded before any click handler runs, because every handler
        ' checks it.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        Arams()
    End Sub
    Sub Arams()

        Dim DateNow As String = ""
        Dim DateNowWarning As String = ""
        Dim DateNowBuying As String = ""
        Dim DateNowNoIN As String = ""
        Dim StatDueDate As String = ""
        Dim AllWareHouse As String = ""
        Dim costcenter As String = ""

        Dim newconstr2 As New SqlConnection
        newconstr2.ConnectionString = SqlConstring
        Dim newcom2 As New SqlCommand
        newcom2.Connection = newconstr2
        newconstr2.Open()
        newcom2.CommandText = "SELECT * FROM  SettingSystem"
        Dim dr2 As SqlDataReader = newcom2.ExecuteReader
        ' Only the first SettingSystem row is read; if the table is empty, the cutoff strings stay
        ' empty.
        If dr2.Read = True Then
            ' DateNow is today in yyyy/MM/dd form and is the cutoff for the expiry check. The
            ' other three values start as day counts from the settings row and are then turned
            ' into cutoff date strings in the same format.
            DateNow = Format(Now, "yyyy/MM/dd")
            DateNowWarning = Val(dr2!WarningDays)
            DateNowWarning = Format(DateAdd("d", Val(DateNowWarning), Format("yyyy/MM/dd", Now)), "yyyy/MM/dd")
            DateNowBuying = Val(dr2!BookingDay)
            DateNowBuying = Format(DateAdd("d", Val(DateNowBuying), Format("yyyy/MM/dd", Now)), "yyyy/MM/dd")
            DateNowNoIN = Val(dr2!DayNoInstallement)
            DateNowNoIN = Format(DateAdd("d", Val(DateNowNoIN), Format("yyyy/MM/dd", Now)), "yyyy/MM/dd")
        End If
        newcom2.Dispose()
        dr2.Close()
        newconstr2.Close()

        ' A position id of "0" means no filter. Each fragment starts with " And" so it can be
        ' appended straight onto a WHERE clause.
        If WarehousePosID <> "0" Then
            StatDueDate = " And PayType=" & WarehousePosID & ""
            AllWareHouse = " And WarehouseID=" & WarehousePosID & ""
        End If
        If CostCenterPosID <> "0" Then
            costcenter = " And CostCenterID=" & CostCenterPosID & ""
        End If


        ' Counts items with a request quantity set whose available quantity has fallen to or below
        ' their request point.
        TxtItemOrderNo.Text = Clsmain.MaxAccount("SELECT Count(*) from ViewItems   where BranchID=" & BranchID & " " & AllWareHouse & " and RequestQuantity>0 and QuantityAv<=RequestPoint")
        ' Counts customer accounts (FrmValueCust=0) whose branch debit-minus-credit total exceeds
        ' a nonzero MaxBalance. For example, start debit 500, balance debit 800 and credits 300
        ' give 1000, which counts against a MaxBalance of 900. A MaxBalance of 0 means no limit.
        TxtLimiCustomerNo.Text = Clsmain.MaxAccount("Select Count(*) from TreeAccount where  MainOrSub =1 and AccID<>'0' and (Select Sum(StartDebit+BalanceDebit-StartCredit-BalanceCredit) as B from  AccountBalance where AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID=" & BranchID & ")>MaxBalance and MaxBalance<>0 and AccID in (Select AccID  from ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=0)")
        ' Same rule for providers (FrmValueCust=1), using credit minus debit, since their balance
        ' runs the other way.
        TxtLimiProviderNo.Text = Clsmain.MaxAccount("Select Count(*) from TreeAccount where  MainOrSub =1 and AccID<>'0' and (Select Sum(BalanceCredit+StartCredit-StartDebit-BalanceDebit) as B from  AccountBalance where AccountBalance.AccID=TreeAccount.AccID and AccountBalance.BranchID=" & BranchID & ")>MaxBalance and MaxBalance<>0 and AccID in (Select AccID  from ProviderCustomers where BranchID=" & BranchID & " and FrmValueCust=1)")
        ' Counts FrmValue 5 documents addressed to this branch through QutationID that no FrmValue
        ' 6 document references as its ReturnInvoiceID.
        TxtTransferNo.Text = Clsmain.MaxAccount("Select Count(*) from AllInvoices where  FrmValue =5 and QutationID=" & BranchID & " and FinancialID=" & FinicailID & " " & StatDueDate & "  and  InvoiceID not in (Select ReturnInvoiceID from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinicailID & " and FrmValue=6)")
        ' Same pattern with FrmValue 36 documents that no FrmValue 5 document references.
        TxtMinBranch.Text = Clsmain.MaxAccount("Select Count(*) from AllInvoices where  FrmValue =36 and QutationID=" & BranchID & " and FinancialID=" & FinicailID & "  and  InvoiceID not in (Select ReturnInvoiceID from AllInvoices where BranchID=" & BranchID & " and FinancialID=" & FinicailID & " and FrmValue=5)")


        ' An item enters the window ExpireDayNo days before its expiry date. For example, expiry
        ' in 10 days with ExpireDayNo 14 means the window opened 4 days ago, so the item counts.
        ' Items with a blank expiry date or no stock are excluded.
        TxtExpierDataNo.Text = Clsmain.MaxAccount("Select Count(*) from dbo.ViewItems where  BranchID=" & BranchID & " " & AllWareHouse & " and " & "DATEADD(Day,-1*ExpireDayNo,ExpireDate)" & "<='" & DateNow & "' and ExpireDate<>'' and QuantityAv>0")

        ' Counts FrmValue 9 invoices due by the warning cutoff whose net total minus receipt
        ' vouchers (TypeDoc 1) is still nonzero after rounding to 2 places. isnull makes an unpaid
        ' invoice count at its full total. A gap of 0.001 rounds to 0 and is not counted.
        TxtDueDateCuNo.Text = Clsmain.MaxAccount("SELECT Count(*) as N from ViewDueDate where  BranchID =" & BranchID & " " & costcenter & " And FinancialID= " & FinicailID & " And Round((NetTotal-isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewDueDate.InvoiceID and FrmValueVoucher=2 and TypeDoc=1 and ViewAllVouchers_VouchersDetails.BranchID=ViewDueDate.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewDueDate.FinancialID),0)),2)<>0  And FrmValue=9 And DueDate <='" & DateNowWarning & "' ")

        ' Mirror of the customer query for FrmValue 12 documents, matched against vouchers with
        ' TypeDoc 2.
        TxtDueDatePrNo.Text = Clsmain.MaxAccount("SELECT Count(*) as N from ViewDueDate where  BranchID =" & BranchID & " " & costcenter & " And FinancialID= " & FinicailID & " And Round((NetTotal-isnull((Select sum(VoucherAmount) from ViewAllVouchers_VouchersDetails where  ViewAllVouchers_VouchersDetails.InvoiceNo=ViewDueDate.InvoiceID and FrmValueVoucher=2 and TypeDoc=2 and ViewAllVouchers_VouchersDetails.BranchID=ViewDueDate.BranchID and ViewAllVouchers_VouchersDetails.FinancialID=ViewDueDate.FinancialID),0)),2)<>0  And FrmValue=12 And DueDate <='" & DateNowWarning & "' ")

        ' Counts FrmValue 30 bookings with delivery on or before the booking cutoff that are
        ' neither referenced by a FrmValue 9 invoice through BookingID nor returned by a FrmValue
        ' 31 document.
        TxtBookingInvoice.Text = Clsmain.MaxAccount("SELECT Count(*) as N from AllInvoices where  BranchID =" & BranchID & " " & costcenter & " And FinancialID= " & FinicailID & " And  FrmValue=30 And DateDelivery <='" & DateNowBuying & "'  And InvoiceID not in (select BookingID from AllInvoices where BranchID =" & BranchID & " And FinancialID= " & FinicailID & " and FrmValue=9) And InvoiceID  not in  (select ReturnInvoiceID from AllInvoices where BranchID =" & BranchID & " And FinancialID= " & FinicailID & " and FrmValue=31)")

        ' Counts FrmValueVoucher 3 vouchers not yet marked in PromissoryStats whose check date
        ' falls on or before the cutoff.
        TxtPaymentDueDate.Text = Clsmain.MaxAccount("SELECT Count(*) as N from ViewAllVouchers_VouchersDetails where  BranchID =" & BranchID & " " & costcenter & " And FinancialID= " & FinicailID & "  And PromissoryStats='False'  And FrmValueVoucher=3 And CheckDate <='" & DateNowNoIN & "' ")

        ' Counts FrmValue 9 and 10 invoices that are neither cleared nor uploaded.
        TxtApprovedZacat.Text = Clsmain.MaxAccount("Select Count(*) from AllInvoices where  FrmValue in (9,10) and BranchID=" & BranchID & " and FinancialID=" & FinicailID & " and ClearanceStatus='False' and UploadGAZT='False' " & costcenter & " ")
        TxtApprovedDocument.Text = GetOrder(costcenter)

    End Sub


    ''' <summary>
    ''' Runs one query of five UNION ALL counts and adds them. Every row comes back under the first
    ''' select's alias Counts; for example, 3, 1, 0, 2 and 0 return 6. The cost center fragment
    ''' filters only the invoice count.
    ''' </summary>
    Function GetOrder(ByVal CostCenterID As String)
        Dim Counts As String = "0"
        Dim estr As String = "Select Count(*) as Counts from AllInvoices where  FrmValue in (8,11,38,36) and BranchID=" & BranchID & " and FinancialID=" & FinicailID & " and ApprovalsID=0 " & CostCenterID & " UNION ALL SELECT Count(*) FROM CustomerGiftPoint Where Done=0 UNION ALL SELECT Count(*) FROM LeaveOrder Where LeaveDone=0 UNION ALL SELECT Count(*) FROM Loans Where LoansDone=0 UNION ALL SELECT Count(*) FROM PermissionExit Where PermissionDone=0 "
        Dim scon As New SqlConnection(SqlConstring)
        Dim scom As New SqlCommand(estr, scon)
        Try
            scon.Open()
            Dim dr As SqlDataReader = scom.ExecuteReader

            While dr.Read = True
                Counts = Counts + Val(dr("Counts").ToString)
            End While
            dr.Close()
        Finally
            scon.Close()
        End Try
        Return Counts
    End Function

    ''' <summary>
    ''' Enter becomes Tab so focus moves to the next control, and Escape closes the dashboard.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Close()
        End If
    End Function
    Private Sub TxtItemOrderNo_Click(sender As Object, e As EventArgs) Handles TxtItemOrderNo.Click
        ' Each counter box follows the same pattern: check its permission number, then open the
        ' report inside this form's MDI parent.
        If ClsPer.HasPermission(PermissionString, 61) Then
            Dim Car As New FrmItemRequierdQuantity
            Car.MdiParent = Me.MdiParent
            Car.Show()
        End If
    End Sub

    Private Sub TxtPaymentDueDate_Click(sender As Object, e As EventArgs) Handles TxtPaymentDueDate.Click
        If ClsPer.HasPermission(PermissionString, 684) Then
            Dim Car As New FrmReportOfVouchersPromissoryInstall
            Car.MdiParent = Me.MdiParent
            ' StatIN is set before Show so the report can read it while loading.
            Car.StatIN = 2
            Car.Show()

        End If
    End Sub

    Private Sub TxtMinBranch_Click(sender As Object, e As EventArgs) Handles TxtMinBranch.Click
        If ClsPer.HasPermission(PermissionString, 671) Then
            Dim Car As New FrmReportOfShortagesBranches
            Car.MdiParent = Me.MdiParent
            Car.Show()

        End If
    End Sub

    Private Sub TxtDueDatePrNo_Click(sender As Object, e As EventArgs) Handles TxtDueDatePrNo.Click
        If ClsPer.HasPermission(PermissionString, 666) Then
            Dim Car As New FrmReportOfDueDateProvider
            Car.MdiParent = Me.MdiParent
            Car.Show()
        End If
    End Sub

    Private Sub TxtDueDateCuNo_Click(sender As Object, e As EventArgs) Handles TxtDueDateCuNo.Click
        If ClsPer.HasPermission(PermissionString, 37) Then
            Dim Car As New FrmReportOfDueDateCustomer
            Car.MdiParent = Me.MdiParent
            Car.Show()
        End If
    End Sub

    Private Sub TxtBookingInvoice_Click(sender As Object, e As EventArgs) Handles TxtBookingInvoice.Click
        If ClsPer.HasPermission(PermissionString, 560) Then
            Dim Car As New FrmReportOfBookingCustomer
            Car.MdiParent = Me.MdiParent
            Car.Show()
        End If
    End Sub

    Private Sub TxtTransferNo_Click(sender As Object, e As EventArgs) Handles TxtTransferNo.Click
        If ClsPer.HasPermission(PermissionString, 353) Then
            Dim Car As New FrmReportOfTransferBranchesQuntirys
            Car.MdiParent = Me.MdiParent
            Car.Show()
        End If
    End Sub


    Private Sub TxtLimiCustomerNo_Click(sender As Object, e As EventArgs) Handles TxtLimiCustomerNo.Click
        If ClsPer.HasPermission(PermissionString, 42) Then
            Dim Car As New FrmDebitLimit
            ' Both limit boxes open the same form; TypeAccID 1 is used for the customer counter
            ' and 0 for the provider counter.
            Car.TypeAccID = 1
            Car.MdiParent = Me.MdiParent
            Car.Show()
        End If
    End Sub

    Private Sub TxtLimiProviderNo_Click(sender As Object, e As EventArgs) Handles TxtLimiProviderNo.Click
        If ClsPer.HasPermission(PermissionString, 42) Then
            Dim Car As New FrmDebitLimit
            Car.TypeAccID = 0
            Car.MdiParent = Me.MdiParent
            Car.Show()
        End If
    End Sub

    Private Sub TxtExpierDataNo_Click(sender As Object, e As EventArgs) Handles TxtExpierDataNo.Click
        If ClsPer.HasPermission(PermissionString, 371) Then
            Dim Car As New FrmItemExpiredDate
            Car.MdiParent = Me.MdiParent
            Car.Show()
        End If
    End Sub

    Private Sub TxtApprovedZacat_Click(sender As Object, e As EventArgs) Handles TxtApprovedZacat.Click
        If ClsPer.HasPermission(PermissionString, 863) Then
            Dim Car As New FrmReportOfInvoicesClearance
            ' Form names are scanned so that an already-open clearance report is brought forward
            ' instead of opening a second copy; the instance created above is then never shown.
            For Each openForm As Form In Application.OpenForms
                If openForm.Name.Equals("FrmReportOfInvoicesClearance") Then
                    openForm.BringToFront()
                    Return
                End If
            Next
            Car.MdiParent = Me.MdiParent

            Car.Show()
        End If
    End Sub

    Private Sub TxtApprovedDocument_Click(sender As Object, e As EventArgs) Handles TxtApprovedDocument.Click
        If ClsPer.HasPermission(PermissionString, 841) Then
            Dim Car As New FrmReportOfOrdersDone
            ' Same single-instance check for the approvals report behind the GetOrder total.
            For Each openForm As Form In Application.OpenForms
                If openForm.Name.Equals("FrmReportOfOrdersDone") Then
                    openForm.BringToFront()
                    Return
                End If
            Next
            Car.MdiParent = Me.MdiParent

            Car.Show()
        End If
    End Sub
End Class
