Imports System.Data.SqlClient

Public Class FrmMovementBook
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions   'Permission Class

    Dim Tb As New DataSet       'Daily Movement DataSet
    Dim Ad As SqlDataAdapter    'Daily Movement DataAdapter
    Dim cmd As SqlCommandBuilder   'Daily Movement CommandBuilder
    Dim TbC As New DataSet      'Bank Data DataSet
    Dim AdC As SqlDataAdapter   'Bank Data DataAdapter
    Dim cmdC As SqlCommandBuilder   'Bank Data CommandBuilder

    Private WithEvents SmtpServer As New System.Net.Mail.SmtpClient

    Private Sub FrmMovementBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Both permission strings must be read before FillComboBoxes, which checks
        ' PermissionString.
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        PermissionStringAcc = Clsmain.GetEnter6("UserDataPermission", "PermssisonStringAcc", "UserID", UserLoginID, "BranchID", BranchID)

        'Show Current Date
        DTFrom.Text = Clsmain.GetSetting("D")

        'Fill ComboBoxes
        FillComboBoxes()
    End Sub

    Private Sub CmbCostCenter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyUp
        'Calling Search Form by the press of (Ctrl) Key
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmS As New BasicData.FrmSearchData
                FrmS.Frm = "1"
                FrmS.ShowDialog()
                ' "0" from the search form leaves the selection unchanged.
                If FrmS.NOR <> "0" Then
                    CmbCostCenter.SelectedValue = FrmS.NOR
                End If
                CmbCostCenter.Focus()
        End Select
    End Sub

    Private Sub CmbUserName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUserName.KeyUp
        'Calling Search Form by the press of (Ctrl) Key
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.ControlKey
                Dim FrmS As New BasicData.FrmSearchData
                FrmS.Frm = "24"
                FrmS.ShowDialog()
                If FrmS.NOR <> "0" Then
                    CmbUserName.SelectedValue = FrmS.NOR
                End If
        End Select
    End Sub

    Sub FillComboBoxes()
        ' Fill Table Of Main data in Combo box by condition FrmValue=0 that cash and bank
        Dim SSQL As String
        Dim TbCombo As New DataSet
        ' The fund list uses the same MFrmValue=0 condition as FillGridSearch, so the combo and
        ' the report cover the same accounts.
        SSQL = "SELECT MAccID,MName,MNameEng FROM MainData where MBranchID=" & BranchID & " AND MFrmValue=0"
        Clsmain.filldataset(CmbFund, TbCombo, SSQL, "1")
        CmbFund.SelectedValue = 0

        ' Fill Table Of CostCenter in Combo box by condition FrmValue=5
        SSQL = "SELECT MDCode,MName,MNameEng FROM MainData where MFrmValue=5 and MBranchID=" & BranchID & ""
        Clsmain.filldataset(CmbCostCenter, TbCombo, SSQL, "1")
        CmbCostCenter.SelectedValue = 0

        ' A nonzero CostCenterPosID locks the cost center to that value, overriding the 0 set
        ' above.
        If CostCenterPosID <> "0" Then
            CmbCostCenter.Enabled = False
            CmbCostCenter.SelectedValue = CostCenterPosID
        End If

        ' Fill Table Of User in Combo box
        SSQL = "SELECT UserID,UserName,UserName FROM UsersData "
        Clsmain.filldataset(CmbUserName, TbCombo, SSQL, "1")
        CmbUserName.SelectedValue = 0

        ' Without permission 134 the user filter is locked to the logged-in user.
        If ClsPer.HasPermission(PermissionString, 134) = False Then
            CmbUserName.Enabled = False
            CmbUserName.SelectedValue = UserLoginID
        End If
    End Sub

    Private Sub FillGridSearch()
        Try
            Dim Wh As String = ""
            ' Index 0 means all cash funds, and any other selection limits the query to that one
            ' account. @MAccID is added either way.
            If CmbFund.SelectedIndex = 0 Then
            Else
                Wh = " and MAccID=@MAccID"
            End If
            AdC = New SqlDataAdapter("Select * from MainData where MBranchID =@BranchID And MFrmValue=0 " & Wh & " ", SqlConstring)
            AdC.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            AdC.SelectCommand.Parameters.AddWithValue("@MAccID", CmbFund.SelectedValue & "")
            cmdC = New SqlCommandBuilder(AdC)
            ' Cleared so a repeated Show does not stack funds from the previous run.
            TbC.Clear()
            AdC.Fill(TbC, "Cash")
            Dim drC As DataRow
            For X1 As Integer = 0 To TbC.Tables("Cash").Rows.Count - 1
                'Filtration Statement of permissions of accounts
                If Clsmain.GetBalanceAcc(TbC.Tables("Cash").Rows(X1).Item("MAccID").ToString, PermissionStringAcc) Then Continue For
                ' First Row In Grid that a Main data
                drC = Tb.Tables("CashBook").NewRow
                drC("Details") = "ــــــــــــــ  " & TbC.Tables("Cash").Rows(X1).Item("MName").ToString & "  ــــــــــــــ"
                drC("DocNo") = "ــــــــــــــ"
                ' Tag 0 keeps the header row out of SUMTotal.
                drC("GaneralType") = 0
                Tb.Tables("CashBook").Rows.Add(drC)

                ' Second Row In Grid that a Start Balance of Main Data 
                If ChKStartBalance.Checked = False Then
                    drC = Tb.Tables("CashBook").NewRow
                    If currentLanguage = "ar-Sa" Then
                        drC("Details") = "( الرصيد السابق )"
                    Else
                        drC("Details") = "( Previous Balance )"
                    End If
                    'Start Balance was: Debit from Table AccountBalance + Debit from Table MoveGaidDetails Less than selected date  
                    drC("DebitLocal") = SumNet("D", TbC.Tables("Cash").Rows(X1).Item("MAccID").ToString, "0") + SumNet("PRCD", TbC.Tables("Cash").Rows(X1).Item("MAccID").ToString, "0")
                    'Start Balance was: Crdit from Table AccountBalance + Crdit from Table MoveGaidDetails Less than selected date
                    drC("CreditLocal") = SumNet("C", TbC.Tables("Cash").Rows(X1).Item("MAccID").ToString, "0") + SumNet("PRCC", TbC.Tables("Cash").Rows(X1).Item("MAccID").ToString, "0")
                    'Type of Total Balance
                    drC("GaneralType") = 1
                    Tb.Tables("CashBook").Rows.Add(drC)
                End If

                ' Third Row In Grid that a Receipt Vauchers 
                drC = Tb.Tables("CashBook").NewRow
                If currentLanguage = "ar-Sa" Then
                    drC("Details") = "( سندات القبض )"
                Else
                    drC("Details") = "( Receipt Vouchers )"
                End If
                ' Get Debit Total from and to and selected type from Table MoveGaidDetails
                drC("DebitLocal") = SumNet("RCD", TbC.Tables("Cash").Rows(X1).Item("MAccID").ToString, "15")
                ' Get Credit Total from and to and selected type from Table MoveGaidDetails
                drC("CreditLocal") = SumNet("RCC", TbC.Tables("Cash").Rows(X1).Item("MAccID").ToString, "15")
                ' Type of Total is:15 in system data represent Receipt Vauchers
                drC("GaneralType") = 15
                Tb.Tables("CashBook").Rows.Add(drC)

                ' Fourth Row In Grid that a Sales Invoice Cash
                drC = Tb.Tables("CashBook").NewRow
                If currentLanguage = "ar-Sa" Then
                    drC("Details") = "( مبيعات نقدية )"
                Else
                    drC("Details") = "(  Sales Invoice Cash  )"
                End If
                ' Get Debit Total from and to and selected type from Table MoveGaidDetails
                drC("DebitLocal") = SumNet("RCD", TbC.Tables("Cash").Rows(X1).Item("MAccID").ToString, "9")
                ' Get Credit Total from and to and selected type from Table MoveGaidDetails
                drC("CreditLocal") = SumNet("RCC", TbC.Tables("Cash").Rows(X1).Item("MAccID").ToString, "9")
                ' Type of Total is:9 in system data represent Sales Invoice Cash
                drC("GaneralType") = 9
                Tb.Tables("CashBook").Rows.Add(drC)

                ' Fifth Row In Grid that a Job Order Cash
                drC = Tb.Tables("CashBook").NewRow
                If currentLanguage = "ar-Sa" Then
                    drC("Details") = "(  أوامر عمل نقدية)"
                Else
                    drC("Details") = "(  Job Order Cash )"
                End If
                ' Get Debit Total from and to and selected type from Table MoveGaidDetails
                drC("DebitLocal") = SumNet("RCD", TbC.Tables("Cash").Rows(X1).Item("MAccID").ToString, "30")
                ' Get Credit Total from and to and selected type from Table MoveGaidDetails
                drC("CreditLocal") = SumNet("RCC", TbC.Tables("Cash").Rows(X1).Item("MAccID").ToString, "30")
                ' Type of Total is:30 in system data represent Job Order Cash
                drC("GaneralType") = 30
                Tb.Tables("CashBook").Rows.Add(drC)

                ' Sixth Row In Grid that a Return Purchase Invoice Cash
                drC = Tb.Tables("CashBook").NewRow
                If currentLanguage = "ar-Sa" Then
                    drC("Details") = "( مرتجع مشتريات نقدية )"
                Else
                    drC("Details") = "( Return Purchase Invoice Cash  )"
                End If
                ' Get Debit Total from and to and selected type from Table MoveGaidDetails
                drC("DebitLocal") = SumNet("RCD", TbC.Tables("Cash").Rows(X1).Item("MAccID").ToString, "13")
                ' Get Credit Total from and to and selected type from Table MoveGaidDetails
                drC("CreditLocal") = SumNet("RCC", TbC.Tables("Cash").Rows(X1).Item("MAccID").ToString, "13")
                ' Type of Total is:13 in system data represent Return Purchase Invoice Cash
                drC("GaneralType") = 13
                Tb.Tables("CashBook").Rows.Add(drC)

                ' Seventh Row In Grid that a Payment Vouchers
                drC = Tb.Tables("CashBook").NewRow
                If currentLanguage = "ar-Sa" Then
                    drC("Details") = "( سندات صرف )"
                Else
                    drC("Details") = "( Payment Vouchers  )"
                End If
                ' Get Debit Total from and to and selected type from Table MoveGaidDetails
                drC("DebitLocal") = SumNet("RCD", TbC.Tables("Cash").Rows(X1).Item("MAccID").ToString, "14,18,19")
                ' Get Credit Total from and to and selected type from Table MoveGaidDetails
                drC("CreditLocal") = SumNet("RCC", TbC.Tables("Cash").Rows(X1).Item("MAccID").ToString, "14,18,19")
                ' Type of Total is:14 in system data represent Payment Vouchers
                drC("GaneralType") = 14
                Tb.Tables("CashBook").Rows.Add(drC)

                ' Eighth Row In Grid that a Purchases Invoice Cash
                drC = Tb.Tables("CashBook").NewRow
                If currentLanguage = "ar-Sa" Then
                    drC("Details") = "( مشتريات نقدية )"
                Else
                    drC("Details") = "( Purchases Invoice Cash )"
                End If
                ' Get Debit Total from and to and selected type from Table MoveGaidDetails
                drC("DebitLocal") = SumNet("RCD", TbC.Tables("Cash").Rows(X1).Item("MAccID").ToString, "12")
                ' Get Credit Total from and to and selected type from Table MoveGaidDetails
                drC("CreditLocal") = SumNet("RCC", TbC.Tables("Cash").Rows(X1).Item("MAccID").ToString, "12")
                ' Type of Total is:12 in system data represent Purchases Invoice Cash
                drC("GaneralType") = 12
                Tb.Tables("CashBook").Rows.Add(drC)

                ' Nineth Row In Grid that a Return Sales Invoice Cash
                drC = Tb.Tables("CashBook").NewRow
                If currentLanguage = "ar-Sa" Then
                    drC("Details") = "( مرتجع مبيعات نقدية )"
                Else
                    drC("Details") = "( Return Sales Invoice Cash )"
                End If
                ' Get Debit Total from and to and selected type from Table MoveGaidDetails
                drC("DebitLocal") = SumNet("RCD", TbC.Tables("Cash").Rows(X1).Item("MAccID").ToString, "10")
                ' Get Credit Total from and to and selected type from Table MoveGaidDetails
                drC("CreditLocal") = SumNet("RCC", TbC.Tables("Cash").Rows(X1).Item("MAccID").ToString, "10")
                ' Type of Total is:10 in system data represent Return Sales Invoice Cash
                drC("GaneralType") = 10
                Tb.Tables("CashBook").Rows.Add(drC)

                ' Tenth Row In Grid that a Return Job Order Cash
                drC = Tb.Tables("CashBook").NewRow
                If currentLanguage = "ar-Sa" Then
                    drC("Details") = "( مرتجع أوامر عمل نقدية )"
                Else
                    drC("Details") = "( Return Job Order Cash )"
                End If
                ' Get Debit Total from and to and selected type from Table MoveGaidDetails
                drC("DebitLocal") = SumNet("RCD", TbC.Tables("Cash").Rows(X1).Item("MAccID").ToString, "31")
                ' Get Credit Total from and to and selected type from Table MoveGaidDetails
                drC("CreditLocal") = SumNet("RCC", TbC.Tables("Cash").Rows(X1).Item("MAccID").ToString, "31")
                ' Type of Total is:11 in system data represent Return Job Order Cash
                drC("GaneralType") = 11
                Tb.Tables("CashBook").Rows.Add(drC)

            Next X1

            ' The closing rows carry tag -1 so SUMTotal skips them. The totals are taken before
            ' the total row is added.
            drC = Tb.Tables("CashBook").NewRow
            drC("Details") = "============"
            drC("DocNo") = "======="
            drC("GaneralType") = -1
            Tb.Tables("CashBook").Rows.Add(drC)
            Dim debitSum, creditSum As String
            debitSum = SUMTotal("DebitLocal") ' Debit Total 
            creditSum = SUMTotal("CreditLocal") ' Credit Total 
            drC = Tb.Tables("CashBook").NewRow
            If currentLanguage = "ar-Sa" Then
                drC("Details") = "ـــــــ المجموع ـــــــ"
            Else
                drC("Details") = "ـــــــ Total ـــــــ"
            End If
            drC("DebitLocal") = Math.Round(Val(debitSum), 2)
            drC("CreditLocal") = Math.Round(Val(creditSum), 2)
            drC("GaneralType") = -1
            Tb.Tables("CashBook").Rows.Add(drC)
            drC = Tb.Tables("CashBook").NewRow
            drC("Details") = "============"
            drC("DocNo") = "======="
            drC("GaneralType") = -1
            Tb.Tables("CashBook").Rows.Add(drC)
            drC = Tb.Tables("CashBook").NewRow
            If currentLanguage = "ar-Sa" Then
                drC("Details") = "ـــــــ الرصيد الحالي ـــــــ"
            Else
                drC("Details") = "ـــــــ Current Balance  ـــــــ"
            End If
            ' The net goes on the larger side. With debits 1500 and credits 400 the row shows
            ' debit 1100 and credit 0. With equal totals both sides are 0.
            If Val(debitSum) > Val(creditSum) Then
                drC("DebitLocal") = Math.Round(Val(debitSum) - Val(creditSum), 2)
                drC("CreditLocal") = 0
            Else
                drC("DebitLocal") = 0
                drC("CreditLocal") = Math.Round(Val(creditSum) - Val(debitSum), 2)
            End If
            drC("GaneralType") = -1
            Tb.Tables("CashBook").Rows.Add(drC)
            DGVINVOICE.DataSource = Tb.Tables("CashBook")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only rows with GaneralType above 0 are summed. Fund header rows (0) and the separator, total
    ''' and balance rows (-1) never count, while the previous balance row (1) does. Null cells are
    ''' skipped and the result is rounded to 2 places.
    ''' </summary>
    Public Function SUMTotal(ByVal TN As String) As Object
        SUMTotal = 0
        Dim x As Integer
        For x = 0 To Tb.Tables("CashBook").Rows.Count - 1
            If IsDBNull(Tb.Tables("CashBook").Rows(x).Item(TN & "")) = True Then Continue For

            If Val(Tb.Tables("CashBook").Rows(x).Item("GaneralType")) > 0 Then
                SUMTotal = Val(Tb.Tables("CashBook").Rows(x).Item(TN & "")) + Val(SUMTotal)
            End If
        Next
        Return Math.Round(SUMTotal, 2)
    End Function

    ''' <summary>
    ''' Type picks one of six queries. Frm is placed straight into the IN list, so it must be a
    ''' comma-separated list of numbers such as "14,18,19", and it is ignored for D, C, PRCD and
    ''' PRCC. Each call opens its own connection, and a fund with the previous balance shown costs
    ''' 22 calls.
    ''' </summary>
    Public Function SumNet(ByVal Type As String, ByVal AccIDF As String, ByVal Frm As String)
        Try
            Dim Se As String = ""

            Dim StartfromtheDate As String = DTFrom.Text & " " & FromTime.Text
            ' If the text does not parse as a date it is passed on unchanged.
            If IsDate(StartfromtheDate) Then StartfromtheDate = Format(CDate(StartfromtheDate), "yyyy/MM/dd HH:mm")
            Dim Endwiththedate As String = DTTo.Text & " " & ToTime.Text
            If IsDate(Endwiththedate) Then Endwiththedate = Format(CDate(Endwiththedate), "yyyy/MM/dd HH:mm")

            ' The user and cost center filters apply to the MoveGaid subquery, so they narrow the
            ' movement sums but not the AccountBalance opening figures.
            If CmbUserName.SelectedValue = 0 Then
            Else
                Se &= "  And UserID = @UserID"
            End If
            If CmbCostCenter.SelectedValue = "0" Then
            Else
                Dim intR As String
                Dim TCh As String
                ' The cost center filter covers every ID returned by LoadTreeCostCenter for the
                ' selection, not only the selected one.
                intR = Clsmain.LoadTreeCostCenter(CmbCostCenter.SelectedValue, "")
                TCh = " And CostCenterID  in (" & intR & ") "
                Se += TCh
            End If
            ' Connection 
            Dim Conn = New SqlConnection
            Conn.ConnectionString = SqlConstring
            Dim com As SqlCommand
            com = New SqlCommand
            com.Connection = Conn
            com.Parameters.AddWithValue("@FinancialID", FinancialID)
            com.Parameters.AddWithValue("@BranchID", BranchID)
            com.Parameters.AddWithValue("@AccID", AccIDF)
            com.Parameters.AddWithValue("@StartDate", StartfromtheDate)
            com.Parameters.AddWithValue("@EndDate", Endwiththedate)
            com.Parameters.AddWithValue("@UserID", CmbUserName.SelectedValue & "")
            Dim dr As SqlDataReader

            If Conn.State = ConnectionState.Closed Then Conn.Open()

            ' Get Total Debit Start balance Form Account Balance
            If Type = "D" Then
                com.CommandText = "Select Sum(StartDebit) as N From AccountBalance where FinancialID=@FinancialID and BranchID=@BranchID and AccID=@AccID"
                ' Get Total Crddit Start balance Form Account Balance
            ElseIf Type = "C" Then
                com.CommandText = "Select Sum(StartCredit) as N From AccountBalance where FinancialID=@FinancialID and BranchID=@BranchID and AccID=@AccID"
                ' Get Debit Total from and to and selected type from Table MoveGaidDetails
            ElseIf Type = "RCD" Then
                ' The date test compares text built from DateGr and TimeGa against the "yyyy/MM/dd
                ' HH:mm" strings, so the ordering only holds while stored dates and times share
                ' that layout. Only movements with Done='True' are counted.
                com.CommandText = "Select Sum(DebitLocal) as N From MoveGaidDetails where AccID=@AccID and GaneralType In (" & Frm & ") and MovementID in (Select MoveID from MoveGaid where  FinancialID=@FinancialID and BranchID=@BranchID  And Done='True' And MoveGaidDetails.DateGr +' '+ MoveGaid.TimeGa  BETWEEN @StartDate AND @EndDate " & Se & ")"
                ' Get Credit Total from and to and selected type from Table MoveGaidDetails
            ElseIf Type = "RCC" Then
                com.CommandText = "Select Sum(CreditLocal) as N From MoveGaidDetails where AccID=@AccID and GaneralType In (" & Frm & ") and MovementID in (Select MoveID from MoveGaid where  FinancialID=@FinancialID and BranchID=@BranchID  And Done='True' And MoveGaidDetails.DateGr +' '+ MoveGaid.TimeGa  BETWEEN @StartDate AND @EndDate " & Se & ")"
                ' Get Debit Total before the selected start date
            ElseIf Type = "PRCD" Then
                ' A movement stamped exactly at the start date falls in the period sums, not here.
                ' This test is strictly less than, while the period queries use BETWEEN, which
                ' includes both ends.
                com.CommandText = "Select Sum(DebitLocal) as N From MoveGaidDetails where AccID=@AccID and MovementID in (Select MoveID from MoveGaid where  FinancialID=@FinancialID and BranchID=@BranchID And Done='True'  And MoveGaidDetails.DateGr +' '+ MoveGaid.TimeGa  < @StartDate " & Se & ")"
                ' Get Credit Total before the selected start date
            ElseIf Type = "PRCC" Then
                com.CommandText = "Select Sum(CreditLocal) as N From MoveGaidDetails where AccID=@AccID and MovementID in (Select MoveID from MoveGaid where  FinancialID=@FinancialID and BranchID=@BranchID And Done='True' And MoveGaidDetails.DateGr +' '+ MoveGaid.TimeGa  < @StartDate " & Se & ")"
            End If
            dr = com.ExecuteReader
            If dr.Read Then
                ' With no matching rows SUM returns NULL, which ToString turns into an empty
                ' string and Val into 0.
                SumNet = Val(dr("N").ToString)
            End If
            dr.Close()
            Conn.Close()

        Catch ex As Exception

        End Try
    End Function

    Sub FillDataGrid()
        Dim FrmW As New Classes.FrmPleaseWait
        FrmW.Show()
        ' Lets the wait form paint before the queries block the UI thread.
        Application.DoEvents()
        ' This query gives the CashBook table its columns from MoveGaidDetails. The report rows
        ' are then built in memory by FillGridSearch.
        Ad = New SqlDataAdapter("Select Details,DebitLocal,CreditLocal,DocNo,GaneralType from MoveGaidDetails where ID =0", SqlConstring)
        cmd = New SqlCommandBuilder(Ad)
        ' Clearing keeps the table and its columns but drops the rows from the last run.
        Tb.Clear()
        Ad.Fill(Tb, "CashBook")
        FillGridSearch()
        MoveRow()
        Clsmain.DBOperation()
        FrmW.Close()
    End Sub

    Private Sub MoveRow()
        Try
            If DGVINVOICE.Rows.Count > 0 Then
                ' Moves to the last row so the current balance is in view.
                DGVINVOICE.CurrentCell = DGVINVOICE.Item("Details", DGVINVOICE.Rows.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other overload, this one reads the grid cells and does not filter by GaneralType.
    ''' TN is the starting value, so with TN "10" and cells 5 and 2.5 it returns 17.5.
    ''' </summary>
    Public Function SUMTotal(ByVal TN As String, ByVal G As String)
        For Each R As DataGridViewRow In Me.DGVINVOICE.Rows
            If IsDBNull(R.Cells(G & "").Value) = True Then Continue For
            TN = Val(R.Cells(G & "").Value) + Val(TN)
        Next
        Return Math.Round(Val(TN), 2)
    End Function

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The function returns no value, so it yields False and the keys still go on to normal
    ''' processing. F7 and F4 act only while their buttons are enabled.
    ''' </summary>
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F7 Then
            If BtnShow.Enabled = True Then
                FillDataGrid()
            End If
        End If
        If keyData = Keys.F4 Then
            If BtnPrint.Enabled = True Then
                BTNPRINTED()
            Else
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function

    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog for cell value
    ''' errors.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try

        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        FillDataGrid()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BTNPRINTED()
    End Sub

    Public Function BTNPRINTED()
        Try

            Dim StartfromtheDate As String = Format("yyyy/MM/dd HH:mm", DTFrom.Text & " " & FromTime.Text)
            Dim Endwiththedate As String = Format("yyyy/MM/dd HH:mm", DTTo.Text & " " & ToTime.Text)

            Dim BrNameCom As String = ""
            Dim ReportName As String = ""
            Dim PrVOne As String = ""
            ' Only "ar-Sa" and "en-Us" select a report file and branch name.
            If currentLanguage = "ar-Sa" Then
                ReportName = Application.StartupPath & "\BookDay.rpt"
                PrVOne = " تقرير الحركة اليومية  من تاريخ : " & DTFrom.Text & " إلى تاريخ : " & DTTo.Text & ""
                BrNameCom = Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaName", "BWCode", BranchID)
            ElseIf currentLanguage = "en-Us" Then
                ReportName = Application.StartupPath & "\BookDayEng.rpt"
                PrVOne = " Report Daily Movement   From Date : " & DTFrom.Text & " To Date : " & DTTo.Text & ""
                BrNameCom = Clsmain.GetEnter4("BranchsAndWarehouse", "BWBrWaNameEng", "BWCode", BranchID)
            End If

            Dim RP As New Reports.ClsReport
            ' The report prints Tb as last filled by Show, so filter changes made after the last
            ' Show do not appear in it.
            RP.SetvaluesForReport("", Tb, ReportName, "CashBook")
            Dim FrmR As New Reports.FrmMainReport
            FrmR.GetValue(9, PrVOne, CmbFund.Text, BrNameCom, "")
            FrmR.Show()
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Runs on Shown, after Load has filled the combo boxes and set their filters.
    ''' </summary>
    Private Sub FrmMovementBook_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        FillDataGrid()
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCostCenter.SelectedIndexChanged

    End Sub
End Class
