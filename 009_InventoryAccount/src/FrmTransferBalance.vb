' Copies closing figures from an earlier database on the same server into the current database.
' Loading lists the candidate databases and branches. Saving validates the choices, reads the
' source FinancialYear table, asks for confirmation, then runs one transfer chosen by ComboBox1:
' mode 1 copies account balances into opening debit/credit and posts per-branch totals to one
' account, mode 2 copies available quantities into QuantityIn, and mode 3 copies average unit cost
' into opening cost. Each transfer reads through a connection string built from the selected list
' entry and writes through ModInventory_Account.SqlConstring. Modes 2 and 3 then run EditQtyStock
' to reconcile stock against invoice movements.
Imports System.Data.SqlClient
Imports Classes

Public Class FrmTransferBalance

    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Set on load from GetEnter4, but TransferProfit reads its own local copy instead of this
    ''' field.
    ''' </summary>
    Dim AccNo As String = ""
    ''' <summary>
    ''' Tb and Ad hold the per-branch totals in TransferProfit; the Load handler declares a local
    ''' Tb, so filling the branch combo does not touch this one.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Tb1 and Ad1 receive the source database's FinancialYear rows in LoadFileData.
    ''' </summary>
    Dim Tb1 As New DataSet
    Dim Ad1 As SqlDataAdapter
    Dim cmd1 As SqlCommandBuilder

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
            Me.Close()
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub

    ''' <summary>
    ''' Enter is turned into Tab to move focus, F5 saves and Escape closes, each only while its
    ''' button is enabled; the function returns its default False, so the key still reaches normal
    ''' processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If (keyData = Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If

        If (keyData = Keys.F5) Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            End If
        End If
        If keyData = (Keys.Escape) Then
            If BtnExit.Enabled = True Then
                Me.Close()
            End If
        End If

    End Function


    ''' <summary>
    ''' Mode values: 1 = balances plus branch totals, 2 = quantities, 3 = cost prices; each asks for
    ''' a Yes/No confirmation first.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = False Then
            Exit Sub
        End If

        ' Runs before the prompt, so an unreachable source database throws here before anything is
        ' written.
        LoadFileData()
        Dim Yn As String = ""
        If ComboBox1.SelectedIndex = 1 Then
            Yn = MessageBox.Show(Clsmain.GetMsg("RotetAccount"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If Yn = vbYes Then
                ' TransferDataBalance shows its completion message before TransferProfit starts,
                ' and the balances are written first.
                TransferDataBalance()
                TransferProfit()
            End If
        End If

        If ComboBox1.SelectedIndex = 2 Then
            Yn = MessageBox.Show(Clsmain.GetMsg("RotetQuntity"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If Yn = vbYes Then
                TransferDataQuntity()
            End If
        End If
        If ComboBox1.SelectedIndex = 3 Then
            Yn = MessageBox.Show(Clsmain.GetMsg("RotetPriceCost"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If Yn = vbYes Then
                TransferDataPrice()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Both checks always run; the result is False if either fails, and focus ends on the last
    ''' failing control.
    ''' </summary>
    Function Validations() As Boolean
        Validations = True
        If ListBoxNameDataBase.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("SelectFile"), Clsmain.GetMsg("HeaderRepN"))
            ListBoxNameDataBase.Focus()
            Validations = False
        End If
        ' Index 0 is the placeholder selected on load; it blocks saving without showing a message.
        If ComboBox1.SelectedIndex = 0 Then
            ComboBox1.Focus()
            Validations = False
        End If

    End Function

    Private Sub FrmTransferBalance_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' AccountValue entry 27 from MainAccCompany.
        AccNo = Clsmain.GetEnter4("MainAccCompany", "AccountID", "AccountValue", 27)
        Call BindDatabaseNames(False, ListBoxNameDataBase)

        Dim Sqlstring As String = ""
        Dim Tb As New DataSet
        ' Only BWType=0 rows are offered; a selected value of "0" later means no branch filter.
        Sqlstring = "SELECT BWCode,BWBrWaName,BWBrWaNameEng FROM BranchsAndWarehouse where BWType=0"
        Clsmain.filldataset(CmbBranchName, Tb, Sqlstring, "1")
        CmbBranchName.SelectedValue = ModInventory_Account.BranchID
        ' Starts on the placeholder mode so Validations rejects a save until a real mode is
        ' picked.
        ComboBox1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' AppTyp 0 uses Windows authentication and 1 the stored remote login; any other value leaves
    ''' the connection string empty.
    ''' </summary>
    Function LoadFileData()
        Dim sqlConstring As String = ""
        If AppTyp = 0 Then
            sqlConstring = "Server=" & DbPath & ";DataBase=" & ListBoxNameDataBase.Text & ";Integrated Security=True;"
        ElseIf AppTyp = 1 Then
            sqlConstring = "Server=" & DbPath & ";DataBase=" & ListBoxNameDataBase.Text & ";User ID=" & ModInventory_Account.UserIdRemote & ";Password=" & ModInventory_Account.UserPasswordRemote & ";"
        End If

        ' Fill opens and closes the connection itself, so no explicit Open is needed.
        Ad1 = New SqlClient.SqlDataAdapter("Select * from FinancialYear", sqlConstring)
        cmd1 = New SqlClient.SqlCommandBuilder(Ad1)
        Tb1.Clear()
        Ad1.Fill(Tb1, "File")
    End Function

    ''' <summary>
    ''' Items are added to cmbDataBase1, while the clearing acts on ListBoxNameDataBase; Load passes
    ''' the same list for both. Any failure in the query leaves the list empty without a message.
    ''' </summary>
    Private Sub BindDatabaseNames(ByVal sqlAuth As Boolean, ByVal cmbDataBase1 As ListBox)
        ListBoxNameDataBase.Items.Clear()
        ListBoxNameDataBase.Items.Remove(ListBoxNameDataBase.DisplayMember)
        Try
            Dim conn As New SqlConnection()
            Dim sqlConstring As String = ""

            Dim Tb As New DataSet

            Dim arr1 As Array
            Dim arr2 As Array
            Dim DataBName As String = ""
            Dim NameintialDataBase As String = ""

            If AppTyp = 0 Then
                ' DataBase is left empty so the login's default database is used; only
                ' server-level sys.databases is read.
                conn = New SqlConnection("Server=" & DbPath & ";DataBase=;Integrated Security=True;")
            ElseIf AppTyp = 1 Then
                conn = New SqlConnection("Server=" & DbPath & ";DataBase=;User ID=" & ModInventory_Account.UserIdRemote & ";Password=" & ModInventory_Account.UserPasswordRemote & ";")
            End If

            ' database_id above 4 skips the system databases; the current database is excluded by
            ' name, and HAS_DBACCESS keeps only those the login can open.
            Dim strSql As String = "SELECT * FROM sys.databases d WHERE d.database_id > 4 and name<>@DBName and HAS_DBACCESS(name) = 1 order by name"

            Dim da As New SqlDataAdapter(strSql, conn)
            da.SelectCommand.Parameters.AddWithValue("@DBName", ModInventory_Account.DBName)
            Tb.Clear()
            da.Fill(Tb, "T")

            Dim i As Integer = 0
            For i = 0 To Tb.Tables("T").Rows.Count - 1
                ' A name with no underscore makes arr1(1) or arr2(1) throw; this per-row catch
                ' skips that database and keeps going.
                Try
                    DataBName = Tb.Tables("T").Rows(i)("name")
                    NameintialDataBase = ModInventory_Account.DBName
                    arr1 = DataBName.Split("_")
                    arr2 = NameintialDataBase.Split("_")


                    ' The prefix before the first underscore must match and the current number
                    ' must be higher: with current Shop_2024, Shop_2023 is listed, while Shop_2025
                    ' and Other_2020 are not.
                    If arr2(0) = arr1(0) Then
                        If Val(arr2(1)) > Val(arr1(1)) Then
                            cmbDataBase1.Items.Add(Tb.Tables("T").Rows(i)("name"))
                        End If
                    End If
                Catch ex As Exception

                End Try
            Next
            da.Dispose()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Posts one figure per branch to the account from GetEnter4 entry 27, using totals read from
    ''' the selected database.
    ''' </summary>
    Sub TransferProfit()
        Dim AccNo As String = Clsmain.GetEnter4("MainAccCompany", "AccountID", "AccountValue", 27)
        ' When GetEnter4 yields "0" nothing is posted.
        If AccNo = "0" Then
            Exit Sub
        End If
        Dim sWhere As String = ""
        Dim sqlConstring As String = ""

        ' The branch filter is bound as a parameter; with "0" all BWType=0 branches except BWCode
        ' 0 are processed.
        If CmbBranchName.SelectedValue <> "0" Then
            sWhere = " and BWCode =@BranchID"
        End If

        If AppTyp = 0 Then
            sqlConstring = "Server=" & DbPath & ";DataBase=" & ListBoxNameDataBase.Text & ";Integrated Security=True;"
        ElseIf AppTyp = 1 Then
            sqlConstring = "Server=" & DbPath & ";DataBase=" & ListBoxNameDataBase.Text & ";User ID=" & ModInventory_Account.UserIdRemote & ";Password=" & ModInventory_Account.UserPasswordRemote & ";"
        End If

        ' Bala per branch = sum of (StartCredit − StartDebit + BalanceCredit − BalanceDebit) over
        ' accounts in TreeAccount with LevelAccount=1 and MainFinalAccount other than 2. This is
        ' credit minus debit, the opposite sign to TransferDataBalance.
        Ad = New SqlClient.SqlDataAdapter("Select BWCode,BWBrWaName,(Select Sum(isnull(StartCredit,0)-isnull(StartDebit,0)+isnull(BalanceCredit,0)-isnull(BalanceDebit,0)) as Bala FROM AccountBalance where BranchID=BranchsAndWarehouse.BWCode and AccID in (Select AccID from TreeAccount where MainFinalAccount<>2 and LevelAccount=1)) as Bala from BranchsAndWarehouse where BWCode <>0 and BWType=0 " & sWhere & " Order By BwCodeID", sqlConstring)
        If sWhere <> "" Then
            Ad.SelectCommand.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
        End If
        cmd = New SqlClient.SqlCommandBuilder(Ad)
        Tb.Clear()
        Ad.Fill(Tb, "BranchsAndWarehouse")
        Dim i As Integer = 0
        For i = 0 To Tb.Tables("BranchsAndWarehouse").Rows.Count - 1
            ' A non-negative total goes as the second argument and a negative one is negated into
            ' the first: Bala 1200 gives UpdateBalance(0, 1200, …), and Bala −300 gives
            ' UpdateBalance(300, 0, …).
            If Val(Tb.Tables("BranchsAndWarehouse").Rows(i)("Bala")) >= 0 Then
                Clsmain.UpdateBalance(0, Val(Tb.Tables("BranchsAndWarehouse").Rows(i)("Bala")), AccNo, Tb.Tables("BranchsAndWarehouse").Rows(i)("BWCode"))
            Else
                Clsmain.UpdateBalance(-1 * Val(Tb.Tables("BranchsAndWarehouse").Rows(i)("Bala")), 0, AccNo, Tb.Tables("BranchsAndWarehouse").Rows(i)("BWCode"))
            End If
        Next

    End Sub

    ''' <summary>
    ''' Copies each MainFinalAccount=2 account balance from the selected database into the opening
    ''' columns of AccountBalance in the current database, matched by AccID and BranchID.
    ''' </summary>
    Private Sub TransferDataBalance()

        Dim sWhere As String = ""
        If CmbBranchName.SelectedValue <> "0" Then
            sWhere = " and BranchID =@BranchID"
        End If

        Dim sqlConstring As String = ""
        Dim cn As New SqlConnection
        Dim cn1 As New SqlConnection
        Dim sSQL As String = ""
        Dim DS As New DataSet

        If AppTyp = 0 Then
            sqlConstring = "Server=" & DbPath & ";DataBase=" & ListBoxNameDataBase.Text & ";Integrated Security=True;"
        ElseIf AppTyp = 1 Then
            sqlConstring = "Server=" & DbPath & ";DataBase=" & ListBoxNameDataBase.Text & ";User ID=" & ModInventory_Account.UserIdRemote & ";Password=" & ModInventory_Account.UserPasswordRemote & ";"
        End If

        ' cn reads from the selected database; cn1 writes to the current database.
        cn = New SqlConnection(sqlConstring)

        If cn.State <> ConnectionState.Open Then
            cn.Open()
        End If

        cn1 = New SqlConnection(ModInventory_Account.SqlConstring)
        If cn1.State <> ConnectionState.Open Then
            cn1.Open()
        End If
        ' Balance is debit minus credit, counting both the start and movement columns.
        sSQL = "Select AccID,(StartDebit+BalanceDebit-StartCredit-BalanceCredit) AS Balance,BranchID from dbo.ViewChartOfAccount where  AccID <>'0' And MainFinalAccount=2 " & sWhere & ""
        Dim da As New SqlDataAdapter(sSQL, cn)
        If sWhere <> "" Then
            da.SelectCommand.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
        End If
        DS.Clear()
        da.Fill(DS, "Balance")

        ' A failing row ends the loop; rows already updated stay updated, nothing is rolled back,
        ' and the completion message still shows.
        Try
            For Each row As DataRow In DS.Tables("Balance").Rows
                ' Sign picks the column: Balance 300 sets StartDebit 300 and StartCredit 0, while
                ' Balance −150 sets StartDebit 0 and StartCredit 150. This is why Math.Abs is
                ' applied to the parameter.
                If Val(row("Balance")) >= 0 Then
                    sSQL = "UPDATE AccountBalance  SET StartDebit =@Balance,StartCredit =" & 0 & "   WHERE AccID=@AccID   And BranchID=@BranchID"
                Else
                    sSQL = "UPDATE AccountBalance  SET StartDebit =" & 0 & ",StartCredit =@Balance   WHERE AccID=@AccID And BranchID=@BranchID"

                End If
                Dim cmd4 As New SqlCommand(sSQL, cn1)
                cmd4.Parameters.AddWithValue("@Balance", Math.Abs(row("Balance")))
                cmd4.Parameters.AddWithValue("@AccID", row("AccID"))
                cmd4.Parameters.AddWithValue("@BranchID", row("BranchID"))
                ' Accounts with no matching AccountBalance row in the current database are not
                ' inserted; the UPDATE simply affects no rows.
                cmd4.ExecuteNonQuery()
            Next
        Catch ex As Exception
        End Try
        cn.Close()
        cn1.Close()

        MessageBox.Show(Clsmain.GetMsg("FinisedRotat"), Clsmain.GetMsg("HeaderRepN"))
    End Sub

    ''' <summary>
    ''' Sets QuantityIn in the current database to the QuantityAv each stock row had in the selected
    ''' database, then reconciles through EditQtyStock.
    ''' </summary>
    Private Sub TransferDataQuntity()

        Dim sWhere As String = ""

        If CmbBranchName.SelectedValue <> "0" Then
            sWhere = " and BranchID =@BranchID"
        End If

        Dim sqlConstring As String = ""
        Dim cn As New SqlConnection
        Dim cn1 As New SqlConnection
        Dim sSQL As String = ""
        Dim DS As New DataSet

        If AppTyp = 0 Then
            sqlConstring = "Server=" & DbPath & ";DataBase=" & ListBoxNameDataBase.Text & ";Integrated Security=True;"
        ElseIf AppTyp = 1 Then
            sqlConstring = "Server=" & DbPath & ";DataBase=" & ListBoxNameDataBase.Text & ";User ID=" & ModInventory_Account.UserIdRemote & ";Password=" & ModInventory_Account.UserPasswordRemote & ";"
        End If

        cn = New SqlConnection(sqlConstring)

        If cn.State <> ConnectionState.Open Then
            cn.Open()
        End If

        cn1 = New SqlConnection(ModInventory_Account.SqlConstring)

        If cn1.State <> ConnectionState.Open Then
            cn1.Open()
        End If

        ' Reads every Quantity row with a non-empty ItemID, optionally limited to one branch.
        sSQL = "Select * from Quantity where ItemID<>''" & sWhere & ""
        Dim da As New SqlDataAdapter(sSQL, cn)
        If sWhere <> "" Then
            da.SelectCommand.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
        End If
        DS.Clear()
        da.Fill(DS, "Quantity")

        Try
            For Each row As DataRow In DS.Tables("Quantity").Rows
                ' Rows match on ItemID, WareHouseID, BatchNo and BranchID; a batch absent from the
                ' current database is not created.
                sSQL = "UPDATE Quantity  SET QuantityIn =@QuantityAv  WHERE ItemID=@ItemID and WareHouseID=@WareHouseID and BatchNo=@BatchNo and BranchID=@BranchID"
                Dim cmd4 As New SqlCommand(sSQL, cn1)
                cmd4.Parameters.AddWithValue("@QuantityAv", row("QuantityAv"))
                cmd4.Parameters.AddWithValue("@ItemID", row("ItemID"))
                cmd4.Parameters.AddWithValue("@WareHouseID", row("WareHouseID"))
                cmd4.Parameters.AddWithValue("@BatchNo", row("BatchNo"))
                cmd4.Parameters.AddWithValue("@BranchID", row("BranchID"))
                cmd4.ExecuteNonQuery()
            Next
        Catch ex As Exception
        End Try
        cn.Close()
        cn1.Close()
        ' Runs after both connections are closed, because EditQtyStock opens its own connection to
        ' the current database.
        EditQtyStock()
        MessageBox.Show(Clsmain.GetMsg("FinisedRotatQty"), Clsmain.GetMsg("HeaderRepN"))
    End Sub

    ''' <summary>
    ''' Sets UnitPriceCostOpen in the current database to each item unit's UnitPriceAverage from the
    ''' selected database, then reconciles stock through EditQtyStock.
    ''' </summary>
    Private Sub TransferDataPrice()

        Dim sWhere As String = ""

        If CmbBranchName.SelectedValue <> "0" Then
            sWhere = " and BranchID =@BranchID"
        End If

        Dim sqlConstring As String = ""
        Dim cn As New SqlConnection
        Dim cn1 As New SqlConnection
        Dim sSQL As String = ""
        Dim DS As New DataSet

        If AppTyp = 0 Then
            sqlConstring = "Server=" & DbPath & ";DataBase=" & ListBoxNameDataBase.Text & ";Integrated Security=True;"
        ElseIf AppTyp = 1 Then
            sqlConstring = "Server=" & DbPath & ";DataBase=" & ListBoxNameDataBase.Text & ";User ID=" & ModInventory_Account.UserIdRemote & ";Password=" & ModInventory_Account.UserPasswordRemote & ";"
        End If

        cn = New SqlConnection(sqlConstring)

        If cn.State <> ConnectionState.Open Then
            cn.Open()
        End If

        cn1 = New SqlConnection(ModInventory_Account.SqlConstring)

        If cn1.State <> ConnectionState.Open Then
            cn1.Open()
        End If

        sSQL = "Select * from UnitsItems where ID<>''" & sWhere & ""
        Dim da As New SqlDataAdapter(sSQL, cn)
        If sWhere <> "" Then
            da.SelectCommand.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
        End If
        DS.Clear()
        da.Fill(DS, "UnitsItems")

        Try
            For Each row As DataRow In DS.Tables("UnitsItems").Rows
                ' Rows match on ItemID, UnitID and BranchID; units missing in the current database
                ' are left out.
                sSQL = "UPDATE UnitsItems  SET UnitPriceCostOpen =@UnitPriceAverage  WHERE ItemID=@ItemID and UnitID=@UnitID  And BranchID=@BranchID"
                Dim cmd4 As New SqlCommand(sSQL, cn1)
                cmd4.Parameters.AddWithValue("@UnitPriceAverage", row("UnitPriceAverage"))
                cmd4.Parameters.AddWithValue("@ItemID", row("ItemID"))
                cmd4.Parameters.AddWithValue("@UnitID", row("UnitID"))
                cmd4.Parameters.AddWithValue("@BranchID", row("BranchID"))
                cmd4.ExecuteNonQuery()
            Next
        Catch ex As Exception
        End Try
        cn.Close()
        cn1.Close()
        EditQtyStock()
        MessageBox.Show(Clsmain.GetMsg("FinisedRotatPriceCost"), Clsmain.GetMsg("HeaderRepN"))
    End Sub


    ''' <summary>
    ''' Returns a SQL fragment correlated to the outer Quantity row (same item, warehouse, batch and
    ''' branch), giving total movement in ("I") or out ("O"); any other argument returns Nothing.
    ''' </summary>
    Function GetSum(ByVal NoR As String)
        If NoR = "I" Then
            ' Incoming = (Quantity + QuantityBouns) × QuantityFull over invoices of the listed
            ' FrmValue types, filtered on ProductItem/OfferItem for some types. FrmValue 7 rows
            ' add their surplus instead: Quantity 10 with QuantityBouns 14 adds 4.
            Return "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID  and  FrmValue in (1,3,6,10,12,24,25,26,28,30) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))" &
                "+(Select isnull(SUM(QuantityBouns-Quantity),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)>=0 and AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID  and  FrmValue =7))"
        End If

        If NoR = "O" Then
            ' Outgoing mirrors the incoming rule with its own type list and flags. A FrmValue 7
            ' row with Quantity 10 and QuantityBouns 6 adds 4 here and nothing to the incoming
            ' side.
            Return "(Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from  AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID and  " &
                " FrmValue in (2,4,5,9,13,23,25,26,28,31) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)='0')  and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))" &
                "+(Select isnull(SUM(Quantity-QuantityBouns),0) from  AllInvoicesDetails where (QuantityBouns-Quantity)<0 and AllInvoicesDetails.ItemID=Quantity.ItemID and  AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and  AllInvoicesDetails.BatchNo=Quantity.BatchNo and  AllInvoicesDetails.InvoiceCode in (Select  InvoiceCode from AllInvoices where BranchID=Quantity.BranchID  and  FrmValue =7))"
        End If
    End Function
    ''' <summary>
    ''' Recomputes expected stock in the current database and calls UpdateBalanceQty for each batch
    ''' whose stored available quantity differs; errors are swallowed.
    ''' </summary>
    Sub EditQtyStock()
        Try
            Dim sWhere As String = ""
            If CmbBranchName.SelectedValue <> "0" Then
                sWhere = " and BranchID =@BranchID"
            End If

            Dim DS As New DataSet

            DS.Clear()
            ' Diff = QuantityIn + incoming − outgoing, each term rounded to 3 decimals with nulls
            ' as 0. It covers only items whose TypeItems is not 1 or 6.
            Dim da1 As New SqlClient.SqlDataAdapter("Select BranchID,WareHouseID,ItemID ,BatchNo,isnull(Round(QuantityAv,3),0) As QtyAv,isnull(Round(QuantityIn,3),0)+isnull(Round( " & GetSum("I") & ",3),0)-isnull(Round( " & GetSum("O") & ",3),0)  as Diff from Quantity Where ItemID in (Select ItemID from Items where TypeItems not in (1,6)) " & sWhere & "", ModInventory_Account.SqlConstring)
            If sWhere <> "" Then
                da1.SelectCommand.Parameters.AddWithValue("@BranchID", CmbBranchName.SelectedValue)
            End If
            Dim cmd1 As New SqlClient.SqlCommandBuilder(da1)
            DS.Clear()
            da1.Fill(DS, "OP")
            Dim i As Integer = 0
            For i = 0 To DS.Tables("OP").Rows.Count - 1
                ' Only mismatches are written: QuantityIn 100, incoming 30 and outgoing 45 give
                ' Diff 85, and against a QtyAv of 80 this calls UpdateBalanceQty with 85.
                If Val(DS.Tables("OP").Rows(i)("QtyAv").ToString) <> Val(DS.Tables("OP").Rows(i)("Diff").ToString) Then
                    Clsmain.UpdateBalanceQty(Val(DS.Tables("OP").Rows(i)("Diff").ToString), DS.Tables("OP").Rows(i)("WareHouseID").ToString, DS.Tables("OP").Rows(i)("ItemID").ToString, DS.Tables("OP").Rows(i)("BatchNo").ToString, DS.Tables("OP").Rows(i)("BranchID").ToString)

                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
