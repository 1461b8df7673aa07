' Compares invoice data between the local database (SqlConstring) and a remote synchronization
' database (SqlConFrom), shows the invoices whose quantity or payment totals differ, and lets the
' user queue edit-transfer entries for the sales and sales-return invoices among them. BtnFind
' builds SqlConFrom from the Synchronization settings and calls FillGridSearch, which loads every
' grid into the shared DataSet Tb and then calls ADDTotalSend and ADDTotalReciv. Those two call
' GetCountSend and GetCountReciv once per record category and action to count unsynced
' AllTransUser rows on each side. BtnSave walks the remaining mismatch rows, and FillDataBook
' separately lists pending AllTransUser rows from the server picked by the radio buttons. Option
' Compare Text makes every string comparison here case-insensitive, so "ar-SA" still matches
' "ar-Sa" and "sai" matches "SAI".
Option Compare Text
Imports BasicData.ModBaiscData
''' <summary>
''' The form keeps its state in the class-level fields below, so FillGridSearch, the count helpers
''' and BtnSave must run after BtnFind has set up SqlConFrom if remote results are wanted.
''' </summary>
Public Class FrmTransferAllData
    ''' <summary>
    ''' Helper object whose FILLCOMBOBOX66, GetMsg, GetEnter2, MaxAccount, SaveAllTransfer and
    ''' DBOperation methods this form relies on for combo filling, localized texts, settings and
    ''' transfer entries.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Shared DataSet holding tables D, D1, D4, D5, D6 and MD6 across searches; Tb.Clear in
    ''' FillGridSearch empties their rows but keeps the tables and their columns, so later fills
    ''' reuse the first schema.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Reassigned for every query in FillGridSearch and FillDataBook; each assignment replaces the
    ''' previous adapter.
    ''' </summary>
    Dim Ad As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' A new command builder is attached to each new adapter in turn.
    ''' </summary>
    Dim cmd As SqlClient.SqlCommandBuilder
    ''' <summary>
    ''' Remote connection string, empty until BtnFind finds a configured server name; while it is
    ''' empty, FillGridSearch skips the remote comparison and receive counts, and FillDataBook shows
    ''' the ID=0 query instead of the remote list.
    ''' </summary>
    Dim SqlConFrom As String = ""
    ''' <summary>
    ''' Fills the document-type combo from MainDataDefault rows whose MDDFrmValue is 4, choosing the
    ''' Arabic or English name column by language; any other language leaves the combo unfilled, and
    ''' FillGridSearch then reads its SelectedIndex for the type filter.
    ''' </summary>
    Private Sub FrmTransferAllData_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If currentLanguage = "ar-Sa" Then
            Clsmain.FILLCOMBOBOX66("MainDataDefault", "MDDName", "MDDValueNo", "MDDFrmValue in (4) ", CmbDocmnetType)
        ElseIf currentLanguage = "en-Us" Then
            Clsmain.FILLCOMBOBOX66("MainDataDefault", "MDDNameEng", "MDDValueNo", "MDDFrmValue in (4) ", CmbDocmnetType)
        End If
    End Sub
    ''' <summary>
    ''' Shared by both invoice-number boxes: lets Enter (13), NUL (0), Backspace (8) and numeric
    ''' characters through and swallows every other key by setting Handled, so the BETWEEN or
    ''' equality filter built from these boxes receives digits.
    ''' </summary>
    Private Sub TxtFromNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtFromNo.KeyPress, TxtToNo.KeyPress
        If (Asc(e.KeyChar) <> 13) AndAlso Asc(e.KeyChar) <> 0 AndAlso (Asc(e.KeyChar) <> 8) AndAlso (Not IsNumeric(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Turns Enter into a Tab so focus moves to the next control, and closes the form on Escape.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' The function assigns no return value, so it returns False and the key still goes on to
        ' normal processing after the Tab is sent.
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function
    ''' <summary>
    ''' Counts unsynced (Status 'False') AllTransUser rows in the local database for one record
    ''' category and one action number; ADDTotalSend passes NoB 0, 1 and 2 for its add, edit and
    ''' delete columns. The category code picks the TypeForm, for example "SAI" gives TypeForm 16
    ''' and "BR" gives TypeForm 0. An unrecognised code leaves CommandText empty, so ExecuteReader
    ''' throws and the exception goes up to the caller's Try.
    ''' </summary>
    Function GetCountSend(ByVal Value As String, ByVal NoB As Integer) As Integer
        GetCountSend = 0
        Dim Conn As New SqlClient.SqlConnection
        ' Local database; GetCountReciv is the same query set against SqlConFrom.
        Conn.ConnectionString = SqlConstring
        Conn.Open()
        Dim SqlCom As New SqlClient.SqlCommand
        SqlCom.Connection = Conn
        Dim I As Short = 0
        If Value = "WR" Then
            ' BranchID in (0, current branch) makes rows tagged with branch 0 count for every
            ' branch as well as the current branch's own rows.
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=1 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "GR" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=2 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "UN" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=3 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "CO" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=4 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "US" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=6 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "IT" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=5 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "AC" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=9 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "BR" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=0 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "BA" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=8 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "EM" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=7 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""
        ElseIf Value = "PR" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=10 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "CU" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=12 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "SU" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=11 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "SAI" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=16 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "RSAI" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=17 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""
        ElseIf Value = "PUI" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=18 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""
        ElseIf Value = "RPUI" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=19 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "RIC" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=33 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "PAY" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=32 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "DIS" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=34 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "GID" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=35 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "INS" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=15 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "TR" Then
            ' Three codes cover two form types each: "TR" counts 27 and 28, "EDI" 30 and 29, "OUT"
            ' 31 and 37.
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm IN (27,28) and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "EDI" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm IN (30,29) and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "OUT" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm IN (31,37) and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""
        ElseIf Value = "COCE" Then
            ' "COCE" uses TypeForm 50; the mapping must stay identical to the one in GetCountReciv
            ' so the send and receive grids compare the same categories.
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm = 50 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        End If

        ' A count query always returns one row, so the If only guards an empty reader; the initial
        ' 0 stays as the result if no row comes back.
        Dim Read As SqlClient.SqlDataReader
        Read = SqlCom.ExecuteReader()
        If Read.Read Then
            ' Val of the text form of the count: a count of 7 becomes "7", then 7.0, stored as
            ' Integer 7.
            GetCountSend = Val(Read(0).ToString)
        End If
        Read.Close()
        Conn.Close()
        Exit Function
    End Function
    ''' <summary>
    ''' Mirror of GetCountSend that runs the same category-to-TypeForm queries against the remote
    ''' database in SqlConFrom; FillGridSearch only reaches it through ADDTotalReciv when SqlConFrom
    ''' is not empty.
    ''' </summary>
    Function GetCountReciv(ByVal Value As String, ByVal NoB As Integer) As Integer
        GetCountReciv = 0
        Dim Conn As New SqlClient.SqlConnection
        ' Remote connection built in BtnFind_Click.
        Conn.ConnectionString = SqlConFrom
        Conn.Open()
        Dim SqlCom As New SqlClient.SqlCommand
        SqlCom.Connection = Conn
        Dim I As Short = 0
        ' The branch list still uses the local BranchID value, so the remote counts are for the
        ' same branch as the local ones.
        If Value = "WR" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=1 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "GR" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=2 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "UN" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=3 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "CO" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=4 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "US" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=6 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "IT" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=5 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "AC" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=9 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "BR" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=0 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "BA" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=8 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "EM" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=7 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""
        ElseIf Value = "PR" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=10 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "CU" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=12 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "SU" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=11 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "SAI" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=16 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "RSAI" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=17 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""
        ElseIf Value = "PUI" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=18 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""
        ElseIf Value = "RPUI" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=19 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "RIC" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=33 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "PAY" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=32 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "DIS" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=34 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "GID" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=35 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "INS" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm=15 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "TR" Then
            ' Same two-type groupings as in GetCountSend: "TR" 27/28, "EDI" 30/29, "OUT" 31/37.
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm IN (27,28) and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "EDI" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm IN (30,29) and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        ElseIf Value = "OUT" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm IN (31,37) and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""
        ElseIf Value = "COCE" Then
            SqlCom.CommandText = "Select count(*) as D from AllTransUser where Status='False' and TypeForm = 50 and BranchID in (0," & BranchID & ") and NameButton=" & NoB & ""

        End If

        Dim Read As SqlClient.SqlDataReader
        Read = SqlCom.ExecuteReader()
        If Read.Read Then
            ' Count text converted with Val, 0 when the reader returns no row.
            GetCountReciv = Val(Read(0).ToString)
        End If
        Read.Close()
        Conn.Close()
        Exit Function
    End Function
    ''' <summary>
    ''' Rebuilds every grid for the current filters. The wait form is shown and DoEvents is called
    ''' so it paints before the blocking queries start. Everything runs inside one Try whose Catch
    ''' is empty, so a failure stops the remaining steps silently; DBOperation and closing the wait
    ''' form still run afterwards.
    ''' </summary>
    Private Sub FillGridSearch()
        Dim FrmWait As New Classes.FrmPleaseWait
        FrmWait.Show()
        Application.DoEvents()
        Try
            Dim OrderForm As String = ""
            ' Chooses the language column spliced into several queries; for any other language it
            ' stays empty and those queries fail and fall to the Catch.
            If currentLanguage = "ar-Sa" Then
                OrderForm = "MDDName"
            ElseIf currentLanguage = "en-Us" Then
                OrderForm = "MDDNameEng"
            End If
            ' Empties the rows of every table from the previous search so repeated searches do not
            ' pile up rows.
            Tb.Clear()
            Dim Cri As String = ""
            ' Table D (shown in grid D1) starts with the MDDFrmValue=100 rows and zero counts;
            ' ADDTotalReciv later appends the remote count rows to it.
            Ad = New SqlClient.SqlDataAdapter("Select " & OrderForm & " AS TypeName,0 AS AddRow,0 AS EditRow,0 AS DeleteRow from MainDataDefault where MDDFrmValue=100 ", SqlConstring)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            Ad.Fill(Tb, "D")
            D1.DataSource = Tb.Tables("D")
            ' Table D1 (shown in grid D2) has the same rows with "1"-suffixed column names and
            ' receives the local counts from ADDTotalSend.
            Ad = New SqlClient.SqlDataAdapter("Select " & OrderForm & " as TypeName1,0 AS AddRow1 ,0 AS EditRow1,0 AS DeleteRow1 from MainDataDefault where MDDFrmValue=100 ", SqlConstring)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            Ad.Fill(Tb, "D1")
            D2.DataSource = Tb.Tables("D1")

            ' Synchronization conflicts recorded for this branch in the local database, with
            ' columns renamed for grid D4.
            Ad = New SqlClient.SqlDataAdapter("Select InvoiceNo,InvoiceDis,BranchID as BranchIDT,DateSyn as DateSynC from SynchronizationConflicts where BranchID=" & BranchID & " ", SqlConstring)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            Ad.Fill(Tb, "D4")
            D4.DataSource = Tb.Tables("D4")

            ' Duplicate invoices: every InvoiceID stored more than once with the same FrmValue,
            ' with the earliest DateGr and the document name from MainDataDefault (MDDFrmValue 4).
            ' For example, invoice 120 saved twice as FrmValue 9 gives one row with CountNo 2.
            Ad = New SqlClient.SqlDataAdapter("Select InvoiceID,Min(DateGr) as DateGr,(SELECT " & OrderForm & " FROM MainDataDefault WHERE  MDDFrmValue=N'4' and MDDValueNo=AllInvoices.FrmValue) as NameDoc,COUNT(*) as CountNo from AllInvoices where BranchID=" & BranchID & " GROUP BY InvoiceID,FrmValue HAVING (COUNT(*) > 1)", SqlConstring)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            Ad.Fill(Tb, "D5")
            D5.DataSource = Tb.Tables("D5")

            ' Voucher duplicates are filled into the same table D5; the aliases InvoiceID, DateGr,
            ' NameDoc and CountNo match the invoice query, so the rows append below the invoice
            ' duplicates. FrmValueVoucher 0, 1 and 2 get localized names from GetMsg; any other
            ' value gives a NULL NameDoc.
            Ad = New SqlClient.SqlDataAdapter("Select VoucherCode as InvoiceID,Min(DateGr) as DateGr,(Case when FrmValueVoucher=0 then N'" & Clsmain.GetMsg("VochersPayment") & "' When FrmValueVoucher=1 then N'" & Clsmain.GetMsg("VochersRecipet") & "' when FrmValueVoucher=2 then N'" & Clsmain.GetMsg("VochersDiscount") & "' end) as NameDoc,COUNT(*) as CountNo from AllVouchers where BranchID=" & BranchID & " GROUP BY VoucherCode,FrmValueVoucher HAVING (COUNT(*) > 1)", SqlConstring)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            Ad.Fill(Tb, "D5")
            D5.DataSource = Tb.Tables("D5")

            ' With both numbers, the filter is a range; with only the From number, an exact match;
            ' a To number on its own adds no filter.
            If TxtFromNo.Text <> "" And TxtToNo.Text <> "" Then
                Cri = Cri & " And InvoiceID  BETWEEN @FromNo AND @ToNo"
            ElseIf TxtFromNo.Text <> "" Then
                Cri = Cri & " And InvoiceID  =@FromNo"
            End If
            ' "/  /" is the trimmed text of an empty date mask, so the date range applies only
            ' when both dates are filled in.
            If Not DTFrom.Text.Trim = "/  /" And Not DTTo.Text.Trim = "/  /" Then
                Cri = Cri & " And DateGr  BETWEEN @FromDate AND @ToDate"
            End If
            ' Index 0 of the combo adds no type filter; any other entry adds its SelectedValue to
            ' the criteria as an inline number.
            If CmbDocmnetType.SelectedIndex <> 0 Then
                Cri = Cri & " And FrmValue  =" & CmbDocmnetType.SelectedValue & ""
            End If
            ' Table D6: local invoices of FrmValue 1 to 13 for this branch with the criteria
            ' applied. CountNo1 is the invoice's total quantity rounded to 2 places and N1 its
            ' total payments; CountNo2 and N2 start at 0.00 and are filled from the remote side
            ' below.
            Ad = New SqlClient.SqlDataAdapter("Select InvoiceID as InvoiceIDNo,DateGr as DateGrNo,(SELECT " & OrderForm & " FROM MainDataDefault WHERE  MDDFrmValue=N'4' and MDDValueNo=AllInvoices.FrmValue) as NameDocNo,Isnull(Round((Select Sum(Quantity) from AllInvoicesDetails Where InvoiceCode=AllInvoices.InvoiceCode),2),0) as CountNo1,0.00 as CountNo2,FrmValue,isnull((Select Sum(PaymentInv) from AllInvoicesDetailsPayment Where BranchID=AllInvoices.BranchID and InvoiceCode=AllInvoices.InvoiceCode),0) As N1 ,0.00 as N2 from AllInvoices where BranchID=" & BranchID & " and FrmValue in (1,2,3,4,5,6,7,8,9,10,11,12,13) " & Cri & " Order By InvoiceID", SqlConstring)
            ' All four parameters are always added, even when the criteria do not reference them;
            ' the text values are passed as strings and SQL Server converts them to the column
            ' types.
            Ad.SelectCommand.Parameters.AddWithValue("@FromNo", TxtFromNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToNo", TxtToNo.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@FromDate", DTFrom.Text)
            Ad.SelectCommand.Parameters.AddWithValue("@ToDate", DTTo.Text)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            Ad.Fill(Tb, "D6")

            ' Remote comparison runs only when BtnFind found a server; without it, D6 keeps every
            ' local invoice with CountNo2 and N2 at zero.
            If SqlConFrom <> "" Then
                ' Table MD6 loads the same columns from the remote database for every invoice of
                ' FrmValue 1 to 13 of this branch, without the search criteria, so each filtered
                ' local row can find its remote counterpart.
                Ad = New SqlClient.SqlDataAdapter("Select InvoiceID as InvoiceIDNo,DateGr as DateGrNo,(SELECT " & OrderForm & " FROM MainDataDefault WHERE  MDDFrmValue=N'4' and MDDValueNo=AllInvoices.FrmValue) as NameDocNo,Isnull(Round((Select Sum(Quantity) from AllInvoicesDetails Where InvoiceCode=AllInvoices.InvoiceCode),2),0) as Quantity,FrmValue,isnull((Select Sum(PaymentInv) from AllInvoicesDetailsPayment Where BranchID=AllInvoices.BranchID and InvoiceCode=AllInvoices.InvoiceCode),0) as PayAmount from AllInvoices where BranchID=" & BranchID & " and FrmValue in (1,2,3,4,5,6,7,8,9,10,11,12,13) Order By InvoiceID", SqlConFrom)
                cmd = New SqlClient.SqlCommandBuilder(Ad)
                Ad.Fill(Tb, "MD6")
                ' For each local row, CountNo2 is the sum of remote Quantity for the same
                ' InvoiceIDNo and FrmValue. When no remote row matches, Compute returns DBNull,
                ' whose text is empty, so Val gives 0. For example, local invoice 55 with 12.5 and
                ' remote 10 gives CountNo2 = 10.
                For Index123 As Integer = 0 To Tb.Tables("D6").Rows.Count - 1
                    Tb.Tables("D6").Rows(Index123).Item("CountNo2") = Math.Round(Val(Tb.Tables("MD6").Compute("Sum(Quantity)", "InvoiceIDNo=" & Tb.Tables("D6").Rows(Index123).Item("InvoiceIDNo") & " And FrmValue=" & Tb.Tables("D6").Rows(Index123).Item("FrmValue") & "").ToString), 2)
                    ' Payments are compared only for FrmValue 9; every other type has N1 and N2
                    ' set to 0, so only its quantity decides whether it differs.
                    If Val(Tb.Tables("D6").Rows(Index123).Item("FrmValue")) = 9 Then
                        Tb.Tables("D6").Rows(Index123).Item("N2") = Math.Round(Val(Tb.Tables("MD6").Compute("Sum(PayAmount)", "InvoiceIDNo=" & Tb.Tables("D6").Rows(Index123).Item("InvoiceIDNo") & " And FrmValue=" & Tb.Tables("D6").Rows(Index123).Item("FrmValue") & "").ToString), 2)
                    Else
                        Tb.Tables("D6").Rows(Index123).Item("N1") = 0
                        Tb.Tables("D6").Rows(Index123).Item("N2") = 0
                    End If
                Next
                ' Marks as deleted each row whose quantities and payments agree after rounding to
                ' 5 places, for example CountNo1 12.5 and CountNo2 12.5 with N1 = N2 = 0. Rows
                ' loaded by Fill are not Added rows, so Delete only marks them and the indexes of
                ' the loop stay valid. The per-row Try keeps one bad row from stopping the loop.
                For Index123 As Integer = 0 To Tb.Tables("D6").Rows.Count - 1
                    Try
                        If Math.Round(Val(Tb.Tables("D6").Rows(Index123).Item("CountNo1")), 5) = Math.Round(Val(Tb.Tables("D6").Rows(Index123).Item("CountNo2")), 5) And Math.Round(Val(Tb.Tables("D6").Rows(Index123).Item("N1")), 5) = Math.Round(Val(Tb.Tables("D6").Rows(Index123).Item("N2")), 5) Then
                            Tb.Tables("D6").Rows(Index123).BeginEdit()
                            Tb.Tables("D6").Rows(Index123).Delete()
                        End If
                    Catch ex As Exception

                    End Try
                Next
                ' Removes the rows marked as deleted, leaving only invoices that differ between
                ' the two databases.
                Tb.Tables("D6").AcceptChanges()
            End If

            ' The Save button is enabled only when some rows are left to queue.
            D6.DataSource = Tb.Tables("D6")
            If D6.Rows.Count > 0 Then
                BtnSave.Enabled = True
            Else
                BtnSave.Enabled = False
            End If
            ' Local counts are always added; remote counts only when a remote connection string
            ' exists.
            ADDTotalSend()
            If SqlConFrom <> "" Then
                ADDTotalReciv()
            End If
        Catch ex As Exception

        End Try
        ' Runs after the Try whether or not it failed.
        Clsmain.DBOperation()
        FrmWait.Close()
    End Sub
    ''' <summary>
    ''' Appends one row per record category to table D1, each with its localized label and the local
    ''' counts for actions 0, 1 and 2 in AddRow1, EditRow1 and DeleteRow1. There are 26 categories,
    ''' so one call runs 78 count queries, each opening its own connection. A failure in any query
    ''' ends the method at the empty Catch; rows added before it stay in the table.
    ''' </summary>
    Private Sub ADDTotalSend()
        Try
            Dim Dr As DataRow
            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("BranchRecord")
            ' Category code "BR" with action numbers 0, 1 and 2; the codes used in this method
            ' must exist in GetCountSend's mapping.
            Dr("AddRow1") = GetCountSend("BR", 0)
            Dr("EditRow1") = GetCountSend("BR", 1)
            Dr("DeleteRow1") = GetCountSend("BR", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("WarehouseRecord")
            Dr("AddRow1") = GetCountSend("WR", 0)
            Dr("EditRow1") = GetCountSend("WR", 1)
            Dr("DeleteRow1") = GetCountSend("WR", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("GroupsRecord")
            Dr("AddRow1") = GetCountSend("GR", 0)
            Dr("EditRow1") = GetCountSend("GR", 1)
            Dr("DeleteRow1") = GetCountSend("GR", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("UnitRecord")
            Dr("AddRow1") = GetCountSend("UN", 0)
            Dr("EditRow1") = GetCountSend("UN", 1)
            Dr("DeleteRow1") = GetCountSend("UN", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("CompanyRecord")
            Dr("AddRow1") = GetCountSend("CO", 0)
            Dr("EditRow1") = GetCountSend("CO", 1)
            Dr("DeleteRow1") = GetCountSend("CO", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("UserRecord")
            Dr("AddRow1") = GetCountSend("US", 0)
            Dr("EditRow1") = GetCountSend("US", 1)
            Dr("DeleteRow1") = GetCountSend("US", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("ItemsRecord")
            Dr("AddRow1") = GetCountSend("IT", 0)
            Dr("EditRow1") = GetCountSend("IT", 1)
            Dr("DeleteRow1") = GetCountSend("IT", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("TreeAccRecord")
            Dr("AddRow1") = GetCountSend("AC", 0)
            Dr("EditRow1") = GetCountSend("AC", 1)
            Dr("DeleteRow1") = GetCountSend("AC", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("CashierRecord")
            Dr("AddRow1") = GetCountSend("BA", 0)
            Dr("EditRow1") = GetCountSend("BA", 1)
            Dr("DeleteRow1") = GetCountSend("BA", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("EmployeeRecord")
            Dr("AddRow1") = GetCountSend("EM", 0)
            Dr("EditRow1") = GetCountSend("EM", 1)
            Dr("DeleteRow1") = GetCountSend("EM", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("CostCenterRecord")
            ' "COCE" maps to TypeForm 50 in GetCountSend.
            Dr("AddRow1") = GetCountSend("COCE", 0)
            Dr("EditRow1") = GetCountSend("COCE", 1)
            Dr("DeleteRow1") = GetCountSend("COCE", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("SalesmanRecord")
            Dr("AddRow1") = GetCountSend("SU", 0)
            Dr("EditRow1") = GetCountSend("SU", 1)
            Dr("DeleteRow1") = GetCountSend("SU", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("SupplierRecord")
            Dr("AddRow1") = GetCountSend("PR", 0)
            Dr("EditRow1") = GetCountSend("PR", 1)
            Dr("DeleteRow1") = GetCountSend("PR", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("CustomerRecord")
            Dr("AddRow1") = GetCountSend("CU", 0)
            Dr("EditRow1") = GetCountSend("CU", 1)
            Dr("DeleteRow1") = GetCountSend("CU", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("PurchasesInvoiceRecord")
            Dr("AddRow1") = GetCountSend("PUI", 0)
            Dr("EditRow1") = GetCountSend("PUI", 1)
            Dr("DeleteRow1") = GetCountSend("PUI", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("PurchasesReturnInvoiceRecord")
            Dr("AddRow1") = GetCountSend("RPUI", 0)
            Dr("EditRow1") = GetCountSend("RPUI", 1)
            Dr("DeleteRow1") = GetCountSend("RPUI", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("SalesInvoiceRecord")
            Dr("AddRow1") = GetCountSend("SAI", 0)
            Dr("EditRow1") = GetCountSend("SAI", 1)
            Dr("DeleteRow1") = GetCountSend("SAI", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("ReturnSalesInvoiceRecord")
            Dr("AddRow1") = GetCountSend("RSAI", 0)
            Dr("EditRow1") = GetCountSend("RSAI", 1)
            Dr("DeleteRow1") = GetCountSend("RSAI", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("ReceiptRecord")
            Dr("AddRow1") = GetCountSend("RIC", 0)
            Dr("EditRow1") = GetCountSend("RIC", 1)
            Dr("DeleteRow1") = GetCountSend("RIC", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("PaymentRecord")
            Dr("AddRow1") = GetCountSend("PAY", 0)
            Dr("EditRow1") = GetCountSend("PAY", 1)
            Dr("DeleteRow1") = GetCountSend("PAY", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("DiscountRecord")
            Dr("AddRow1") = GetCountSend("DIS", 0)
            Dr("EditRow1") = GetCountSend("DIS", 1)
            Dr("DeleteRow1") = GetCountSend("DIS", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("GaidEntryRecord")
            Dr("AddRow1") = GetCountSend("GID", 0)
            Dr("EditRow1") = GetCountSend("GID", 1)
            Dr("DeleteRow1") = GetCountSend("GID", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("InventoryStockRecord")
            Dr("AddRow1") = GetCountSend("INS", 0)
            Dr("EditRow1") = GetCountSend("INS", 1)
            Dr("DeleteRow1") = GetCountSend("INS", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("TransferReceiveRecord")
            ' "TR" counts two form types, 27 and 28, in a single row.
            Dr("AddRow1") = GetCountSend("TR", 0)
            Dr("EditRow1") = GetCountSend("TR", 1)
            Dr("DeleteRow1") = GetCountSend("TR", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("IncomingOutComingRecord")
            Dr("AddRow1") = GetCountSend("OUT", 0)
            Dr("EditRow1") = GetCountSend("OUT", 1)
            Dr("DeleteRow1") = GetCountSend("OUT", 2)
            Tb.Tables("D1").Rows.Add(Dr)

            Dr = Tb.Tables("D1").NewRow
            Dr("TypeName1") = Clsmain.GetMsg("EditStockRecord")
            Dr("AddRow1") = GetCountSend("EDI", 0)
            Dr("EditRow1") = GetCountSend("EDI", 1)
            Dr("DeleteRow1") = GetCountSend("EDI", 2)
            Tb.Tables("D1").Rows.Add(Dr)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirror of ADDTotalSend that appends the same 26 category rows to table D using
    ''' GetCountReciv, so the remote counts sit under the AddRow, EditRow and DeleteRow columns.
    ''' Like ADDTotalSend, it stops at the first failing query and keeps the rows already added.
    ''' </summary>
    Private Sub ADDTotalReciv()
        Try
            Dim Dr As DataRow
            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("BranchRecord")
            ' Same code and action numbers as the matching row in ADDTotalSend, so the two grids
            ' line up category by category.
            Dr("AddRow") = GetCountReciv("BR", 0)
            Dr("EditRow") = GetCountReciv("BR", 1)
            Dr("DeleteRow") = GetCountReciv("BR", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("WarehouseRecord")
            Dr("AddRow") = GetCountReciv("WR", 0)
            Dr("EditRow") = GetCountReciv("WR", 1)
            Dr("DeleteRow") = GetCountReciv("WR", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("GroupsRecord")
            Dr("AddRow") = GetCountReciv("GR", 0)
            Dr("EditRow") = GetCountReciv("GR", 1)
            Dr("DeleteRow") = GetCountReciv("GR", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("UnitRecord")
            Dr("AddRow") = GetCountReciv("UN", 0)
            Dr("EditRow") = GetCountReciv("UN", 1)
            Dr("DeleteRow") = GetCountReciv("UN", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("CompanyRecord")
            Dr("AddRow") = GetCountReciv("CO", 0)
            Dr("EditRow") = GetCountReciv("CO", 1)
            Dr("DeleteRow") = GetCountReciv("CO", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("UserRecord")
            Dr("AddRow") = GetCountReciv("US", 0)
            Dr("EditRow") = GetCountReciv("US", 1)
            Dr("DeleteRow") = GetCountReciv("US", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("ItemsRecord")
            Dr("AddRow") = GetCountReciv("IT", 0)
            Dr("EditRow") = GetCountReciv("IT", 1)
            Dr("DeleteRow") = GetCountReciv("IT", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("TreeAccRecord")
            Dr("AddRow") = GetCountReciv("AC", 0)
            Dr("EditRow") = GetCountReciv("AC", 1)
            Dr("DeleteRow") = GetCountReciv("AC", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("CashierRecord")
            Dr("AddRow") = GetCountReciv("BA", 0)
            Dr("EditRow") = GetCountReciv("BA", 1)
            Dr("DeleteRow") = GetCountReciv("BA", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("EmployeeRecord")
            Dr("AddRow") = GetCountReciv("EM", 0)
            Dr("EditRow") = GetCountReciv("EM", 1)
            Dr("DeleteRow") = GetCountReciv("EM", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("CostCenterRecord")
            Dr("AddRow") = GetCountReciv("COCE", 0)
            Dr("EditRow") = GetCountReciv("COCE", 1)
            Dr("DeleteRow") = GetCountReciv("COCE", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("SalesmanRecord")
            Dr("AddRow") = GetCountReciv("SU", 0)
            Dr("EditRow") = GetCountReciv("SU", 1)
            Dr("DeleteRow") = GetCountReciv("SU", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("SupplierRecord")
            Dr("AddRow") = GetCountReciv("PR", 0)
            Dr("EditRow") = GetCountReciv("PR", 1)
            Dr("DeleteRow") = GetCountReciv("PR", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("CustomerRecord")
            Dr("AddRow") = GetCountReciv("CU", 0)
            Dr("EditRow") = GetCountReciv("CU", 1)
            Dr("DeleteRow") = GetCountReciv("CU", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("PurchasesInvoiceRecord")
            Dr("AddRow") = GetCountReciv("PUI", 0)
            Dr("EditRow") = GetCountReciv("PUI", 1)
            Dr("DeleteRow") = GetCountReciv("PUI", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("PurchasesReturnInvoiceRecord")
            Dr("AddRow") = GetCountReciv("RPUI", 0)
            Dr("EditRow") = GetCountReciv("RPUI", 1)
            Dr("DeleteRow") = GetCountReciv("RPUI", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("SalesInvoiceRecord")
            Dr("AddRow") = GetCountReciv("SAI", 0)
            Dr("EditRow") = GetCountReciv("SAI", 1)
            Dr("DeleteRow") = GetCountReciv("SAI", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("ReturnSalesInvoiceRecord")
            Dr("AddRow") = GetCountReciv("RSAI", 0)
            Dr("EditRow") = GetCountReciv("RSAI", 1)
            Dr("DeleteRow") = GetCountReciv("RSAI", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("ReceiptRecord")
            Dr("AddRow") = GetCountReciv("RIC", 0)
            Dr("EditRow") = GetCountReciv("RIC", 1)
            Dr("DeleteRow") = GetCountReciv("RIC", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("PaymentRecord")
            Dr("AddRow") = GetCountReciv("PAY", 0)
            Dr("EditRow") = GetCountReciv("PAY", 1)
            Dr("DeleteRow") = GetCountReciv("PAY", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("DiscountRecord")
            Dr("AddRow") = GetCountReciv("DIS", 0)
            Dr("EditRow") = GetCountReciv("DIS", 1)
            Dr("DeleteRow") = GetCountReciv("DIS", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("GaidEntryRecord")
            Dr("AddRow") = GetCountReciv("GID", 0)
            Dr("EditRow") = GetCountReciv("GID", 1)
            Dr("DeleteRow") = GetCountReciv("GID", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("InventoryStockRecord")
            Dr("AddRow") = GetCountReciv("INS", 0)
            Dr("EditRow") = GetCountReciv("INS", 1)
            Dr("DeleteRow") = GetCountReciv("INS", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("TransferReceiveRecord")
            Dr("AddRow") = GetCountReciv("TR", 0)
            Dr("EditRow") = GetCountReciv("TR", 1)
            Dr("DeleteRow") = GetCountReciv("TR", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("IncomingOutComingRecord")
            Dr("AddRow") = GetCountReciv("OUT", 0)
            Dr("EditRow") = GetCountReciv("OUT", 1)
            Dr("DeleteRow") = GetCountReciv("OUT", 2)
            Tb.Tables("D").Rows.Add(Dr)

            Dr = Tb.Tables("D").NewRow
            Dr("TypeName") = Clsmain.GetMsg("EditStockRecord")
            Dr("AddRow") = GetCountReciv("EDI", 0)
            Dr("EditRow") = GetCountReciv("EDI", 1)
            Dr("DeleteRow") = GetCountReciv("EDI", 2)
            Tb.Tables("D").Rows.Add(Dr)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Walks the mismatch rows left in grid D6. Sales invoices (FrmValue 9) are queued as TypeForm
    ''' 16 and sales returns (FrmValue 10) as TypeForm 17; other types are skipped. The form closes
    ''' after the loop in every case.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        For Each Rr As DataGridViewRow In D6.Rows
            If Not Rr.IsNewRow Then
                If Val(Rr.Cells("FrmValue").Value.ToString) = 9 Then
                    ' Counts existing AllTransUser rows for this branch and invoice number with
                    ' TypeForm 16 that are not initialization rows and whose ID is not in
                    ' SynchronizationCount.LastID. SaveAllTransfer is called only when that count
                    ' is zero, so an invoice that already has such an entry does not get a second
                    ' one.
                    If Val(Clsmain.MaxAccount("Select Count(*) from AllTransUser Where BranchID=" & BranchID & " and No='" & Rr.Cells("InvoiceIDNo").Value.ToString & "' and InitializationDate<>'true' and TypeForm =16 and ID not in (Select LastID from SynchronizationCount where BranchID=" & BranchID & ")")) = 0 Then
                        Clsmain.SaveAllTransfer("تعديل فاتورة مبيعات", 16, 1, Rr.Cells("InvoiceIDNo").Value.ToString, BranchID)
                    End If
                ElseIf Val(Rr.Cells("FrmValue").Value.ToString) = 10 Then
                    ' Same check for sales returns with TypeForm 17 before calling SaveAllTransfer
                    ' with type 17.
                    If Val(Clsmain.MaxAccount("Select Count(*) from AllTransUser Where BranchID=" & BranchID & " and No='" & Rr.Cells("InvoiceIDNo").Value.ToString & "' and InitializationDate<>'true' and TypeForm =17 and ID not in (Select LastID from SynchronizationCount where BranchID=" & BranchID & ")")) = 0 Then
                        Clsmain.SaveAllTransfer("تعديل فاتوره مردود المبيعات", 17, 1, Rr.Cells("InvoiceIDNo").Value.ToString, BranchID)
                    End If
                End If
            End If
        Next
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds the remote connection string from the Synchronization settings (server, catalog,
    ''' login and password) with a 9000-second connect timeout, then runs the search. When no server
    ''' name is set, SqlConFrom keeps its earlier value, which is empty unless a previous click set
    ''' it.
    ''' </summary>
    Private Sub BtnFind_Click(sender As Object, e As EventArgs) Handles BtnFind.Click
        If Clsmain.GetEnter2("Synchronization", "NameServerM") <> "" Then
            SqlConFrom = "Data Source=" + Clsmain.GetEnter2("Synchronization", "NameServerM") + ";Initial Catalog=" & Clsmain.GetEnter2("Synchronization", "NameServerPc") & ";User ID=" + Clsmain.GetEnter2("Synchronization", "WebSyncUrl_Login") + ";Password=" + Clsmain.GetEnter2("Synchronization", "WebSyncUrl_Password") + ";connect Timeout=9000;"
        End If
        FillGridSearch()
    End Sub
    ''' <summary>
    ''' Each time the sixth tab (index 5) is selected, the From date is reset to the financial-year
    ''' start from the settings, replacing whatever the user had typed.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 5 Then
            DTFrom.Text = Clsmain.GetEnter2("FinancialYear", "BeginingFYGr")
        End If
    End Sub
    ''' <summary>
    ''' Lists AllTransUser rows not yet recorded in SynchronizationCount.LastID for this branch or
    ''' branch 0, excluding initialization rows and limited to the listed TypeForm values, in ID
    ''' order. RbMainSer reads the remote database when it is configured, RbSubSer the local one; in
    ''' the other cases a query restricted to ID=0 supplies the columns instead of the pending list.
    ''' Errors are swallowed, and grid D3 then keeps its previous data.
    ''' </summary>
    Public Sub FillDataBook()
        Try

            ' A new DataSet on each call, so grid D3 never shows rows from an earlier call.
            Dim Ds As New DataSet
            If RbMainSer.Checked = True Then

                If SqlConFrom <> "" Then
                    Ad = New SqlClient.SqlDataAdapter("Select DateCreate,TimeCreate,No,DisForm,PcName from AllTransUser where BranchID In (" & BranchID & ",0) and InitializationDate<>'True' and ID not in (Select LastID from SynchronizationCount where BranchID=" & BranchID & ") and TypeForm in (0,1,2,3,4,5,6,7,8,9,10,11,12,13,14,15,16,17,18,19,20,21,25,27,28,29,30,31,32,33,34,36,37,40,41,50,51,52,53,54,60,61,62,63,64,85,86,87,88,89,90,91,92,93,94,95,96,97,98,99,100,101,102,103,104,105,200,201,203,204,205,206,207,213,214,215,216,217,220,221,222,223,224,225,226,227,228,229,230,231,232,233,234,1000) Order  By ID", SqlConFrom)
                Else
                    Ad = New SqlClient.SqlDataAdapter("Select DateCreate,TimeCreate,No,DisForm,PcName from AllTransUser Where ID=0", SqlConstring)
                End If

            ElseIf RbSubSer.Checked = True Then
                Ad = New SqlClient.SqlDataAdapter("Select DateCreate,TimeCreate,No,DisForm,PcName from AllTransUser where BranchID In (" & BranchID & ",0) And InitializationDate <>'True' and ID not in (Select LastID from SynchronizationCount where BranchID=" & BranchID & ") and TypeForm in    (0,1,2,3,4,5,6,7,8,9,10,11,12,13,14,15,16,17,18,19,20,21,25,27,28,29,30,31,32,33,34,36,37,40,41,50,51,52,53,54,60,61,62,63,64,85,86,87,88,89,90,91,92,93,94,95,96,97,98,99,100,101,102,103,104,105,200,201,203,204,205,206,207,213,214,215,216,217,220,221,222,223,224,225,226,227,228,229,230,231,232,233,234,1000) Order By ID", SqlConstring)
            Else
                Ad = New SqlClient.SqlDataAdapter("Select DateCreate,TimeCreate,No,DisForm,PcName from AllTransUser Where ID=0", SqlConstring)
            End If
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            Ds.Clear()
            Ad.Fill(Ds, "D2")
            D3.DataSource = Ds.Tables("D2")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only this radio button's change is handled. When the two buttons share a container, checking
    ''' RbSubSer also unchecks RbMainSer and raises this event, so both choices refresh the list.
    ''' </summary>
    Private Sub RbMainSer_CheckedChanged(sender As Object, e As EventArgs) Handles RbMainSer.CheckedChanged
        FillDataBook()
    End Sub

End Class
