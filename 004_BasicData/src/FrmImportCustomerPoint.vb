' Imports loyalty customers from a semicolon-separated text file into the CustomersPoints table.
' Browsing for a file clears the shared DataSet Tb. FillDataCustomer then loads the table layout
' into Tb, and ReadFileSql appends one DataRow per data line, with the grid bound to that table.
' Confirming calls SAVERECORD, which walks the grid rows and inserts each one whose mobile number
' is not yet counted, using a fresh customer number and fixed defaults. FillDataCustomer must run
' before ReadFileSql, because ReadFileSql indexes Tb.Tables("CustomersPoints") directly.
Option Compare Text
Imports System.Resources
Imports System.Data.SqlClient
Imports System.IO
Imports Classes
Public Class FrmImportCustomerPoint
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' Shared by the fill, the file read and the grid binding, so rows added by ReadFileSql show in
    ''' DataGridView1 without rebinding.
    ''' </summary>
    Dim Tb As New DataSet
    Dim Ad As SqlDataAdapter
    ''' <summary>
    ''' Held as a field so it stays attached to Ad; the shown code only uses Ad to fill the table.
    ''' </summary>
    Dim cmd As SqlCommandBuilder

    Private Sub FrmImportCustomerPoint_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
    Private Sub FillDataCustomer()
        Try
            ' The ID=0 filter limits the query to rows matching ID 0, so the table arrives with
            ' the six import columns and little or no existing data.
            Ad = New SqlDataAdapter("Select PoCustomerCardNo,PoCustomerName,PoCustomerMobile ,PoCustomerEmail,PoCustomerAddress,PoDateBirth  from CustomersPoints Where ID=0", SqlConstring)
            cmd = New SqlCommandBuilder(Ad)
            ' Clearing the DataSet drops rows from an earlier import, so browsing again replaces
            ' the grid contents instead of adding to them.
            Tb.Clear()
            Ad.Fill(Tb, "CustomersPoints")
            DataGridView1.DataSource = Tb.Tables("CustomersPoints")

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Enter is turned into a Tab keystroke so it moves focus to the next control; Escape closes
    ''' the form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If (keyData = Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
        If (keyData = Keys.Escape) Then
            Me.Close()
        End If
    End Function

    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click
        OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Me.OpenFileDialog1.Filter = "Text Files (*.CSV)|*.CSV|All Files (*.*)|*.*"
        Me.OpenFileDialog1.Title = "Import data from file CSV"

        ' If the dialog is cancelled, TxtPath keeps its previous text, so the steps below
        ' re-import the previous file when one was chosen before.
        If Me.OpenFileDialog1.ShowDialog(Me) = DialogResult.OK Then
            Dim strFilePath As String = OpenFileDialog1.FileName
            TxtPath.Text = OpenFileDialog1.FileName.ToString
        End If
        If Validations1() = True Then
            FillDataCustomer()
            ReadFileSql()

        End If
        ' The save button is enabled only when the import left rows in the grid.
        If Me.DataGridView1.Rows.Count > 0 Then
            BtnOkDevice.Enabled = True
        Else
            BtnOkDevice.Enabled = False
        End If
        ' Selects the last imported row so the grid scrolls to show the end of the import.
        MoveRow()
    End Sub

    ''' <summary>
    ''' Works on the table that FillDataCustomer created. Each line is split on ";" and its fields
    ''' are mapped by position. For example, "C1;N;E;M;A;D" fills card number C1, name N, email E,
    ''' mobile M, address A and birth date D. The file's email-before-mobile order differs from the
    ''' SELECT column order.
    ''' </summary>
    Function ReadFileSql()
        Dim frm As New FrmPleaseWait
        frm.Show()
        ' Lets the wait form paint before the blocking file read starts.
        Application.DoEvents()

        Try
            ' --- بداية قراءة الملف
            Dim Line As String
            Dim Fields() As String

            Dim ReadFile As StreamReader = File.OpenText(Me.TxtPath.Text)
            Dim lineInFile1 As Integer = 0
            '--- reading file in list
            Do
                Line = ReadFile.ReadLine()

                If IsNothing(Line) = False Then
                    '-- spaced the line
                    Fields = Line.Split(";") ' --  indicate separated char

                    ' lineInFile1 is 0 only for the first non-null line, so exactly one header
                    ' line is skipped.
                    If lineInFile1 <> 0 Then '-- note 0 for line titles --
                        '  لاعادة طرح اول صف
                        Try

                            Dim NewRowCustomer As DataRow
                            ' on declare une nouvelle ligne a ajouter
                            NewRowCustomer = Tb.Tables("CustomersPoints").NewRow()
                            ' on remplit la nouvelle ligne avec les donnees entrees par l'user au niveaux des champs

                            NewRowCustomer("PoCustomerCardNo") = Fields(0)
                            ' A line with fewer than six fields, such as an empty line that splits
                            ' into one element, throws here and the inner Catch drops just that
                            ' line.
                            NewRowCustomer("PoCustomerName") = Fields(1)
                            NewRowCustomer("PoCustomerEmail") = Fields(2)
                            NewRowCustomer("PoCustomerMobile") = Fields(3)
                            NewRowCustomer("PoCustomerAddress") = Fields(4)
                            NewRowCustomer("PoDateBirth") = Fields(5)

                            ' on ajoute la ligne au datatable
                            Tb.Tables("CustomersPoints").Rows.Add(NewRowCustomer)
                        Catch ex As Exception

                        End Try
                    End If
                    ' Set after the first line is handled, so every later line counts as data.
                    lineInFile1 = 1
                End If

            Loop Until Line Is Nothing

            'This method will close the file handle automatically 
            'so that you can open the file again
            ReadFile.Close()

            '-- To release the resources used by the file   
            FileClose(1)

            DataGridView1.DataSource = Tb.Tables("CustomersPoints")
        Catch ex As Exception

        End Try

        ' Runs whether or not the read succeeded, because the outer Catch swallows any error.
        Clsmain.DBOperation()
        frm.Close()
    End Function


    ''' <summary>
    ''' Returns False, after showing a message and focusing TxtPath, only when the path text is
    ''' empty; any non-empty text passes.
    ''' </summary>
    Function Validations1() As Boolean
        Validations1 = True
        If TxtPath.Text = "" Then
            MessageBox.Show(Clsmain.GetMsg("AddFileN"), Clsmain.GetMsg("HeaderRepN")) : TxtPath.Focus() : Validations1 = False
        End If
    End Function

    Private Sub MoveRow()
        Try

            If DataGridView1.Rows.Count > 0 Then
                ' Setting CurrentCell on the last row's card column moves the selection there; any
                ' failure is ignored.
                Me.DataGridView1.CurrentCell = DataGridView1("PoCustomerCardNo", DataGridView1.Rows.Count - 1)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BbtCancelDevice_Click(sender As Object, e As EventArgs) Handles BbtCancelDevice.Click
        Close()
    End Sub

    Private Sub BtnOkDevice_Click(sender As Object, e As EventArgs) Handles BtnOkDevice.Click
        If Me.DataGridView1.Rows.Count > 0 Then
            ' The button is disabled after saving, so the same rows cannot be saved twice until
            ' another browse enables it again.
            Call SAVERECORD()
            MessageBox.Show("تم نقل البيانات الى الملف الحالي", "نقل البيانات")
            BtnOkDevice.Enabled = False
        Else
            BtnOkDevice.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Uses one connection for the whole batch. Parameters are set by index in the loop, so the
    ''' order of the Add calls below, not the column order in the INSERT text, decides which value
    ''' goes where.
    ''' </summary>
    Sub SAVERECORD()
        Dim CON As New SqlConnection
        CON.ConnectionString = SqlConstring
        CON.Open()
        Dim CMD As New SqlCommand
        CMD.Connection = CON
        CMD.CommandType = CommandType.Text
        Dim rowAffeted As Integer
        Try
            CMD.CommandText = "INSERT INTO [dbo].[CustomersPoints]([PoCustomerNo],[PoCustomerName],[PoCustomerAddress],[PoCustomerEmail],[PoCustomerType],[PoCustomerCardNo],[PoCustomerMobile],[PoCustomerNotes],[PoDateCreate],[PoBranchNo],[TaxNo],[NationalIDNo],[PoDateBirth],[PoRateCash],[PoRateCashBack],[GroupNo]) Values (@PoCustomerNo,@PoCustomerName,@PoCustomerAddress,@PoCustomerEmail,@PoCustomerType,@PoCustomerCardNo,@PoCustomerMobile,@PoCustomerNotes,@PoDateCreate,@PoBranchNo,@TaxNo,@NationalIDNo,@PoDateBirth,@PoRateCash,@PoRateCashBack,@GroupNo)"
            ' Index map: 0 customer number, 1 branch, 2 name, 3 notes, 4 card, 5 creation date, 6
            ' mobile, 7 address, 8 email, 9 type, 10 tax number, 11 national ID, 12 birth date, 13
            ' and 14 rates, 15 group.
            CMD.Parameters.Add("@PoCustomerNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@PoBranchNo", SqlDbType.Int).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@PoCustomerName", SqlDbType.NVarChar, 100).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@PoCustomerNotes", SqlDbType.NText).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@PoCustomerCardNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@PoDateCreate", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@PoCustomerMobile", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@PoCustomerAddress", SqlDbType.NVarChar, 200).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@PoCustomerEmail", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@PoCustomerType", SqlDbType.Int).Direction = ParameterDirection.Input

            CMD.Parameters.Add("@TaxNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@NationalIDNo", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@PoDateBirth", SqlDbType.NVarChar, 50).Direction = ParameterDirection.Input
            CMD.Parameters.Add("@PoRateCash", SqlDbType.Float).Direction = ParameterDirection.Input 'نسب اراباح
            CMD.Parameters.Add("@PoRateCashBack", SqlDbType.Float).Direction = ParameterDirection.Input 'نسب اراباح
            CMD.Parameters.Add("@GroupNo", SqlDbType.Int).Direction = ParameterDirection.Input
            For Each row As DataGridViewRow In DataGridView1.Rows
                ' Skips the grid's placeholder row for new entries, which holds no imported data.
                If row.IsNewRow Then Continue For
                Try
                    ' A row is inserted only when GetCount3 returns 0 for its mobile number; other
                    ' rows are passed over silently.
                    If Clsmain.GetCount3("CustomersPoints", "PoCustomerMobile", row.Cells("PoCustomerMobile").Value.ToString) = 0 Then
                        ' Fetched again for every row, after the previous row's insert has run.
                        CMD.Parameters(0).Value = Clsmain.MaxRecord2("CustomersPoints", "PoCustomerNo")
                        CMD.Parameters(1).Value = BranchID
                        CMD.Parameters(2).Value = row.Cells("PoCustomerName").Value.ToString
                        CMD.Parameters(3).Value = ""
                        CMD.Parameters(4).Value = row.Cells("PoCustomerCardNo").Value.ToString
                        ' The creation date is stored as text in year/month/day form.
                        CMD.Parameters(5).Value = Format(Now, "yyyy/MM/dd")
                        CMD.Parameters(6).Value = row.Cells("PoCustomerMobile").Value.ToString
                        CMD.Parameters(7).Value = row.Cells("PoCustomerAddress").Value.ToString
                        CMD.Parameters(8).Value = row.Cells("PoCustomerEmail").Value.ToString
                        ' Type, tax number, national ID, both rates and group get fixed defaults,
                        ' since the file carries none of them.
                        CMD.Parameters(9).Value = 0

                        CMD.Parameters(10).Value = ""
                        CMD.Parameters(11).Value = ""
                        CMD.Parameters(12).Value = row.Cells("PoDateBirth").Value.ToString
                        CMD.Parameters(13).Value = 0
                        CMD.Parameters(14).Value = 0
                        CMD.Parameters(15).Value = 0
                        rowAffeted = CMD.ExecuteNonQuery()
                        ' Passes the new customer number and the branch for each inserted row.
                        Clsmain.SaveAllTransfer("إضافة عميل قطافي", 96, 0, CMD.Parameters(0).Value, BranchID)
                    End If

                Catch ex As Exception

                End Try

            Next


        Catch ex As Exception

        End Try
        CMD.Dispose()
        CON.Close()
    End Sub

    Private Sub BtnOpenFile_Click(sender As Object, e As EventArgs) Handles BtnOpenFile.Click
        Try
            ' Opens the spreadsheet in the application folder with the program that Windows
            ' associates with .xlsx files; a missing file is ignored.
            Dim path As String = Application.StartupPath + "\CustomersPoints.xlsx"
            System.Diagnostics.Process.Start(path)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Renumbers the whole Sr column from 1 each time rows are added. For example, after a third
    ''' row is added the values read 1, 2, 3, and the placeholder row gets no number.
    ''' </summary>
    Private Sub DataGridView1_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        Try
            Dim NumberLine As Integer = 1
            For Each row As DataGridViewRow In DataGridView1.Rows
                If row.IsNewRow Then Continue For
                row.Cells("Sr").Value = NumberLine
                NumberLine += 1
            Next
        Catch ex As Exception

        End Try
    End Sub
End Class
