' Loads supplier records from a semicolon-separated text file into a grid and then writes each
' grid row to the database as an account plus a customer record. Browsing picks the path,
' Validations1 checks it, FillDataSupplier resets the shared DataSet Tb and fills the table's
' columns from ProviderCustomers, ReadFileSql appends the parsed lines to that table, and MoveRow
' selects the last row. FillDataSupplier must run before ReadFileSql, because the reader adds rows
' to the "ProviderCustomers" table that the fill creates. The OK button then runs SAVERECORD,
' which walks the grid rows rather than the DataSet.
Option Compare Text
Imports System.IO
Imports System.Data.SqlClient

Public Class FrmImportSupplier
    Private Sub FrmImportSupplier_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub FillDataSupplier()
        Try

            ' Filtering on PCID=0 gives the grid the table's column layout, plus any rows stored
            ' with PCID 0. DiscountPriceValue is aliased to OpenBalance so that the column name
            ' matches the one ReadFileSql fills and SAVERECORD reads.
            Ad = New SqlClient.SqlDataAdapter("Select AccID,PCName,PCNameEng,PCPerson,Phone,Fax,Mobile,PCAddress,Email,TaxNo,DiscountPriceValue as OpenBalance " & _
                                              " from ProviderCustomers Where PCID=0", SqlConstring)
            cmd = New SqlClient.SqlCommandBuilder(Ad)
            ' Clearing the DataSet first means a second browse replaces the earlier import instead
            ' of adding to it.
            Tb.Clear()
            Ad.Fill(Tb, "ProviderCustomers")
            DataGridView1.DataSource = Tb.Tables("ProviderCustomers")
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Enter is sent on as Tab so it moves focus between fields, and Escape closes the form. With
    ''' no Return, the function yields False, so every key still gets its normal handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.Enter Then
            SendKeys.Send("{TAB}")

        End If

        If keyData = Keys.Escape Then
            Me.Close()

        End If

    End Function

    ''' <summary>
    ''' If the dialog is cancelled, TxtPath keeps its earlier text, so a path left from a previous
    ''' browse still passes validation and that file is read again.
    ''' </summary>
    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click
        OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OpenFileDialog1.Filter =
          "Text Files (*.CSV)|*.CSV|" &
          "All Files (*.*)|*.*"
        OpenFileDialog1.Title = "Import data from file CSV"
        If OpenFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Dim strfilename As String
            strfilename = OpenFileDialog1.FileName
            TxtPath.Text = OpenFileDialog1.FileName.ToString
        End If
        If Validations1() = True Then
            FillDataSupplier()
            ReadFileSql()
        End If
        ' The save button is enabled only while the grid shows rows.
        If DataGridView1.Rows.Count > 0 Then
            BtnOkDevice.Enabled = True
        Else
            BtnOkDevice.Enabled = False
        End If

        MoveRow()
    End Sub


    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Shared by FillDataSupplier, which creates the "ProviderCustomers" table in it, and
    ''' ReadFileSql, which adds rows to that table.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder

    ''' <summary>
    ''' The wait form is shown and DoEvents lets it paint before the read blocks the UI thread. Each
    ''' line is split on ";" and its fields are mapped by position: 0 is AccID through 10 is
    ''' OpenBalance. The flag skips only the first line, as a header.
    ''' </summary>
    Public Function ReadFileSql()
        Dim frm As New Classes.FrmPleaseWait
        frm.Show()
        Application.DoEvents()
        Try
            Dim TextLine As String
            Dim objReader As StreamReader = File.OpenText(TxtPath.Text)
            Dim Txt() As String
            Dim flag As Integer = 0
            Do
                TextLine = objReader.ReadLine()
                If Not IsNothing(TextLine) Then
                    Txt = TextLine.Split(";")
                    If flag = 0 Then
                    Else
                        ' A line with fewer than 11 fields throws on the missing index. The inner
                        ' Catch drops just that line and reading continues.
                        Try
                            Dim newRow As DataRow = Tb.Tables("ProviderCustomers").NewRow()
                            newRow("AccID") = Txt(0)
                            newRow("PCName") = Txt(1)
                            newRow("PCNameEng") = Txt(2)
                            newRow("PCPerson") = Txt(3)
                            newRow("Phone") = Txt(4)
                            newRow("Fax") = Txt(5)
                            newRow("Mobile") = Txt(6)
                            newRow("PCAddress") = Txt(7)
                            newRow("Email") = Txt(8)
                            newRow("TaxNo") = Txt(9)
                            ' Val reads the leading numeric part of the text: "150.5" gives 150.5,
                            ' "12abc" gives 12 and "abc" gives 0. A bad balance therefore becomes
                            ' a number instead of raising an error.
                            newRow("OpenBalance") = Val(Txt(10))

                            Tb.Tables("ProviderCustomers").Rows.Add(newRow)
                        Catch ex As Exception

                        End Try

                    End If
                    flag = 1
                End If
            Loop Until TextLine Is Nothing

            objReader.Close()
            FileClose(1)
            ' The grid is rebound after all lines are added. Any error while opening or reading
            ' the file is swallowed, so the grid keeps whatever rows were added before the
            ' failure.
            DataGridView1.DataSource = Tb.Tables("ProviderCustomers")
        Catch ex As Exception
        End Try
        ' Runs whether or not reading succeeded, because it sits outside the Try.
        Clsmain.DBOperation()

        frm.Close()
    End Function

    ''' <summary>
    ''' Returns True unless the path box is empty. In that case it shows the message looked up by
    ''' key, focuses the box and returns False.
    ''' </summary>
    Function Validations1() As Boolean
        Validations1 = True
        If TxtPath.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("AddFileN"), Clsmain.GetMsg("HeaderRepN"))
            TxtPath.Focus()
            Return False
        Else
        End If
    End Function
    ''' <summary>
    ''' Setting the current cell to the AccID column of the last grid row selects that row and
    ''' scrolls it into view. Any error here, such as a missing AccID column, is ignored.
    ''' </summary>
    Private Sub MoveRow()
        Try
            If DataGridView1.Rows.Count > 0 Then
                DataGridView1.CurrentCell = DataGridView1.Item("AccID", DataGridView1.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BbtCancelDevice_Click(sender As System.Object, e As System.EventArgs) Handles BbtCancelDevice.Click
        Me.Close()
    End Sub

    Private Sub BtnOkDevice_Click(sender As Object, e As EventArgs) Handles BtnOkDevice.Click
        ' The button is disabled after saving so the same grid cannot be saved twice without
        ' browsing again. The confirmation message appears even when individual rows failed,
        ' because SAVERECORD swallows row errors.
        If DataGridView1.Rows.Count > 0 Then
            SAVERECORD()
            MessageBox.Show("تم نقل البيانات الى الملف الحالي", "نقل البيانات")
            BtnOkDevice.Enabled = False
        Else
            BtnOkDevice.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' The connection is opened outside the Try, so a failure to connect reaches the click handler.
    ''' The 36 parameters are added in a fixed order, and the loop sets them by index 0 to 35, so
    ''' adding or reordering a parameter here shifts every index below.
    ''' </summary>
    Sub SAVERECORD()
        Dim Connection As New SqlClient.SqlConnection     ' Connection Object.
        Dim Command As New SqlClient.SqlCommand           'Command Object.
        Connection.ConnectionString = SqlConstring        ' Set the Connection String.
        Connection.Open()                           ' Open the Database Connection.
        Command.Connection = Connection             ' Initialize the Connection.
        Command.CommandType = CommandType.StoredProcedure
        Try
            Command.CommandText = "Insert_Customers"
            Command.Parameters.Add("@ProviderCustomerID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@ProviderCustomerCode", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@BranchID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@PCName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Command.Parameters.Add("@PCPerson", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Command.Parameters.Add("@Phone", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@Fax", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@Mobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@PCAddress", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            Command.Parameters.Add("@CityID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@PBox", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@Zip", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@EMail", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@AccID", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@DiscountPriceType", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@DiscountPriceValue", SqlDbType.Float).Direction = ParameterDirection.Input
            Command.Parameters.Add("@FrmValueCust", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@CountryID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@SalemanID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@GroupNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@Notes1", SqlDbType.NText).Direction = ParameterDirection.Input
            Command.Parameters.Add("@Notes2", SqlDbType.NText).Direction = ParameterDirection.Input
            Command.Parameters.Add("@BarcodeNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@PCType", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@Taxable", SqlDbType.Bit).Direction = ParameterDirection.Input
            Command.Parameters.Add("@PCNameEng", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Command.Parameters.Add("@IdnitityNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@TypeIdnitityNo", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@PcStatus", SqlDbType.Bit).Direction = ParameterDirection.Input
            Command.Parameters.Add("@PeriodID", SqlDbType.Int).Direction = ParameterDirection.Input
            Command.Parameters.Add("@PCBulidNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@PCExtraNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@PCGroupVATNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            Command.Parameters.Add("@PCIDistrict", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            Command.Parameters.Add("@SpecialOffersID", SqlDbType.Int).Direction = ParameterDirection.Input

            ' Bac is the MainAccountNo of the account tied to one ProviderCustomers row with
            ' FrmValueCust 1 in the current branch. TOP 1 has no ORDER BY, so any matching row may
            ' be used. Bac is passed to SaveAcc for every imported row.
            Dim Bac As String = Clsmain.MaxAccount("Select MainAccountNo from TreeAccount where AccID=(select TOP 1 AccID as Max from ProviderCustomers where FrmValueCust =1 and BranchID=" & BranchID & ")")
            Dim result As Integer
            For Each Dr As DataGridViewRow In DataGridView1.Rows
                ' Each row has its own Try, so a failing row is skipped and the rest are still
                ' saved.
                If Not Dr.IsNewRow Then
                    Try
                        ' The sign of OpenBalance decides which SaveAcc argument receives it. For
                        ' example, 150 is passed as (..., 0, "150"), while -75 is passed as (...,
                        ' "-75", 0).
                        If Dr.Cells("OpenBalance").Value.ToString >= 0 Then
                            Clsmain.SaveAcc(Dr.Cells("AccID").Value.ToString, Dr.Cells("PCName").Value.ToString, Bac, "False", Dr.Cells("TaxNo").Value.ToString, Dr.Cells("PCNameEng").Value.ToString, 0, Dr.Cells("OpenBalance").Value.ToString)
                        Else
                            Clsmain.SaveAcc(Dr.Cells("AccID").Value.ToString, Dr.Cells("PCName").Value.ToString, Bac, "False", Dr.Cells("TaxNo").Value.ToString, Dr.Cells("PCNameEng").Value.ToString, Dr.Cells("OpenBalance").Value.ToString, 0)
                        End If


                        ' The ID and code are worked out again for every row, after the previous
                        ' row's insert has already run. If an error occurs from here on, the
                        ' account created by SaveAcc above stays in place.
                        Command.Parameters(0).Value = Clsmain.MaxRecord2("ProviderCustomers", "ProviderCustomerID")
                        Command.Parameters(1).Value = Clsmain.MaxRecord6("ProviderCustomers", "ProviderCustomerCode", "FrmValueCust", 1, "BranchID", BranchID)
                        Command.Parameters(2).Value = BranchID
                        Command.Parameters(3).Value = Dr.Cells("PCName").Value.ToString
                        Command.Parameters(4).Value = Dr.Cells("PCPerson").Value.ToString
                        Command.Parameters(5).Value = Dr.Cells("Phone").Value.ToString
                        Command.Parameters(6).Value = Dr.Cells("Fax").Value.ToString
                        Command.Parameters(7).Value = Dr.Cells("Mobile").Value.ToString
                        Command.Parameters(8).Value = Dr.Cells("PCAddress").Value.ToString
                        ' Fields the file does not carry get fixed values: CityID 2, CountryID 1,
                        ' FrmValueCust 1, and Taxable and PcStatus True. FrmValueCust 1 is also
                        ' the filter used for Bac and for the code lookup above.
                        Command.Parameters(9).Value = 2
                        Command.Parameters(10).Value = ""
                        Command.Parameters(11).Value = ""
                        Command.Parameters(12).Value = Dr.Cells("EMail").Value.ToString
                        Command.Parameters(13).Value = Dr.Cells("AccID").Value.ToString
                        Command.Parameters(14).Value = 0
                        Command.Parameters(15).Value = 0
                        Command.Parameters(16).Value = 1
                        Command.Parameters(17).Value = 1
                        Command.Parameters(18).Value = 0
                        Command.Parameters(19).Value = 0
                        Command.Parameters(20).Value = ""
                        Command.Parameters(21).Value = ""
                        Command.Parameters(22).Value = 0
                        Command.Parameters(23).Value = Dr.Cells("TaxNo").Value.ToString
                        Command.Parameters(24).Value = 0
                        Command.Parameters(25).Value = True
                        Command.Parameters(26).Value = Dr.Cells("PCNameEng").Value.ToString
                        Command.Parameters(27).Value = ""
                        Command.Parameters(28).Value = 0
                        Command.Parameters(29).Value = True
                        Command.Parameters(30).Value = 0
                        Command.Parameters(31).Value = ""
                        Command.Parameters(32).Value = ""
                        Command.Parameters(33).Value = ""
                        Command.Parameters(34).Value = ""
                        Command.Parameters(35).Value = 0
                        result = Command.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try


                End If
            Next
        Catch ex As Exception
        End Try


        ' Cleanup runs after the loop even when the outer Catch swallowed an error.
        Command.Dispose()           ' free the command object
        Connection.Close()          ' Close the Connection
    End Sub

    ''' <summary>
    ''' Opens SupplierData.xlsx from the application folder with the program the system associates
    ''' with that file type. A missing file or missing association is ignored.
    ''' </summary>
    Private Sub BtnOpenFile_Click(sender As Object, e As EventArgs) Handles BtnOpenFile.Click
        Try
            Dim DirectoryName As String = Application.StartupPath & "\SupplierData.xlsx"
            Process.Start(DirectoryName)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Fires on each addition and renumbers the whole "Sr" column from 1, skipping the new-row
    ''' placeholder. When rows arrive one at a time, the grid is renumbered once per row. Errors,
    ''' such as a missing "Sr" column, are ignored.
    ''' </summary>
    Private Sub DataGridView1_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        Try
            Dim I As Integer = 1
            For Each Dr As DataGridViewRow In DataGridView1.Rows
                If Not Dr.IsNewRow Then
                    Dr.Cells("Sr").Value = I
                    I = I + 1
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub
End Class
