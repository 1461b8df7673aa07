' Edits the purchase-expense lines attached to one purchase invoice. The caller sets InExp to the
' invoice number, and the load step resolves it to the internal invoice code in TxtID. The grid
' then shows one row per account listed in MainAccPurExp, with any saved ExpensesPurchase_Sales
' values for that invoice. The form starts read-only; New, Edit or their keys unlock the grid,
' where cell handlers keep hidden id columns matched to the combo columns, compute each row's tax
' and refresh TxtTotals. Saving validates, replaces all TypeFrm 12 rows for the invoice in one
' transaction, then posts the document as type 18 and writes an audit record, while deleting
' removes the rows and the related journal lines.
Imports System.Data.SqlClient
Imports Classes
Imports System.Windows.Forms.DataGridView
Public Class FrmExpPurchases_Sales
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    Dim ClsPoAcc As New Classes.ClsPostingAcc
    ''' <summary>
    ''' Default tax percentage for newly picked rows, read from SettingSystem.PerSalesTax by
    ''' GetSetting; it stays "0" if that read fails.
    ''' </summary>
    Dim PerAm As String = "0"
    ''' <summary>
    ''' Invoice number supplied by the opening code before the form is shown; the load handler
    ''' copies it into TxtInvoiceNo and resolves TxtID from it, so it must be set first.
    ''' </summary>
    Public InExp As String = ""
    ''' <summary>
    ''' Keyboard shortcuts mirror the buttons: F3 and F2 enter edit mode, F6 returns to browse mode
    ''' and F5 saves, each only while the matching button is enabled; Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F3 Then
            If BtnEdit.Enabled = True Then
                BtnEnableFalse()
            End If
        End If
        If keyData = Keys.F2 Then
            If BtnNew.Enabled = True Then
                BtnEnableFalse()
            End If
        End If
        If keyData = Keys.F6 Then
            If BtnUndo.Enabled = True Then
                BTNENABLEDTRUE()
            End If
        End If
        If keyData = Keys.F5 Then
            If BtnSave.Enabled = True Then
                BTNSAVEANDUPDATERECORD()
            End If
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
        ' This second F2 block runs after the first on every F2 press, so it opens the account
        ' search for the current row whether or not edit mode was entered, and fills the row the
        ' same way as the BtnAddAcc grid button.
        If keyData = Keys.F2 Then
            Dim Inputmsg As New BasicData.FrmSearchData
            Inputmsg.Frm = "2"
            Inputmsg.ShowDialog()
            ' Both columns receive the chosen account id: AccTo is the value SaveRecord stores and
            ' AccNameTo is the column Validations checks, so both must be set.
            DGVINVOICE.CurrentRow.Cells("AccTo").Value = Inputmsg.NOR
            DGVINVOICE.CurrentRow.Cells("AccNameTo").Value = Inputmsg.NOR
            ' A picked account gets today's date as yyyy/MM/dd text, the layout Validations
            ' compares against the financial-year bounds.
            DGVINVOICE.CurrentRow.Cells("DateGr").Value = Format(Now, "yyyy/MM/dd")
            DGVINVOICE.CurrentRow.Cells("PerTaxExp").Value = Val(PerAm)
            ' CostCenterPosID "0" means no fixed cost center; any other value is forced onto the
            ' row, and BtnEnableFalse locks the cost-center column in that case.
            If CostCenterPosID <> "0" Then
                DGVINVOICE.CurrentRow.Cells("CostCenterID").Value = CostCenterPosID
                DGVINVOICE.CurrentRow.Cells("CmbCostCenter").Value = DGVINVOICE.CurrentRow.Cells("CostCenterID").Value
            End If
            ' Tab moves focus from the current cell to the next one.
            SendKeys.Send("{Tab}")
        End If
    End Function
    Private Sub FrmExpPurchases_Sales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only "ar-Sa" and "en-Us" fill the account list, using the Arabic or English name column;
        ' only TreeAccount rows with MainOrSub = 1 are offered.
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX6("TreeAccount", "AccName", "AccID", "MainOrSub", "1", AccNameTo)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX6("TreeAccount", "AccNameEng", "AccID", "MainOrSub", "1", AccNameTo)
        End If
        Clsmain.FillCostCenter(CmbCostCenter, BranchID)
        GetSetting()
        TxtInvoiceNo.Text = InExp
        ' Looks up InvoiceCode in AllInvoices for this branch, financial year and form value 12
        ' where InvoiceID equals the entered number; expense lines are keyed by this code, not by
        ' the visible number.
        TxtID.Text = Clsmain.GetEnter10("AllInvoices", "InvoiceCode", "BranchID", BranchID, "FinancialID", FinancialID, "FrmValue", "12", "InvoiceID", TxtInvoiceNo.Text)
        LoadDisplayMainAccountExpress()
        PostGaid(UserLoginID)
        ' Snapshot of the total and row count before editing; SaveRecord logs an addition when
        ' this old total is zero and otherwise an edit carrying these before values.
        AmountBefer = TxtTotals.Text
        RecordBefer = DGVINVOICE.Rows.Count
    End Sub
    ''' <summary>
    ''' Reads the first SettingSystem row into the calendar type, the default tax percentage and the
    ''' cost-center requirement flag; any error is swallowed and the previous values remain.
    ''' </summary>
    Sub GetSetting()
        Try
            Dim CONNE As New SqlConnection
            CONNE.ConnectionString = SqlConstring
            Dim CMd As New SqlCommand
            CMd.Connection = CONNE
            CONNE.Open()
            CMd.CommandText = "SELECT * FROM  SettingSystem"
            Dim Dr As SqlDataReader
            Dr = CMd.ExecuteReader

            If Dr.Read Then
                CalnderID = Val(Dr("TypeCalendarNo"))
                PerAm = Val(Dr("PerSalesTax"))
                SelectCostCenterID = Dr("ChCostCenter")
            End If

            CMd.Dispose()
            Dr.Close()
            CONNE.Close()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The grid query returns ids only in AccTo and CostCenterID, so this copies them into the
    ''' display columns AccNameTo and CmbCostCenter for every row.
    ''' </summary>
    Private Sub FillData()
        Try
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                r.Cells("AccNameTo").Value = r.Cells("AccTo").Value
                r.Cells("CmbCostCenter").Value = r.Cells("CostCenterID").Value
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' DocmentPost returns the posting number of document type 18 for this invoice, with 0 meaning
    ''' not posted; that status and the user's name go into the window title.
    ''' </summary>
    Sub PostGaid(ByVal UserIDR As String)
        Try
            If TxtInvoiceNo.Text <> "" Then
                Dim TrueFalseVerion As String = Clsmain.DocmentPost(BranchID, FinancialID, TxtInvoiceNo.Text, 18)
                If TrueFalseVerion <> 0 Then
                    Me.Text = Clsmain.GetMsg("ExpPurchaseInvoice") & " | " & Clsmain.GetMsg("PostInvoice") & " : " & TrueFalseVerion & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                    ' A posted document stays editable only for users holding permission 342;
                    ' others lose Save and Delete here.
                    If ClsPer.HasPermission(PermissionString, 342) = False Then
                        BtnSave.Enabled = False
                        BtnDelete.Enabled = False
                    End If
                Else
                    Me.Text = Clsmain.GetMsg("ExpPurchaseInvoice") & " | " & Clsmain.GetMsg("NotPostInvoice") & " | " & Clsmain.GetMsg("UserName") & " : " & Clsmain.GetEnter4("UsersData", "UserName", "UserID", UserIDR)
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Builds the grid from MainAccPurExp, so every configured expense account appears even with no
    ''' saved line; each correlated subquery fetches one field from the matching
    ''' ExpensesPurchase_Sales row for this branch, year and invoice code.
    ''' </summary>
    Private Sub LoadDisplayMainAccountExpress()
        Try
            Dim Langu As String = ""
            If currentLanguage = "ar-Sa" Then
                ' The leading space keeps the column name apart from Select; with any other
                ' language the subquery names no column, the query fails and the exception is
                ' dropped, leaving the grid as it was.
                Langu = " AccName"
            ElseIf currentLanguage = "en-Us" Then
                Langu = " AccNameEng"
            End If
            Dim ds As New DataSet
            Dim conn As New SqlConnection
            conn.ConnectionString = SqlConstring
            If conn.State = ConnectionState.Closed Then conn.Open()
            ' Amount, PerTaxExp and TaxAmountExp default to 0 through isnull, so accounts without
            ' a saved line show zero; each subquery must match at most one row, which SaveRecord
            ' keeps by deleting before inserting.
            Dim SqlString As String = "SELECT AccPurchasesID as AccID,(Select " & Langu & " from TreeAccount where  TreeAccount.AccID=MainAccPurExp.AccPurchasesID) as AccName,(Select AccID from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID) as AccTo,(Select DateGr from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID) as DateGr,isnull((Select Amount from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID),0) as Amount,isnull((Select PerTaxExp from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID),0) as PerTaxExp,isnull((Select TaxAmountExp from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID),0) as TaxAmountExp,(Select Notes from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID) as Notes,(Select TaxNo from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID) as TaxNo,(Select CostCenterID from ExpensesPurchase_Sales where  AccIDExp=MainAccPurExp.AccPurchasesID and BranchID=@BranchID and FinancialID=@FinancialID and InvoiceID =@InvoiceID) as CostCenterID  FROM MainAccPurExp"
            Dim da As New SqlClient.SqlDataAdapter(SqlString, conn)
            da.SelectCommand.Parameters.AddWithValue("@BranchID", BranchID)
            da.SelectCommand.Parameters.AddWithValue("@FinancialID", FinancialID)
            da.SelectCommand.Parameters.AddWithValue("@InvoiceID", TxtID.Text)
            ds.Clear()
            da.Fill(ds, "MainAccPurExp")
            ' Binding replaces the grid's rows; the AccID column here is the expense account from
            ' MainAccPurExp, while AccTo is the counter account the user picks.
            DGVINVOICE.DataSource = ds.Tables("MainAccPurExp")
            da.Dispose()
            conn.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Saves only when every check in Validations passes.
    ''' </summary>
    Private Sub BTNSAVEANDUPDATERECORD()
        If Validations() = True Then
            SaveRecord()
        End If
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        BTNSAVEANDUPDATERECORD()
    End Sub
    ''' <summary>
    ''' Returns False after the first failing check, having shown one message; rows with Amount of 0
    ''' or less are not checked, matching SaveRecord, which skips them.
    ''' </summary>
    Public Function Validations() As Boolean
        Dim TrueFalse As Boolean = True
        If IsNumeric(TxtInvoiceNo.Text) = False Then
            MessageBox.Show(Clsmain.GetMsg("SelectDocNoN"), Clsmain.GetMsg("HeaderRepN"))
            TxtInvoiceNo.Focus()
            TrueFalse = False
        Else
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If r.IsNewRow = False Then
                    If Val(r.Cells("Amount").Value.ToString) > 0 Then
                        If r.Cells("AccNameTo").Value.ToString = "" Then
                            MessageBox.Show(Clsmain.GetMsg("TxtAccountNameN"), Clsmain.GetMsg("HeaderRepN"))
                            TrueFalse = False
                            Exit For
                        End If
                        ' Dates are compared as strings, which orders them correctly only when
                        ' both sides share the same zero-padded year/month/day layout, such as the
                        ' yyyy/MM/dd text this form writes; a date after the year end or before
                        ' its start fails.
                        If r.Cells("DateGr").Value.ToString > Clsmain.GetEnter4("FinancialYear", "EndingFYGr", "FinancialID", FinancialID) Or r.Cells("DateGr").Value.ToString < Clsmain.GetEnter4("FinancialYear", "BeginingFYGr", "FinancialID", FinancialID) Then
                            MessageBox.Show(Clsmain.GetMsg("DateNotInYearN"), Clsmain.GetMsg("HeaderRepN"))
                            TrueFalse = False
                            Exit For
                        End If
                        ' SelectCostCenterID holds the text of SettingSystem.ChCostCenter, so a
                        ' cost center is demanded only when that setting reads "True".
                        If SelectCostCenterID = "True" And r.Cells("CmbCostCenter").Value.ToString = "" Then
                            MessageBox.Show(Clsmain.GetMsg("SelectCostCenter"), Clsmain.GetMsg("HeaderRepN"))
                            TrueFalse = False
                            Exit For
                        End If
                    End If
                End If
            Next
        End If
        Return TrueFalse
    End Function
    Private Sub BtnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUndo.Click
        BTNENABLEDTRUE()
    End Sub
    ''' <summary>
    ''' The button columns act only in edit mode, which is detected by BtnSave being enabled.
    ''' </summary>
    Private Sub DGVINVOICE_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellClick
        Try
            If BtnSave.Enabled = True Then
                If e.ColumnIndex = DGVINVOICE.Columns("BtnAddAcc").Index.ToString Then
                    Dim Inputmsg As New BasicData.FrmSearchData
                    Inputmsg.Frm = "2"
                    Inputmsg.ShowDialog()
                    DGVINVOICE.CurrentRow.Cells("AccTo").Value = Inputmsg.NOR
                    DGVINVOICE.CurrentRow.Cells("AccNameTo").Value = Inputmsg.NOR
                    DGVINVOICE.CurrentRow.Cells("DateGr").Value = Format(Now, "yyyy/MM/dd")
                    DGVINVOICE.CurrentRow.Cells("PerTaxExp").Value = Val(PerAm)
                    If CostCenterPosID <> "0" Then
                        DGVINVOICE.CurrentRow.Cells("CostCenterID").Value = CostCenterPosID
                        DGVINVOICE.CurrentRow.Cells("CmbCostCenter").Value = DGVINVOICE.CurrentRow.Cells("CostCenterID").Value
                    End If
                    SendKeys.Send("{Tab}")
                    SendKeys.Send("{Tab}")
                ElseIf e.ColumnIndex = DGVINVOICE.Columns("BtnAddCoC").Index.ToString Then
                    Dim Inputmsg As New BasicData.FrmSearchData
                    ' Frm "1" opens the search for cost centers and "2" the search for accounts;
                    ' the chosen code comes back in NOR.
                    Inputmsg.Frm = "1"
                    Inputmsg.ShowDialog()
                    DGVINVOICE.CurrentRow.Cells("CostCenterID").Value = Inputmsg.NOR
                    DGVINVOICE.CurrentRow.Cells("CmbCostCenter").Value = DGVINVOICE.CurrentRow.Cells("CostCenterID").Value
                    ' After the pick, this re-syncs the display combos of every row from their id
                    ' columns.
                    FillData()
                    SendKeys.Send("{Tab}")
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reacts to one edited column but may update many rows: account and cost-center changes sweep
    ''' the whole grid, while amount and percentage changes recompute only the current row; the
    ''' total is refreshed after any change, even when an exception was caught.
    ''' </summary>
    Private Sub DGVINVOICE_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVINVOICE.CellValueChanged
        Try
            If DGVINVOICE IsNot Nothing AndAlso DGVINVOICE.CurrentRow IsNot Nothing Then
                If e.ColumnIndex = DGVINVOICE.Columns("AccNameTo").Index.ToString Then
                    For Each r As DataGridViewRow In DGVINVOICE.Rows
                        If r.IsNewRow = False Then
                            ' Rows whose combo holds DBNull or Nothing are skipped before ToString
                            ' is reached on the value.
                            If IsDBNull(r.Cells("AccNameTo").Value) = True Or r.Cells("AccNameTo").Value Is Nothing Then
                                Continue For
                            End If
                            If r.Cells("AccNameTo").Value.ToString <> "" Then
                                ' Copies the chosen account id into AccTo and fills defaults: the
                                ' fixed cost center if there is one, and today's date when the row
                                ' has no date.
                                r.Cells("AccTo").Value = r.Cells("AccNameTo").Value
                                If CostCenterPosID <> "0" Then
                                    r.Cells("CostCenterID").Value = CostCenterPosID
                                    r.Cells("CmbCostCenter").Value = r.Cells("CostCenterID").Value
                                End If
                                If r.Cells("DateGr").Value.ToString = "" Then
                                    r.Cells("DateGr").Value = Format(Now, "yyyy/MM/dd")
                                End If
                            End If
                        End If
                    Next
                ElseIf e.ColumnIndex = DGVINVOICE.Columns("CmbCostCenter").Index.ToString Then
                    For Each r As DataGridViewRow In DGVINVOICE.Rows
                        If r.IsNewRow = False Then
                            If IsDBNull(r.Cells("CmbCostCenter").Value) = True Or r.Cells("CmbCostCenter").Value Is Nothing Then
                                Continue For
                            End If
                            If r.Cells("CmbCostCenter").Value.ToString <> "" Then
                                ' Stores the selected cost center in CostCenterID, the column
                                ' SaveRecord writes.
                                r.Cells("CostCenterID").Value = r.Cells("CmbCostCenter").Value
                                r.Cells("CmbCostCenter").Value = r.Cells("CostCenterID").Value
                            End If
                        End If
                    Next
                ElseIf e.ColumnIndex = DGVINVOICE.Columns("Amount").Index.ToString Or e.ColumnIndex = DGVINVOICE.Columns("PerTaxExp").Index.ToString Then
                    ' A negative percentage is reset to 0; writing the cell raises this event
                    ' again, which recomputes the tax with the corrected value.
                    If Val(DGVINVOICE.CurrentRow.Cells("PerTaxExp").Value) < 0 Then
                        DGVINVOICE.CurrentRow.Cells("PerTaxExp").Value = 0
                    End If
                    ' Tax is the amount times the percentage divided by 100, rounded to two
                    ' decimals, so 250 at 15 percent gives 37.5; an empty cell counts as 0 through
                    ' Val.
                    DGVINVOICE.CurrentRow.Cells("TaxAmountExp").Value = Math.Round((Val(DGVINVOICE.CurrentRow.Cells("Amount").Value) * Val(DGVINVOICE.CurrentRow.Cells("PerTaxExp").Value)) * 0.01, 2)

                    If Val(DGVINVOICE.Columns("Amount").Index.ToString) > 0 Then
                        ' The tax number comes from the TreeAccount record of the row's expense
                        ' account (AccID), not from the chosen counter account.
                        DGVINVOICE.CurrentRow.Cells("TaxNo").Value = Clsmain.GetEnter4("TreeAccount", "TaxNo", "AccID", DGVINVOICE.CurrentRow.Cells("AccID").Value)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
        SUMTotal()
    End Sub
    ''' <summary>
    ''' Renumbers the S column from 1 across all committed rows each time rows are added, skipping
    ''' the placeholder new row.
    ''' </summary>
    Private Sub DGVINVOICE_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVINVOICE.RowsAdded
        Try
            Dim S As Integer = 1
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If r.IsNewRow = False Then
                    r.Cells("S").Value = S
                    S = S + 1
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Replace-all save: deletes every TypeFrm 12 line for the invoice code, then inserts one line
    ''' per qualifying grid row, all in one transaction, so a failure rolls back both steps
    ''' together.
    ''' </summary>
    Sub SaveRecord()
        Dim conne As New SqlConnection
        conne.ConnectionString = SqlConstring
        If conne.State = ConnectionState.Closed Then conne.Open()
        Dim N As Integer
        Dim CmD As New SqlCommand
        CmD.Connection = conne
        Dim tran As SqlTransaction
        tran = conne.BeginTransaction
        CmD.Transaction = tran

        CmD.CommandType = CommandType.Text
        Try
            ' Deleting first keeps at most one line per expense account for the invoice, which the
            ' load query's single-row subqueries rely on.
            CmD.CommandText = "Delete From ExpensesPurchase_Sales where TypeFrm=12 and InvoiceID=@InvoiceID"
            CmD.Parameters.AddWithValue("@InvoiceID", TxtID.Text)
            N = CmD.ExecuteNonQuery()

            CmD.Parameters.Clear()
            CmD.CommandText = "Insert Into ExpensesPurchase_Sales ([AccIDExp],[Amount],[InvoiceID],[BranchID],[UserID],[TypeExp],[TypeFrm],[AccID],[Notes],[FinancialID],[DateGr],[DateHi],[PerTaxExp],[TaxAmountExp],[TaxNo],[CostCenterID]) Values (@AccIDExp,@Amount,@InvoiceID,@BranchID,@UserID,@TypeExp,@TypeFrm,@AccID,@Notes,@FinancialID,@DateGr,@DateHi,@PerTaxExp,@TaxAmountExp,@TaxNo,@CostCenterID)"

            ' Parameters are filled by position below, so the order of these Add calls must match
            ' the indexes 0 to 15 used in the loop.
            CmD.Parameters.Add("@AccIDExp", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmD.Parameters.Add("@Amount", SqlDbType.Float).Direction = ParameterDirection.Input
            CmD.Parameters.Add("@InvoiceID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmD.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmD.Parameters.Add("@UserID", SqlDbType.Int).Direction = ParameterDirection.Input
            CmD.Parameters.Add("@TypeExp", SqlDbType.Int).Direction = ParameterDirection.Input
            CmD.Parameters.Add("@TypeFrm", SqlDbType.Int).Direction = ParameterDirection.Input
            CmD.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmD.Parameters.Add("@Notes", SqlDbType.NText).Direction = ParameterDirection.Input
            CmD.Parameters.Add("@FinancialID", SqlDbType.Money).Direction = ParameterDirection.Input
            CmD.Parameters.Add("@DateGr", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmD.Parameters.Add("@DateHi", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmD.Parameters.Add("@PerTaxExp", SqlDbType.Float).Direction = ParameterDirection.Input
            CmD.Parameters.Add("@TaxAmountExp", SqlDbType.Float).Direction = ParameterDirection.Input
            CmD.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CmD.Parameters.Add("@CostCenterID", SqlDbType.Int).Direction = ParameterDirection.Input
            For Each r As DataGridViewRow In DGVINVOICE.Rows
                If r.IsNewRow = False Then
                    ' Only rows with a positive amount and a chosen counter account are written;
                    ' all other rows are dropped from the invoice.
                    If Val(r.Cells("Amount").Value.ToString) > 0 Then
                        If r.Cells("AccTo").Value.ToString <> "" Then
                            ' AccIDExp receives the row's expense account and AccID the counter
                            ' account; TypeExp is always 0, and TypeFrm 12 marks lines written by
                            ' this form.
                            CmD.Parameters(0).Value = r.Cells("AccID").Value.ToString
                            CmD.Parameters(1).Value = Val(r.Cells("Amount").Value.ToString)
                            CmD.Parameters(2).Value = TxtID.Text
                            CmD.Parameters(3).Value = BranchID
                            CmD.Parameters(4).Value = UserLoginID
                            CmD.Parameters(5).Value = 0
                            CmD.Parameters(6).Value = 12
                            CmD.Parameters(7).Value = r.Cells("AccTo").Value.ToString
                            CmD.Parameters(8).Value = r.Cells("Notes").Value.ToString
                            CmD.Parameters(9).Value = FinancialID
                            CmD.Parameters(10).Value = r.Cells("DateGr").Value.ToString
                            ' DateHi is derived from DateGr with the converter picked by the
                            ' calendar setting: CalnderID 0 uses ConvertDateCalendarH, and any
                            ' other value uses ConvertDateCalendarG.
                            If CalnderID = 0 Then
                                CmD.Parameters(11).Value = Clsmain.ConvertDateCalendarH(CmD.Parameters(10).Value)
                            Else
                                CmD.Parameters(11).Value = Clsmain.ConvertDateCalendarG(CmD.Parameters(10).Value)
                            End If
                            CmD.Parameters(12).Value = Val(r.Cells("PerTaxExp").Value.ToString)
                            CmD.Parameters(13).Value = Val(r.Cells("TaxAmountExp").Value.ToString)
                            CmD.Parameters(14).Value = r.Cells("TaxNo").Value.ToString
                            CmD.Parameters(15).Value = Val(r.Cells("CostCenterID").Value.ToString)

                            ' N holds the count of the last statement only; if no row is inserted
                            ' it still holds the delete count, so with nothing deleted and nothing
                            ' inserted N is 0 and the form stays open without posting or logging.
                            N = CmD.ExecuteNonQuery
                        End If
                    End If
                End If
            Next
            tran.Commit()
            ' After commit, posting happens when GetPostDoc reports automatic posting for type 18;
            ' otherwise it happens only when a journal entry for this document already exists, so
            ' that entry is refreshed with the new total.
            If N > 0 Then
                If Clsmain.GetPostDoc("18") = True Then
                    ClsPoAcc.ValdationPostDoc(18, TxtID.Text, Clsmain.GetDisNo(TxtTotals.Text))
                Else
                    If Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 18).ToString <> "" Then
                        ClsPoAcc.ValdationPostDoc(18, TxtID.Text, Clsmain.GetDisNo(TxtTotals.Text))
                    End If
                End If
                ' A zero total at load means the lines are new and are logged as an addition under
                ' code 52; otherwise an edit is logged with the old and new totals and row counts.
                If Val(Clsmain.GetDisNo(AmountBefer)) = 0 Then
                    Clsmain.SaveAllTransfer("إضافة مصروفات المشتريات", 52, 0, TxtInvoiceNo.Text, BranchID)
                Else
                    Clsmain.SaveAllTransferDoc("تعديل مصروفات المشتريات", 52, 0, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(AmountBefer), Clsmain.GetDisNo(TxtTotals.Text), RecordBefer, DGVINVOICE.Rows.Count, "", "")
                End If
                Beep()
                Me.Close()
            End If
        Catch ex As Exception
            ' On error the transaction is rolled back with no message, and the form stays open in
            ' edit mode.
            tran.Rollback()
        End Try
        CmD.Dispose()
        conne.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds TxtTotals as the sum of Amount plus TaxAmountExp over all rows, using the text box
    ''' as the running sum, then rounds to two decimals and formats the result with GetDis; for
    ''' example, rows of 100 with 15 tax and 50 with 7.5 tax give 172.5.
    ''' </summary>
    Private Sub SUMTotal()
        TxtTotals.Text = "0"
        For Each r As DataGridViewRow In DGVINVOICE.Rows
            TxtTotals.Text = Val(r.Cells("Amount").Value) + Val(r.Cells("TaxAmountExp").Value) + Val(TxtTotals.Text)
        Next
        TxtTotals.Text = Clsmain.GetDis(CStr(Math.Round(Val(TxtTotals.Text), 2)))
    End Sub
    ''' <summary>
    ''' Handling this event stops the grid from showing its default error dialog when a cell value
    ''' cannot be displayed or parsed, such as a combo id missing from its list.
    ''' </summary>
    Private Sub DGVINVOICE_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGVINVOICE.DataError
        Try


        Catch ex As Exception
            ex.ToString()
        End Try

    End Sub
    Private Sub BtnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DELETERECORDmESSGE()
    End Sub
    ''' <summary>
    ''' Reads the journal entry id (MoveID) and GetCountGaid before the transaction opens, then
    ''' removes the expense lines and the type 18 journal data together.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim MoveID As String
        MoveID = Clsmain.GetEnter10("ViewMovementsEntry", "MoveID", "DocNo", TxtInvoiceNo.Text, "BranchID", BranchID, "FinancialID", FinancialID, "GaneralType", 18).ToString
        Dim CountRecord As String
        CountRecord = Clsmain.GetCountGaid(MoveID, BranchID, FinancialID, TxtInvoiceNo.Text, 18)

        Dim N As Integer
        Dim conne As New SqlConnection
        conne.ConnectionString = SqlConstring
        conne.Open()
        Dim CmD As New SqlCommand
        CmD.Connection = conne
        Dim tran As SqlTransaction
        tran = conne.BeginTransaction
        CmD.Transaction = tran
        Try
            CmD.CommandType = CommandType.Text
            CmD.Parameters.Clear()
            ' Removes all lines of this invoice code for the current branch and financial year.
            CmD.CommandText = "Delete from ExpensesPurchase_Sales where BranchID=@BranchID  and FinancialID= @FinancialID and InvoiceID=@InvoiceCode  and TypeFrm=12"
            CmD.Parameters.Add("@InvoiceCode", SqlDbType.Int).Direction = ParameterDirection.Input
            CmD.Parameters(0).Value = CInt(TxtID.Text)
            CmD.Parameters.AddWithValue("@BranchID", BranchID)
            CmD.Parameters.AddWithValue("@FinancialID", FinancialID)
            N = CmD.ExecuteNonQuery()
            ' With no journal entry, only the expense lines are removed. When GetCountGaid
            ' returned "0", Delete_MoveGaid removes the whole entry; otherwise
            ' Delete_MoveGaidDetail removes only this document's lines, and after commit the
            ' entry's debit and credit totals are recalculated.
            If MoveID <> "" Then
                If CountRecord = "0" Then
                    CmD.CommandType = CommandType.StoredProcedure
                    CmD.Parameters.Clear()
                    CmD.CommandText = "Delete_MoveGaid"
                    CmD.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    CmD.Parameters(0).Value = CInt(MoveID)
                    N = CmD.ExecuteNonQuery
                Else
                    CmD.CommandType = CommandType.StoredProcedure
                    CmD.Parameters.Clear()
                    CmD.CommandText = "Delete_MoveGaidDetail"
                    CmD.Parameters.Add("@MoveID", SqlDbType.Int).Direction = ParameterDirection.Input
                    CmD.Parameters.Add("@DocNo", SqlDbType.Int).Direction = ParameterDirection.Input
                    CmD.Parameters.Add("@GT", SqlDbType.Int).Direction = ParameterDirection.Input
                    CmD.Parameters(0).Value = CInt(MoveID)
                    CmD.Parameters(1).Value = TxtInvoiceNo.Text
                    CmD.Parameters(2).Value = 18
                    N = CmD.ExecuteNonQuery
                End If
            End If
            tran.Commit()
            If MoveID <> "" Then
                If CountRecord <> "0" Then
                    ClsPoAcc.UPDATERECORDGAIDDEBITORCREDIT(MoveID)
                End If
            End If
            ' The log records the deleted total and row count as the before values and zero as the
            ' after values; the grid is then reloaded from the database.
            Clsmain.SaveAllTransferDoc("حذف مصروفات المشتريات", 52, 2, TxtInvoiceNo.Text, BranchID, Clsmain.GetDisNo(TxtTotals.Text), 0, DGVINVOICE.Rows.Count, 0, "", "")
            Beep()
            LoadDisplayMainAccountExpress()
        Catch ex As Exception
            tran.Rollback()
        End Try
        CmD.Dispose()
        conne.Close()
    End Sub
    ''' <summary>
    ''' Deletion needs a resolved invoice code, a Yes answer, and either permission 581 or a
    ''' confirmed PIN; a PIN dialog returning P = 0 cancels the deletion.
    ''' </summary>
    Private Sub DELETERECORDmESSGE()
        If TxtID.Text <> "" Then
            Dim aa As String = MessageBox.Show(Clsmain.GetMsg("DeleteDocN"), Clsmain.GetMsg("HeaderRepN"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3, MessageBoxOptions.RightAlign)
            If aa = vbYes Then
                If ClsPer.HasPermission(PermissionString, 581) = False Then
                    Dim PasswordDeleteDoc As New Classes.FrmConfimPasswordPIN
                    PasswordDeleteDoc.ShowDialog()
                    If PasswordDeleteDoc.P = 0 Then Exit Sub
                End If
                DeleteRecord()
            Else
                Exit Sub
            End If
        Else
            MessageBox.Show(Clsmain.GetMsg("SelectDeleteDocN"), Clsmain.GetMsg("HeaderRepN"))
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Starts in browse mode and loads the user's permission string for the branch. Permissions are
    ''' reapplied because the call inside BTNENABLEDTRUE ran with the previous string, and FillData
    ''' then shows names for the bound ids.
    ''' </summary>
    Private Sub FrmExpPurchases_Sales_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        BTNENABLEDTRUE()
        PermissionString = Clsmain.GetEnter6("UserDataPermission", "PermssisonString", "UserID", UserLoginID, "BranchID", BranchID)
        SetThisFormPermissions()
        TxtInvoiceNo.Focus()
        FillData()
    End Sub
    ''' <summary>
    ''' Browse mode: locks every editable column and disables Save and Undo. The Edit or New button
    ''' is shown depending on whether the invoice already has a positive total, and
    ''' SetThisFormPermissions then decides which of New, Edit and Delete stay enabled.
    ''' </summary>
    Private Sub BTNENABLEDTRUE()
        If Val(TxtTotals.Text) > 0 Then
            BtnEdit.Visible = True
            BtnNew.Visible = False
        Else
            BtnEdit.Visible = False
            BtnNew.Visible = True
        End If
        BtnSave.Enabled = False
        BtnUndo.Enabled = False
        BtnNew.Enabled = True
        BtnEdit.Enabled = True
        BtnDelete.Enabled = True
        DGVINVOICE.Columns("AccNameTo").ReadOnly = True
        DGVINVOICE.Columns("DateGr").ReadOnly = True
        DGVINVOICE.Columns("Amount").ReadOnly = True
        DGVINVOICE.Columns("PerTaxExp").ReadOnly = True
        DGVINVOICE.Columns("TaxNo").ReadOnly = True
        DGVINVOICE.Columns("Notes").ReadOnly = True
        DGVINVOICE.Columns("CmbCostCenter").ReadOnly = True
        SetThisFormPermissions()
    End Sub
    ''' <summary>
    ''' Edit mode, reached through New, Edit, F2 or F3: unlocks the editable columns and enables
    ''' Save and Undo; with a fixed cost center, the cost-center combo stays locked and its search
    ''' button is hidden.
    ''' </summary>
    Private Sub BtnEnableFalse()
        If Val(TxtTotals.Text) > 0 Then
            BtnEdit.Visible = True
            BtnNew.Visible = False
        Else
            BtnEdit.Visible = False
            BtnNew.Visible = True
        End If
        BtnSave.Enabled = True
        BtnUndo.Enabled = True
        BtnNew.Enabled = False
        BtnEdit.Enabled = False
        BtnDelete.Enabled = False
        DGVINVOICE.Columns("AccNameTo").ReadOnly = False
        DGVINVOICE.Columns("DateGr").ReadOnly = False
        DGVINVOICE.Columns("Amount").ReadOnly = False
        DGVINVOICE.Columns("PerTaxExp").ReadOnly = False
        DGVINVOICE.Columns("TaxNo").ReadOnly = False
        DGVINVOICE.Columns("Notes").ReadOnly = False
        DGVINVOICE.Columns("CmbCostCenter").ReadOnly = False
        If CostCenterPosID <> "0" Then
            DGVINVOICE.Columns("CmbCostCenter").ReadOnly = True
            DGVINVOICE.Columns("BtnAddCoC").Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Permission codes are 307 for New, 873 for Edit and 308 for Delete; this overrides the
    ''' enabled states set by BTNENABLEDTRUE.
    ''' </summary>
    Private Sub SetThisFormPermissions()
        Dim ClsPer As New Classes.ClsPermissions
        BtnNew.Enabled = ClsPer.HasPermission(PermissionString, 307)
        BtnEdit.Enabled = ClsPer.HasPermission(PermissionString, 873)
        BtnDelete.Enabled = ClsPer.HasPermission(PermissionString, 308)
    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        BtnEnableFalse()
    End Sub
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        BtnEnableFalse()
    End Sub
    Private Sub DGVINVOICE_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub
End Class
