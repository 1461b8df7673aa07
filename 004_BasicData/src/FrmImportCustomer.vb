Option Compare Text
Imports System.Data.SqlClient
Imports System.IO
Imports Classes

Public Class FrmImportCustomer
    ''' <summary>
    ''' Clsmain supplies the messages, account creation, record lookups and the DBOperation call
    ''' used by validation, import and save.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Tb holds the "ProviderCustomers" table: FillDataCustomer fills it, ReadFileSql appends CSV
    ''' rows to it, and the grid shows it; SAVERECORD then reads the grid rows.
    ''' </summary>
    Dim Tb As New DataSet
    ''' <summary>
    ''' Ad fills Tb from the ProviderCustomers query in FillDataCustomer, and cmd is a command
    ''' builder attached to it.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder

    Private Sub FrmImportCustomer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Loads the table's columns into Tb, so CSV rows can be added with matching column names.
    ''' DiscountPriceValue is aliased as OpenBalance so it lines up with the eleventh CSV field. The
    ''' PCID=0 filter limits which stored records come back with the columns.
    ''' </summary>
    Private Sub FillDataCustomer()
        Try


            Ad = New SqlClient.SqlDataAdapter("Select AccID,PCName,PCNameEng,PCPerson,Phone,Fax,Mobile,PCAddress,Email,TaxNo,DiscountPriceValue as OpenBalance  from ProviderCustomers Where PCID=0", SqlConstring)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing first means a second browse replaces the previous import instead of
            ' stacking rows on top of it.
            Tb.Clear()
            Ad.Fill(Tb, "ProviderCustomers")
            Me.DataGridView1.DataSource = Tb.Tables("ProviderCustomers")
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Enter is sent on as a Tab keystroke, so pressing Enter moves focus to the next control;
    ''' Escape closes the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If keyData = Keys.Escape Then
            Me.Close()
        End If
    End Function


    ''' <summary>
    ''' Runs the whole import. The user picks a file, the path is checked, the columns are reloaded
    ''' and the CSV is read into the grid. Then the OK button is enabled to match the grid and the
    ''' last row is selected.
    ''' </summary>
    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click
        OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OpenFileDialog1.Filter = "Text Files (*.CSV)|*.CSV|All Files (*.*)|*.*"

        OpenFileDialog1.Title = "Import data from file CSV"
        If OpenFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim strFileName As String = OpenFileDialog1.FileName
            TxtPath.Text = OpenFileDialog1.FileName.ToString
        End If
        ' Validation runs even when the dialog is cancelled, so a path already in TxtPath is
        ' imported again.
        If Validations1() = True Then
            Me.FillDataCustomer()
            Me.ReadFileSql()
        End If
        ' OK stays enabled only when the grid holds at least one row after the import.
        If Me.DataGridView1.Rows.Count > 0 Then
            Me.BtnOkDevice.Enabled = True
        Else
            Me.BtnOkDevice.Enabled = False
        End If
        MoveRow()
    End Sub

    ''' <summary>
    ''' Reads the file at TxtPath line by line and splits each line on semicolons. The first line is
    ''' skipped as a header. Fields 0 to 10 map to AccID, PCName, PCNameEng, PCPerson, Phone, Fax,
    ''' Mobile, PCAddress, Email, TaxNo and OpenBalance. A line with fewer than 11 fields raises an
    ''' index error in the inner Try, so that line alone is dropped.
    ''' </summary>
    Function ReadFileSql()
        ' DoEvents lets the wait form paint before the blocking file read starts; the form is
        ' closed after DBOperation at the end.
        Dim Frm As New FrmPleaseWait : Frm.Show() : Application.DoEvents()
        Try

            Dim MyString() As String
            Dim Reader As StreamReader = File.OpenText(TxtPath.Text) ' use it in a form
            Dim InputLine As String
            Dim i As Integer = 0
            Do
                InputLine = Reader.ReadLine
                ' At end of file ReadLine returns Nothing. Continue Do jumps straight to the Until
                ' test, which then ends the loop.
                If IsNothing(InputLine) Then Continue Do

                ' The split does not handle quoted fields, so a semicolon inside a value shifts
                ' every later field one column to the right.
                MyString = InputLine.Split(";")

                ' i is 0 only while the first line is handled and is set to 1 after every line, so
                ' only the header line is skipped.
                If i <> 0 Then ' عشان لايقرأ الاكواد
                    Try
                        Dim r As DataRow = Tb.Tables("ProviderCustomers").NewRow
                        r.Item("AccID") = MyString(0)
                        r.Item("PCName") = MyString(1)
                        r.Item("PCNameEng") = MyString(2)
                        r.Item("PCPerson") = MyString(3)
                        r.Item("Phone") = MyString(4)
                        r.Item("Fax") = MyString(5)
                        r.Item("Mobile") = MyString(6)
                        r.Item("PCAddress") = MyString(7)
                        r.Item("Email") = MyString(8)
                        r.Item("TaxNo") = MyString(9)
                        ' Val reads the leading number and gives 0 when there is none: "250.75"
                        ' becomes 250.75, "-40abc" becomes -40, and "abc" becomes 0.
                        r.Item("OpenBalance") = Val(MyString(10))
                        Tb.Tables("ProviderCustomers").Rows.Add(r)
                    Catch ex As Exception

                    End Try
                End If
                i = 1
            Loop Until InputLine Is Nothing
            Reader.Close()

            FileClose(1)
            Me.DataGridView1.DataSource = Tb.Tables("ProviderCustomers")
        Catch ex As Exception

        End Try
        ' DBOperation and closing the wait form run whether or not reading the file succeeded.
        Clsmain.DBOperation()
        Frm.Close()
    End Function
#Region "Validations"
    ''' <summary>
    ''' The only check is that TxtPath is not empty. On an empty path it shows a message, moves
    ''' focus to TxtPath and returns False through Exit Function.
    ''' </summary>
    Function Validations1() As Boolean
        Dim Valid As Boolean = True
        If TxtPath.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("AddFileN"), Clsmain.GetMsg("HeaderRepN"))
            TxtPath.Focus() : Valid = False : Exit Function
        Else

        End If

        Return Valid
    End Function

#End Region

    ''' <summary>
    ''' Selects the AccID cell of the last grid row, so the grid scrolls to the end of the imported
    ''' data.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DataGridView1.Rows.Count > 0 Then
                DataGridView1.CurrentCell = DataGridView1("AccID", DataGridView1.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub BbtCancelDevice_Click(sender As Object, e As EventArgs) Handles BbtCancelDevice.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' After saving, the button is disabled so a second click cannot insert the same rows again;
    ''' the next browse can enable it again.
    ''' </summary>
    Private Sub BtnOkDevice_Click(sender As Object, e As EventArgs) Handles BtnOkDevice.Click
        If Me.DataGridView1.Rows.Count > 0 Then
            SAVERECORD()
            MessageBox.Show("تم نقل البيانات الى الملف الحالي", "نقل البيانات")
            Me.BtnOkDevice.Enabled = False
        Else
            Me.BtnOkDevice.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Opens a connection and builds the 36 parameters of Insert_Customers once. For each grid row
    ''' it creates the account through SaveAcc, then refills the parameters by position and runs the
    ''' procedure. The positions follow the order of the Add calls, so adding or removing a
    ''' parameter shifts every later index in the loop.
    ''' </summary>
    Sub SAVERECORD()

        Dim Rslt As Integer
        Dim CnCustomer As New SqlConnection
        CnCustomer.ConnectionString = SqlConstring
        CnCustomer.Open()
        Dim CmdCustomer As New SqlCommand
        CmdCustomer.Connection() = CnCustomer
        CmdCustomer.CommandType = CommandType.StoredProcedure
        Try
            CmdCustomer.CommandText() = "Insert_Customers"
            '1
            CmdCustomer.Parameters.Add("@ProviderCustomerID", SqlDbType.Int).Direction = ParameterDirection.Input
            '2
            CmdCustomer.Parameters.Add("@ProviderCustomerCode", SqlDbType.Int).Direction = ParameterDirection.Input
            '3
            CmdCustomer.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            '4
            CmdCustomer.Parameters.Add("@PCName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            '5
            CmdCustomer.Parameters.Add("@PCPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            '6
            CmdCustomer.Parameters.Add("@Phone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            '7
            CmdCustomer.Parameters.Add("@Fax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            '8
            CmdCustomer.Parameters.Add("@Mobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            '9
            CmdCustomer.Parameters.Add("@PCAddress", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            '10
            CmdCustomer.Parameters.Add("@CityID", SqlDbType.Int).Direction = ParameterDirection.Input
            '11
            CmdCustomer.Parameters.Add("@PBox", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            '12
            CmdCustomer.Parameters.Add("@Zip", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            '13
            CmdCustomer.Parameters.Add("@EMail", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            '14
            CmdCustomer.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            '15
            CmdCustomer.Parameters.Add("@DiscountPriceType", SqlDbType.Int).Direction = ParameterDirection.Input
            '16
            CmdCustomer.Parameters.Add("@DiscountPriceValue", SqlDbType.Float).Direction = ParameterDirection.Input
            '17
            CmdCustomer.Parameters.Add("@FrmValueCust", SqlDbType.Int).Direction = ParameterDirection.Input
            '18
            CmdCustomer.Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
            '19
            CmdCustomer.Parameters.Add("@SalemanID", SqlDbType.Int).Direction = ParameterDirection.Input
            '20
            CmdCustomer.Parameters.Add("@GroupNo", SqlDbType.Int).Direction = ParameterDirection.Input
            '21
            CmdCustomer.Parameters.Add("@Notes1", SqlDbType.NText).Direction = ParameterDirection.Input
            '22
            CmdCustomer.Parameters.Add("@Notes2", SqlDbType.NText).Direction = ParameterDirection.Input
            '23
            CmdCustomer.Parameters.Add("@BarcodeNo", SqlDbType.Int).Direction = ParameterDirection.Input
            '24
            CmdCustomer.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            '25

            CmdCustomer.Parameters.Add("@PCType", SqlDbType.Int).Direction = ParameterDirection.Input

            '26

            CmdCustomer.Parameters.Add("@Taxable", SqlDbType.Bit).Direction = ParameterDirection.Input

            '27

            CmdCustomer.Parameters.Add("@PCNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input

            '28

            CmdCustomer.Parameters.Add("@IdnitityNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input

            '29
            CmdCustomer.Parameters.Add("@TypeIdnitityNo", SqlDbType.Int).Direction = ParameterDirection.Input

            '30
            CmdCustomer.Parameters.Add("@PcStatus", SqlDbType.Bit).Direction = ParameterDirection.Input


            '31
            CmdCustomer.Parameters.Add("@PeriodID", SqlDbType.Int).Direction = ParameterDirection.Input

            '32
            CmdCustomer.Parameters.Add("@PCBulidNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input


            '33
            CmdCustomer.Parameters.Add("@PCExtraNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input


            '34
            CmdCustomer.Parameters.Add("@PCGroupVATNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input


            '35
            CmdCustomer.Parameters.Add("@PCIDistrict", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input


            ' SpecialOffersID is the last parameter, at index 35.
            CmdCustomer.Parameters.Add("@SpecialOffersID", SqlDbType.Int).Direction = ParameterDirection.Input

            Dim FrmValue As String
            ' The parent account number is looked up once, before the loop. It is the
            ' MainAccountNo of the tree account linked to one customer with FrmValueCust 0 in the
            ' current branch, and it is passed to SaveAcc for every imported row.
            FrmValue = Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 AccID as Max from ProviderCustomers where FrmValueCust =0 and BranchID=" & BranchID & ")")
            For Each row As DataGridViewRow In DataGridView1.Rows
                If row.IsNewRow Then Continue For
                Try
                    ' The cell text is compared as a number. A zero or positive balance goes in
                    ' the seventh SaveAcc argument with 0 in the eighth, and a negative one goes
                    ' the other way round: 500 gives ("500", 0), and -200 gives (0, "-200").
                    If row.Cells("OpenBalance").Value.ToString >= 0 Then
                        Call Clsmain.SaveAcc(row.Cells("AccID").Value.ToString, row.Cells("PCName").Value.ToString, FrmValue, "True", row.Cells("TaxNo").Value.ToString, row.Cells("PCNameEng").Value.ToString, row.Cells("OpenBalance").Value.ToString, 0)
                    Else
                        Call Clsmain.SaveAcc(row.Cells("AccID").Value.ToString, row.Cells("PCName").Value.ToString, FrmValue, "True", row.Cells("TaxNo").Value.ToString, row.Cells("PCNameEng").Value.ToString, 0, row.Cells("OpenBalance").Value.ToString)
                    End If
                    ' The ID and code are looked up again for each row, just before its insert, so
                    ' each lookup runs after the previous row's insert has gone through.
                    CmdCustomer.Parameters(0).Value = Clsmain.MaxRecord2("ProviderCustomers", "ProviderCustomerID")
                    ' The code lookup is limited to records with FrmValueCust 0 in the current
                    ' branch, the same scope as the parent-account query above.
                    CmdCustomer.Parameters(1).Value = Clsmain.MaxRecord6("ProviderCustomers", "ProviderCustomerCode", "FrmValueCust", 0, "BranchID", BranchID)
                    CmdCustomer.Parameters(2).Value = BranchID
                    CmdCustomer.Parameters(3).Value = row.Cells("PCName").Value.ToString
                    CmdCustomer.Parameters(4).Value = row.Cells("PCPerson").Value.ToString
                    CmdCustomer.Parameters(5).Value = row.Cells("Phone").Value.ToString
                    CmdCustomer.Parameters(6).Value = row.Cells("Fax").Value.ToString
                    CmdCustomer.Parameters(7).Value = row.Cells("Mobile").Value.ToString
                    CmdCustomer.Parameters(8).Value = row.Cells("PCAddress").Value.ToString
                    ' Fields the CSV does not carry get fixed values: CityID 2, CountryID 1,
                    ' Taxable and PcStatus True, and 0 or an empty string for the rest.
                    CmdCustomer.Parameters(9).Value = 2
                    CmdCustomer.Parameters(10).Value = ""
                    CmdCustomer.Parameters(11).Value = ""
                    CmdCustomer.Parameters(12).Value = row.Cells("EMail").Value.ToString
                    CmdCustomer.Parameters(13).Value = row.Cells("AccID").Value.ToString
                    CmdCustomer.Parameters(14).Value = 0
                    ' DiscountPriceValue is stored as 0, even though the grid's OpenBalance column
                    ' was read from that column; the balance reaches only SaveAcc.
                    CmdCustomer.Parameters(15).Value = 0
                    ' FrmValueCust 0 puts the imported records in the same set that the
                    ' parent-account and code lookups search.
                    CmdCustomer.Parameters(16).Value = 0
                    CmdCustomer.Parameters(17).Value = 1
                    CmdCustomer.Parameters(18).Value = 0
                    CmdCustomer.Parameters(19).Value = 0
                    CmdCustomer.Parameters(20).Value = ""
                    CmdCustomer.Parameters(21).Value = ""
                    CmdCustomer.Parameters(22).Value = 0
                    CmdCustomer.Parameters(23).Value = row.Cells("TaxNo").Value.ToString
                    CmdCustomer.Parameters(24).Value = 0
                    CmdCustomer.Parameters(25).Value = True
                    CmdCustomer.Parameters(26).Value = row.Cells("PCNameEng").Value.ToString
                    CmdCustomer.Parameters(27).Value = ""
                    CmdCustomer.Parameters(28).Value = 0
                    CmdCustomer.Parameters(29).Value = True
                    CmdCustomer.Parameters(30).Value = 0
                    CmdCustomer.Parameters(31).Value = ""
                    CmdCustomer.Parameters(32).Value = ""
                    CmdCustomer.Parameters(33).Value = ""
                    CmdCustomer.Parameters(34).Value = ""
                    CmdCustomer.Parameters(35).Value = 0
                    ' Each row has its own Catch, so a failing row is skipped and the loop goes
                    ' on. SaveAcc has already run for that row if only the insert fails.
                    Rslt = CmdCustomer.ExecuteNonQuery()
                Catch ex As Exception

                End Try

            Next
        Catch ex As Exception

        End Try
        CmdCustomer.Dispose()
        CnCustomer.Close()
    End Sub

    ''' <summary>
    ''' Opens CustomersData.xlsx from the application folder with the program Windows associates
    ''' with it; any error, such as a missing file, is ignored.
    ''' </summary>
    Private Sub BtnOpenFile_Click(sender As Object, e As EventArgs) Handles BtnOpenFile.Click
        Try
            Dim FileOpenStr As String
            FileOpenStr = Application.StartupPath & "\CustomersData.xlsx"
            System.Diagnostics.Process.Start(FileOpenStr)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each time rows are added, every row's Sr cell is renumbered from 1, skipping the empty
    ''' new-row placeholder. So the numbering stays in sequence, and an n-row import walks the grid
    ''' again on each added row.
    ''' </summary>
    Private Sub DataGridView1_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        Try
            Dim RowNo As Integer
            RowNo = 1
            For Each Row As DataGridViewRow In DataGridView1.Rows
                If Row.IsNewRow Then Continue For
                Row.Cells("Sr").Value = RowNo
                RowNo = RowNo + 1
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
