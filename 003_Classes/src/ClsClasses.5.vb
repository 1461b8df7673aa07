' Reads monthly per-branch totals, posting flags and combo box lists from the SQL Server database,
' and walks a parent/child hierarchy stored in MainData. Each query method builds its own
' connection or data adapter from the shared SqlConstring and runs one statement. It then either
' returns a scalar or binds a DataTable to a caller-supplied combo object through late binding.
' The tree methods share the class-level Tb1: LoadTreeGroup or LoadTreeCostCenter must fill it
' before AddParrentNodeCostCenter and the recursive PopulateTreeViewCosteCenter read it. Together
' they produce a comma-separated ID list. Most methods swallow errors, so callers get a default
' value or an unchanged combo instead of an exception.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.IO
Imports System.Management
Partial Public Class ClsClasses

    ''' <summary>
    ''' Returns one rounded figure for a branch, for one calendar month inside the DF..DT range. T
    ''' picks the statement: a count or sum over AllInvoices for a FrmValue, a signed net of two
    ''' FrmValues, a balance from TrialBal or MoveGaidDetails, a profit total, fixed-asset or
    ''' expense sums. Any failure, including a T with no matching branch, returns 0.
    ''' </summary>
    Public Function SumChartBranches(Month As String, DF As String, DT As String, T As String, BraID As String) As Double

        Dim I1 As Double

        Try
            I1 = 0

            Dim CN As New SqlClient.SqlConnection
            CN.ConnectionString = SqlConstring
            Dim CM As New SqlClient.SqlCommand
            CM.Connection = CN
            ' The four values are bound once and shared by every statement below. A given
            ' statement may use only some of them.
            CM.Parameters.AddWithValue("@Month", Month)
            CM.Parameters.AddWithValue("@DF", DF)
            CM.Parameters.AddWithValue("@DT", DT)
            CM.Parameters.AddWithValue("@BraID", BraID)
            ' The connection is created just above, so it is always closed here and is always
            ' opened.
            If CN.State = ConnectionState.Closed Then
                CN.Open()
            End If
            If T = "0" Then
                ' Rows must match both the month number and the DF..DT range. If the range spans
                ' several years, the same month from each of those years is included.
                CM.CommandText = "SELECT count(*) FROM AllInvoices where (select month(DateGr))=@Month and BranchID=@BraID and DateGr >=@DF and DateGr<=@DT and FrmValue=9 "
            ElseIf T = "1" Then
                CM.CommandText = "SELECT sum(NetInv) FROM AllInvoices where (select month(DateGr))=@Month and BranchID=@BraID and DateGr >=@DF and DateGr<=@DT and FrmValue=9"

            ElseIf T = "2" Then
                CM.CommandText = "SELECT count(*) FROM AllInvoices where (select month(DateGr))=@Month and BranchID=@BraID and DateGr >=@DF and DateGr<=@DT and FrmValue=10"
            ElseIf T = "3" Then
                CM.CommandText = "SELECT sum(NetInv) FROM AllInvoices where (select month(DateGr))=@Month and BranchID=@BraID and DateGr >=@DF and DateGr<=@DT and FrmValue=10"


            ElseIf T = "4" Then
                CM.CommandText = "SELECT count(*) FROM AllInvoices where (select month(DateGr))=@Month and BranchID=@BraID and DateGr >=@DF and DateGr<=@DT and FrmValue=12 "
            ElseIf T = "5" Then
                CM.CommandText = "SELECT sum(NetInv) FROM AllInvoices where (select month(DateGr))=@Month and BranchID=@BraID and DateGr >=@DF and DateGr<=@DT and FrmValue=12"

            ElseIf T = "6" Then
                CM.CommandText = "SELECT count(*) FROM AllInvoices where (select month(DateGr))=@Month and BranchID=@BraID and DateGr >=@DF and DateGr<=@DT and FrmValue=13"
            ElseIf T = "7" Then
                CM.CommandText = "SELECT sum(NetInv) FROM AllInvoices where (select month(DateGr))=@Month and BranchID=@BraID and DateGr >=@DF and DateGr<=@DT and FrmValue=13"


            ElseIf T = "8" Then
                ' The account ID returned by GetEnter4 is spliced into the text as a quoted
                ' literal. Only rows for that single account are summed, as Debit minus Credit. T
                ' "9" does the same with Credit minus Debit.
                CM.CommandText = "SELECT isnull(sum(Debit-Credit),0) FROM TrialBal where (select month(DateGr))=@Month and BranchID=@BraID and DateGr >=@DF and DateGr<=@DT and AccID ='" & GetEnter4("MainAccCompany", "AccountID", "AccountValue", "22") & "'"
            ElseIf T = "9" Then
                CM.CommandText = "SELECT isnull(sum(Credit-Debit),0) FROM TrialBal where (select month(DateGr))=@Month and BranchID=@BraID and DateGr >=@DF and DateGr<=@DT and AccID ='" & GetEnter4("MainAccCompany", "AccountID", "AccountValue", "23") & "'"

            ElseIf T = "10" Then
                CM.CommandText = "SELECT isnull(sum(NetTotal-NetCostPriceTotal),0) FROM ViewProfitItems where (select month(DateGr))=@Month and BranchID=@BraID and DateGr >=@DF and DateGr<=@DT"

            ElseIf T = "11" Then
                ' Nets two FrmValues against each other. For example, FrmValue 9 rows totalling
                ' 500 and FrmValue 10 rows totalling 120 give 380. SUM over no rows yields NULL,
                ' which later reads as 0.
                CM.CommandText = "SELECT  Sum(Case when FrmValue=9 then NetInv else -NetInv end) FROM AllInvoices where (select month(DateGr))=@Month and BranchID=@BraID and DateGr >=@DF and DateGr<=@DT and FrmValue in(9,10)"
            ElseIf T = "12" Then
                CM.CommandText = "SELECT  Sum(Case when FrmValue=12 then NetInv else -NetInv end) FROM AllInvoices where (select month(DateGr))=@Month and BranchID=@BraID and DateGr >=@DF and DateGr<=@DT and FrmValue in(12,13)"

            ElseIf T = "13" Then
                CM.CommandText = "SELECT sum(NetInv) FROM AllInvoices where (select month(DateGr))=@Month and BranchID=@BraID and DateGr >=@DF and DateGr<=@DT and FrmValue=5"
            ElseIf T = "14" Then
                CM.CommandText = "SELECT sum(NetInv) FROM AllInvoices where (select month(DateGr))=@Month and BranchID=@BraID and DateGr >=@DF and DateGr<=@DT and FrmValue=6"
            ElseIf T = "15" Then
                CM.CommandText = "SELECT Count(*) FROM FxiedAssets where (select month(PurchaseDate))=@Month and BranchID=@BraID and PurchaseDate >=@DF and PurchaseDate<=@DT"

            ElseIf T = "16" Then
                CM.CommandText = "SELECT sum(PurchasePrice) FROM FxiedAssets where (select month(PurchaseDate))=@Month and BranchID=@BraID and PurchaseDate >=@DF and PurchaseDate<=@DT"

            ElseIf T = "17" Then
                CM.CommandText = "SELECT sum(Amount) FROM ExpensesPurchase_Sales where (select month(DateGr))=@Month and BranchID=@BraID and DateGr >=@DF and DateGr<=@DT and TypeFrm=9"
            ElseIf T = "18" Then
                CM.CommandText = "SELECT sum(Amount) FROM ExpensesPurchase_Sales where (select month(DateGr))=@Month and BranchID=@BraID and DateGr >=@DF and DateGr<=@DT and TypeFrm=12"
            ElseIf T = "19" Then
                CM.CommandText = "SELECT  Sum(Case when FrmValue=9 then TaxAmount else -TaxAmount end) FROM AllInvoices where (select month(DateGr))=@Month and BranchID=@BraID and DateGr >=@DF and DateGr<=@DT and FrmValue in(9,10)"
            ElseIf T = "20" Then
                CM.CommandText = "SELECT  Sum(Case when FrmValue=9 then TaxAmount else -TaxAmount end) FROM AllInvoices where (select month(DateGr))=@Month and BranchID=@BraID and DateGr >=@DF and DateGr<=@DT and FrmValue in(12,13)"
            ElseIf T = "21" Then
                ' FinancialID is concatenated into the text, not bound. Only lines of MoveGaid
                ' headers for this branch with Done='True' count. Account IDs come from
                ' ProviderCustomers with FrmValueCust 0; T "22" uses FrmValueCust 1, and T "23"
                ' uses MainData accounts with MFrmValue 0.
                CM.CommandText = "Select isnull(SUM(DebitLocal-CreditLocal),0)  from MoveGaidDetails where MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " and BranchID=@BraID and Done='True') and (select month(DateGr))=@Month and DateGr >=@DF and DateGr<=@DT and accID in (select AccID  FROM ProviderCustomers where BranchID=@BraID and FrmValueCust=0)"
            ElseIf T = "22" Then
                CM.CommandText = "Select isnull(SUM(DebitLocal-CreditLocal),0)  from MoveGaidDetails where MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " and BranchID=@BraID and Done='True') and (select month(DateGr))=@Month and DateGr >=@DF and DateGr<=@DT and accID in (select AccID  FROM ProviderCustomers where BranchID=@BraID and FrmValueCust=1)"
            ElseIf T = "23" Then
                CM.CommandText = "Select isnull(SUM(DebitLocal-CreditLocal),0)  from MoveGaidDetails where MovementID in (Select MoveID from MoveGaid where FinancialID=" & FinancialID & " and BranchID=@BraID and Done='True') and (select month(DateGr))=@Month and DateGr >=@DF and DateGr<=@DT and accID in (select MAccID  FROM MainData where MBranchID=@BraID and MFrmValue=0)"
            End If
            ' If T matched no branch above, CommandText is still empty and ExecuteReader throws.
            ' The catch then leaves I1 at 0.
            Dim DR5 As SqlClient.SqlDataReader = CM.ExecuteReader
            If DR5.Read Then
                ' Val parses the text form of the scalar. A NULL sum becomes "" and then 0.
                ' Math.Round with 0 digits rounds to even, so 1234.5 becomes 1234 and 1235.5
                ' becomes 1236.
                I1 = Math.Round(Val(DR5.Item(0).ToString), 0)
            End If
            CM.Dispose()
            DR5.Close()
            CN.Close()

        Catch ex As Exception

        End Try

        Return I1
    End Function

    ''' <summary>
    ''' Loads the MainData rows for form value Frm into Tb1, then collects GroupID and its
    ''' descendants into Childs. It returns the same string, typed as Object because no return type
    ''' is declared.
    ''' </summary>
    Public Function LoadTreeGroup(GroupID As String, ByRef Childs As String, Frm As String)

        Ad1 = New SqlClient.SqlDataAdapter("select MDCode,MDCodeID,PerNo from MainData where MFrmValue=@Frm", SqlConstring)
        Ad1.SelectCommand.Parameters.AddWithValue("@Frm", Frm)
        cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
        ' Fill adds rows to an existing table, so clearing first stops rows from an earlier load
        ' (another Frm or branch) from joining this tree walk.
        Tb1.Clear()
        Ad1.Fill(Tb1)
        AddParrentNodeCostCenter(GroupID, Childs)
        ' Childs is empty only when GroupID is empty. Its filter then fails and the catch leaves
        ' "". Assigning the integer -1 stores "-1", so a caller's IN list still parses.
        If Childs = "" Then
            Childs = -1
        End If

        Return Childs
    End Function



    Public Sub FILLCOMBOBOX6TREE(TABLE As String, FIELD As String, FIELD1 As String, FIELD2 As String, FIELD3 As String, COMBO As Object)
        Try
            Dim RF As New DataSet
            Dim Sqy As String = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE  " & FIELD2 & "=@Field3 and " & FIELD1 & " Not In (Select PerNo from MainData where MFrmValue=@Field3) "
            Dim ad3 As New SqlDataAdapter(Sqy, SqlConstring)
            ad3.SelectCommand.Parameters.AddWithValue("@Field3", FIELD3)
            ad3.Fill(RF, "TBL")
            ' The combo members are assigned only after Fill succeeds, so a failed query leaves
            ' the combo's previous list in place.
            COMBO.DataSource = RF.Tables("TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            ad3.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds a new file name of nine random digits plus the original extension. For example,
    ''' "photo.jpg" gives li=5 and le=4, so S1=".jpg" and the result looks like "483920117.jpg". A
    ''' name without a dot gives li=-1, and Substring throws; nothing here catches it.
    ''' </summary>
    Public Function getRandomRename(ByVal s As String) As String
        Dim S1 As String
        S1 = "" 'Get only the file extension from s
        Dim li As Integer = s.LastIndexOf(".")
        Dim le As Integer = s.Length - li
        S1 = s.Substring(li, le) 'Randomize the time for no repetition
        ' Randomize seeds only VB's Rnd function. It has no effect on the System.Random instance
        ' created next.
        Randomize() 'And random function
        Dim r As New Random()
        ' Next excludes its upper bound, so the number is always nine digits, from 111111111 to
        ' 999999998.
        Dim j As Double = CDbl(r.Next(111111111, 999999999)) 'rename to extension...
        getRandomRename = j.ToString + S1
    End Function
    ''' <summary>
    ''' Builds the same ID list as LoadTreeGroup, from MainData rows with MFrmValue 5 in the current
    ''' BranchID. BranchID is concatenated into the query text rather than bound.
    ''' </summary>
    Public Function LoadTreeCostCenter(CostRID As String, ByRef Childs As String)

        Ad1 = New SqlClient.SqlDataAdapter("select MDCode,MDCodeID,PerNo from MainData where MFrmValue=5 and MBranchID=" & BranchID & "", SqlConstring)
        cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
        Tb1.Clear()
        Ad1.Fill(Tb1)
        AddParrentNodeCostCenter(CostRID, Childs)
        If Childs = "" Then
            Childs = -1
        End If

        Return Childs
    End Function
    ''' <summary>
    ''' Starts the list with CostID itself. If no Tb1 row has PerNo equal to CostID, it stops there,
    ''' so "5" with no children yields just "5". Otherwise it appends the first matching child's
    ''' MDCode and hands off to the recursive walk. Tb1 must already be filled by one of the
    ''' loaders.
    ''' </summary>
    Private Sub AddParrentNodeCostCenter(CostID As String, ByRef Childs As String)
        Try

            Childs = CostID & ""

            ' DataTable.Select parses this as a filter expression with CostID as an unquoted
            ' literal. An empty CostID produces an invalid expression, and the catch then leaves
            ' Childs as "".
            Dim SS As String = "PerNo=" & CostID & ""
            Dim DR As DataRow() = Tb1.Select(SS)

            If DR.Length > 0 Then
                Childs = Childs & "," & DR(0)("MDCode").ToString.Trim
            Else
                Exit Sub
            End If

            PopulateTreeViewCosteCenter(CostID, Childs)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns every Tb1 row whose PerNo equals ParrentID, which are the direct children in the
    ''' MainData hierarchy.
    ''' </summary>
    Private Function GetChildsCostCenter(ByVal ParrentID As String) As DataRow()
        Dim SS As String = "PerNo=" & ParrentID & ""
        Dim DR As DataRow() = Tb1.Select(SS)
        Return DR
    End Function
    ''' <summary>
    ''' Depth-first walk. Each child's MDCode is appended, then that child's own children are
    ''' appended before its next sibling. There is no visited set, so PerNo links must form a tree
    ''' or the recursion never ends.
    ''' </summary>
    Private Sub PopulateTreeViewCosteCenter(ByVal ParrentID As String, ByRef Childs As String)
        Dim ChildsTable() = GetChildsCostCenter(ParrentID)
        For Each ChildRow As DataRow In ChildsTable
            Childs = Childs & "," & ChildRow("MDCode").ToString.Trim
            PopulateTreeViewCosteCenter(ChildRow("MDCode").ToString.Trim, Childs)
        Next
    End Sub
    ''' <summary>
    ''' Returns True when at least one MainDataDefault row with MDDFrmValue 4 has PostAuto set and
    ''' MDDValueNo equal to FrmValueR. No row, or any error, gives False.
    ''' </summary>
    Public Function GetPostDoc(FrmValueR As String) As Boolean
        Dim I3 As Boolean
        Try
            I3 = False
            Dim CN As New SqlClient.SqlConnection
            CN.ConnectionString = SqlConstring
            Dim CM As New SqlClient.SqlCommand
            CM.Connection = CN
            If CN.State = ConnectionState.Closed Then
                CN.Open()
            End If

            CM.CommandText = "SELECT Count(*) as N FROM MainDataDefault WHERE  PostAuto='True' and MDDFrmValue=4 and MDDValueNo=@FrmValueR"
            CM.Parameters.AddWithValue("@FrmValueR", FrmValueR)

            Dim DR1 As SqlClient.SqlDataReader = CM.ExecuteReader
            If DR1.Read Then
                If Val(DR1.Item("N").ToString) > 0 Then
                    I3 = True
                Else
                    I3 = False
                End If
            End If
            CM.Dispose()
            DR1.Close()
            CN.Close()

        Catch ex As Exception
        End Try
        Return I3
    End Function



    ''' <summary>
    ''' Checks whether AccNo appears as an exact item in the comma-separated PermissionStringAcc.
    ''' "1201" against "1101,1201" is True, but " 1201" is not, since nothing is trimmed. An empty
    ''' AccNo is always False.
    ''' </summary>
    Public Function GetBalanceAcc(AccNo As String, PermissionStringAcc As String) As Boolean
        Dim Res As Boolean = False
        Dim vArr As Array
        vArr = PermissionStringAcc.Split(",")
        For i As Integer = 0 To vArr.Length() - 1
            If AccNo <> "" Then
                If AccNo = vArr(i) Then
                    Res = True
                    Exit For
                End If
            End If
        Next
        Return Res
    End Function

    ''' <summary>
    ''' Binds distinct item fields for items whose TypeItems is in Ty and that have a Quantity row
    ''' in branch FIELD2. Ty is pasted into the IN list, so it must already be a valid
    ''' comma-separated list such as "1,2".
    ''' </summary>
    Public Sub FILLCOMBOBOXNEW6OnlyP(FIELD As String, FIELD1 As String, FIELD2 As String, COMBO As Object, COMBO1 As Object, Ty As String)
        Try
            Dim RF As New DataSet
            Dim Sqy As String = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM Items  where TypeItems in  (" & Ty & ") and ItemID in (Select ItemID from Quantity where BranchID=@BranchID) "

            Dim ad3 As New SqlDataAdapter(Sqy, SqlConstring)
            ad3.SelectCommand.Parameters.AddWithValue("@BranchID", FIELD2)
            ad3.Fill(RF, "TBL")
            COMBO.DataSource = RF.Tables("TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1

            ' The second combo gets the same DataTable but shows FIELD1 as its text. It therefore
            ' lists the codes of the same rows.
            COMBO1.DataSource = RF.Tables("TBL")
            COMBO1.DisplayMember = FIELD1
            COMBO1.ValueMember = FIELD1

            ad3.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Without permission 133, the list is cut to one row: the row whose ID equals the table's
    ''' maximum FIELD1 when InvNo is empty, or the rows whose ItemID is InvNo. With 133, every
    ''' distinct row is listed.
    ''' </summary>
    Public Sub FILLCOMBOBOXORDERUSER4(TABLE As String, FIELD As String, FIELD1 As String, COMBO As Object, InvNo As String, PermissionStringR As String)
        Try
            Dim RF As New DataSet
            Dim sqy As String = ""
            Dim SS2 As String = ""
            If ClsPer.HasPermission(PermissionStringR, 133) = False Then
                ' In VB, a Nothing string compares equal to "", so a null InvNo also takes the
                ' maximum-row branch.
                If InvNo = "" Then
                    SS2 = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " Where ID in (Select Max(" & FIELD1 & ") FROM " & TABLE & ") Order By ID"
                Else
                    SS2 = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " Where ItemID=@InvNo Order By ID"
                End If
            Else
                SS2 = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " Order By ID"
            End If
            Dim ad3 As New SqlDataAdapter(SS2, SqlConstring)
            ' @InvNo is bound in every branch. Statements that never mention it still run, and
            ' If(InvNo, "") turns Nothing into "" so AddWithValue gets a value.
            ad3.SelectCommand.Parameters.AddWithValue("@InvNo", If(InvNo, ""))
            ad3.Fill(RF, "TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            COMBO.DataSource = RF.Tables("TBL")
            ad3.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Two permissions combine here. Without 133, a given InvNo limits rows to FIELD=InvNo, while
    ''' an empty InvNo keeps only the highest FIELD1. Without 134, both that maximum and the main
    ''' list are limited to rows whose UserID is UserLoginID. For example, lacking both with an
    ''' empty InvNo returns only the current user's latest record where FIELD2 equals FIELD3.
    ''' </summary>
    Public Sub FILLCOMBOBOXUSER6(TABLE As String, FIELD As String, FIELD1 As String, FIELD2 As String, FIELD3 As String, COMBO As Object, InvNo As String, PermissionStringR As String)
        Try
            Dim RF As New DataSet
            Dim sqy As String = ""
            Dim SS2 As String = ""
            If ClsPer.HasPermission(PermissionStringR, 133) = False Then
                If InvNo <> "" Then
                    SS2 = " And  " & FIELD & "=@InvNo"
                Else
                    If ClsPer.HasPermission(PermissionStringR, 134) = True Then
                        SS2 = " And " & FIELD1 & " in (Select Max(" & FIELD1 & ") FROM " & TABLE & " WHERE  " & FIELD2 & "=@Field3) "
                    Else
                        SS2 = " And " & FIELD1 & " in (Select Max(" & FIELD1 & ") FROM " & TABLE & " WHERE  " & FIELD2 & "=@Field3 and UserID=" & UserLoginID & ") "
                    End If
                End If
            End If

            ' SS2 is appended after the base filter, so its extra AND conditions narrow the rows
            ' this base query already selects.
            If ClsPer.HasPermission(PermissionStringR, 134) = True Then
                sqy = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE  " & FIELD2 & "=@Field3 " & SS2 & " order by " & FIELD1 & " "
            Else
                sqy = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE  " & FIELD2 & "=@Field3 and UserID=" & UserLoginID & " " & SS2 & " order by " & FIELD1 & " "
            End If
            Dim ad3 As New SqlDataAdapter(sqy, SqlConstring)
            ad3.SelectCommand.Parameters.AddWithValue("@Field3", If(FIELD3, ""))
            ad3.SelectCommand.Parameters.AddWithValue("@InvNo", If(InvNo, ""))
            ad3.Fill(RF, "TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            COMBO.DataSource = RF.Tables("TBL")
            ad3.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same permission logic as FILLCOMBOBOXUSER6, with one more condition, FIELD4 = FIELD5,
    ''' applied in both the base query and the maximum subquery. FIELD5 is pasted as SQL text, so it
    ''' must be a number, a quoted literal or a column name.
    ''' </summary>
    Public Sub FILLCOMBOBOXUSER8(TABLE As String, FIELD As String, FIELD1 As String, FIELD2 As String, FIELD3 As String, FIELD4 As String, FIELD5 As String, COMBO As Object, InvNo As String, PermissionStringR As String)
        Try
            Dim RF As New DataSet
            Dim sqy As String = ""
            Dim SS2 As String = ""
            If ClsPer.HasPermission(PermissionStringR, 133) = False Then
                If InvNo <> "" Then
                    SS2 = " And  " & FIELD & "=@InvNo"
                Else
                    If ClsPer.HasPermission(PermissionStringR, 134) = True Then
                        SS2 = " And " & FIELD1 & " in (Select Max(" & FIELD1 & ") FROM " & TABLE & " WHERE  " & FIELD2 & "=@Field3 and " & FIELD4 & "= " & FIELD5 & ") "
                    Else
                        SS2 = " And " & FIELD1 & " in (Select Max(" & FIELD1 & ") FROM " & TABLE & " WHERE  " & FIELD2 & "=@Field3 and " & FIELD4 & "= " & FIELD5 & " and UserID=" & UserLoginID & ") "
                    End If
                End If
            End If

            If ClsPer.HasPermission(PermissionStringR, 134) = True Then
                sqy = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE  " & FIELD2 & "=@Field3 and " & FIELD4 & "= " & FIELD5 & " " & SS2 & " Order By  " & FIELD1 & " "
            Else
                sqy = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE  " & FIELD2 & "=@Field3 and " & FIELD4 & "= " & FIELD5 & " and UserID=" & UserLoginID & " " & SS2 & " Order By  " & FIELD1 & " "
            End If
            Dim ad3 As New SqlDataAdapter(sqy, SqlConstring)
            ad3.SelectCommand.Parameters.AddWithValue("@Field3", If(FIELD3, ""))
            ad3.SelectCommand.Parameters.AddWithValue("@InvNo", If(InvNo, ""))
            ad3.Fill(RF, "TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            COMBO.DataSource = RF.Tables("TBL")
            ad3.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Works like FILLCOMBOBOXUSER8 but also keeps only vouchers with at most one
    ''' AllVouchersDetails row. That subquery names AllVouchers.VoucherID, so TABLE must be
    ''' AllVouchers for the statement to compile.
    ''' </summary>
    Public Sub FILLCOMBOBOXVOUVHAERSUSER8(TABLE As String, FIELD As String, FIELD1 As String, FIELD2 As String, FIELD3 As String, FIELD4 As String, FIELD5 As String, COMBO As Object, InvNo As String, PermissionStringR As String)
        Try
            Dim RF As New DataSet
            Dim sqy As String = ""
            Dim SS2 As String = ""
            If ClsPer.HasPermission(PermissionStringR, 133) = False Then
                If InvNo <> "" Then
                    SS2 = " And  " & FIELD & "=@InvNo"
                Else
                    If ClsPer.HasPermission(PermissionStringR, 134) = True Then
                        ' The maximum subquery does not apply the detail-count condition. If the
                        ' latest matching voucher has two or more detail rows, the filtered list
                        ' comes back empty.
                        SS2 = " And " & FIELD1 & " in (Select Max(" & FIELD1 & ") FROM " & TABLE & " WHERE  " & FIELD2 & "=@Field3 and " & FIELD4 & "= " & FIELD5 & ") "
                    Else
                        SS2 = " And " & FIELD1 & " in (Select Max(" & FIELD1 & ") FROM " & TABLE & " WHERE  " & FIELD2 & "=@Field3 and " & FIELD4 & "= " & FIELD5 & " and UserID=" & UserLoginID & ") "
                    End If
                End If
            End If

            If ClsPer.HasPermission(PermissionStringR, 134) = True Then
                sqy = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE  " & FIELD2 & "=@Field3 and " & FIELD4 & "= " & FIELD5 & " and (select COUNT(*) from AllVouchersDetails where AllVouchersDetails.VoucherID=AllVouchers.VoucherID)<=1 " & SS2 & " order by " & FIELD1 & " "
            Else
                sqy = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE  " & FIELD2 & "=@Field3 and " & FIELD4 & "= " & FIELD5 & " and (select COUNT(*) from AllVouchersDetails where AllVouchersDetails.VoucherID=AllVouchers.VoucherID)<=1 and UserID=" & UserLoginID & " " & SS2 & " order by " & FIELD1 & " "
            End If
            Dim ad3 As New SqlDataAdapter(sqy, SqlConstring)
            ad3.SelectCommand.Parameters.AddWithValue("@Field3", If(FIELD3, ""))
            ad3.SelectCommand.Parameters.AddWithValue("@InvNo", If(InvNo, ""))
            ad3.Fill(RF, "TBL")
            COMBO.DisplayMember = FIELD
            COMBO.ValueMember = FIELD1
            COMBO.DataSource = RF.Tables("TBL")
            ad3.Dispose()
        Catch ex As Exception
        End Try
    End Sub

End Class
